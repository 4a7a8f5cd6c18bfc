Imports SharpDX

Public NotInheritable Class MathUtil
    ''' <summary>
    ''' A private constructor on a NotInheritable class means it cannot be created or derived from,
    ''' so only its Shared members are used.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' MathUtil.CalculateNormal
    ''' Calculate the normal of the triangle given by three points.
    ''' </summary>
    ''' <param name="_a">Point A</param>
    ''' <param name="_b">Point B</param>
    ''' <param name="_c">Point C</param>
    ''' <returns>Vector3</returns>
    Public Shared Function CalculateNormal(_a As Vector3, _b As Vector3, _c As Vector3) As Vector3

    End Function

    ''' <summary>
    ''' MathUtil.RayTriangleIntersection
    ''' Detects whether or not a ray intersects the given triangle.
    ''' </summary>
    ''' <param name="V0">Vertex A</param>
    ''' <param name="V1">Vertex B</param>
    ''' <param name="V2">Vertex C</param>
    ''' <param name="P0">Ray origin</param>
    ''' <param name="P1">Ray end</param>
    ''' <returns>Tuple(Of Vector3, Single)</returns>
    Public Shared Function RayTriangleIntersection(V0 As Vector3, V1 As Vector3, V2 As Vector3, P0 As Vector3, P1 As Vector3) As Tuple(Of Vector3, Single)

    End Function


    Public Shared Function VectorToCartesian(Vect As Vector3) As Vector2

    End Function

End Class
