Imports VentsimObjects

''' <summary>
''' Each test builds its own objects, but ValueSet and Status.Reported are shared events, so
''' listeners are removed in Finally.
''' </summary>
Public Class Part002_Objects

    ''' <summary>
    ''' Fresh model and airway per call; the motor and fan efficiencies land in the model's airway
    ''' settings, which O3 and O8 check through electrical power.
    ''' </summary>
    Private Shared Function NewAirway(motor As Single, fan As Single) As Airway
        Dim m As New VentSimModel
        m.DefaultSettings = New DefaultSettings(m)
        m.DefaultSettings.AirwaySettings = New AirwaySettings With {.MotorEfficiency = motor, .FanFixTotalEfficiency = fan}
        Dim a As New Airway(m)
        a.Design = New Design(a)
        a.Design.Resistance = New AirwayResistance(a)
        a.Design.Flow = New FlowDesign(a)
        Return a
    End Function

    <Fact> Sub O1_ResistanceInputs()
        Dim a = NewAirway(1, 1)
        Dim r = a.Design.Resistance
        r.KFactor = 0.012F : r.OrificeArea = 3 : r.PqQ = 120
        ' Expected: a negative PqQ is ignored while PqQ holds 120, but taken once it has been set
        ' to 0.
        r.PqQ = -40
        Assert.Equal(120.0F, r.PqQ)
        r.PqQ = 0 : r.PqQ = -40
        Assert.Equal(-40.0F, r.PqQ)
        ' The clone is expected to copy KFactor and OrificeArea but start with PqQ at 0; the
        ' source, with PqQ -40, counts as reversible.
        Dim c = r.Clone(NewAirway(1, 1))
        Assert.Equal(0.012F, c.KFactor)
        Assert.Equal(3.0F, c.OrificeArea)
        Assert.Equal(0.0F, c.PqQ)
        Assert.True(r.IsResReversable)
    End Sub

    <Fact> Sub O2_IdentityAndStages()
        Dim id As New AirwayIdentity(NewAirway(1, 1))
        id.SetStage(0, True) : id.SetStage(2, True)
        Assert.Equal(New Integer() {0, 2}, id.GetAllStages)
        id.SetStage(2, False)
        Assert.Equal(1, id.GetStageBits)
        Assert.False(id.IsInStage(2))
        ' Unique 5 is expected to appear as the first group of the Guid text, the rest zero.
        id.Unique = 5
        Assert.Equal(New Guid("00000005-0000-0000-0000-000000000000"), id.Guid)
        id.From = "Shaft"
        ' A clone with True is expected to keep From and the stage bits but have Guid.Empty.
        Dim c = id.Clone(NewAirway(1, 1), True)
        Assert.Equal("Shaft", CStr(c.From))
        Assert.Equal(1, c.GetStageBits)
        Assert.Equal(Guid.Empty, c.Guid)
    End Sub

    <Fact> Sub O3_DesignCloneBelongsToNewAirway()
        Dim a = NewAirway(0.9, 0.8)
        Dim d = a.Design
        d.Identity = New AirwayIdentity(a) With {.Stage = 6}
        d.Layers = New AirwayLayers With {.PrimaryLayer = 4}
        d.Size = New AirwaySize(a) With {._areaObstructed = 2}
        d.Heat = New TypeHeatSource With {.sensibleHeatkW = 15}
        d.UIElements = New AirwayUIElements(a)
        d.Resistance.KFactor = 0.01F
        d.Flow.PowerFix = 100
        Dim b = NewAirway(0.5, 0.5)
        ' Size and Heat are expected to be new objects with equal values, while the flow power
        ' uses the new airway's efficiencies: 100 / (0.5 × 0.5) = 400.
        Dim c = d.Clone(b, True)
        Assert.Equal(6, c.Identity.Stage)
        Assert.Equal(4S, c.Layers.PrimaryLayer)
        Assert.NotSame(d.Size, c.Size)
        Assert.Equal(2.0F, c.Size._areaObstructed)
        Assert.NotSame(d.Heat, c.Heat)
        Assert.True(c.Heat = d.Heat)
        Assert.Equal(0.01F, c.Resistance.KFactor)
        Assert.Equal(400.0, c.Flow.GetPowerElectricalTotal, 3)
        ' Without the flag the clone is expected to share the same Identity object.
        Assert.Same(d.Identity, d.Clone(b).Identity)
        Assert.False((New AirwayFlags).Exclude OrElse (New AirwayFlags).Duct)
        a.Output = New Output(a) With {.profileKey = 7}
        a.multiFlux = New MultiFluxValues With {.velocity = 3}
        Dim ac = DirectCast(a.Clone, Airway)
        Assert.NotSame(a, ac)
        Assert.Equal(7.0F, a.Output.Clone(ac).profileKey)
        Assert.Equal(3.0F, DirectCast(a.multiFlux.Clone, MultiFluxValues).velocity)
    End Sub

    <Fact> Sub O4_HeatSourceAlgebra()
        Dim c As New TypeHeatSource With {.sensibleHeatkW = 15, .fixQ = 2, .advance = 0.6}
        Dim d As New TypeHeatSource With {.sensibleHeatkW = 5, .dust = 1, .advance = 0.9}
        Dim s = c + d
        ' Adding keeps the larger advance, 0.9 of 0.6 and 0.9, while heat values add: 15 + 5 = 20.
        Assert.Equal(20.0F, s.sensibleHeatkW)
        Assert.Equal(0.9F, s.advance)
        Dim m = c * 2
        Assert.Equal(30.0F, m.sensibleHeatkW)
        Assert.Equal(0.6F, m.advance)
        ' sum is expected at 17, sensibleHeatkW 15 plus fixQ 2; advance is not counted.
        Assert.Equal(17.0, c.sum)
        Assert.True(DirectCast(c.Clone, TypeHeatSource) = c)
        Assert.True(c <> d)
        c.FuelFlowPoint = 250
        ' A point fuel flow of 250 is expected as 2.5 in linear terms, 250 / 100, and reads back
        ' unchanged.
        Assert.Equal(2.5F, c.FuelFLowLinear)
        Assert.Equal(250.0F, c.FuelFlowPoint)
        c.dieselKW = 200
        Assert.Equal(120.0F, c.dieselKW_WithLoadFactor, 3)
        c.clear()
        Assert.False(c.present)
    End Sub

    <Fact> Sub O4_SumOfTwoFiresKeepsTheAdvancedOne()
        Dim c As New TypeHeatSource With {.FireFuelBurn = 1, .advance = 0.9, ._dieselKW = 10, .sensibleHeatkW = 3}
        Dim d As New TypeHeatSource With {.FireFuelBurn = 2, .advance = 0.2, ._dieselKW = 5}
        Dim s = c + d
        ' Larger advance wins again, diesel kW add to 15 and c keeps 10, so + returns a new
        ' object.
        Assert.Equal(0.9F, s.advance)
        Assert.Equal(15.0F, s._dieselKW)
        Assert.Equal(10.0F, c._dieselKW)
        Assert.Equal(15.0F, (c + d)._dieselKW)
        Dim e As New TypeHeatSource With {.FuelType = 1, .sensibleHeatkW = 4}
        Dim ed = e + d
        Assert.NotSame(d, ed)
        ' e + d is expected to carry e's sensible heat 4 and d's fuel burn 2, with FuelType 0
        ' though e had 1; d stays at 0.
        Assert.Equal({4.0F, 2.0F, 0.0F}, {ed.sensibleHeatkW, ed.FireFuelBurn, CSng(ed.FuelType)})
        Assert.Equal(0.0F, d.sensibleHeatkW)
        Dim he As New HeatEvent, other As New HeatEvent With {.index = 1}
        Assert.True(he = New HeatEvent AndAlso Not he <> New HeatEvent)
        Assert.True(he <> other AndAlso Not he = other)
        ' Any fire heat release counts as present, but even 10000 kW of fire does not count as
        ' diesel.
        Assert.True((New TypeHeatSource With {.fireHRR_kW = 1}).present)
        Assert.False((New TypeHeatSource With {.fireHRR_kW = 10000}).dieselPresent)
    End Sub

    <Fact> Sub O5_EnvironmentAndHeatSettings()
        Dim env As New EnvironmentSettings
        Dim heat As New HeatSettings
        Dim seen As New List(Of String)
        Dim h As Ventsim.ModelMetadata.ValueSetEventHandler = Sub(n, cat) seen.Add(n & "|" & cat)
        AddHandler Ventsim.ModelMetadata.ValueSet, h
        Try
            env.RockThermalConductivity = 3 : env.RockSpecificHeat = 0.8 : env.RockDensity = 2.7
            ' 3 / 2160 is conductivity 3 divided by 0.8 × 2.7 × 1000, specific heat times density
            ' with a factor of 1000.
            Assert.Equal(3 / 2160, env.ThermalDiffusivity, 6)
            env.SurfaceRockT = 25
            Assert.Equal(25.0, env.SurfaceRockT)
            env.baseBarometrickPa = 101.3
            Assert.Equal(101.3, Ventsim.ModelMetadata.EnvironmentValues.baseBarometrickPa)
            ' Entered as a percentage, 75 is expected to be stored as the fraction 0.75 and shown
            ' as 75 again.
            heat.DieselLoadFactor = 75
            Assert.Equal(0.75F, Ventsim.ModelMetadata.ProgramSettings.DieselLoadFactor)
            Assert.Equal(75.0F, heat.DieselLoadFactor)
            heat.WaterToDieselRatio = 1.1F
            Assert.Equal(1.1F, Ventsim.ModelMetadata.ProgramSettings.dieselEq_H2O)
            heat.MultiHeatIterations = 4
            Assert.Equal(4, heat.MultiHeatIterations)
            ' The nested setting is reported with its dotted path, the one SetValueEvent walks.
            Assert.Contains("Convergence.MultiHeatIterations|Heat Convergence", seen)
            Assert.Contains("SurfaceRockT|Surface Rock Properties", seen)
        Finally
            RemoveHandler Ventsim.ModelMetadata.ValueSet, h
        End Try
    End Sub

    <Fact> Sub O6_ContaminantDesignAndState()
        Dim a = NewAirway(1, 1)
        Dim cd As New ContaminantDesign(a) With {.SourceConcentration = 5, .ExplosiveSource = 8, .DispersionType = 2}
        Assert.Equal(5.0F, cd.SourceConcentration)
        Assert.Equal(8.0F, cd.ExplosiveSource)
        ' DustSource is expected to follow SourceConcentration (5) until set on its own; after
        ' DustSource = 3 the clone keeps both 5 and 3.
        Assert.Equal(5.0F, cd.DustSource)
        cd.DustSource = 3 : cd.Activate = True : cd.blastPressure = 7
        Dim cc = cd.Clone(a)
        Assert.Equal(5.0F, cc.SourceConcentration)
        Assert.Equal(2, cc.DispersionType)
        Assert.Equal({8.0F, 3.0F, 7.0F}, {cc.ExplosiveSource, cc.DustSource, cc.blastPressure})
        Assert.True(cc.Activate)
        Dim cs As New ContaminantsState(a) With {.simConcentrationIn = 2, .simConcentrationOut = 4, .weighting = 3, .recirculationLoop = 2}
        ' Average of in 2 and out 4 is 3; the clone keeps it and recirculationLoop but weighting
        ' comes back 1, not 3.
        Assert.Equal(3.0, cs.simConcentrationAverage)
        Dim csc = cs.Clone(a)
        Assert.Equal(3.0, csc.simConcentrationAverage)
        Assert.Equal(2, csc.recirculationLoop)
        Assert.Equal(1.0F, csc.weighting)
    End Sub

    <Fact> Sub O7_RadonDesign()
        Dim r As New RadonDesign With {.gasRadonAddition = -5}
        ' A negative radon addition is expected to be stored as 0, and input stays false until an
        ' emission is set.
        Assert.Equal(0.0F, r.gasRadonAddition)
        Assert.False(r.input)
        r.gasRadonEmission = 12
        Assert.True(r.input)
        Dim c = DirectCast(r.Clone, RadonDesign)
        Assert.Equal(12.0F, c.gasRadonEmission)
        Assert.True(c.input)
    End Sub

    <Fact> Sub O8_FixedFlowAndElectricalPower()
        Dim f = NewAirway(0.9, 0.8).Design.Flow
        Assert.False(f.IsFixFlowNotZero)
        f.PowerFix = 100 : f.PressureFix = 250
        ' Motor 0.9 and fan 0.8: 100 / (0.9 × 0.8) = 100 / 0.72 = 138.889.
        Assert.Equal(138.889, f.GetPowerElectricalTotal, 3)
        Assert.Equal(250.0F, f.GetPressureFixed)
        f.MassFix = 2
        Assert.True(f.IsFixFlowNotZero)
        f.MassFix = 0 : f.QuantityFix = -3
        Assert.True(f.IsFixFlowNotZero)
        Dim c = f.Clone(NewAirway(0.5, 0.5))
        Assert.Equal(-3.0F, c.QuantityFix)
        ' The cloned flow takes the new airway's efficiencies: 100 / (0.5 × 0.5) = 400.
        Assert.Equal(400.0, c.GetPowerElectricalTotal, 3)
    End Sub

    <Fact> Sub O9_TrackMachineFileStrings()
        Dim m As New VentSimModel
        m.Presets = New Presets(m)
        Dim p As New typePresetHeat With {.Guid = Guid.NewGuid}
        m.Presets.GetHeatList.Add(New typePresetHeat With {.Guid = Guid.NewGuid})
        m.Presets.GetHeatList.Add(p)
        Dim g = Guid.NewGuid
        Dim t As New typeTrackMachine(g, p, 3, True, m)
        Dim s = t.ToFileString
        ' The file string is the machine's Guid, the preset's Guid and the units, separated by
        ' tabs.
        Assert.Equal(g.ToString & vbTab & p.Guid.ToString & vbTab & "3", s)
        Dim r As New typeTrackMachine(Guid.Empty, Nothing, 0, False, m)
        r.FromFileString(s.Split(ChrW(9)))
        Assert.Equal(g, r.Guid)
        ' Reading back is expected to find the very preset object by its Guid among the model's
        ' heat presets, the second of two.
        Assert.Same(p, r.GetPreset)
        Assert.Equal(3, r.units)
    End Sub

    <Fact> Sub O10_ModelErrorTable()
        Dim info As New ModelInfo With {.SavedViews = New List(Of SavedView) From {New SavedView}, .ActiveViews = New List(Of ActiveView)}
        Dim seen As New List(Of Object)
        Dim h As Status.ReportedEventHandler = Sub(v) seen.Add(v)
        AddHandler Status.Reported, h
        Try
            info.PopulateErrorNames()
        Finally
            RemoveHandler Status.Reported, h
        End Try
        ' Two reports arrive, the progress kind then the text, one per raised event.
        Assert.Equal(New Object() {Status.EnumProgress.Status, "Populating error names..."}, seen.ToArray)
        ' Table size is Warnings.MAX, 231, so index 230 (INVALID_PRESSURE) is the last entry;
        ' index 49 is expected to have no text.
        Assert.Equal(CInt(Warnings.MAX), info.ErrorNames.Length)
        Assert.Equal("Invalid Version Code", info.ErrorNames(1))
        Assert.Equal("Password set for this data file, but was not checked", info.ErrorNames(229))
        Assert.StartsWith("Pressure values could be invalid", info.ErrorNames(Warnings.INVALID_PRESSURE))
        Assert.Null(info.ErrorNames(49))
        info.Clear()
        Assert.Null(info.ErrorNames)
        Assert.Empty(info.SavedViews)
    End Sub

End Class
