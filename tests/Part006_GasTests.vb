Imports QualaTro

Public Class Part006_GasTests
    <Fact>
    Public Sub StandardAirMixesWithAddedGas()
        Dim air As New TypeGasManager(True, 10)
        Assert.Equal(GasPropertiesList(TypeGas.O2).StandardAir, air.Concentration(TypeGas.O2), 9)
        Assert.Equal(1.204, air.GetDensity(), 3)
        Assert.True(air.IsStandardGas())
        Dim co2 As New TypeGasManager(1.0F)
        co2.GasMix(TypeGas.CO2).Total = 1
        Dim mix As TypeGasManager = air + co2
        ' Addition sums the totals: 10 of air plus 1 of CO2 gives 11.
        Assert.Equal(11, mix.Total)
        ' The adjusted concentration is on a percent scale: 1 part in 11 gives 100 / 11, about
        ' 9.09.
        Assert.Equal(100 / 11, mix.ConcentrationAdjustDecimal(TypeGas.CO2), 9)
        Assert.False(mix.IsStandardGas())
        Assert.True(mix - co2 = air)
        Assert.True(air * 2 / 2 = air)
        Assert.True(mix <> air)
        ' Taking the concentrations of a CO2-only mix makes CO2 the whole mix, shown with two
        ' decimals.
        mix.ApplyConcentrations(co2)
        Assert.Equal("100.00%", mix.GetString(TypeGas.CO2))
    End Sub

    <Fact>
    Public Sub SetGasConcentrationsKeepsTheAbsoluteMass()
        Dim m As New TypeGasManager(True, 10)
        m.GasMix(TypeGas.CO).Concentration = 2
        Dim target As New TypeGasManager
        target(TypeGas.N2) = 0.5 : target(TypeGas.O2) = 0.3 : target(TypeGas.CO2) = 0.2
        ' The total of 10 stays while the proportions come from target, e.g. O2 becomes 0.3 of 10.
        m.SetGasConcentrations(target)
        Assert.Equal(10, m.Total, 9)
        Assert.Equal(0.3, m.Concentration(TypeGas.O2), 9)
        Assert.Equal(0.2, m.Concentration(TypeGas.CO2), 9)
    End Sub

    <Fact>
    Public Sub FixedGasesKeepTheirShareAndOthersFillTheRest()
        Dim here As New TypeGasManager(10.0F)
        here.GasMix(TypeGas.N2).Total = 3 : here.GasMix(TypeGas.O2).Total = 2 : here.GasMix(TypeGas.CO2).Total = 5
        Dim apply As New TypeGasManager(10.0F)
        apply.GasMix(TypeGas.CO2).Total = 3
        apply.GasMix(TypeGas.CO2).EntryStatus.fixedGas = True
        Assert.Equal(1, apply.CountSources())
        ' Fixed CO2 keeps 3 of 10, that is 0.3. The other 0.7 is shared by N2 and O2 in their 3:2
        ' ratio, giving 0.42 and 0.28.
        here.ApplyFixedConcentrations(apply)
        Assert.Equal(0.42, here.Concentration(TypeGas.N2), 9)
        Assert.Equal(0.28, here.Concentration(TypeGas.O2), 9)
        Assert.Equal(0.3, here.Concentration(TypeGas.CO2), 9)
    End Sub

    <Fact>
    Public Sub BalanceSharesFixedMassOverTheUnknownRemainder()
        Dim m As New TypeGasManager(10.0F)
        m.GasMix(TypeGas.CO2).Total = 2
        m.GasMix(TypeGas.CO2).EntryStatus.fixedGas = True
        m.GasMix(TypeGas.N2).Total = 5
        m(TypeGas.N2) = 0.2 : m(TypeGas.O2) = 0.3
        ' The set values 0.2 and 0.3 leave a remainder of 0.5 for the fixed mass to be shared
        ' over.
        m.BalanceConcentrations()
        Assert.Equal(0.8, m.GasMix(TypeGas.CO2).EntryStatus.adjustment.Total, 9)
        Assert.Equal(2.0, m.GasMix(TypeGas.N2).EntryStatus.adjustment.Total, 9)
        m(TypeGas.N2) = 0.5 : m(TypeGas.O2) = 0.5
        ' Set values adding up to 1 leave no remainder to share over, and the call throws.
        Assert.Throws(Of DivideByZeroException)(Sub() m.BalanceConcentrations())
    End Sub

    <Fact>
    Public Sub VarianceSumsSquaredDifferencesAndGivesZeroOnError()
        Dim m As New TypeGasManager(10.0F)
        m.GasMix(TypeGas.N2).Total = 2 : m.GasMix(TypeGas.O2).Total = 8
        Dim readings(1) As TypeGasMix
        readings(0).ReadingStatus = 0.25 : readings(1).ReadingStatus = 0.75
        ' The two readings pair with N2 at 2/10 and O2 at 8/10: (0.25 - 0.2)² + (0.75 - 0.8)² =
        ' 0.0025 + 0.0025 = 0.005.
        Assert.Equal(0.005, m.Variance(readings), 9)
        ' ReDim with upper bound GasMix.Length leaves one more reading than there are gases, and
        ' the call answers that with 0.
        ReDim Preserve readings(m.GasMix.Length)
        Assert.Equal(0, m.Variance(readings))
    End Sub

    <Fact>
    Public Sub AirwayGasCloneHoldsItsOwnManagers()
        Dim g As New TypeGasInAirway(5)
        g.GasesIn.SetStandardGas(False)
        Dim c As TypeGasInAirway = CType(g.Clone(), TypeGasInAirway)
        Assert.True(c.GasesIn = g.GasesIn)
        ' Changing the clone's N2 leaves the original unchanged, so the clone holds its own gas
        ' managers.
        c.GasesIn.GasMix(TypeGas.N2).Total = 0
        Assert.True(c.GasesIn <> g.GasesIn)
    End Sub
End Class
