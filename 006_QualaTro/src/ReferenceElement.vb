''' <summary>
''' One element of a reference layer: a polygon whose corners are the layer vertices named by
''' PointIDList, in order.
''' </summary>
Public Class ReferenceElement
    Public ID As Integer
    Public Selected As Boolean
    Public LineColor As Integer
    Public SurfaceColor As Integer
    Public PointIDList As New List(Of Integer)
    Private ReadOnly _vertices As List(Of Vertex)

    Public Sub New(_id As Integer, vertices As List(Of Vertex))
        ID = _id
        _vertices = vertices
    End Sub

    Public Function GetPolygonPoint(i As Integer) As vectordbl3
        Return _vertices(PointIDList(i)).TruePosition
    End Function

    ''' <summary>
    ''' Mean of the polygon's corners.
    ''' </summary>
    Public ReadOnly Property Centre As vectordbl3
        Get
            Dim c As New vectordbl3
            For i As Integer = 0 To PointIDList.Count - 1
                Dim p As vectordbl3 = GetPolygonPoint(i)
                c = New vectordbl3(c.X + p.X / PointIDList.Count, c.Y + p.Y / PointIDList.Count, c.Z + p.Z / PointIDList.Count)
            Next
            Return c
        End Get
    End Property
End Class

Public Class ReferenceText
    Inherits ReferenceElement
    Public Color As Integer

    Public Sub New(_id As Integer, vertices As List(Of Vertex))
        MyBase.New(_id, vertices)
    End Sub
End Class

Public Structure ReferenceIndex
    Public Type As ReferenceElementType
    Public Index As Integer
End Structure
