' Stand-in for the activation library NewDLL.Activation (not to be had here): it builds each
' request text from its inputs alone, one input a line; it signs and encodes nothing.
Namespace NewDLL
    Public Class Activation
        Public Shared Function CreateProductionRequest(code As String, kind As String, product As String, diskId As String, version As String) As String
            Return String.Join(Environment.NewLine, code, kind, product, diskId, version)
        End Function

        Public Shared Function CreateUsbRequest(diskId As String, licenseNumber As Decimal, extra As String) As String
            Return String.Join(Environment.NewLine, diskId, licenseNumber, extra)
        End Function
    End Class
End Namespace
