' Holds the per-airway state objects of a ventilation model and the model-wide airflow simulation
' settings. FlowDesign stores fixed pressure, flow, power, mass and gas inputs. ContaminantsState
' stores concentration, dust, timing and recirculation values. HeatState accumulates heat and
' moisture counts and works out heat rates from them. Each per-airway object keeps its owning
' Airway and reaches model data through parent.Parent, such as settings, parameters and the vmath
' helper. Clone copies only writable properties, by reflection, onto a new instance bound to
' another airway, so public fields are not copied.
Imports System.ComponentModel
Imports QualaTro

Public Class FlowDesign
    ''' <summary>
    ''' This is a field, not a property, so the reflection loop in Clone never sees it; the copy is
    ''' bound to newAirway through the constructor instead.
    ''' </summary>
    Friend parent As Airway

    Sub New(ByRef airway As Airway)
        parent = airway
    End Sub

    Private _PressureFix As Single
    <Description("Fixed pressure Pa in airway, +ve increase pressure/flow  -ve retard pressure / flow")>
    Public Property PressureFix As Single
        Get
            Return _PressureFix
        End Get
        Set(value As Single)
            _PressureFix = value
        End Set
    End Property

    Private _QuantityFix As Single
    <Description("Fixed airflow m3/s in airway")>
    Public Property QuantityFix As Single
        Get
            Return _QuantityFix
        End Get
        Set(value As Single)
            _QuantityFix = value
        End Set
    End Property

    Private _powerFix As Single
    <Description("Fixed power kW of equivalent fan in airway")>
    Public Property PowerFix As Single
        Get
            Return _powerFix
        End Get
        Set(value As Single)
            _powerFix = value
        End Set
    End Property

    Private _massFix As Double
    <Description("mass flow fixed amount kg/s")>
    Public Property MassFix As Double
        Get
            Return _massFix
        End Get
        Set(value As Double)
            _massFix = value
        End Set
    End Property

    Private _GasLinearFlow As Single
    <Description("gas flow l/second/100m introduced into an airway")>
    Public Property GasLinearFlow As Single
        Get
            Return _GasLinearFlow
        End Get
        Set(value As Single)
            _GasLinearFlow = value
        End Set
    End Property

    ''' <summary>
    ''' Divides the fixed power by the motor efficiency and then by the fan efficiency from the
    ''' model's airway settings; for example, 100 kW at 0.9 and 0.75 gives 100 / 0.9 / 0.75 ≈ 148.1
    ''' kW.
    ''' </summary>
    <Description(" total power drawn including motor inefficiences")>
    Public ReadOnly Property GetPowerElectricalTotal As Double
        Get
            ' VB names are case-insensitive, so _PowerFix is the _powerFix field behind PowerFix.
            Return _PowerFix / parent.Parent.DefaultSettings.AirwaySettings.MotorEfficiency / parent.Parent.DefaultSettings.AirwaySettings.FanFixTotalEfficiency
        End Get
    End Property

    Public ReadOnly Property GetPressureFixed As Single
        Get
            Return _PressureFix
        End Get
    End Property

    ''' <summary>
    ''' True when either a fixed volume flow or a fixed mass flow is set; a fixed pressure or fixed
    ''' power alone gives False.
    ''' </summary>
    Public Function IsFixFlowNotZero() As Boolean
        Return _QuantityFix <> 0 OrElse _massFix <> 0
    End Function

    ''' <summary>
    ''' Builds a FlowDesign owned by newAirway, then copies each readable and writable property
    ''' value from this instance onto it.
    ''' </summary>
    Public Function Clone(ByRef newAirway As Airway) As FlowDesign
        Dim myType As Type = Me.GetType
        Dim newFD As FlowDesign = New FlowDesign(newAirway)

        For Each prop As Reflection.PropertyInfo In
                  myType.GetProperties(
                          Reflection.BindingFlags.NonPublic Or
                          Reflection.BindingFlags.Public Or
                          Reflection.BindingFlags.SetProperty Or
                          Reflection.BindingFlags.Instance)

            ' The CanWrite test skips the read-only GetPowerElectricalTotal and GetPressureFixed,
            ' which would throw if SetValue were called on them; the remaining values are Single
            ' and Double, so the copy shares no state with the source.
            If prop.CanWrite Then prop.SetValue(newFD, prop.GetValue(Me, Nothing), Nothing)
        Next

        Return newFD
    End Function
End Class

Public Class ContaminantsState
    Friend Property parent As Airway
    ''' <summary>
    ''' A public field rather than a property, so Clone does not copy it; a clone always starts with
    ''' the constructor's 1.0.
    ''' </summary>
    Public weighting As Single

    Sub New(ByRef airway As Airway)
        parent = airway
        weighting = 1.0F
    End Sub

    Private _simConIn As Double
    Public Property simConcentrationIn As Double
        Get
            Return _simConIn
        End Get
        Set(value As Double)
            _simConIn = value
        End Set
    End Property

    Private _simConOut As Double
    Public Property simConcentrationOut As Double
        Get
            Return _simConOut
        End Get
        Set(value As Double)
            _simConOut = value
        End Set
    End Property

    Private _dustIn As Single
    Public Property dustIn As Single
        Get
            Return _dustIn
        End Get
        Set(value As Single)
            _dustIn = value
        End Set
    End Property

    Private _dustOut As Single
    Public Property dustOut As Single
        Get
            Return _dustOut
        End Get
        Set(value As Single)
            _dustOut = value
        End Set
    End Property

    Private _conSourceType As Integer
    Public Property contaminantSourceType As Integer
        Get
            Return _conSourceType
        End Get
        Set(value As Integer)
            _conSourceType = value
        End Set
    End Property

    Private _timeStart As Double
    Public Property timeStart As Double
        Get
            Return _timeStart
        End Get
        Set(value As Double)
            _timeStart = value
        End Set
    End Property

    Private _timeEnd As Double
    Public Property timeEnd As Double
        Get
            Return _timeEnd
        End Get
        Set(value As Double)
            _timeEnd = value
        End Set
    End Property

    Private _recircPct As Single
    Public Property recirculationPctg As Single
        Get
            Return _recircPct
        End Get
        Set(value As Single)
            _recircPct = value
        End Set
    End Property

    Private _recircStr As Single
    Public Property recirculationStream As Single
        Get
            Return _recircStr
        End Get
        Set(value As Single)
            _recircStr = value
        End Set
    End Property

    Private _recircLoop As Integer
    Public Property recirculationLoop As Integer
        Get
            Return _recircLoop
        End Get
        Set(value As Integer)
            _recircLoop = value
        End Set
    End Property

    ''' <summary>
    ''' Plain mean of the inlet and outlet concentrations; for example, 10 in and 30 out gives 20.
    ''' </summary>
    Public ReadOnly Property simConcentrationAverage As Double
        Get
            Return (_simConIn + _simConOut) / 2
        End Get
    End Property

    ''' <summary>
    ''' Returns an empty string whatever header and compareOnly are.
    ''' </summary>
    Public Function ToStringFile(ByVal header As Boolean, ByVal compareOnly As Boolean) As String
        Return ""
    End Function

    ''' <summary>
    ''' Creates a ContaminantsState for newAirway and copies writable properties across by
    ''' reflection.
    ''' </summary>
    Public Function Clone(ByRef newAirway As Airway) As ContaminantsState
        Dim myType As Type = Me.GetType
        Dim newCS As ContaminantsState = New ContaminantsState(newAirway)

        For Each prop As Reflection.PropertyInfo In
                  myType.GetProperties(
                          Reflection.BindingFlags.NonPublic Or
                          Reflection.BindingFlags.Public Or
                          Reflection.BindingFlags.SetProperty Or
                          Reflection.BindingFlags.Instance)

            ' parent is a Friend property, so the NonPublic flag brings it into the loop; skipping
            ' it by name keeps the clone attached to newAirway instead of pointing back to the
            ' source airway.
            If prop.CanWrite AndAlso prop.Name <> "parent" Then prop.SetValue(newCS, prop.GetValue(
                Me, Nothing), Nothing)
        Next

        Return newCS
    End Function
End Class

Partial Public Class HeatState
    Friend Property parent As Airway

    Private _workValue1 As Double
    Private _workValue2 As Double
    Private _workValue3 As Double
    Private _workValue4 As Double
    Private _workValue5 As Double
    Private _workValue6 As Double
    Private _workValue7 As Double

    ''' <summary>
    ''' Reset to 0 by both the constructor and Clear.
    ''' </summary>
    Public HeatStepGuess As Integer

    Public fireHRR_kW As Single
    Public latentAdditionkW As Double
    Public VRT1Temp As Double
    Public VRT2Temp As Double
    Public sensibleAdditionkW As Single 'not used yet or justified
    Public fixHeatAdditionkW As Single
    Public moistureRock As Single
    Public moistureLatentDiesel As Single
    Public countWaterwayHeatkW As Single
    Public moistureWaterway As Single
    Public countRockHeatkW As Single 'holds result of last rock heat calculations
    Public countAutoCompressionkW As Single 'holds result of last auto comrpession calculations
    Public countOxidisedHeatkW As Single 'holds result of last oxidised coal calculations
    Public countBrokenRock As Single
    Public countUserSensibleHeatkW As Single
    Public countUserRefrig As Single
    Public countUserLatentHeatkW As Single
    Public countUserLatentHeatLkW As Single
    Public countDieselHeatkW As Single
    Public countFuelHeatkW As Single
    ''' <summary>
    ''' The diesel properties read this field as _AdjustedQuantity, which VB treats as the same
    ''' name; it is the demand that each diesel source compares against its running rate.
    ''' </summary>
    Public _adjustedQuantity As Double
    Public condensate_g As Single
    Public countFanHeatkW As Double
    Public elevationZ1 As Double
    Public elevationZ2 As Double
    Public considered As Boolean

    'This list is used to store the on screen ΔT values for fly wheel purposes  
    'by storing them as annual series within each airway we don't have disconnection in the data - e.g. if 
    'a series aropund a loop is disabled the data vales will be consistent with the geometry
    'values also flow through this list giving the user chance to acertain if he or she should continue
    Public AnnualFlyWheelTemps As List(Of List(Of Single))

    Sub New(ByRef airway As Airway)
        parent = airway
        AnnualFlyWheelTemps = New List(Of List(Of Single))
        HeatStepGuess = 0
    End Sub

    ''' <summary>
    ''' Zeroes the accumulated heat and moisture counts and the diesel quantity; elevationZ1,
    ''' elevationZ2, latentAdditionkW, the work values and AnnualFlyWheelTemps are left as they are.
    ''' </summary>
    Public Sub Clear()

        considered = False
        fireHRR_kW = 0.0#
        VRT1Temp = 0.0#
        VRT2Temp = 0.0#
        sensibleAdditionkW = 0.0#
        fixHeatAdditionkW = 0.0#
        moistureRock = 0.0#
        moistureLatentDiesel = 0.0#
        countWaterwayHeatkW = 0.0#
        moistureWaterway = 0.0#
        countRockHeatkW = 0.0#
        countAutoCompressionkW = 0.0#
        countOxidisedHeatkW = 0.0#
        countBrokenRock = 0.0#
        countUserSensibleHeatkW = 0.0#
        countUserRefrig = 0.0#
        countUserLatentHeatkW = 0.0#
        countUserLatentHeatLkW = 0.0#
        countDieselHeatkW = 0.0#
        countFuelHeatkW = 0.0#
        _adjustedQuantity = 0.0#
        condensate_g = 0.0#
        countFanHeatkW = 0.0#
        HeatStepGuess = 0
    End Sub

    ''' <summary>
    ''' Every value field in this class is a field, not a property, and parent is skipped by name,
    ''' so the loop carries over no heat counts; the clone starts with an empty AnnualFlyWheelTemps
    ''' and HeatStepGuess 0 from the constructor.
    ''' </summary>
    Public Function Clone(ByRef newAirway As Airway) As HeatState
        Dim myType As Type = Me.GetType
        Dim newHS As HeatState = New HeatState(newAirway)

        For Each prop As Reflection.PropertyInfo In
                  myType.GetProperties(
                          Reflection.BindingFlags.NonPublic Or
                          Reflection.BindingFlags.Public Or
                          Reflection.BindingFlags.SetProperty Or
                          Reflection.BindingFlags.Instance)

            If prop.CanWrite AndAlso prop.Name <> "parent" Then prop.SetValue(newHS, prop.GetValue(Me, Nothing), Nothing)
        Next

        Return newHS
    End Function

    ''' <summary>
    ''' Airway length times the model's pFnc_qWentz of hcw; both are read again on each access, so
    ''' nothing is cached between calls.
    ''' </summary>
    Public ReadOnly Property qwSensible As Double
        Get
            Return parent.Design.Size.Length * parent.Parent.vmath.pFnc_qWentz(hcw)
        End Get
    End Property

    ''' <summary>
    ''' Evaluated by vmath for the parent airway on every read with 0.0 and False; the result goes
    ''' through a Single, so a Double caller gets single precision.
    ''' </summary>
    Public ReadOnly Property hcw As Double
        Get
            Dim hcwValue As Single = parent.Parent.vmath.Evaluate_hcw(parent, 0.0, False)
            Return hcwValue
        End Get
    End Property

    Public ReadOnly Property qHeatTotalWetSensible As Double
        Get
            ' The diesel terms multiply countDieselHeatkW by the sensible diesel rates; the
            ' latent ones are counted in qwLatent. When the airway's diesel flags are off those
            ' rates are 0, and diesel heat drops out of this total even if countDieselHeatkW is set.
            Return fixHeatAdditionkW + sensibleAdditionkW + countWaterwayHeatkW +
                    countRockHeatkW + countAutoCompressionkW + countOxidisedHeatkW +
                    countUserSensibleHeatkW + countDieselHeatkW * DieselLinearSourceSensible +
                    countDieselHeatkW * DieselPointSourceSensible + countFuelHeatkW
        End Get
    End Property

    ''' <summary>
    ''' Returns the same value as qwLatent.
    ''' </summary>
    Public ReadOnly Property qHeatTotalWetLatent As Double
        Get
            Return Me.qwLatent
        End Get
    End Property

    ''' <summary>
    ''' Adds the length-scaled latent term from QWEntzLatn(hcw) to broken-rock and user latent heat
    ''' and to countDieselHeatkW scaled by the linear and point latent diesel rates, the latent
    ''' counterpart of the diesel terms in qHeatTotalWetSensible.
    ''' </summary>
    Public ReadOnly Property qwLatent As Double
        Get
            Return parent.Design.Size.Length * parent.Parent.vmath.QWEntzLatn(hcw) +
                   countBrokenRock + countUserLatentHeatkW + countDieselHeatkW * DieselLinearSourceLatent +
                   countDieselHeatkW * DieselPointSourceLatent
        End Get
    End Property

    ''' <summary>
    ''' Default indexed property, so heatState(point, dynamic) reads this sum. DryBulbQ, qfHeatDry
    ''' and qStrataHeatWet all return 0 here, so the result equals the model parameters' Ecorr for
    ''' the same point and dynamic flag.
    ''' </summary>
    Default Public ReadOnly Property qHeatTotalDrySensible(point As Single, dynamic As Boolean) As Double
        Get
            Return Me.DryBulbQ(point, dynamic) +
                Me.qfHeatDry(point, dynamic) +
                parent.Parent.parameters.Ecorr(point, dynamic) +
                Me.qStrataHeatWet(point, dynamic)
        End Get
    End Property

    ''' <summary>
    ''' DryBulbQ, qfHeatDry, Ecorr and qStrataHeatWet all return 0 whatever point and dynamic are.
    ''' </summary>
    Public ReadOnly Property DryBulbQ(point As Single, dynamic As Boolean) As Double
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property qfHeatDry(point As Single, dynamic As Boolean) As Double
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' qHeatTotalDrySensible does not read this member; it calls Ecorr on parent.Parent.parameters
    ''' instead.
    ''' </summary>
    Public ReadOnly Property Ecorr(point As Single, dynamic As Boolean) As Double
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property qStrataHeatWet(point As Single, dynamic As Boolean) As Double
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' HeatFactorA and HeatFactorB return 0 for any c.
    ''' </summary>
    Friend Function HeatFactorA(ByVal c As Integer) As Single
        Return 0!
    End Function

    Friend Function HeatFactorB(ByVal c As Integer) As Single
        Return 0!
    End Function

    Friend Function GeometricCompressionHeat() As Single
        Return 0!
    End Function

    ''' <summary>
    ''' With auto-compression enabled on the airway, reads compression heat from vmath by airway
    ''' length; otherwise it falls back to GeometricCompressionHeat, which yields 0.
    ''' </summary>
    Friend Function CompressionHeat() As Single
        If parent.heat_AutoCompression Then Return parent.Parent.vmath.ReadCompHeat(parent.Design.Size.Length)
        Return GeometricCompressionHeat()
    End Function

    ''' <summary>
    ''' Latent heat from a diesel point source, scaled by how much of a full running load
    ''' _AdjustedQuantity represents.
    ''' </summary>
    Public ReadOnly Property DieselPointSourceLatent As Double
        Get
            'M3/s * m3/m3 in air = m3/s
            '1000 CF/m3
            'Kgs/m3 * m3/s = kg/s
            Dim rateWhenRunning As Double = 1000 / parent.Parent.parameters.FuelEnergy_kJg * 60 * parent.Parent.vmath.Evaluate_Density(parent.ventFlowQuantities.ventilationFlowM3PerSec) * parent.Parent.parameters.FuelEnergy_kJg
            ' A zero rate gives 0 run units instead of dividing by zero.
            Dim runUnits As Double = If(rateWhenRunning = 0, 0, _AdjustedQuantity / rateWhenRunning)
            ' Run units are clamped to 0..1; for example, with a rate of 72000, a quantity of
            ' 36000 gives 0.5, and 144000 gives 2, which becomes 1.
            If runUnits > 1 AndAlso rateWhenRunning <> 0 Then runUnits = 1
            If runUnits < 0 Then runUnits = 0

            ' Both the latentPointFrac and latentPoint flags must be set, or the source
            ' contributes nothing.
            If parent.items.latentPointFrac AndAlso parent.items.latentPoint Then

                ' Flow times adjusted density times LatentFraction times LatentPoint as a
                ' percentage; for example, 1 run unit, 10 m3/s, 1.2, 0.5 and 20 give 10 × 1.2 ×
                ' 0.1 = 1.2.
                Return runUnits * parent.ventFlowQuantities.ventilationFlowM3PerSec * parent._AdjustedDensity * (parent.diesel.LatentFraction * parent.diesel.LatentPoint / 100)

            Else
                Return 0.0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sensible counterpart of DieselPointSourceLatent, using SensibleFraction; the multiplier
    ''' inside the rate is 80 instead of 60.
    ''' </summary>
    Public ReadOnly Property DieselPointSourceSensible As Double
        Get
            'M3/s * m3/m3 in air = m3/s
            '1000 CF/m3

            'Kgs/m3 * m3/s = kg/s
            'cf * m3/s = kg/s
            Dim rateWhenRunning As Double = 1000 / parent.Parent.parameters.FuelEnergy_kJg * 80 * parent.Parent.vmath.Evaluate_Density(parent.ventFlowQuantities.ventilationFlowM3PerSec) * parent.Parent.parameters.FuelEnergy_kJg
            ' Unlike the latent version, the quantity is multiplied by 1000 before dividing, so
            ' the clamp to 1 is reached at a thousandth of the quantity the latent source needs.
            Dim runUnits As Double = If(rateWhenRunning = 0, 0, _AdjustedQuantity * 1000 / rateWhenRunning)
            If runUnits > 1 AndAlso rateWhenRunning <> 0 Then runUnits = 1
            If runUnits < 0 Then runUnits = 0

            ' Gated on DieselLatentQty together with latentPoint, not on latentPointFrac.
            If parent.items.DieselLatentQty AndAlso parent.items.latentPoint Then
                Return runUnits * parent.ventFlowQuantities.ventilationFlowM3PerSec * parent._AdjustedDensity * (parent.diesel.SensibleFraction * parent.diesel.LatentPoint / 100) 'qHP in Diesel Station Lookup 
            Else
                Return 0.0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sum of the two point-source terms; each is 0 when its own flags are off.
    ''' </summary>
    Public ReadOnly Property DieselPointSourceSensibleANDLatent As Double
        Get
            Return DieselPointSourceLatent + DieselPointSourceSensible
        End Get
    End Property

    ''' <summary>
    ''' Linear diesel source, scaled by airway length instead of flow; the rate uses the constant 18
    ''' and divides by 60, and FuelEnergy_kJg again cancels.
    ''' </summary>
    Public ReadOnly Property DieselLinearSourceLatent As Double
        Get
            ' See above annotation
            Dim rateWhenRunning As Double = 18 / 1000 / parent.Parent.parameters.FuelEnergy_kJg * parent.Design.Size.Length * parent.Parent.vmath.Evaluate_Density(parent.ventFlowQuantities.ventilationFlowM3PerSec) / 60 * parent.Parent.parameters.FuelEnergy_kJg
            ' Same zero guard and 0..1 clamp as the point sources.
            Dim runUnits As Double = If(rateWhenRunning = 0, 0, _AdjustedQuantity / rateWhenRunning)
            If runUnits > 1 AndAlso rateWhenRunning <> 0 Then runUnits = 1
            If runUnits < 0 Then runUnits = 0

            If parent.items.DieselLinearLatentQ AndAlso parent.items.latentGradient Then
                ' Length times adjusted density times LatentFraction times LatentLinear as a
                ' percentage, weighted by run units.
                Return runUnits * parent.Design.Size.Length * parent._AdjustedDensity * (parent.diesel.LatentFraction * parent.diesel.LatentLinear / 100)
            Else
                Return 0.0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sensible linear source; it differs from the latent one only in the constant 40 in the rate
    ''' and in using SensibleFraction.
    ''' </summary>
    Public ReadOnly Property DieselLinearSourceSensible As Double
        Get
            Dim rateWhenRunning As Double = 40 / 1000 / parent.Parent.parameters.FuelEnergy_kJg * parent.Design.Size.Length * parent.Parent.vmath.Evaluate_Density(parent.ventFlowQuantities.ventilationFlowM3PerSec) / 60 * parent.Parent.parameters.FuelEnergy_kJg
            Dim runUnits As Double = If(rateWhenRunning = 0, 0, _AdjustedQuantity / rateWhenRunning)
            If runUnits > 1 AndAlso rateWhenRunning <> 0 Then runUnits = 1
            If runUnits < 0 Then runUnits = 0

            ' Uses the same DieselLinearLatentQ and latentGradient flags as the latent linear
            ' source, so both switch on and off together.
            If parent.items.DieselLinearLatentQ AndAlso parent.items.latentGradient Then
                Return runUnits * parent.Design.Size.Length * parent._AdjustedDensity * (parent.diesel.SensibleFraction * parent.diesel.LatentLinear / 100)
            Else
                Return 0.0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sum of the two linear-source terms.
    ''' </summary>
    Public ReadOnly Property DieselLinearSourceSensibleANDLatent As Double
        Get
            Return Me.DieselLinearSourceLatent + Me.DieselLinearSourceSensible
        End Get
    End Property


