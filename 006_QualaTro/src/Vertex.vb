' Triangle groups three Vertex objects, and Vertex carries a double-precision position together
' with optional links to triangles and edges. Vertices order by X, then Y, then Z, and count as
' equal when all three coordinates match.
Imports SharpDX
Public Class Triangle
    Public Vertices As Vertex()
    Public Index As Integer
    Public Sub New()
        ' Without arguments, the triangle gets three separate vertices all at the origin.
        Vertices = New Vertex(2) {New Vertex(Vector3.Zero), New Vertex(Vector3.Zero), New Vertex(Vector3.Zero)}
    End Sub
    Public Sub New(v0 As Vector3, v1 As Vector3, v2 As Vector3)
        Vertices = New Vertex(2) {New Vertex(v0), New Vertex(v1), New Vertex(v2)}
    End Sub
    Public Sub New(v0 As Vertex, v1 As Vertex, v2 As Vertex)
        Vertices = New Vertex(2) {v0, v1, v2}
    End Sub
End Class
Public Class Vertex
    Implements IComparable(Of Vertex)

    ''' <summary>
    ''' Vertex comparison reads this position, so it must be set before sorting or equality tests.
    ''' </summary>
    Public TruePosition As vectordbl3
    Public Triangles As List(Of Triangle)
    Public Edges As List(Of Edge)
    Public Sub New()

    End Sub
    Public Sub New(_position As Vector3)
        TruePosition = _position
    End Sub
    Public Sub New(_position As Vector3, _truePosition As vectordbl3)
        TruePosition = _truePosition
    End Sub
    ''' <summary>
    ''' Compares X first, then Y, then Z, so (1,5,0) sorts before (2,0,0).
    ''' </summary>
    Public Function CompareTo(other As Vertex) As Integer Implements IComparable(Of Vertex).CompareTo
        If TruePosition.Position.X < other.TruePosition.Position.X Then Return -1
        If TruePosition.Position.X > other.TruePosition.Position.X Then Return 1
        If TruePosition.Position.Y < other.TruePosition.Position.Y Then Return -1
        If TruePosition.Position.Y > other.TruePosition.Position.Y Then Return 1
        If TruePosition.Position.Z < other.TruePosition.Position.Z Then Return -1
        If TruePosition.Position.Z > other.TruePosition.Position.Z Then Return 1
        Return 0
    End Function
    ''' <summary>
    ''' True only when the two positions match exactly in all three coordinates.
    ''' </summary>
    Public Overloads Function Equals(other As Vertex) As Boolean
        Return CompareTo(other) = 0
    End Function
End Class
