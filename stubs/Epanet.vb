' Stand-in for the EPANET hydraulic engine's link record (epanet.Slink), which is not served
' here: a plain declaration only; it solves nothing.
Namespace epanet
    Public Class Slink
    End Class
End Namespace