End Class

''' <summary>
''' Model-wide options for airflow simulation; Parent links the settings to their VentSimModel and
''' can be reassigned after construction.
''' </summary>
Public Class AirFlowSettings
    Private _parent As VentSimModel

    Sub New(ByRef model As VentSimModel)
        _parent = model
    End Sub

    Public Property Parent As VentSimModel
        Get
            Return _parent
        End Get
        Set(value As VentSimModel)
            _parent = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean options declared with = True start enabled; the numeric and enum options start at
    ''' zero until set elsewhere.
    ''' </summary>
    <Description("simulates models in background after user change")>
    Public Property AutoSimulation As Boolean = True

    <Description("display all warnings even if hidden")>
    Public Property ViewAllWarnings As Boolean = True

    <Description("Allowable airlow error m3/s before simulation is considered complete")>
    Public Property AllowableAirError As Single

    <Description("compressible airflow option")>
    Public Property CompressibleAirflows As Boolean = True

    <Description("Maximum correction to airflow m3/s per simulation iteration")>
    Public Property ConvergenceLimit As Single

    <Description("default reverse fan factor performance for pressure")>
    Public Property FanReversePFactor As Single

    <Description("default reverse fan factor performance for flow")>
    Public Property FanReverseQFactor As Single

    <Description("default rQ tolerance for matrix solver")>
    Public Property GradientSolverrQTolerance As Single

    ''' <summary>
    ''' Starts at 0 with no initializer, like the other numeric limits here.
    ''' </summary>
    <Description(" maximum iterations to perform before giving up simulation")>
    Public Property Iterations As Integer

    ''' <summary>
    ''' Kept as a settable property, so it still takes part in anything that reads or writes this
    ''' object's properties.
    ''' </summary>
    <Description("depreciated - infinite resistance now used for bulkheaded airways")>
    Public Property _BBH As Single

    <Description("provide warning if airway flagged as no direction changed are changed during simulation")>
    Public Property WarnOnDirectionChange As Boolean = True

    <Description("use shock loss factors or shock loss length in model")>
    Public Property ShockLossType As ShockLoss

    <Description("graphically don't display airways below this amount if view hide is selected")>
    Public Property ZeroFlowLimit As Single

    <Description("check for water suspension issues during air simulation")>
    Public Property WaterSuspensionChecking As Boolean = True

    <Description("lower velocity limit (m/s) to check water suspension")>
    Public Property WaterSuspensionLower As Single

    <Description("upper velocity limit (m/s) to check water suspension")>
    Public Property WaterSuspensionUpper As Single

    <Description("Allow manually set or preset type resistances to be adjusted by changes in density")>
    Public Property DensityAdjustPresetResistances As Boolean = True

    <Description("Allow manually set or preset type friction factors to be adjusted by changes in density")>
    Public Property AdjDensPresetK As Boolean = True

    <Description("Priority surface airways in meshes similar to a high resistance")>
    Public Property MeshSurface As Boolean = True

    <Description("ignore water column suspension checking less than this height")>
    Public Property WaterSuspensionLength As Single

    <Description("Priority fans in meshes similar to a high resistance")>
    Public Property MeshFan As Boolean = True

    <Description("User velocity pressure model losses in network calculations")>
    Public Property VelocityPressures As typeVP

    Public Property _maximumVelocityPressure As Single

    Public Property _maximumResistance As Double

    Public Property _FanLoss As Single

    ''' <summary>
    ''' Starts enabled like the other Boolean options declared with = True.
    ''' </summary>
    Public Property MaintainVSim48ShockTreatment As Boolean = True

    Public Property MaxPressure As Double

End Class
