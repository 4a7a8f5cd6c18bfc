' Holds one set of preset type indexes and an AirwayFunction value for an airway, each kept in a
' private backing field and returned or replaced as is. No setter validates or clamps, so any
' value is stored unchanged, including an index with no matching preset. The Description
' attributes carry the meaning of the zero and negative codes as metadata that
' System.ComponentModel can read, for example through TypeDescriptor or a PropertyGrid.
Imports System.ComponentModel

Imports QualaTro

Public Class PresetValues
    Implements ICloneable
    ''' <summary>
    ''' Friend, so only code in the same assembly can reach the linked Airway through this field.
    ''' </summary>
    Friend Airway As Airway


    Private _AirwayFunction As AirwayFunction
    Public Property AirwayFunction As AirwayFunction
        Get
            Return _AirwayFunction
        End Get
        Set(ByVal value As AirwayFunction)
            _AirwayFunction = value
        End Set
    End Property

    ''' <summary>
    ''' Integer rather than Short, unlike most indexes here, so it holds the full Int32 range. The
    ''' special modes use negative codes, and positive values index into the resistance type list.
    ''' </summary>
    Private _ResistanceType As Integer
    <Description("Index to Resistance Types, 0 = auto, -1 = custom, -2 = orifice, -3 = linear, -7 = regulator")> _
    Public Property ResistanceType As Integer
        Get
            Return _ResistanceType
        End Get
        Set(ByVal value As Integer)
            _ResistanceType = value
        End Set
    End Property

    ''' <summary>
    ''' Short backing field, so under default overflow checking an Integer outside -32768 to 32767
    ''' fails with an OverflowException when it is converted, before the setter runs.
    ''' </summary>
    Private _HeatType As Short
    <Description("Index to Heat, moisture and diesel preset type, 0 = auto, -1 = custom")> _
    Public Property HeatType As Short
        Get
            Return _HeatType
        End Get
        Set(ByVal value As Short)
            _HeatType = value
        End Set
    End Property

    ''' <summary>
    ''' Here 0 means custom, whereas every other index in this class uses 0 for auto, none or
    ''' default, so a check that treats 0 as the default would misread this one.
    ''' </summary>
    Private _TunnelType As Short
    <Description("Index to Shape, size and friction factor tunnel type, 0 = custom")> _
    Public Property TunnelType As Short
        Get
            Return _TunnelType
        End Get
        Set(ByVal value As Short)
            _TunnelType = value
        End Set
    End Property

    Private _KFactorType As Short
    <Description("Index to Friction factor type, 0 = auto, -1 = custom")> _
    Public Property KFactorType As Short
        Get
            Return _KFactorType
        End Get
        Set(ByVal value As Short)
            _KFactorType = value
        End Set
    End Property

    Private _LeakageType As Short
    <Description("Index to Leakage Type, 0 = none, -1 = custom")> _
    Public Property LeakageType As Short
        Get
            Return _LeakageType
        End Get
        Set(ByVal value As Short)
            _LeakageType = value
        End Set
    End Property

    Private _ShockType As Short
    <Description("Shock Loss type, 0 = auto, -1 = custom")> _
    Public Property ShockType As Short
        Get
            Return _ShockType
        End Get
        Set(ByVal value As Short)
            _ShockType = value
        End Set
    End Property

    Private _RockType As Short
    <Description("Index to Rock mass properties type, 0 = auto, -1 = custom")> _
    Public Property RockType As Short
        Get
            Return _RockType
        End Get
        Set(ByVal value As Short)
            _RockType = value
        End Set
    End Property

    Private _WetType As Short
    <Description("Index to Wetness fraction type, 0 = auto, -1 = custom")> _
    Public Property WetType As Short
        Get
            Return _WetType
        End Get
        Set(ByVal value As Short)
            _WetType = value
        End Set
    End Property

    Private _GasType As Short
    <Description("Index to Gas mixture type, 0=none")> _
    Public Property GasType As Short
        Get
            Return _GasType
        End Get
        Set(ByVal value As Short)
            _GasType = value
        End Set
    End Property

    ''' <summary>
    ''' The backing field is named _FireType but serves the ventFirePreset property, so a search for
    ''' either name finds only half of the pair.
    ''' </summary>
    Private _FireType As Integer
    <Description("Index to Ventfire Script Type, 0=none")> _
    Public Property ventFirePreset As Integer
        Get
            Return _FireType
        End Get
        Set(ByVal value As Integer)
            _FireType = value
        End Set
    End Property

    Private _FuelSourceType As Short
    <Description("Index to Fuel Source Type, 0=none")> _
    Public Property FuelSourceType As Short
        Get
            Return _FuelSourceType
        End Get
        Set(ByVal value As Short)
            _FuelSourceType = value
        End Set
    End Property

    Private _DuctHeatTransferType As Short
    <Description("Index to Duct Heat Transfer Type, 0=default")> _
    Public Property DuctHeatTransferType As Short
        Get
            Return _DuctHeatTransferType
        End Get
        Set(ByVal value As Short)
            _DuctHeatTransferType = value
        End Set
    End Property

    Sub New(ByRef airway As Airway)

    End Sub

    ''' <summary>
    ''' Implements ICloneable.Clone, so the result is typed Object and a caller must cast it back to
    ''' PresetValues.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return Nothing
    End Function

End Class
