Namespace My.Resources
    ''' <summary>
    ''' The program's resources: its name, about text and a blank 16x16 icon built in memory.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property VentsimVisual As String = "SyraVio"
        Friend ReadOnly Property About As String = "SyraVio licence manager"

        ''' <summary>
        ''' Built afresh on every read, so each call returns a new Icon.
        ''' </summary>
        Friend ReadOnly Property Icon As Icon
            Get
                Dim s As New IO.MemoryStream()
                Dim w As New IO.BinaryWriter(s)
                w.Write(New Byte() {0, 0, 1, 0, 1, 0, 16, 16, 0, 0, 1, 0, 32, 0})
                ' Integer literals write four bytes and the S-suffixed Short ones two, so each
                ' literal's type sets the stream layout.
                w.Write(1128) : w.Write(22)
                w.Write(40) : w.Write(16) : w.Write(32) : w.Write(1S) : w.Write(32S)
                w.Write(New Byte(1047) {})
                w.Write(Enumerable.Repeat(CByte(255), 64).ToArray())
                ' Rewound so the Icon constructor reads from the first byte written.
                s.Position = 0
                Return New Icon(s)
            End Get
        End Property
    End Module
End Namespace
