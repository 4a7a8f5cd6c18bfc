Imports System.Drawing
Imports System.IO
Imports QualaTro

Public Class Part006_RecordTests
    Private Shared Function Fire() As typeHeatEvent
        Return New typeHeatEvent With {.index = 3, .unique = 7, .eventName = "Fire A", .startTime = 0, .endTime = 100,
            .fireStart = 0, .fireEnd = 10, .powerTimeExp = 2, .gasLinear = True, .fanSpeed = 0.5}
    End Function

    <Fact>
    Public Sub HeatEventBurnCurveAndFileLines()
        Dim h As typeHeatEvent = Fire()
        ' 25 of 100 time units is 0.25. Raised to exponent 2 that is 0.0625, and times fireEnd 10
        ' it gives 0.625.
        Assert.Equal(0.625F, h.GetBurnPoint(25))
        Assert.Equal(0.0F, h.GetBurnPoint(-1))
        h.endTime = 10 : h.powerTimeExp = 1
        ' Four steps give five points with both ends included, spaced 10 / 4 = 2.5 apart in X.
        Dim pts As PointF() = h.GetBurnPoints(4)
        Assert.Equal({0.0F, 2.5F, 5.0F, 7.5F, 10.0F}, pts.Select(Function(p) p.X))
        Assert.Equal({0.0F, 2.0F, 5.0F, 8.0F, 10.0F}, pts.Select(Function(p) p.Y))
        ' The file text holds one CRLF-separated line per record kind: fire, then gas, then fan.
        Dim lines As String() = h.ToFileStringA().Split({vbCrLf}, StringSplitOptions.None)
        Assert.StartsWith("Fir,3,7,Fire A,0,10,", lines(0))
        Assert.Equal("Gas,0,0,0,True,1,0", lines(1))
        Assert.Equal("Fan,0,0,0,0.5", lines(2))
    End Sub

    <Fact>
    Public Sub HeatEventParseAndEquality()
        Dim h As typeHeatEvent = Fire()
        Dim items As String() = "x,x,x,300,301,290,291,5,60,1.5,2.5,1,0,0.5,0.5,0,0,2,3".Split(","c)
        ' 300 at item 3 becomes tempDBStart and 291 at item 6 becomes tempWBEnd.
        h.FromClipBoardFormat(items)
        Assert.Equal(300, h.tempDBStart) : Assert.Equal(291, h.tempWBEnd)
        Assert.Equal(60, h.endTime) : Assert.Equal(2.5, h.fireEnd)
        Assert.True(h.oxygenConstrained)
        ' An unparsable number reads as 0, as tempDBEnd shows after FromFileString.
        items(4) = "bad" : items(16) = "4"
        h.FromFileString(items)
        Assert.Equal(0, h.tempDBEnd)
        Assert.False(h.oxygenConstrained)
        Dim other As typeHeatEvent = h
        ' Equality ignores eventName and compares fireEnd with a tolerance: 0.005 apart is equal,
        ' 0.015 apart is not.
        other.eventName = "other" : other.fireEnd += 0.005
        Assert.True(h = other)
        other.fireEnd += 0.01
        Assert.True(h <> other)
    End Sub

    <Fact>
    Public Sub CombustibleCopiesCompareEqualWithinTolerance()
        Dim wood As New TypeCombustibles("Wood", "dry wood", 1, 17, 100, 1.3, 1.3, 0.01, 0.004, 0.015, 0, 0.1, 0, 0)
        Assert.NotEqual(Guid.Empty, wood.Guid)
        ' Assignment copies the structure, Guid included, so the changed copy still compares equal
        ' within tolerance.
        Dim copy As TypeCombustibles = wood
        copy.heatCombustionMJ += 0.5
        Assert.True(copy = wood)
        ' The same arguments build a new Guid, so equality takes the Guid into account.
        Assert.True(New TypeCombustibles("Wood", "dry wood", 1, 17, 100, 1.3, 1.3, 0.01, 0.004, 0.015, 0, 0.1, 0, 0) <> wood)
        copy.density = 110
        ' The density comparison depends on operand order: 100 on the left and 110 on the right
        ' counts as equal, but the reverse does not.
        Assert.True(wood = copy)
        Assert.False(copy = wood)
    End Sub

    <Fact>
    Public Sub PipeFittingIconsAreKeptPerFittingAndWay()
        Dim p As New TypePipeParameters
        p(typeFittingSelect.surfaceLoss, 1) = 5
        p(typeFittingSelect.threeWayLoss, 2) = 6
        p(typeFittingSelect.Valve, 0) = 7
        p(typeFittingSelect.tankExit, 0) = 8
        p(typeFittingSelect.spray, 0) = 9
        Dim q As TypePipeParameters = p
        q(typeFittingSelect.surfaceLoss, 1) = 1
        ' Values are kept per fitting and way, except for Valve, where way 3 reads the 7 stored at
        ' way 0. An unset fitting reads -1.
        Assert.Equal({5, 0, 6, 7, 8, 9, -1}, {p(typeFittingSelect.surfaceLoss, 1), p(typeFittingSelect.surfaceLoss, 0),
            p(typeFittingSelect.threeWayLoss, 2), p(typeFittingSelect.Valve, 3), p(typeFittingSelect.tankExit, 0),
            p(typeFittingSelect.spray, 0), p(typeFittingSelect.Pump, 0)})
        ' Changing q leaves p at 5, so a copy holds its own icon storage.
        Assert.Equal(1, q(typeFittingSelect.surfaceLoss, 1))
    End Sub

    <Fact>
    Public Sub IconFlagsShowHideAndState()
        Dim w As New displayWindowStructure
        w.ShowIcons()
        Assert.True(w.GetIconState())
        w.iconShock = False
        ' Clearing iconShock alone makes the state false.
        Assert.False(w.GetIconState())
        w.HideIcons()
        Assert.False(w.GetIconState() OrElse w.iconShock)
        w.ShowIcons()
        w.ShowIcons(False)
        Assert.False(w.iconFan OrElse w.iconShock)
    End Sub

    <Fact>
    Public Sub SettingCopiesKeepTheirOwnValues()
        Dim c As New colorConstructor With {.low = 2, .high = 9, .hideRange = True, .ranges = {New System.Drawing.PointF(1, 2)}}
        Dim k = c.Clone()
        Assert.True(k.low = 2 AndAlso k.high = 9 AndAlso k.hideRange)
        Assert.Equal(c.ranges, k.ranges)
        Dim cc As New CommonCopy With {.recirculatedAirwayLimit = 500}
        cc.AnimationSpeed = 3
        Assert.Equal({3, 500}, {cc.AnimationSpeed, cc.recirculatedAirwayLimit})
    End Sub

    <Fact>
    Public Sub ProgramDataFolderIsCreated()
        Dim d As New CommonApplicationData("Part006TestCo", "App")
        Try
            Assert.True(Directory.Exists(d.ApplicationFolderPath))
            ' The folder is created under the machine-wide program data folder when the object is
            ' built, and ToString gives its path.
            Assert.Equal(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Part006TestCo", "App"), d.ToString)
        Finally
            ' The whole company folder is removed so the test leaves nothing behind.
            Directory.Delete(d.CompanyFolderPath, True)
        End Try
    End Sub

    <Fact>
    Public Sub FileSafeStringConvertsAddsAndCompares()
        Dim s As TypeStringFileSafe = " Ab,c "
        Dim t As TypeStringFileSafe = s + CType("d", TypeStringFileSafe)
        Assert.Equal(" Ab,c d", CStr(t))
        ' Comparison with a string is exact, so leading and trailing spaces count.
        Assert.True(s = " Ab,c " AndAlso s <> "Ab,c" AndAlso s <> t)
        Assert.True(New TypeStringFileSafe = "")
    End Sub
End Class
