' Holds one model's default configuration as public per-category settings objects, alongside
' search strings, a background picture, a currency string and load-time flags. The owning
' VentSimModel is passed to the constructor and kept through Parent, linking these defaults back
' to their model.
Imports QualaTro
Public Class DefaultSettings
    Public ContaminantSettings As ContaminantSettings
    Public HeatSettings As HeatSettings
    Public EscapeSettings As EscapewaySettings
    Public Environment As EnvironmentSettings
    Public PipeEnvironment As PipeEnvironment
    Public AirwaySettings As AirwaySettings
    Public AirFlowSettings As AirFlowSettings
    Public AirFlowConfidenceSettings As AirflowConfidenceSettings
    Public Power As PowerSettings
    Public Mining As MiningSettings
    Public PumpSimSettings As PumpSimSettings
    Public GraphicsSettings As GraphicsSettings
    Public gFindTypeString As String
    Public gFindInputString As String
    Public LiveViewSettings As LiveViewSettings
    Public VentLogSettings As TypeSensorClass
    Public SensorSettings As TypeSensorClass
    Public ThermalFlyWheel As ThermalFlyWheelSettings
    Private _backgroundPicture As IconPicture

    Public Property BackgroundPicture() As IconPicture
        Get
            Return _backgroundPicture
        End Get
        Set(ByVal Value As IconPicture)
            _backgroundPicture = Value
        End Set
    End Property

    Dim _parent As VentSimModel
    ''' <summary>
    ''' Stores the owning model through the Parent property; the constructor creates none of the
    ''' settings objects, so those fields stay Nothing after construction.
    ''' </summary>
    Sub New(ByRef model As VentSimModel)
        Parent = model
    End Sub
    Public Property Parent() As VentSimModel
        Get
            Return _parent
        End Get
        Set(ByVal value As VentSimModel)
            _parent = value
        End Set
    End Property

    ''' <summary>
    ''' Airflow and heat simulation on load, and mass flow, all start enabled on every new instance.
    ''' </summary>
    Public Property SimulateAirflowOnLoad As Boolean = True

    Public Property SimulationHeatOnLoad As Boolean = True
    Public Property UseMassFlow As Boolean = True
    Public Property Currency As String

    Public Sub Clear()

    End Sub
End Class
