' The solver and record stream that the model serializer keeps: plain declarations with no members.
Namespace RecordLibrary
    Public Class NetworkSolver
    End Class
End Namespace
Namespace LayoutLibrary
    Public Class RecordStream
    End Class
End Namespace
