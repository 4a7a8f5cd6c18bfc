' Defines the shared enumerations for unit kinds, undo actions, unit systems and valve types, plus
' small serializable value types for 3D line geometry and Direct3D9 vertices. linesegment3d holds
' two endpoints and derives direction, length, interpolated points and rotations from them, and it
' converts to and from text. linesegment3d_Sorted carries the same endpoints with a freq count,
' and SortByLineSegment orders those by freq. The two vertex structures pair their field layout
' with a Direct3D9 flexible vertex format and a byte stride, so one vertex buffer can be described
' from either.
Imports SharpDX

''' <summary>
''' The numbers are set explicitly and are not in declaration order: dieselkWL is 49 but sits among
''' the teens, and pumpHead jumps from 69 to 79. Code must key on the value, never on the position.
''' </summary>
Public Enum uT As Integer
    none = 0
    length = 1
    area = 2
    volume = 3
    pressurePa = 4
    pressurekPa = 5
    pressurePaL = 6
    airdensity = 7
    velocity = 8
    quantity = 9
    massFlow = 10
    weight = 11
    thrust = 12
    contaminant = 13
    costyr = 14
    dieselkWL = 49
    containedHeat = 15
    energyFlowkW = 16
    heatkW = 17
    dieselkW = 18
    powerkW = 19
    powerkWL = 20
    costkWH = 21
    heatperL = 22
    dieselgkwh = 23
    dieselppm = 24
    microflow = 25
    diffusivity = 26
    specificheat = 27
    thermalconductivity = 28
    rockdensity = 29
    geoThermG = 30
    resistance = 31
    resistanceL = 32
    kfactor = 33
    temp = 34
    tempDiff = 35
    age = 36
    time = 37
    percentage = 38
    cost = 39
    costL = 40
    moistureContent = 41
    moistureFlow = 42
    moistureLength = 43
    waterflow = 44
    fuelFlow = 45
    coolingTWL = 46
    shockfactor = 47
    wetness = 48
    kataCooling = 50
    costCapkW = 51
    gasPercentage = 52
    gasPPM = 53
    gasDust = 54
    tonnes = 55
    massFlowHour = 56
    combustionHeat = 57
    blastPressure = 58
    radonEmission = 59
    radonFlow = 60
    radonConcentration = 61
    radonWL = 62
    radonDose = 63
    sizeSmall = 64
    fuelFlowLinear = 65
    lapseRate = 66
    gasflow = 67
    refrigeration = 68
    diffusion = 69
    pumpHead = 79
    density = 80
    diameter = 81
End Enum

Public Enum undoTypes As Integer
    none = 0
    add = 1
    remove = 2
End Enum

Public Enum unitnameEnum As Integer
    SI_Metric = 0
    Imperial = 1
End Enum

Public Enum valveSelection As Integer
    ''' <summary>
    ''' none is -1, so the first real type, linear, keeps the value 0.
    ''' </summary>
    none = -1
    linear = 0
    equalpercentage = 1
    fastopening = 2
    ball = 3
    butterfly = 4
    ratio = 5
    prv = 6
    fixFlow = 7
    noReturn = 8
    psv = 9
End Enum

<Serializable()> Public Structure linesegment3d_Sorted ' extension of linesegment3d
    Public P0 As Vector3
    Public P1 As Vector3
    Public freq As Integer
    Public note As String
    Public ID As Integer
    ''' <summary>
    ''' Only the endpoints are compared, with exact floating-point equality. freq, note and ID are
    ''' ignored, and a segment with P0 and P1 swapped does not match.
    ''' </summary>
    Public Function equal(compare As linesegment3d_Sorted) As Boolean
        Return compare.P0 = P0 And compare.P1 = P1
    End Function
    Function Length() As Single
        Return Vector3.Distance(P0, P1)
    End Function

End Structure

Public Class SortByLineSegment

    ''' <summary>
    ''' The result is negative when x has the lower freq, which gives ascending order by freq. For
    ''' example, freq 3 against freq 5 returns -2.
    ''' </summary>
    Function Compare(ByVal x As linesegment3d_Sorted, ByVal y As linesegment3d_Sorted) As Integer
        Return x.freq - y.freq
    End Function
End Class

<Serializable()> Public Structure TypeGeometryArray
    Implements ICloneable

    Public TypeGeometry() As Integer
    ''' <summary>
    ''' Each element is copied into a new array, so changing the duplicate leaves the original
    ''' untouched. TypeGeometry must be assigned first. An empty array gives ReDim(-1), which yields
    ''' an empty copy and skips the loop.
    ''' </summary>
    Function Clone() As TypeGeometryArray
        Dim dupe As TypeGeometryArray
        Dim inx As Integer
        ReDim dupe.TypeGeometry(TypeGeometry.Length - 1)
        For inx = 0 To TypeGeometry.Length - 1
            dupe.TypeGeometry(inx) = TypeGeometry(inx)
        Next
        Return dupe
    End Function
    Private Function ICloneable_Clone() As Object Implements System.ICloneable.Clone
        Return Clone()
    End Function

