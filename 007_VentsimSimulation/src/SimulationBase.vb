' SimulationBase is the abstract parent that a simulation type derives from: the subclass supplies
' RunSimulation and shares the helpers here for airways, heat flow, waterways, gases and sensor
' scripts. Only two members reach other objects. RemoveAirway forwards to the Simulation held in
' simulator, and GetAirway reads Model.Airways directly. The remaining helpers return a fixed
' True, 0 or Nothing, so callers of those that return Nothing must check for it before using the
' result.
Imports VentsimObjects
Imports VentsimGraph
Imports QualaTro
Imports System.Collections.Generic
Imports System.Collections
Imports System.Drawing

Public MustInherit Class SimulationBase


    ''' <summary>
    ''' This must be set before RemoveAirway is called, because that method dereferences it with no
    ''' check.
    ''' </summary>
    Protected simulator As Simulation                                       ' Reference to the Simulator object

    Public gPseudoHelp() As PointF

    Public paused As Boolean

    Private cancelFlag As Boolean
    Private airflowConfidenceFlag As Boolean
    Private heatSensitivityFlag As Boolean
    Friend SimulationCanceled As Boolean

    ''' <summary>
    ''' This is a public list of scripted sensor entries. It is separate from sensorInVentsim, whose
    ''' getter returns Nothing.
    ''' </summary>
    Public sensorScript As List(Of TypeVentsimSensor)

#Region "Functions to Overload"
    Public ReadOnly Property SimulationState() As SimulationState
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The base getter returns True regardless of what was assigned, and the setter stores nothing.
    ''' A subclass can override both.
    ''' </summary>
    Public Overridable Property CancelSimulation As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Each concrete subclass must supply the run and report its outcome as a Boolean.
    ''' </summary>
    Public MustOverride Function RunSimulation() As Boolean
#End Region

    Public Sub New(ByRef simulator As Simulation)
    End Sub

#Region "Airway stuff"
    ''' <summary>
    ''' Being Shared, it needs no instance. The index must be a valid position in Model.Airways,
    ''' which is read directly rather than through simulator.
    ''' </summary>
    Public Shared ReadOnly Property GetAirway(index As Integer) As Airway
        Get
            Return Model.Airways(index)
        End Get
    End Property

    Public Sub ApplyAllPresets()

    End Sub

    ''' <summary>
    ''' Being Friend, it can only be called from this assembly. The ByRef Airway is passed straight
    ''' on to simulator.RemoveAirway.
    ''' </summary>
    Friend Sub RemoveAirway(ByRef a As Airway)
        'remove airway from ventsim
        simulator.RemoveAirway(a)
    End Sub


#End Region

#Region "Waterways"

    Friend Function GetMaxWaterwayCrossSectionArea() As Single
        Return 0

    End Function

#End Region

#Region "Recirculation"

    Public Function CheckDirection() As Boolean
        ' checks direction of flow based on pressure drop
        Return True
    End Function


    Public Sub addEventForEPA(ByRef i As Integer, ByRef eventEPA As EPAEventType, Optional ByRef turningOnFix As Boolean = True)
    End Sub
#End Region

#Region "Heat/WB/Moisture Transfer"
    ''' <summary>
    ''' Returns the direction of airflow given 2 nodes
    ''' </summary>
    Friend Function GetAirwayDirection(a As Integer, b As Integer, ByRef meshArray() As typeAirwayMeshStructure) As typeAirwayDirection

        Return Nothing

    End Function

    ''' <summary>
    ''' Returns the Airway Connection Point to the other airway
    ''' </summary>
    Friend Function GetAirwayAirwayConnectionPoint(fromAirway As Integer, toAirway As Integer) As Integer
        ' The return type is Integer, so returning Nothing gives callers 0.
        Return Nothing

    End Function

    ''' <summary>
    ''' Returns the if an Airway is upstream of the WB node for each connection
    ''' </summary>
    Friend Function GetAirwayUpstreamWB(airwayIndexSource As Integer) As Boolean()
        ' The Nothing result is a null array, so indexing it per connection throws. Callers must
        ' test for Nothing first.
        Return Nothing
    End Function


    Public Function GetDuctAirwayHeatTransfer(index As Integer) As TypeOfHeatFlow
        Return Nothing
    End Function

    Public Function DuctHeatTransferFromAirway(ByRef airwayIndex As Integer) As TypeOfHeatFlow
        Return Nothing
    End Function

    Public Function DuctHeatTransferToDuct(ByRef ductIndex As Integer) As TypeOfHeatFlow
        Return Nothing
    End Function

    Public Function GetWaterwayAirwayHeatTransfer(index As Integer) As TypeOfHeatFlow
        Return Nothing
    End Function

    Public Function zeroHeatFlow() As TypeOfHeatFlow
        Return Nothing
    End Function

    Public Function GetGeothermalHeatW(index As Integer, point As Single, [dynamic] As Boolean) As TypeOfHeatFlow
        Return Nothing
    End Function

    ' Given a heat simulation, a ventsim airway, and whether turning on or off, either add or remove the heat source in the airway
    Friend Sub SetSimulationAirwayHeatSource(index As Integer, point As Single, [dynamic] As Boolean)
    End Sub

    Friend Function GetAirwayConditions(a As Double,
                                         p As Double,
                                         f As Double,
                                         s As Double,
                                         x As Double,
                                         Optional ByVal computeWBDepDiff As Boolean = False) As TypeAirPyschro
        Return Nothing
    End Function

    Public Property RunAirflowConfidence As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Property RunHeatSensitivity As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
