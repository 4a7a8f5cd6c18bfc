' The solver and record stream that the model serializer keeps; the file reader and writer that
' would use them have no logic in this library yet.
Namespace RecordLibrary
    Public Class NetworkSolver
    End Class
End Namespace
Namespace LayoutLibrary
    Public Class RecordStream
    End Class
End Namespace