End Structure
<Serializable()> Public Structure PositionNormalColored

    ''' <summary>
    ''' These shared fields hold no data and exist only so stride can measure their sizes with Len.
    ''' </summary>
    Shared Xf As SharpDX.Vector3
    Shared NN As SharpDX.Vector3

    Public Shared ReadOnly Property format() As SharpDX.Direct3D9.VertexFormat
        Get
            Return SharpDX.Direct3D9.VertexFormat.Normal Or SharpDX.Direct3D9.VertexFormat.Diffuse Or SharpDX.Direct3D9.VertexFormat.Position
        End Get
    End Property

    Public Shared ReadOnly Property stride() As Integer
        Get
            ' Two Vector3 values of three Singles each plus one Integer give 12 + 12 + 4 = 28
            ' bytes. The fields below follow the same position, normal, colour order that the
            ' format flags declare.
            Return Len(Xf) + Len(NN) + Runtime.InteropServices.Marshal.SizeOf(GetType(Integer))
        End Get
    End Property

    Public Sub New(position As Vector3, normal As Vector3, ByVal colour As Integer)  ' constructor
        X = position.X
        Y = position.Y
        Z = position.Z
        nx = normal.X
        ny = normal.Y
        nz = normal.Z
        Me.colour = colour
    End Sub

    Public ReadOnly Property X As Single
    Public ReadOnly Property Y As Single
    Public ReadOnly Property Z As Single
    Public nx As Single
    Public ny As Single
    Public nz As Single
    Public colour As Integer

End Structure
<Serializable()> Public Structure PositionColoredTextured
    Shared Xf As SharpDX.Vector3
    Shared NN As System.Drawing.PointF

    Public Shared ReadOnly Property stride() As Integer
        Get
            ' A Vector3, an Integer colour and a PointF of two Singles give 12 + 4 + 8 = 24 bytes,
            ' in the position, diffuse, texture order of format.
            Return Len(Xf) + Runtime.InteropServices.Marshal.SizeOf(GetType(Integer)) + Runtime.InteropServices.Marshal.SizeOf(NN)
        End Get
    End Property
    Public Shared ReadOnly Property format() As SharpDX.Direct3D9.VertexFormat
        Get
            Return SharpDX.Direct3D9.VertexFormat.Diffuse Or SharpDX.Direct3D9.VertexFormat.Texture1 Or SharpDX.Direct3D9.VertexFormat.Position
        End Get
    End Property

    Public Sub New(position As Vector3, color As Integer, textureCoordinates As PointF)  ' constructor
        X = position.X
        Y = position.Y
        Z = position.Z
        Me.color = color
        Me.textureCoordinates = textureCoordinates
    End Sub

    Public Property X As Single
    Public Property Y As Single
    Public Property Z As Single
    Public color As Integer
    Public textureCoordinates As PointF

End Structure

<Serializable()> Public Structure linesegment3d
    Function MidPoint() As Vector3
        Return Vector3.Lerp(P0, P1, 0.5)
    End Function
    Function gradient() As Single
        ' This is the rise over run of P0 − P1 in the XY plane. When the X coordinates are equal,
        ' Single division yields infinity, or NaN if Y is equal too.
        gradient = Vector3.Subtract(P0, P1).Y / Vector3.Subtract(P0, P1).X
    End Function
    Function vectorN() As Vector3
        Return Vector3.Normalize(Vector3.Subtract(P0, P1))
    End Function
    ''' <summary>
    ''' The vector points from P1 toward P0, so vectorN has the same direction.
    ''' </summary>
    Function vector() As Vector3
        Return Vector3.Subtract(P0, P1)
    End Function
    Function partialPointbyDistance(distance As Single) As Vector3
        ' Negating vectorN moves from P0 toward P1. For example, with P0 (0,0,0), P1 (10,0,0) and
        ' distance 3, vectorN is (−1,0,0) and the result is (3,0,0). Distances beyond the length
        ' are not clamped.
        Return P0 + (vectorN() * (-1 * distance))
    End Function

    ''' <summary>
    ''' A fraction of 0 gives P0 and 1 gives P1. Values outside 0 to 1 extrapolate along the line.
    ''' </summary>
    Function partialPointbyFraction(fraction As Single) As Vector3
        Return Vector3.Lerp(P0, P1, fraction)
    End Function

    Public P0 As Vector3
    Public P1 As Vector3
    Public note As String

    Function length() As Single
        Return (Vector3.Distance(P0, P1))
    End Function
    ''' <summary>
    ''' P1 turned about centre by angle (radians, anticlockwise about the Z axis).
    ''' </summary>
    Function rotate(angle As Single, centre As Vector3) As Vector3
        Dim vec As Vector3
        ' Rotation is linear, so subtracting the rotated (centre − P1) from centre equals adding
        ' the rotated (P1 − centre). For example, with centre at the origin, P1 (1,0,0) and angle
        ' π/2, vec becomes (0,−1,0) and the result is (0,1,0). P0 is not used.
        vec = Vector3.TransformCoordinate(Vector3.Subtract(centre, P1), Matrix.RotationZ(angle))
        Return Vector3.Subtract(centre, vec)
    End Function

    Function structureSize() As Integer
        ' The size is measured on a fresh default instance rather than on Me.
        Dim X As New linesegment3d
        structureSize = Len(X)
    End Function

    Function equal(compare As linesegment3d) As Boolean
        Return compare.P0 = P0 And compare.P1 = P1
    End Function

    ''' <summary>
    ''' The Double arguments are narrowed to Single when the Vector3 values are built.
    ''' </summary>
    Sub New(x1 As Double, y1 As Double, z1 As Double, x2 As Double, y2 As Double, z2 As Double)
        P0 = New Vector3(x1, y1, z1)
        P1 = New Vector3(x2, y2, z2)
    End Sub

    Sub New(p0 As Vector3, p1 As Vector3)
        Me.P0 = p0
        Me.P1 = p1
    End Sub
    Public Overrides Function ToString() As String
        Return P0.X.ToString + "," + P0.Y.ToString + "," + P0.Z.ToString + "," + " - " + "P2, " + P1.X.ToString + "," + P1.Y.ToString + "," + P1.Z.ToString + ","
    End Function

    ''' <summary>
    ''' The result has the form "x,y,z;x,y,z". To rebuild the segment, split on both ';' and ',' to
    ''' get the six values that fromstring expects.
    ''' </summary>
    Function tostringA() As String
        Dim P00 As String = P0.X.ToString + "," + P0.Y.ToString + "," + P0.Z.ToString
        Dim P11 As String = P1.X.ToString + "," + P1.Y.ToString + "," + P1.Z.ToString
        Return P00 + ";" + P11
    End Function
    ''' <summary>
    ''' The array needs at least six entries, ordered x1, y1, z1, x2, y2, z2, and each is parsed
    ''' with CSng. The instance it is called on is not read.
    ''' </summary>
    Function fromstring(stringarray As String()) As linesegment3d
        Return (New linesegment3d(CSng(stringarray(0)), CSng(stringarray(1)), CSng(stringarray(2)), CSng(stringarray(3)), CSng(stringarray(4)), CSng(stringarray(5))))
    End Function
End Structure
