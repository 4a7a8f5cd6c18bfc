' Stand-in for the activation server: there is none here, so every request is refused with the
' outcome ServerDown.
Public Enum ActivationOutcomes
    ServerDown
    Activated
End Enum

Public Class ActivationService
    Public Shared Function ActivateProduct(code As String, ByRef outcome As ActivationOutcomes, path As String, email As String) As Boolean
        outcome = ActivationOutcomes.ServerDown
        Return False
    End Function
End Class
