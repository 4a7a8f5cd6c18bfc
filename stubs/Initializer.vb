' Stand-in for the obfuscator's hidden-string lookup that the serializer calls. It decodes nothing:
' every number gives an empty string.
Namespace Bootstrap
    Public NotInheritable Class Initializer
        Public Shared Function rhPntThhW1(id As Integer) As String
            Return String.Empty
        End Function
    End Class
End Namespace
