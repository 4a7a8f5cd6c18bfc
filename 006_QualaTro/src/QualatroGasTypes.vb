Imports System.Drawing
Imports System
Imports System.Math
Imports System.Runtime.CompilerServices

#Region "typeGasMixAndManager"

''' <summary>
''' Gases entering and leaving an airway during a time interval
''' </summary>
''' <remarks></remarks>
Public Class TypeGasInAirway
    Implements ICloneable
    Private _gasesIn As TypeGasManager
    Private _gasesOut As TypeGasManager
    Private _adjusted As Boolean
    Private _timeStart As Single
    Private _timeEnd As Single
    Private _weighting As Single

    ''' <summary>
    ''' Get or set gases entering the airway
    ''' </summary>
    ''' <remarks></remarks>
    Public Property GasesIn As TypeGasManager
        Get
            Return _gasesIn
        End Get
        Set(ByVal value As TypeGasManager)
            _gasesIn = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set gases leaving the airway
    ''' </summary>
    ''' <remarks></remarks>
    Public Property GasesOut As TypeGasManager
        Get
            Return _gasesOut
        End Get
        Set(ByVal value As TypeGasManager)
            _gasesOut = value
        End Set
    End Property

    Public Property adjusted As Boolean
        Get
            Return _adjusted
        End Get
        Set(ByVal value As Boolean)
            _adjusted = value
        End Set
    End Property

    Public Property TimeStart As Single
        Get
            Return _timeStart
        End Get
        Set(ByVal value As Single)
            _timeStart = value
        End Set
    End Property

    Public Property TimeEnd As Single
        Get
            Return _timeEnd
        End Get
        Set(ByVal value As Single)
            _timeEnd = value
        End Set
    End Property

    Public Property Weighting As Single
        Get
            Return _weighting
        End Get
        Set(ByVal value As Single)
            _weighting = value
        End Set
    End Property

    ''' <summary>
    ''' The Single argument selects the volumeMass constructor, so both managers get Total set
    ''' to enterMass but no component masses. The Double is narrowed to Single.
    ''' </summary>
    Public Sub New(ByVal enterMass As Double)
        _gasesIn = New TypeGasManager(CSng(enterMass))
        _gasesOut = New TypeGasManager(CSng(enterMass))
    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Built with 0, then its managers are replaced by copies, so the clone holds its own
        ' TypeGasManager objects rather than the source's references.
        Dim dest As New TypeGasInAirway(0)
        With dest
            .GasesIn = _gasesIn.Copy
            .GasesOut = _gasesOut.Copy
            .adjusted = _adjusted
            .TimeStart = _timeStart
            .TimeEnd = _timeEnd
            .Weighting = _weighting
        End With
        Return dest
    End Function
End Class

''' <summary>
''' Holds one TypeGasMix entry per index plus a Total; a component's concentration is its mass
''' divided by Total. Index i is taken to match GasPropertiesList(i), as GetDensity does.
''' </summary>
<Serializable()> _
Public Class TypeGasManager
    Private _gasMix() As TypeGasMix ' gas mix related components
    Private _total As Double ' total concentration
    Private _fixedAirway As Boolean 'true -fixed airway

#Region "fixed concentration procedures"
    ''' <summary>
    ''' Return individual gas mix component based to the generic reading status field
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GasMix As TypeGasMix()
        Get
            ' Returns the array itself, so callers can change its entries despite ReadOnly;
            ' CopyTo writes to the destination this way.
            Return _gasMix
        End Get
    End Property

    Public Property [Total] As Double
        Get
            Return _total
        End Get
        Set(value As Double)
            _total = value
        End Set
    End Property

    Public Function sootVisibility() As Single

    End Function


#End Region



