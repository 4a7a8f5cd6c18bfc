' Holds one conduit's display state: mesh and arrow geometry, display flags such as smoothing,
' transparency and end caps, and inlet and outlet colours. Generate takes a cross-section shape,
' two end points and half-extents, and hit tests take a segment between two points.
Imports SharpDX
Imports System.Drawing
Imports QualaTro

Public Class Conduit
#Region "Members"
    Public Geometry As Mesh
    Public ArrowGeometry As Arrow
    Public Smooth As Boolean
    Public Transparent As Boolean
    Public Closed As Boolean
    Public Hidden As Boolean
    Public HasEndCaps As Boolean
    Public InletColor As Integer
    Public OutletColor As Integer
    Public GeometryChanged As Boolean
    ''' <summary>
    ''' SetTransparency's parameter has this same name, so inside that method the bare name means
    ''' the parameter, not this field.
    ''' </summary>
    Private _transparency As Integer
#End Region

#Region "Constructors"
    Public Sub New()

    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property NumberOfTriangles As Integer
        Get
            Return 0
        End Get
    End Property
#End Region

#Region "Public methods"
    Public Function IsEmpty() As Boolean
        Return True
    End Function

    Public Sub Generate(_shape As PointF(), _p0 As Vector3, _p1 As Vector3, _halfWidth As Single, _halfHeight As Single, _smooth As Boolean, Optional _hasEndCaps As Boolean = True)
    End Sub

    Public Sub SetColor(_inletColor As Integer, _outletColor As Integer)
    End Sub

    Public Sub SetTransparency(_transparency As Integer)
    End Sub

    ''' <summary>
    ''' As written this returns Nothing, so callers must check for Nothing before reading the
    ''' tuple's items.
    ''' </summary>
    Public Function ConduitHit(_p0 As Vector3, _p1 As Vector3) As Tuple(Of Boolean, Vector3, Single)
        Return Nothing
    End Function

    Public Function GetTriangles() As List(Of Triangle)
        Return Nothing
    End Function
#End Region

End Class
