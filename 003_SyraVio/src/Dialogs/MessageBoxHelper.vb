' Shows a message box through one Friend function that takes a prompt, buttons and a title in the
' MsgBox style. As written, it returns Nothing, which becomes the MsgBoxResult zero value.
Imports SyraVio

Namespace Dialogs
    Module MessageBoxHelper
        Friend Function ShowMessageBox(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly _
                                                , Optional ByVal title As String = "") As MsgBoxResult
            Return Nothing
        End Function


    End Module
End Namespace
