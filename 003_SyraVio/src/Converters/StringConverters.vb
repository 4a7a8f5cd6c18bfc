' Two Friend text conversions. Each returns Nothing for every input, so callers must handle a
' Nothing result.
Namespace Converters
    Module StringConverters
        Friend Function TransformText(ByVal value As String) As String
            Return Nothing
        End Function

        Friend Function TransformTextAlt(ByVal value As String) As String
            Return Nothing
        End Function


    End Module
End Namespace
