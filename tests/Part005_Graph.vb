Imports G = VentsimGraph

Public Class Part005_Graph
    ' Entries from nodes 3 and 2 by airways 2 and 1, exit to node 4 by airway 3.
    Private Shared Function MakeNode() As G.Node
        ' NodeConnection takes the airway first and the node second, so (2, 3) is airway 2 to node
        ' 3.
        Dim n As New G.Node
        n.entryNodes.Add(New G.NodeConnection(2, 3))
        n.entryNodes.Add(New G.NodeConnection(1, 2))
        n.exitNodes.Add(New G.NodeConnection(3, 4))
        Return n
    End Function

    ' Airway 0 unused, 1 "Main", 2 deleted, 3 missing, 4 shot section, 5 plain.
    Private Shared Function MakeGraph() As G.VentsimGraph
        Dim gr As New G.VentsimGraph
        ' Slots 0 and 3 hold Nothing, so list positions stay equal to airway numbers.
        gr.Airways.AddRange({Nothing, New G.GraphAirway With {.name = "Main"}, New G.GraphAirway With {.deleted = True}, Nothing,
                             New G.GraphAirway With {.classification = G.EnumAirwayClassification.ShotSection}, New G.GraphAirway})
        Return gr
    End Function

    <Fact>
    Sub G1_NodeAdjacency()
        Dim n = MakeNode()
        ' Entries come before exits, each in insertion order: airways 2 and 1, then 3.
        Assert.Equal(New Integer() {2, 1, 3}, n.GetAllConnectedAirways())
        ' Nodes come back in ascending order: 3 and 2 from the entries and 4 from the exit give 2,
        ' 3, 4.
        Assert.Equal(New Integer() {2, 3, 4}, n.GetConnectedNodesOrdered().Select(Function(c) c.node).ToArray())
        Assert.True(n.ConnectedNode(4) And n.ConnectedToAirway(1) And Not n.ConnectedNode(10))
        Dim d = n.getConnectingAirway(4)
        ' An exit gives direction -1 and an entry gives 1: node 4 is reached by exit airway 3, and
        ' node 2 by entry airway 1.
        Assert.Equal({3, -1}, {d.Index, d.Direction})
        d = n.getConnectingAirway(2)
        Assert.Equal({1, 1}, {d.Index, d.Direction})
        ' With True, node 2, which is reached only through an entry, gives index -1.
        Assert.Equal(-1, n.getConnectingAirway(2, True).Index)
        Dim excl As New Collections.BitArray(5)
        excl(2) = True
        Assert.Equal(New Integer() {2}, n.getExitPairsAll(3, excl).Select(Function(c) c.airway).ToArray())
        Assert.Empty(n.getExitPairsOut(3, excl))
        Dim c1 = CType(n.Clone(), G.Node), c2 As New G.Node(n)
        ' Both copies are taken before the exits are cleared. Each still counting 3 shows that
        ' neither shares the original's exit list.
        n.exitNodes.Clear()
        Assert.Equal(3, c1.Connections())
        Assert.Equal(3, c2.Connections())
    End Sub

    <Fact>
    Sub G1_AirwayLookupRules()
        Dim n = MakeNode()
        n.exitNodes.Add(New G.NodeConnection(0, 7))
        ' Airway 0 is returned as a real result, not a not-found marker.
        Assert.Equal(0, n.getConnectingAirway(7).Index)
        n.exitNodes.Add(New G.NodeConnection(5, 4))
        ' With two exits to node 4, the one added first, airway 3, is returned.
        Assert.Equal(3, n.getConnectingAirway(4).Index)
    End Sub

    <Fact>
    Sub G2_FindValidAirways()
        Dim gr = MakeGraph()
        gr.AirwaysListed.Add(5)
        Dim f As New G.clsPathFinder(gr) With {.exclusionList = New List(Of Integer) From {0}}
        ' The listing leaves out empty slots 0 and 3, deleted airway 2, and airway 5, which is in
        ' AirwaysListed. Passing True also drops shot-section airway 4.
        Assert.Equal(New Integer() {1, 4}, f.FindValidAirways().ToArray())
        Assert.Equal(New Integer() {1}, f.FindValidAirways(True).ToArray())
    End Sub

    <Fact>
    Sub G2_ErrorPaths()
        ' exclusionList must be set before the call; left unset, the call throws.
        Assert.Throws(Of NullReferenceException)(Sub() Call New G.clsPathFinder(MakeGraph()).FindValidAirways())
        Dim f As New G.clsPathFinder(New G.VentsimGraph) With {.exclusionList = New List(Of Integer)}
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() f.FindValidAirways())
    End Sub

    <Fact>
    Sub G3_EscapeDestinations()
        Dim gr = MakeGraph()
        gr.Airways(5).actualRegulatorSet = True
        gr.Airways(5).actualRegulatorValue = 1500
        Dim a As New G.EscapeDestination(gr) With {.Start = 1, .Dest = 5, .ShortPathLength = 30}
        Dim b As New G.EscapeDestination(gr) With {.Start = 4, .Dest = Integer.MaxValue, .ShortPathLength = 12}
        ' A set regulator names the destination by its value in cfm. The start uses the airway
        ' name, or "Airway n" when it has none, and Integer.MaxValue as Dest reads as Intake.
        Assert.Equal("From Main to 1500 cfm", a.GetDescription())
        Assert.Equal("From Airway 4 to Intake", b.GetDescription())
        Dim l As New List(Of G.EscapeDestination) From {a, b}
        ' Sort orders by ShortPathLength, so 12 comes before 30.
        l.Sort()
        Assert.Same(b, l(0))
    End Sub

    <Fact>
    Sub G3_NameAndOrderRules()
        Dim gr = MakeGraph()
        gr.Airways(1).actualRegulatorSet = True
        Dim a As New G.EscapeDestination(gr) With {.Dest = Integer.MinValue, .ShortPathLength = 10.4}
        Dim b As New G.EscapeDestination(gr) With {.Dest = 1, .ShortPathLength = 10}
        Assert.Equal("Mining", a.GetDestName())
        ' A set regulator takes precedence over the airway name "Main", and an unset value gives 0
        ' cfm.
        Assert.Equal("0 cfm", b.GetDestName())
        ' Comparing 10.4 with 10 gives 1, so lengths are not rounded before comparing.
        Assert.Equal(1, a.CompareTo(b))
        Assert.Throws(Of InvalidCastException)(Sub() a.CompareTo("x"))
    End Sub
End Class