#End Region

#Region "Recirculation results"

#End Region

#Region "Setting Concentrations"

    Friend Sub SetConcentrations(Optional resetAll As Boolean = False)
    End Sub

#End Region

#Region "Waterways"

    Private Function ComputeWaterwayFlowConditions(a As Double, b As Double, c As Double) As TypeAirPyschro
        Return Nothing
    End Function

    ''' <summary>
    ''' Given a heat simulation, an airway, compute flow conditions as if direction based on adjacent node
    ''' </summary>
    Public Function WaterwayHeatTransferToAirway(ByRef airwayIndex As Integer) As TypeOfHeatFlow

        Return Nothing
    End Function

    Private Sub GetWaterwayProperties(wp As WaterwayProperties)

    End Sub

    ''' <summary>
    ''' It returns 0 for any pressure and bulb temperatures, and none of the ByRef arguments is
    ''' changed.
    ''' </summary>
    Private Function LatentEnthalpy(ByRef pressure As Double,
                                    ByRef dryBulb As Double,
                                    ByRef wetBulb As Double) As Double
        Return 0
    End Function
#End Region

#Region "Gases"
    Public Sub SetSimulationGases()
    End Sub

#End Region

#Region "Sensors"

#End Region

#Region "Script Sim"
    ' Return sensor setting at the time provided. If remove then delete from the list.
    Public Function GetSensorScript(timeValue As DateTime, remove As Boolean) As List(Of TypeVentsimSensor)

        ' Nothing here means no list at all, not an empty one. A For Each over the result throws,
        ' so test it first; the Double-time overload behaves the same.
        Return Nothing
    End Function

    ' Return sensor setting at the time provided. If remove then delete from the list.
    Public Function GetSensorScript(timeValue As Double, remove As Boolean) As List(Of TypeVentsimSensor)

        Return Nothing
    End Function

    Public Property sensorInVentsim As List(Of TypeVentsimSensor)
        Get
            Return Nothing
        End Get
        Set(value As List(Of TypeVentsimSensor))
        End Set
    End Property


    Public Sub AddSensorsToModel(ImportSensorList As List(Of TypeVentsimSensor))


    End Sub

    ''' <summary>
    ''' It returns Nothing whatever sensor and sensorRow hold, so the merged result must be checked
    ''' before use.
    ''' </summary>
    Public Function Merge(sensor As TypeVentsimSensor, sensorRow As TypeVentsimSensor) As TypeVentsimSensor
        Return Nothing
    End Function

    ''' <summary>
    ''' ApplySensors is overloaded. This form takes an index and returns no value, while the
    ''' parameterless form reports True.
    ''' </summary>
    Public Sub ApplySensors(i As Integer)
    End Sub

    Public Function ApplySensors() As Boolean
        Return True
    End Function
#End Region
    ''' <summary>
    ''' This groups three Double values into a reference-type key. Equality is decided by
    ''' PsycroKeyComparer rather than by reference.
    ''' </summary>
    Public Class PsycroKey
        Public p As Double
        Public Sadded As Double
        Public Xadded As Double
    End Class

    ''' <summary>
    ''' It reports every pair as equal and every hash as 0. A Dictionary or HashSet given this
    ''' comparer therefore treats all PsycroKey instances as one key and holds at most one entry.
    ''' </summary>
    Public Class PsycroKeyComparer
        Implements IEqualityComparer(Of PsycroKey)

        Private Function KeysEqual(x As PsycroKey, y As PsycroKey) As Boolean Implements IEqualityComparer(Of PsycroKey).Equals
            Return True
        End Function

        Private Function GetKeyHashCode(obj As PsycroKey) As Integer Implements IEqualityComparer(Of PsycroKey).GetHashCode
            Return 0
        End Function

    End Class

End Class
