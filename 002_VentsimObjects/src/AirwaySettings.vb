''' <summary>
''' Default values for new airways and ducts in a model. Numeric members start at zero until set.
''' </summary>
Public Class AirwaySettings
    Private _ductAirTypeDefault As Int32
    Private _ductLeakageType As Int32
    Private _ductHeatTransferType As Int32

    ''' <summary>
    ''' Air Size Type for AirwayShape = [AirwayShape_path_rectangle]
    ''' </summary>
    Public Property AirwayShape As Int16
    ''' <summary>
    ''' Default friction factor for airways
    ''' </summary>
    Public Property KFactor As Single
    ''' <summary>
    ''' Cross-sectional area
    ''' </summary>
    Public Property Area As Single
    ''' <summary>
    ''' Height of cross section
    ''' </summary>
    Public Property Height As Single
    ''' <summary>
    ''' Width of cross section
    ''' </summary>
    Public Property Width As Single
    Public Property PrimaryDefaultLayer As Int16
    Public Property SecondaryDefaultLayer As Int16
    ''' <summary>
    ''' Perimeter of cross section
    ''' </summary>
    Public Property Perimeter As Single
    ''' <summary>
    ''' Roughness factor for air going up a shaft
    ''' </summary>
    Public Property KFactorShaft As Single
    ''' <summary>
    ''' Multiple required fan duty point flow by this to calculate recommended fan flow rate
    ''' </summary>
    Public Property FanRecommendationFactor As Single
    ''' <summary>
    ''' Default air type for airways
    ''' </summary>
    Public Property AirTypeDefault As Int16
    ''' <summary>
    ''' Diameter of airway - used when shape is circle
    ''' </summary>
    Public Property Diameter As Single
    ''' <summary>
    ''' The minimum recirculation checks are stored both as a ratio and as an absolute flow value.
    ''' </summary>
    Public Property recirculationMinQRatio As Single
    Public Property recirculationMinQValue As Single
    Public Property OneWayFlowBackResistance As Single

    ''' <summary>
    ''' The duct defaults are Int32, while AirTypeDefault is Int16. A duct value copied into the
    ''' airway setting must fit the Int16 range.
    ''' </summary>
    Public Property DuctAirTypeDefault As Int32
        Get
            Return _ductAirTypeDefault
        End Get
        Set(ByVal value As Int32)
            _ductAirTypeDefault = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by a private field, so an unset duct leakage type reads as 0.
    ''' </summary>
    Public Property DuctLeakageType As Int32
        Get
            Return _ductLeakageType
        End Get
        Set(ByVal value As Int32)
            _ductLeakageType = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by a private field, so an unset duct heat transfer type reads as 0.
    ''' </summary>
    Public Property DuctHeatTransferType As Int32
        Get
            Return _ductHeatTransferType
        End Get
        Set(ByVal value As Int32)
            _ductHeatTransferType = value
        End Set
    End Property

    Public Property FanFixTotalEfficiency As Single
    Public Property MotorEfficiency As Single
End Class
