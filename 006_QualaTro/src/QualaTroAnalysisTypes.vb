' Holds two value types used for analysis results. TypeCombustibles is a serializable record of
' one fuel's combustion data: heat of combustion, density, oxygen demand per kilogram and the mass
' fraction of each product. Its = operator treats two records as the same fuel when the name and
' Guid match exactly and the numbers agree within tolerances. TypeDataValue describes how one
' result quantity is offered to the user: in the drop-down menu, in the colour legend, with a
' format string, a unit and tooltip text.
Imports System.Drawing
Imports System
Imports System.Math
Imports System.Runtime.CompilerServices

#Region "additional results for analysis purposes"


''' <summary>
''' Being a Structure, assignment copies every field, including the Guid, so a copy still compares
''' equal to its source under the = operator below until one of them is changed beyond the
''' tolerances.
''' </summary>
<Serializable()> _
Public Structure TypeCombustibles
    Private _name As String
    Private _sortOrder As Single
    Private _nameDescription As String
    Private _heatCombustionMJ As Single
    ''' <summary>
    ''' Backing field of the density property, in kg per cubic metre, so reading the field directly
    ''' or through the property gives the same value.
    ''' </summary>
    Public _density As Single
    Private _stoichO2perKG As Single
    Private _yCO2 As Single
    Private _yCOmax As Single
    Private _yCOmin As Single
    Private _ySoot As Single
    Private _yCH4 As Single
    Private _yH2O As Single
    Private _yNH3 As Single
    Private _yNOX As Single
    Public mergeIndex As Integer
    ''' <summary>
    ''' Identity of the combustible: the argument constructor gives each value a fresh Guid, and =
    ''' requires an exact match, so the numeric tolerances only matter between copies of one value.
    ''' </summary>
    Private _guid As Guid

    ''' <summary>
    ''' name of combustible
    ''' </summary>
    ''' <remarks></remarks>
    Public Property name As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property
    ''' <summary>
    ''' ordering of combustible
    ''' </summary>
    ''' <remarks></remarks>
    Public Property sortOrder As Single
        Get
            Return _sortOrder
        End Get
        Set(ByVal value As Single)
            _sortOrder = value
        End Set
    End Property
    ''' <summary>
    ''' long name detail of combustible
    ''' </summary>
    ''' <remarks></remarks>
    Public Property nameDescription As String
        Get
            Return _nameDescription
        End Get
        Set(ByVal value As String)
            _nameDescription = value
        End Set
    End Property
    ''' <summary>
    ''' combustible total heat on combustion
    ''' </summary>
    ''' <remarks></remarks>
    Public Property heatCombustionMJ As Single
        Get
            Return _heatCombustionMJ
        End Get
        Set(ByVal value As Single)
            _heatCombustionMJ = value
        End Set
    End Property
    ''' <summary>
    ''' combustible density (kg per cubic metre)
    ''' </summary>
    ''' <remarks></remarks>
    Public Property density As Single
        Get
            Return _density
        End Get
        Set(ByVal value As Single)
            _density = value
        End Set
    End Property
    ''' <summary>
    ''' combustible oxygen required per mass
    ''' </summary>
    ''' <remarks></remarks>
    Public Property stoichO2perKG As Single
        Get
            Return _stoichO2perKG
        End Get
        Set(ByVal value As Single)
            _stoichO2perKG = value
        End Set
    End Property
    ''' <summary>
    ''' mass fraction carbon dioxide produced on combustion
    ''' </summary>
    ''' <remarks></remarks>
    Public Property yCO2 As Single
        Get
            Return _yCO2
        End Get
        Set(ByVal value As Single)
            _yCO2 = value
        End Set
    End Property
    ''' <summary>
    ''' max mass fraction carbon monoxide
    ''' </summary>
    ''' <remarks></remarks>
    Public Property yCOmax As Single
        Get
            Return _yCOmax
        End Get
        Set(ByVal value As Single)
            _yCOmax = value
        End Set
    End Property
    ''' <summary>
    ''' min mass fraction carbon monoxide
    ''' </summary>
    ''' <remarks></remarks>
    Public Property yCOmin As Single
        Get
            Return _yCOmin
        End Get
        Set(ByVal value As Single)
            _yCOmin = value
        End Set
    End Property
    ''' <summary>
    ''' mass fraction smoke
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ySoot As Single
        Get
            Return _ySoot
        End Get
        Set(ByVal value As Single)
            _ySoot = value
        End Set
    End Property
    ''' <summary>
    ''' mass fraction methane
    ''' </summary>
    ''' <remarks></remarks>
    Public Property yCH4 As Single
        Get
            Return _yCH4
        End Get
        Set(ByVal value As Single)
            _yCH4 = value
        End Set
    End Property
    ''' <summary>
    ''' mass fraction water
    ''' </summary>
    ''' <remarks></remarks>
    Public Property yH2O As Single
        Get
            Return _yH2O
        End Get
        Set(ByVal value As Single)
            _yH2O = value
        End Set
    End Property
    ''' <summary>
    ''' mass fraction ammonia
    ''' </summary>
    ''' <remarks></remarks>
    Public Property yNH3 As Single
        Get
            Return _yNH3
        End Get
        Set(ByVal value As Single)
            _yNH3 = value
        End Set
    End Property
    ''' <summary>
    ''' mass fraction NOx
    ''' </summary>
    ''' <remarks></remarks>
    Public Property yNOX As Single
        Get
            Return _yNOX
        End Get
        Set(ByVal value As Single)
            _yNOX = value
        End Set
    End Property
    ''' <summary>
    ''' unique identifier of combustible
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Guid() As Guid
        Get
            Return _guid
        End Get
        Set(ByVal Value As System.Guid)
            _guid = Value
        End Set
    End Property


    ''' <summary>
    ''' Sets every property through its setter, then assigns a new Guid, so two values built from
    ''' identical arguments still differ under =. The argument yNH4 is stored in yNH3. A value made
    ''' with New and no arguments skips this constructor and keeps every field at its default.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal NameDescrition As String, ByVal sortOrder As Single, ByVal heatCombustionMJ As Single, ByVal Density As Single, ByVal Stoich As Single, ByVal YCO2 As Single, ByVal YCOMAX As Single, ByVal YCOMIN As Single, ByVal YSOOT As Single, ByVal yCH4 As Single, ByVal yH2O As Single, ByVal yNH4 As Single, ByVal yNOX As Single)
        Me.name = Name
        Me.nameDescription = NameDescrition
        Me.sortOrder = sortOrder
        Me.heatCombustionMJ = heatCombustionMJ
        Me.density = Density
        Me.stoichO2perKG = Stoich
        Me.yCO2 = YCO2
        Me.yCOmax = YCOMAX
        Me.yCOmin = YCOMIN
        Me.ySoot = YSOOT
        Me.yCH4 = yCH4
        Me.yH2O = yH2O
        Me.yNH3 = yNH4
        Me.yNOX = yNOX
        Me.Guid = System.Guid.NewGuid
    End Sub
#Region "typeCombustibles isequal operator"
    ''' <summary>
    ''' Defined as the exact negation of =, so the two operators always agree.
    ''' </summary>
    Public Shared Operator <>(ByVal c As TypeCombustibles, ByVal d As TypeCombustibles) As Boolean
        Return Not (c = d)
    End Operator
    ''' <summary>
    ''' Name and Guid must match exactly and heat of combustion may differ by less than 1. Density
    ''' and stoichO2perKG may differ by less than 10% of d's value, so swapping the operands can
    ''' change the result. Each mass fraction may differ by less than 0.01. Example: c.density 1.05
    ''' and d.density 1.0 give 0.05/1.0 = 0.05, which is within the limit. If d.density or
    ''' d.stoichO2perKG is 0, the division gives infinity or NaN and the result is False.
    ''' </summary>
    Public Shared Operator =(ByVal c As TypeCombustibles, ByVal d As TypeCombustibles) As Boolean
        Return (c.name = d.name _
                AndAlso c.Guid = d.Guid _
                AndAlso (Math.Abs(c.heatCombustionMJ - d.heatCombustionMJ) < 1) _
                AndAlso ((Math.Abs(c.density - d.density) / d.density) < 0.1) _
                AndAlso ((Math.Abs(c.stoichO2perKG - d.stoichO2perKG) / d.stoichO2perKG) < 0.1) _
                AndAlso ((Math.Abs(c.yCO2 - d.yCO2)) < 0.01) _
                AndAlso ((Math.Abs(c.yCOmin - d.yCOmin)) < 0.01) _
                AndAlso ((Math.Abs(c.yCOmax - d.yCOmax)) < 0.01) _
                AndAlso ((Math.Abs(c.ySoot - d.ySoot)) < 0.01) _
                AndAlso ((Math.Abs(c.yCH4 - d.yCH4)) < 0.01) _
                AndAlso ((Math.Abs(c.yH2O - d.yH2O)) < 0.01) _
                AndAlso ((Math.Abs(c.yNH3 - d.yNH3)) < 0.01) _
                AndAlso ((Math.Abs(c.yNOX - d.yNOX)) < 0.01))

    End Operator

#End Region
End Structure
#End Region


''' <summary>
''' Describes one displayable result quantity: whether it appears as data, whether it appears in the
''' colour legend, and how its value is formatted and labelled.
''' </summary>
Public Structure TypeDataValue
    Dim name As String 'normal text description 
    Dim dataDescription As String ' for tooltop help
    Dim showAsData As Boolean
    Dim showAsColour As Boolean
    ''' <summary>
    ''' spreadWidth, spreadOrder, spreadSheetSelected, staticSelected and dataRange are not set by
    ''' the constructor, so they start at 0 or Nothing until assigned directly.
    ''' </summary>
    Dim spreadWidth As Integer
    Dim spreadOrder As Integer
    Dim invertColour As Boolean
    Dim multiPosition As Boolean
    Dim spreadSheetSelected As Integer
    Dim staticSelected As Integer
    Dim dataRange() As Integer
    Dim format As String
    Dim unitNumber As uT

    ''' <summary>
    ''' Maps arguments onto fields by meaning rather than by name: includeInDropDownMenu goes to
    ''' showAsData, includeInColourLegend to showAsColour, multipos to multiPosition, stringFormat
    ''' to format, unitType to unitNumber and description to dataDescription. invertColour stays
    ''' False unless invertColours is passed.
    ''' </summary>
    Public Sub New(n As String, includeInDropDownMenu As Boolean, includeInColourLegend As Boolean, multipos As Boolean, stringFormat As String, unitType As uT, description As String, Optional invertColours As Boolean = False)
        name = n
        showAsData = includeInDropDownMenu
        showAsColour = includeInColourLegend
        invertColour = invertColours
        multiPosition = multipos
        format = stringFormat
        unitNumber = unitType
        dataDescription = description

    End Sub
End Structure
