''' <summary>
''' Holds the state of a waterway that belongs to an airway. This covers an index and associated
''' waterway number, inflow and outflow temperatures, flow volume, a source flag and how temperature
''' is decided. It also keeps sensible and latent heat-transfer values with stored copies. Geometry
''' and flow quantities are parameterized properties that take an Airway, so one waterway can be
''' evaluated against any airway passed in. The class implements ICloneable and can save to and load
''' from split strings.
''' </summary>
<System.ComponentModel.Description("waterway properties")>
Public Class WaterwayProperties

    Implements ICloneable

    Public Index As Int32
    Private _temperature As Double
    Private _flowVelocity As Double
    Public AssociatedWaterway As Int32
    Public TemperatureIn As Double
    Public TemperatureOut As Double
    Public FlowVolume As Double
    Public IsASource As Boolean
    Public TemperatureMethod As theTemperatureIs
    Private _sensibleW As Double
    Private _latentW As Double

    Public ReadOnly Property Temperature As Double
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' The members take the values 0, 1 and 2 in order, so TemperatureMethod starts as constant
    ''' until it is set.
    ''' </summary>
    Enum theTemperatureIs
        constant
        interpolated
        calculated
    End Enum

    Public Overloads Function ToStringSave() As String
    End Function

    ''' <summary>
    ''' The array is passed ByRef, so the method could replace the caller's array variable as well
    ''' as read its elements.
    ''' </summary>
    Public Sub FromStringLoad(ByRef splitFileString As String())

    End Sub

    Public Sub resetHeatTransfer()

    End Sub

    Public Sub updateWaterway(temperatureIn As Double, temperatureOut As Double, flowVolume As Double, tempMethod As theTemperatureIs, waterSource As Boolean)

    End Sub

    ''' <summary>
    ''' Empty waterway constructor
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Waterway parameters for a new waterway, no heat transfer
    ''' </summary>
    Public Sub New(ByVal i As Int32, ByVal waterwayIndex As Int32, ByVal temperatureIn As Double, ByVal temperatureOut As Double, ByVal flowVolume As Double, ByVal tempMeth As theTemperatureIs, ByVal waterSource As Boolean)

    End Sub

    Public Sub New(ByVal i As Int32, ByVal partnerIndex As Int32, ByRef partner As WaterwayProperties)

    End Sub

    Public Sub New(ByVal i As Int32, ByVal partnerIndex As Int32, ByRef partner As WaterwayProperties, sensible As Double, latent As Double)

    End Sub

    ''' <summary>
    ''' This returns Object as ICloneable requires, so callers cast the result back to
    ''' WaterwayProperties.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone

    End Function


    ''' <summary>
    ''' As auto-properties, these two keep their own hidden backing fields, _HeatTransferSensibleW
    ''' and _HeatTransferLatentW. Those are separate from the private _sensibleW and _latentW
    ''' declared above.
    ''' </summary>
    Public Property HeatTransferSensibleW As Double

    Public Property HeatTransferLatentW As Double

    ''' <summary>
    ''' Because this is the Default member, waterway(airway) reads the surface area for that airway
    ''' without naming the property.
    ''' </summary>
    Default Public ReadOnly Property SurfaceArea(airway As Airway) As Double
        Get

        End Get
    End Property

    Private ReadOnly Property WettedPerimeter(ByVal airway As Airway) As Double
        Get

        End Get
    End Property

    Private ReadOnly Property HydraulicDiameter(ByVal airway As Airway) As Double
        Get

        End Get
    End Property

    Private ReadOnly Property ContactFactor(ByVal airway As Airway) As Double
        Get

        End Get
    End Property

    ''' <summary>
    ''' This is a public overload by parameter: velocity is read per airway, apart from the private
    ''' _flowVelocity field.
    ''' </summary>
    Public ReadOnly Property FlowVelocity(ByVal airway As Airway) As Double
        Get

        End Get
    End Property

    Public ReadOnly Property Density As Double
        Get

        End Get
    End Property

    Public ReadOnly Property SpecificHeat As Double
        Get

        End Get
    End Property

    Public ReadOnly Property DeltaT As Double
        Get

        End Get
    End Property

    ''' <summary>
    ''' These are ordinary auto-properties that start at 0 and are independent of
    ''' HeatTransferSensibleW and HeatTransferLatentW unless code copies between them.
    ''' </summary>
    Public Property storeHeatTransferSensibleW As Double

    Public Property storeHeatTransferLatentW As Double

End Class