#Region "clone"
    ''' <summary>
    ''' Copy all characteristics from one gas mix to another
    ''' </summary>
    ''' <param name="gas"></param>
    ''' <remarks></remarks>
    Public Sub CopyTo(gas As TypeGasManager)
        Dim gp As Integer
        ' The loop runs over this manager's length, so the destination needs at least as many
        ' entries or an IndexOutOfRangeException is raised.
        gas.Reset(False)
        For gp = 0 To GasMix.Length - 1
            gas.GasMix(gp) = GasMix(gp)
        Next
        gas.Total = [Total]
        ' Private field of another instance, reachable because this code runs inside the same
        ' class.
        gas._fixedAirway = _fixedAirway


    End Sub

    ''' <summary>
    ''' Copy all characteristics from one gas mix to another, and return to calling reference
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Copy() As TypeGasManager
        ' The parameterless constructor sizes the array from GasPropertiesList and sets Total
        ' to 0 before CopyTo overwrites both.
        Dim dest As New TypeGasManager
        Me.CopyTo(dest)
        Return dest
    End Function

#End Region


#Region "manipulate fixed gases"
    Public Function CountSources(Optional all As Boolean = False) As Integer
        Dim count As Integer
        Dim i As Integer
        For i = 0 To GasMix.Length - 1
            ' Only positive masses count; by default only fixed gases, and with all = True any
            ' gas carrying mass.
            If GasMix(i).Total > 0 AndAlso (all OrElse GasMix(i).EntryStatus.fixedGas) Then count += 1
        Next
        Return count

    End Function

#End Region

#Region "apply fixed gases" 'concentrations will change in response to mixes with fixed concentration

    ''' <summary>
    ''' Set the characteristic value of a gas component
    ''' </summary>
    ''' <param name="i">Gas component to be fixed</param>
    ''' <value>fixed mass fraction of gas component to be fixed</value>
    ''' <remarks></remarks>
    Default Public WriteOnly Property fixedConcentration(ByVal i As Integer) As Double
        Set(ByVal value As Double)
            ' Writes ReadingStatus, not mass, so Me(i) = x in this class sets a reading and
            ' leaves the masses and Total untouched.
            _gasMix(i).ReadingStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the mass fraction of a gas component
    ''' </summary>
    ''' <param name="i">Gas component</param>
    ''' <remarks></remarks>
    Public Property Concentration(ByVal i As Integer) As Double
        Get
            ' An empty mix reports 0 instead of dividing by zero. Example: Total 10 and
            ' component mass 2 give 0.2; setting 0.3 writes mass 3. Setting does not change
            ' Total, so other fractions are not rebalanced, and with Total 0 any value writes
            ' mass 0.
            If _total = 0 Then Return 0
            Return _gasMix(i).Total / _total
        End Get
        Set(ByVal value As Double)
            _gasMix(i).Total = value * _total
        End Set
    End Property

    ''' <summary>
    ''' Change specified gas concentration to be that of applied mix.
    ''' Try and change other values as well 
    ''' </summary>
    ''' <param name="applyMix"></param>
    ''' <remarks></remarks>
    Public Sub ApplyConcentrations(ByVal applyMix As TypeGasManager)

        Dim i As Integer

        ' Copies applyMix fractions into this mix's ReadingStatus through the default
        ' property; masses are unchanged. applyMix must have at least as many entries.
        For i = 0 To GasMix.Length - 1
            Me(i) = applyMix.Concentration(i)
        Next
    End Sub

    ''' <summary>
    ''' Change specified gas concentration to be that of applied mix, while retaining totals.
    ''' The mass of fixed gas is kept the same
    ''' If other gases are not fixed, then the mass may be adjusted. This is indicated by the argument resetOthers
    ''' </summary>
    ''' <param name="applyMix"></param>
    ''' <remarks></remarks>
    Public Sub ApplyFixedConcentrations(ByVal applyMix As TypeGasManager, Optional ByVal resetOthers As Boolean = False)
        ' Which gases are fixed comes from applyMix, not this mix. Example: fixed fractions in
        ' applyMix sum to 0.3 and the non-fixed fractions here sum to 0.5, so each non-fixed
        ' fraction is scaled by 0.7 / 0.5 = 1.4 and together they fill the remaining 0.7.
        ' Total is not changed.
        Dim dmFixed, others, denom As Double
        Dim i As Integer
        ' mass fraction held by the fixed gases of the applied mix
        For i = 0 To GasMix.Length - 1
            If applyMix.GasMix(i).EntryStatus.fixedGas Then
                dmFixed += applyMix.Concentration(i)
            Else
                others += Concentration(i)
            End If
        Next
        ' remaining gases share what the fixed gases leave
        denom = 1 - dmFixed
        For i = 0 To GasMix.Length - 1
            If applyMix.GasMix(i).EntryStatus.fixedGas Then
                Concentration(i) = applyMix.Concentration(i)
            ElseIf others > 0 Then
                Concentration(i) = Concentration(i) * denom / others
            End If
        Next
        If resetOthers Then
            For i = 0 To GasMix.Length - 1
                ' Copies readings for every gas, fixed or not.
                GasMix(i).ReadingStatus = applyMix.GasMix(i).ReadingStatus
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sum of squared differences between this mix's fractions and A's readings. Example:
    ''' fractions 0.2 and 0.8 against readings 0.25 and 0.75 give 0.0025 + 0.0025 = 0.005. Any
    ''' exception, such as A being longer than this mix, discards the partial sum and returns 0,
    ''' the same value as an exact match.
    ''' </summary>
    Public Function Variance(A() As TypeGasMix) As Double
        Dim sum As Double
        Dim i As Integer
        Try
            For i = 0 To A.Length - 1
                sum += (Concentration(i) - A(i).ReadingStatus) ^ 2
            Next
            Return sum
        Catch
        End Try
        Return 0
    End Function

#End Region

#Region "set efficients"
    ''' <summary>
    ''' Set the known concentrations proprtional to the given applied mix.
    ''' The total concentration of the gases being reset must not be 0
    ''' The absolute mass is preserved
    ''' </summary>
    ''' <param name="applyMix"></param>
    ''' <remarks></remarks>
    Public Overloads Sub SetGasConcentrations(ByVal applyMix As TypeGasManager, Optional ByVal amount As Double = 0)
        ' Without a positive Total there is nothing to scale, so constant gases are added
        ' instead using amount, which defaults to 0.
        Dim mass, tmass As Double
        Dim i As Integer
        ' set up relative mass
        tmass = [Total]
        For i = 0 To GasMix.Length - 1
            mass += GasMix(i).Concentration
        Next
        ' others subtracted
        If tmass <= 0 Then
            ' cannot divide by 0
            TypeGasMix.AddConstantGases(amount, _gasMix)
        Else
            _total = tmass - mass
            ' The array overload multiplies by _total, so _total must be assigned first.
            SetGasConcentrations(applyMix._gasMix)
            ' renormalise 
            tmass /= _total
            For i = 0 To GasMix.Length - 1
                GasMix(i).Total = GasMix(i).Total * tmass
            Next
            _total *= tmass
        End If

    End Sub

    ''' <summary>
    ''' Set gas concentrations in current gas type to those given in the applied mix
    ''' </summary>
    ''' <param name="applyMix"></param>
    ''' <remarks></remarks>
    Public Overloads Sub SetGasConcentrations(ByVal applyMix() As TypeGasMix)
        ' Each mass becomes _total times the matching reading: Total 50 and reading 0.21 give
        ' 10.5. Fixed status is ignored, and applyMix needs at least as many entries.
        Dim i As Integer

        For i = 0 To GasMix.Length - 1

            _gasMix(i).Total = _total * applyMix(i).ReadingStatus
        Next
    End Sub
#End Region


#Region "balance"
    ''' <summary>
    ''' Balance gases to give proportions of air concentrations.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub BalanceConcentrations()
        ' t starts at 1 and loses the reading of every non-fixed gas; s sums the masses of
        ' fixed gases. Example: fixed masses 2, non-fixed readings 0.2 and 0.3, Total 10 give
        ' t = 0.5 and s = 2 / (0.5 × 10) = 0.4. Every gas, fixed or not, then gets an
        ' adjustment mass equal to its own mass times s; with no fixed mass all adjustments
        ' are 0.
        Dim s, t As Double
        Dim i As Integer
        Dim b As Boolean
        t = 1
        ' find total strength of unknown gases
        For i = 0 To GasMix.Length - 1
            b = GasMix(i).EntryStatus.fixedGas
            If Not b Then
                t += -GasMix(i).ReadingStatus
            End If
            ' Convert.ToInt32 turns True into 1; CInt would give -1 and subtract the fixed
            ' masses.
            s += GasMix(i).Total * Convert.ToInt32(b)
        Next
        If s <> 0 Then
            ' Double division would give infinity silently, so a zero t is raised as an
            ' exception here.
            If t = 0 Then Throw New DivideByZeroException()
            s /= t * Total
        End If
        For i = 0 To GasMix.Length - 1
            GasMix(i).EntryStatus.adjustment.Total = GasMix(i).Total * s
        Next
    End Sub
#End Region

#Region "set gas mixes"
    ''' <summary>
    '''  Set standard gas concentrations in gas manager
    ''' </summary>
    ''' <param name="eraseall"></param>
    ''' <remarks></remarks>
    Public Sub SetStandardGas(ByVal eraseAll As Boolean)
        ' Total must be read before ClearGases sets it to 0, since it is passed back as the
        ' initial amount.
        Dim c As Double = Total
        Me.ClearGases()
        Me.SetStandardGas(c, eraseAll, False)
    End Sub

    ''' <summary>
    ''' Set the default gas concentrations and redefine all known gases on preset mix
    ''' </summary>
    ''' <param name="initialVolume"></param>
    ''' <param name="eraseAll"></param>
    ''' <remarks></remarks>
    Public Sub SetStandardGas(ByVal initialVolume As Double, ByVal eraseAll As Boolean, ByVal useMass As Boolean)
        ' eraseAll resets every entry with wipeFixedGases True; otherwise BlankGases zeroes
        ' only the masses. Total is set before the constant gases are added.
        If eraseAll Then Reset(True) Else BlankGases()
        Total = initialVolume
        TypeGasMix.AddConstantGases(initialVolume, _gasMix)
    End Sub

