Imports System.ComponentModel

''' <summary>
''' Airway size object
''' </summary>
Public Class AirwaySize
    ''' <summary>
    ''' Airway that owns these size properties
    ''' </summary>
    Friend AirwayParent As Airway

    ''' <summary>
    ''' Perimeter m of airway cross section
    ''' </summary>
    Private perimeterValue As Single

    ''' <summary>
    ''' Area m2 of the airway cross section
    ''' </summary>
    <Description("Area m2 of the airway cross section")>
    Private _area As Single

    ''' <summary>
    ''' Index to Airway Profile, 0=default
    ''' </summary>
    Private _profileIndex As Short

    ''' <summary>
    ''' Maximum height of airway cross section
    ''' </summary>
    Private _height As Single

    ''' <summary>
    ''' Maximum Width of airway cross section
    ''' </summary>
    Private _width As Single

    ''' <summary>
    ''' Bit wise exclusion of wall boundary effects Bit 1 = roof, Bit 2 = floor, Bit 3 = left, Bit 4 = right
    ''' </summary>
    Private _exclude As Integer

    ''' <summary>
    ''' Obstruction continuous along airway m2
    ''' </summary>
    Private _obstr As Single

    ''' <summary>
    ''' Forced Length of airway if fixed
    ''' </summary>
    Private _length As Single

    ''' <summary>
    ''' number of parallel pathways to simulate as one
    ''' </summary>
    Private pathwaysValue As Integer

    ''' <summary>
    ''' A public field that other code reads and writes directly. The constructor starts it at
    ''' -1000, and no real area is negative, so a negative value here did not come from a cross
    ''' section.
    ''' </summary>
    Public _areaObstructed As Single

    ''' <summary>
    ''' Follows the same rule as the obstructed area: it starts at -1000, and no real perimeter
    ''' is negative.
    ''' </summary>
    Public _perimeterObstructed As Single

    ''' <summary>
    ''' Effective diameter of airway m
    ''' </summary>
    Private _diamEff As Single

    ''' <summary>
    ''' ByRef would let this constructor replace the caller's variable, but it only reads it.
    ''' The airway links this size back to its owner.
    ''' </summary>
    Public Sub New(ByRef airway As Airway)
        ' Set first, so the property calls below already see the owning airway.
        AirwayParent = airway

        ' Starts with no continuous obstruction, in m2.
        _obstr = 0.0
        ' No bit is set, so the roof, floor, left and right walls all keep their boundary
        ' effects.
        _exclude = 0
        ' Both obstructed values start far below zero, outside any real perimeter or area, so
        ' they cannot be mistaken for computed results.
        _perimeterObstructed = -1000
        _areaObstructed = -1000

        ' -1 is not a possible perimeter. _area, _length and _diamEff are not set here, so
        ' they start at 0, the Single default.
        perimeterValue = -1
        ' The default section is 1.5 m high and 1.5 m wide. For a rectangular shape that gives
        ' 1.5 × 1.5 = 2.25 m2.
        _height = 1.5
        _width = 1.5
        ' Set through the Length property rather than the _length field, so whatever the
        ' setter does runs during construction.
        Length = 1.5
        ' One pathway, so the airway is simulated as a single path rather than several in
        ' parallel.
        pathwaysValue = 1
    End Sub

    ''' <summary>
    ''' Perimeter m of airway cross section
    ''' </summary>
    <Description("Perimeter m of airway cross section")>
    Public Property _perimeter() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    ''' <summary>
    ''' Index to Airway Profile, 0=default
    ''' </summary>
    <Description("Index to Airway Profile, 0=default")>
    Private Property ProfileIndex() As Short
        Get
            Return 0
        End Get
        Set(ByVal Value As Short)
        End Set
    End Property

    Public ReadOnly Property Shape() As QualaTro.DRIVESHAPE
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Profile() As QualaTro.Profile
        Get
            Return Nothing
        End Get
    End Property

    Public Sub SetDefaultProfile(ByVal shape As QualaTro.DRIVESHAPE)
    End Sub

    Public Sub SetCustomProfile(ByVal index As Integer)
    End Sub

    ''' <summary>
    ''' return index into profile table
    ''' </summary>
    Public Function GetCustomProfileIndex() As Integer
        Return 0
    End Function

    Public Function GetProfileTag() As Integer
        Return 0
    End Function

    Public Sub SetProfileTag(ByVal tag As Integer)
    End Sub

    ''' <summary>
    ''' Maximum height of airway cross section
    ''' </summary>
    <Description("Maximum height of airway cross section")>
    Public Property Height() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    ''' <summary>
    ''' Maximum Width of airway cross section
    ''' </summary>
    <Description("Maximum Width of airway cross section")>
    Public Property Width() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    ''' <summary>
    ''' Bit wise exclusion of wall boundary effects Bit 1 = roof, Bit 2 = floor, Bit 3 = left, Bit 4 = right
    ''' </summary>
    <Description("Bit wise exclusion of wall boundary effects Bit 1 = roof, Bit 2 = floor, Bit 3 = left, Bit 4 = right")>
    Public Property WallExclude() As Integer
        Get
            Return 0
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

    ''' <summary>
    '''  Obstruction continuous along airway m2
    ''' </summary>
    <Description("Obstruction continuous along airway m2")>
    Public Property Obstruction() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    ''' <summary>
    ''' Forced Length of airway if fixed
    ''' </summary>
    <Description("Forced Length of airway if fixed")>
    Public Property Length() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    ''' <summary>
    ''' number of parallel pathways to simulate as one
    ''' </summary>
    <Description("number of parallel pathways to simulate as one")>
    Public Property _pathways() As Integer
        Get
            Return 0
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' number of parallel pathways to simulate as one
    ''' </summary>
    Public Property Pathways() As Integer
        Get
            Return 0
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' Area Obstructed m2 of the airway cross section
    ''' </summary>
    Public Function areaObstructed() As Single
        Return 0
    End Function

    ''' <summary>
    ''' PerimeterObst m of airway cross section
    ''' </summary>
    Public Function perimeterObstruct() As Single
        Return 0
    End Function

    ''' <summary>
    ''' get Obstructed perimeter
    ''' </summary>
    Public Function getPerimeterObstructed() As Single
        Return 0
    End Function

    ''' <summary>
    ''' get Obstructed perimeter
    ''' </summary>
    ''' <param name="type">shape</param>
    ''' <param name="top">top wall exclude</param>
    ''' <param name="floor">bottom wall exclude</param>
    ''' <param name="left">left wall exclude</param>
    ''' <param name="right">right wall exclude</param>
    Public Function getPerimeterObstructed(ByVal type As QualaTro.DRIVESHAPE, ByVal width As Single, ByVal height As Single, ByVal area As Single, _
                                           ByVal perimeter As Single, ByVal obstruction As Single, ByVal backfill As Single, _
                                           Optional ByVal top As Boolean = False, Optional ByVal floor As Boolean = False, Optional ByVal left As Boolean = False, _
                                           Optional ByVal right As Boolean = False) As Single
        ' The four wall flags are optional and default to False, so a call that leaves them
        ' out asks for no wall to be excluded.
        Return 0
    End Function

    ''' <summary>
    ''' get Obstructed Area
    ''' </summary>
    ''' <param name="type">shape</param>
    Public Function GetAreaObstructed(ByVal type As QualaTro.DRIVESHAPE, ByVal width As Single, ByVal height As Single, ByVal area As Single, _
                                      ByVal obstruction As Single, ByVal backfill As Single) As Single
        ' Unlike GetAreaTrue, this takes obstruction and backfill as required arguments.
        Return 0
    End Function

    Public Property wallTopExclude() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property wallFloor() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property wallLeft() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property wallRight() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property BackFill() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    ''' <summary>
    ''' Perimeter m of airway cross section
    ''' </summary>
    <Description("Perimeter m of airway cross section")>
    Public Property Perimeter() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    Public Function getPerimeterOriginal() As Single
        Return 0
    End Function

    ''' <summary>
    ''' gets the actual Perimeter of the airway cross section
    ''' </summary>
    ''' <param name="type">shape</param>
    Public Function GetPerimeterTrue(ByVal type As QualaTro.DRIVESHAPE, ByVal width As Single, ByVal height As Single, ByVal area As Single) As Single
        Return 0
    End Function

    ''' <summary>
    ''' Area m2 of the airway cross section
    ''' </summary>
    <Description("Area m2 of the airway cross section")>
    Public Property Area() As Single
        Get
            Return 0
        End Get
        Set(ByVal Value As Single)
        End Set
    End Property

    ''' <summary>
    ''' Takes the shape as an Integer, not a DRIVESHAPE. Obstruction and backfill default to 0,
    ''' so leaving them out passes no obstruction and no backfill.
    ''' </summary>
    Public Function GetAreaTrue(ByVal type As Integer, ByVal width As Single, ByVal height As Single, ByVal area As Single, Optional ByVal obstruction As Single = 0, Optional ByVal backfill As Single = 0) As Single
        Return 0
    End Function

    Public Function Clone(ByRef newAirway As Airway) As AirwaySize
        Clone = DirectCast(Me.MemberwiseClone, AirwaySize)
        Clone.AirwayParent = newAirway
    End Function

    ''' <summary>
    ''' sets values from another size
    ''' </summary>
    ''' <param name="sizeVal">AirwaySize</param>
    Public Sub SetAttributes(ByVal sizeVal As AirwaySize)
    End Sub

    ''' <summary>
    ''' Hydraulic Diameter (m) of airway
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property HydraulicDiameter() As Single
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' volume of the cylindrical shell around the airway
    ''' </summary>
    ''' <returns>volume m3 per meter of shell thickness</returns>
    Public ReadOnly Property GetShellVolume(ByVal shellThickness As Single) As Single
        Get
            ' A property with a parameter: it is read as GetShellVolume(thickness) and cannot
            ' be assigned.
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' effective diameter of airway m
    ''' </summary>
    Public ReadOnly Property EffectiveDiameter() As Single
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' volume m3
    ''' </summary>
    Public ReadOnly Property Volume() As Double
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property perimeterRock() As Double
        Get
            Return 0
        End Get
    End Property

End Class
