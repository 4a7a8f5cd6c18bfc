' Keeps the shared graphics state in Shared fields of a class that cannot be instantiated: one
' context, plus lists of render windows, reference layers, conduits, tracks, rooms and doors.
' Shared methods add render windows and conduits, delete items by index or all at once, and query
' geometry. The flag methods for triangles, edges and text take a layer and an index, while the
' matching DeleteFlagged methods take no arguments.
Imports SharpDX
Imports QualaTro
Imports System.Drawing

Public NotInheritable Class GraphicsManager
#Region "Members"
    ''' <summary>
    '''Graphics variables
    ''' </summary>
    Public Shared Context As New GraphicsContext
    Public Shared RenderWindows As New List(Of RenderWindow)
    Public Shared Layers As New List(Of ReferenceLayer)
    Public Shared Conduits As New List(Of Conduit)
    Public Shared Tracks As New List(Of Track)
    Public Shared Rooms As New List(Of Room)
    Public Shared Doors As New List(Of Door)

#End Region

#Region "Constructors"
    ''' <summary>
    ''' With the constructor private and the class NotInheritable, callers reach everything through
    ''' the Shared members.
    ''' </summary>
    Private Sub New()

    End Sub
#End Region

#Region "Public methods"
    Public Shared Sub AddRenderWindow(winHandle As IntPtr, width As Integer, height As Integer, aaQuality As Integer, ByRef aaFail As Boolean)

    End Sub

    Public Shared Function GetFirstPosition() As Vector3

    End Function

    ''' <summary>
    ''' Being an Iterator function, its body runs only when the result is enumerated; each item
    ''' pairs a triangle with an Integer array.
    ''' </summary>
    Public Shared Iterator Function YieldReferenceTriangles(_layers As Integer()) As IEnumerable(Of Tuple(Of Triangle, Integer()))

    End Function

    Public Shared Iterator Function YieldReferenceEdges(_layers As Integer()) As IEnumerable(Of Tuple(Of Edge, Integer()))

    End Function


    Public Shared Sub AddConduit(_index As Integer)

    End Sub

    Public Shared Function NumberOfConduitTriangles() As Integer

    End Function

    Public Shared Sub DeleteConduit(_index As Integer)

    End Sub

    Public Shared Sub DeleteAllConduits()

    End Sub

    Public Shared Sub DeleteLayer(_index As Integer)

    End Sub

    Public Shared Sub DeleteAllLayers()

    End Sub

    Public Shared Sub FlagTriangleForDeletion(_layer As Integer, _index As Integer)

    End Sub
    Public Shared Sub FlagEdgeForDeletion(_layer As Integer, _index As Integer)

    End Sub
    Public Shared Sub FlagTextForDeletion(_layer As Integer, _index As Integer)

    End Sub

    Public Shared Sub DeleteFlaggedTriangles()

    End Sub
    Public Shared Sub DeleteFlaggedEdges()

    End Sub
    Public Shared Sub DeleteFlaggedText()

    End Sub

    Public Shared Sub DeleteRoom(_index As Integer)

    End Sub
    Public Shared Sub DeleteAllRooms()

    End Sub
    Public Shared Sub DeleteDoor(_index As Integer)

    End Sub
    Public Shared Sub DeleteAllDoors()

    End Sub
    Public Shared Function CreateDoor(mouseRayP0 As Vector3, mouseRayP1 As Vector3) As Door

        Return Nothing
    End Function

#End Region
End Class