#End Region


#Region "constructors"
    ''' <summary>
    ''' Constructor, setting the gas to that of standard air or not circulating
    ''' </summary>
    ''' <param name="standardGas"></param>
    ''' <remarks></remarks>
    Public Sub New(standardGas As Boolean, Optional volumeMass As Single = 0, Optional useMass As Boolean = False)
        ' With standardGas False, volumeMass is not applied and Total stays 0.
        ReDim _gasMix(GasPropertiesList.Length - 1)
        If standardGas Then
            Me.SetStandardGas(volumeMass, False, useMass)
        End If
    End Sub
    ''' <summary>
    ''' Construct gas manager as a copy of a standard matrix
    ''' </summary>
    ''' <param name="baseGas"></param>
    ''' <remarks></remarks>
    Public Sub New(baseGas As TypeGasMix(), Optional volumeMass As Single = 0)
        ' Array length follows baseGas rather than GasPropertiesList.
        _gasMix = TypeGasMix.CopyList(baseGas)
        Me.Total = volumeMass
    End Sub

    Public Sub New(Optional volumeMass As Single = 0, Optional useMass As Boolean = False)
        ' Sizes the array and sets Total without adding any gas masses.
        ReDim _gasMix(GasPropertiesList.Length - 1)
        [Total] = volumeMass
    End Sub


    ''' <summary>
    ''' Every entry is reset with wipeFixedGases True before Total is zeroed.
    ''' </summary>
    Public Sub ResetTo0()
        Reset(True)
        [Total] = 0
    End Sub


#End Region


#Region "reset"

    ''' <summary>
    ''' Reset the gas concentrations in current gas type
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Reset(ByVal wipeFixedGases As Boolean)
        Dim i As Integer
        For i = 0 To GasMix.Length - 1
            GasMix(i).Reset(wipeFixedGases)
        Next
    End Sub

    ''' <summary>
    ''' Reset fixed relationships in gases
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResetFixed()
        Dim i As Integer
        For i = 0 To GasMix.Length - 1
            GasMix(i).ResetFixed()
        Next
    End Sub


    ''' <summary>
    ''' Return pipe combustible to standard frame 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearGases()
        ' Zeroes masses and Total; every other field of each entry keeps its value.
        BlankGases()
        Total = 0
    End Sub

    ''' <summary>
    ''' Blank all current gas type concentrations
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub BlankGases()
        Dim k As Integer
        For k = 0 To GasMix.Length - 1
            _gasMix(k).Total = 0
        Next
    End Sub


    ''' <summary>
    ''' Total divided by the sum of mass over density. Example: 1 kg at 1.2 and 1 kg at 1.8 give
    ''' 2 / (0.833 + 0.556), about 1.44. With every mass 0 the Single division returns NaN or
    ''' infinity instead of raising.
    ''' </summary>
    Public Function GetDensity() As Single
        Dim a As Single
        Dim i As Integer
        For i = 0 To GasMix.Length - 1
            a += GasMix(i).Total / GasPropertiesList(i).Density
        Next
        Return Total / a
    End Function


    Public Function IsStandardGas() As Boolean
        ' Compares the CO2 mass, not its fraction, with AnalysisSettings.MinGasRange; a mix
        ' with Total 0 never counts as standard.
        Return (Total <> 0 AndAlso (GasMix(TypeGas.CO2).Total < AnalysisSettings.MinGasRange))

    End Function

    Public Function IsFixedGas() As Boolean
        Dim b As Integer
        b = Convert.ToInt32(GasMix(0).ReadingStatus <> -1)
        ' b is 1 unless entry 0's ReadingStatus is exactly -1. And binds tighter than OrElse,
        ' so this reads as (Total <> 0 AndAlso b = 0) OrElse (b > 0 And N2 reading <= 0)
        ' OrElse (N2 reading > 0 And b = 1).
        Return (Total <> 0 AndAlso b = 0 OrElse b > 0 And GasMix(TypeGas.N2).ReadingStatus <= 0 OrElse GasMix(TypeGas.N2).ReadingStatus > 0 And b = 1)
    End Function

    ''' <summary>
    ''' Return gas status as string
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TooString(ByVal ignoreFixed As Boolean) As String
        If ignoreFixed Then Return GetString(TypeGas.N2)
        Dim i As Integer
        ' Picks the first non-fixed gas; if every gas is fixed, i ends one past the last index
        ' and GetString raises IndexOutOfRangeException.
        For i = 0 To GasMix.Length - 1
            If Not GasMix(i).EntryStatus.fixedGas Then Exit For
        Next
        Return GetString(i)
    End Function


    ''' <summary>
    ''' Return gas concentration as string
    ''' </summary>
    ''' <param name="gasType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetString(ByVal GasType As Integer, Optional ByVal ext As Boolean = False) As String
        If ext Then
            ' ext appends the entry's absolute Concentration to two decimals, labelled kg.
            Return GasMix(GasType).GetString(ConcentrationRange.Exact) & " (" & Math.Abs(GasMix(GasType).Concentration).ToString("0.00") & "kg)"
        End If
        Return GasMix(GasType).GetString(ConcentrationRange.Exact)
    End Function
    Public Function GetString(gasType As Integer, concentrationValue As Double, Optional ext As Boolean = False) As String
        Return GasMix(gasType).GetString(concentrationValue)
    End Function

    ''' <summary>
    ''' Get or set the concentration of a gas component in percent
    ''' </summary>
    ''' <param name="GasType"></param>
    ''' <remarks></remarks>
    Public Property ConcentrationAdjustDecimal(ByVal GasType As Integer) As Double
        Get
            ' Example: a fraction of 0.21 reads as 21, and setting 21 stores 0.21.
            Return Concentration(GasType) * 100
        End Get
        Set(ByVal value As Double)
            Concentration(GasType) = value / 100
        End Set
    End Property

    ''' <summary>
    ''' Change gA volume of to masses, and apply to air in next scan loop
    ''' </summary>
    ''' <param name="GasAdd"></param>
    ''' <param name="CellTimeAdjusted"></param>
    ''' <remarks></remarks>
    Public Sub AdjustTime(ByRef gasAdd As TypeGasManager, ByRef cellTimeAdjusted As Single)
        Dim k As Integer
        For k = 0 To GasMix.Length - 1
            ' Adds to the caller's value rather than replacing it, so cellTimeAdjusted must
            ' start at 0 for a fresh total. gasAdd needs at least as many entries.
            cellTimeAdjusted += GasMix(k).Add2DensityConcentration(gasAdd.GasMix(k))
        Next
    End Sub

#End Region

#Region "operators"

    Public Shared Operator *(ByVal a As TypeGasManager, ByVal b As Double) As TypeGasManager
        ' Works on a copy, leaving a unchanged; every entry and Total are scaled by the same
        ' factor.
        Dim dest As TypeGasManager = a.Copy
        For i = 0 To dest.GasMix.Length - 1
            dest.GasMix(i) = dest.GasMix(i) * b
        Next
        dest.[Total] = dest.[Total] * b
        Return dest
    End Operator
    Public Shared Operator /(ByVal a As TypeGasManager, ByVal b As Double) As TypeGasManager
        ' b = 0 gives an infinite factor rather than an exception.
        Return a * (1 / b)
    End Operator
    Public Shared Operator +(ByVal a As TypeGasManager, ByVal b As TypeGasManager) As TypeGasManager
        ' Result length follows a; b needs at least as many entries. Totals are added
        ' alongside.
        Dim dest As TypeGasManager = a.Copy
        For i = 0 To dest.GasMix.Length - 1
            dest.GasMix(i) = dest.GasMix(i) + b.GasMix(i)
        Next
        dest.[Total] = dest.[Total] + b.[Total]
        Return dest
    End Operator
    Public Shared Operator -(ByVal a As TypeGasManager, ByVal b As TypeGasManager) As TypeGasManager
        ' Builds two copies: b * -1, then a plus that.
        Return a + b * (-1)
    End Operator

#Region "typeGasManager isequal operator"
    Public Shared Operator =(ByVal a As TypeGasManager, ByVal b As TypeGasManager) As Boolean
        ' Is, not =, so these null checks do not call this operator again.
        If a Is Nothing AndAlso b Is Nothing Then Return True
        If a Is Nothing OrElse b Is Nothing Then Return False
        ' Exact comparison of Total and the CO, CO2, H2O and N2 masses only; other gases and
        ' readings are ignored. Comparing references needs Is.
        Return (a.Total = b.Total AndAlso a.GasMix(TypeGas.CO).Total = b.GasMix(TypeGas.CO).Total AndAlso a.GasMix(TypeGas.CO2).Total = b.GasMix(TypeGas.CO2).Total AndAlso a.GasMix(TypeGas.H2O).Total = b.GasMix(TypeGas.H2O).Total AndAlso a.GasMix(TypeGas.N2).Total = b.GasMix(TypeGas.N2).Total)

    End Operator
    Public Shared Operator <>(ByVal a As TypeGasManager, ByVal b As TypeGasManager) As Boolean
        Return Not a = b
    End Operator

#End Region

#End Region

End Class
#End Region
