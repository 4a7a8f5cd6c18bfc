' Declares a reader with one TryRead overload per value type (Color, Single, TypeStringFileSafe,
' String, Double, Integer and Boolean), all taking the same value, lines, index and advance
' arguments. As written, every overload returns True and leaves value and index as they were
' passed, whatever lines holds. Refresh likewise leaves its argument unchanged.
Imports SyraVio

Namespace Bootstrap
    Class ConfigReader
        Public Sub Refresh(ByRef value As Integer)
        End Sub


        ''' <summary>
        ''' The compiler picks the overload from the declared type of value. Each overload ignores
        ''' advance, so index does not move even when advance is True.
        ''' </summary>
        Public Function TryRead(ByRef value As Color, ByVal lines As String(), ByRef index As Integer, Optional ByVal advance As Boolean = True) As Boolean
            Return True
        End Function


        Public Function TryRead(ByRef value As Single, ByVal lines As String(), ByRef index As Integer, Optional ByVal advance As Boolean = True) As Boolean
            Return True
        End Function


        Public Function TryRead(ByRef value As TypeStringFileSafe, ByVal lines As String(), ByRef index As Integer, Optional ByVal advance As Boolean = True) As Boolean
            Return True
        End Function

        Public Function TryRead(ByRef value As String, ByVal lines As String(), ByRef index As Integer, Optional ByVal advance As Boolean = True) As Boolean
            Return True
        End Function


        Public Function TryRead(ByRef value As Double, ByVal lines As String(), ByRef index As Integer, Optional ByVal advance As Boolean = True) As Boolean
            Return True
        End Function


        Public Function TryRead(ByRef value As Integer, ByVal lines As String(), ByRef index As Integer, Optional ByVal advance As Boolean = True) As Boolean
            Return True
        End Function


        Public Function TryRead(ByRef value As Boolean, ByVal lines As String(), ByRef index As Integer, Optional ByVal advance As Boolean = True) As Boolean
            Return True
        End Function
    End Class
End Namespace
