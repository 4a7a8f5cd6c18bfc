''' <summary>
''' Provides a shared method that accepts a UI string and performs no action.
''' </summary>
Public Class ExternalControl
    ''' <summary>
    ''' Callable without an instance; the uiString argument is never read.
    ''' </summary>
    Public Shared Sub ChangeUI(uiString As String)

    End Sub
End Class
