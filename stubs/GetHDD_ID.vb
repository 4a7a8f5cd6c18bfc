' Stand-in for the disk-id device library: GetHDD_ID reads this machine's identifier
' (/etc/machine-id, else the machine name).
Public Module HardDiskId
    Public Function GetHDD_ID() As String
        Const idFile = "/etc/machine-id"
        If IO.File.Exists(idFile) Then Return IO.File.ReadAllText(idFile).Trim()
        Return Environment.MachineName
    End Function
End Module
