''' <summary>
''' Gases held by a TypeGasManager; each value is the index into its GasMix and into GasPropertiesList.
''' </summary>
Public Enum TypeGas
    N2
    O2
    CO2
    CO
    H2O
    Ar
End Enum

Public Enum ConcentrationRange
    Exact
End Enum

Public Structure GasProperties
    ''' <summary>kg/m3 at 20 C and 101.325 kPa (ideal gas, pM/RT)</summary>
    Public Density As Single
    ''' <summary>mass fraction in standard (dry) air; its CO2 counts as none (see IsStandardGas)</summary>
    Public StandardAir As Double
End Structure

Public Module GasPropertiesModule
    Public GasPropertiesList As GasProperties() = {
        New GasProperties With {.Density = 1.1646, .StandardAir = 0.7557},
        New GasProperties With {.Density = 1.3302, .StandardAir = 0.2314},
        New GasProperties With {.Density = 1.8295, .StandardAir = 0},
        New GasProperties With {.Density = 1.1644, .StandardAir = 0},
        New GasProperties With {.Density = 0.7489, .StandardAir = 0},
        New GasProperties With {.Density = 1.6607, .StandardAir = 0.0129}}
End Module

Public Module AnalysisSettings
    ''' <summary>Smallest mass of a gas that counts as present.</summary>
    Public MinGasRange As Double = 0.000001
End Module

Public Structure TypeGasAdjustment
    Public Total As Double
End Structure

Public Structure TypeGasEntryStatus
    Public fixedGas As Boolean
    Public adjustment As TypeGasAdjustment
End Structure

''' <summary>
''' One gas of a mix: its mass (Total), a measured fraction (ReadingStatus) and whether it is fixed.
''' </summary>
<Serializable()>
Public Structure TypeGasMix
    Public Total As Double
    Public Concentration As Double
    Public ReadingStatus As Double
    Public EntryStatus As TypeGasEntryStatus

    ''' <summary>
    ''' Adds amount of standard air, split by the mass fraction of each gas in it.
    ''' </summary>
    Public Shared Sub AddConstantGases(amount As Double, gasMix() As TypeGasMix)
        For i As Integer = 0 To gasMix.Length - 1
            gasMix(i).Total += amount * GasPropertiesList(i).StandardAir
        Next
    End Sub

    Public Shared Function CopyList(list() As TypeGasMix) As TypeGasMix()
        Return CType(list.Clone, TypeGasMix())
    End Function

    Public Sub Reset(wipeFixedGases As Boolean)
        Total = 0
        Concentration = 0
        ReadingStatus = 0
        If wipeFixedGases Then EntryStatus = New TypeGasEntryStatus
    End Sub

    Public Sub ResetFixed()
        EntryStatus.fixedGas = False
    End Sub

    Public Function GetString(range As ConcentrationRange) As String
        Return GetString(ReadingStatus)
    End Function

    Public Function GetString(concentrationValue As Double) As String
        Return (concentrationValue * 100).ToString("0.00") & "%"
    End Function

    Public Function Add2DensityConcentration(gasAdd As TypeGasMix) As Single
    End Function

    Public Shared Operator *(a As TypeGasMix, b As Double) As TypeGasMix
        a.Total *= b
        a.Concentration *= b
        Return a
    End Operator

    Public Shared Operator +(a As TypeGasMix, b As TypeGasMix) As TypeGasMix
        a.Total += b.Total
        a.Concentration += b.Concentration
        Return a
    End Operator
End Structure
