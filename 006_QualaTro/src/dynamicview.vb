''' <summary>
''' Describes camera views and flight paths. dynamicViewType names a view and keeps an ordered list
''' of path points. Each typeFlightPathPoint stores one camera pose as pitch, spin, zoom distance,
''' model centre and tilt. modelSpaceType holds the pitch, spin, zoom and centre of the model view,
''' with separate accessors for constrained angles. Edge holds an array of vertices plus an index.
''' </summary>
<Serializable()> _
Public Class dynamicViewType

    ' common
    Public index As Integer
    Private _name As String

    ''' <summary>
    ''' Not created here, so it is Nothing until a list is assigned.
    ''' </summary>
    Public pathPoints As List(Of typeFlightPathPoint)

    Public Property name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property


End Class

''' <summary>
''' A value type, so a point read from pathPoints is a copy, and changing a field on that copy
''' leaves the list entry unchanged until it is written back.
''' </summary>
Public Structure typeFlightPathPoint
    Public pitchAngle As Single
    Public spinAngle As Single
    Public ZoomDistance As Single
    Public ModelCentreTrue As vectordbl3

    ' animation and spacers don't have these variables
    Public tilt As Single


    Public Sub New(ByVal newpoint As modelSpaceType, ByVal _tilt As Single)


    End Sub


    Public Function ToModelPoint() As modelSpaceType


        Return Nothing
    End Function

    Public Overrides Function ToString() As String

        Return ""
    End Function
    Public Sub FromString(ByVal inputString() As String)


    End Sub


End Structure
Public Class modelSpaceType

    Private _pitchAngle, _spinAngle, _pitchConstrained, _spinConstrained As Single
    Public pitchOld, spinOld As Single

    Public ZoomDistance As Single
    Public modelCentreTrue As vectordbl3
    Public iconPosition As Single    ' not used

    Public Property pitchAngle() As Single
        Get
            Return _pitchAngle
        End Get
        Set(ByVal Value As Single)
            _pitchAngle = Value

        End Set
    End Property

    Public Property spinAngle() As Single
        Get

            Return _spinAngle
        End Get
        Set(ByVal Value As Single)
            _spinAngle = Value


        End Set
    End Property

    ''' <summary>
    ''' Reads and writes _spinAngle, the same field as spinAngle, with no limit applied;
    ''' _spinConstrained is never touched.
    ''' </summary>
    Public Property spinAngleConstrained() As Single
        Get
            Return _spinAngle
        End Get
        Set(ByVal value As Single)

            _spinAngle = value


        End Set
    End Property
    ''' <summary>
    ''' Reads and writes _pitchAngle, the same field as pitchAngle, with no limit applied;
    ''' _pitchConstrained is never touched.
    ''' </summary>
    Public Property pitchAngleConstrained() As Single
        Get
            Return _pitchAngle
        End Get
        Set(ByVal Value As Single)
            _pitchAngle = Value

        End Set
    End Property

    Public Function Clone() As modelSpaceType

        Return Nothing
    End Function

End Class
Public Class Edge
    Public Vertices() As Vertex
    Public Index As Integer ' index of edge 0,0- 0,1 1,0 2,0 etc, index 1 is index of sorted small/large corners




    Public Sub New()


    End Sub

    Public Sub New(ByVal _v0 As SharpDX.Vector3, ByVal _v1 As SharpDX.Vector3)

    End Sub
    Public Sub New(ByVal _v0 As Vertex, ByVal _v1 As Vertex)

    End Sub

End Class
