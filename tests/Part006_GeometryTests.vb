Imports SharpDX
Imports QualaTro
Imports QualaTro.SortCustom

Public Class Part006_GeometryTests
    <Fact>
    Public Sub ComparersSortTheirRecords()
        Dim p4 As New List(Of Point4F) From {New Point4F With {.X = 2, .W = 0}, New Point4F With {.X = 1, .W = 5}, New Point4F With {.X = 1, .W = 1}}
        p4.Sort(New SortPoint4F_FullHiLow)
        ' SortPoint4F_FullHiLow orders by X and then by W, both ascending: (1,1), (1,5), (2,0).
        Assert.Equal({1.0F, 5.0F, 0.0F}, p4.Select(Function(p) p.W))
        p4.Sort(New SortPoint4F)
        ' SortPoint4F puts X in descending order. List.Sort is not stable, so only X is checked
        ' for the two tied points.
        Assert.Equal({2.0F, 1.0F, 1.0F}, p4.Select(Function(p) p.X))
        Dim segs As New List(Of linesegment3d_Sorted) From {New linesegment3d_Sorted With {.freq = 3}, New linesegment3d_Sorted With {.freq = 1}}
        ' Sort here takes a Comparison delegate bound to the comparer's Compare method.
        segs.Sort(AddressOf New SortByLineSegment().Compare)
        Assert.Equal(1, segs(0).freq)
        Dim fuses As New List(Of TypeFuseIndex) From {New TypeFuseIndex With {.Distance = 9}, New TypeFuseIndex With {.Distance = 4}}
        fuses.Sort(New SortFuseIndexbyDistance)
        Assert.Equal(4.0F, fuses(0).Distance)
        Dim verts As New List(Of Vertex) From {New Vertex(New Vector3(1, 2, 0)), New Vertex(New Vector3(1, 1, 5)), New Vertex(New Vector3(0, 9, 9))}
        verts.Sort()
        ' Vertices order by X and then by Y: (0,9,9), (1,1,5), (1,2,0).
        Assert.Equal({9.0, 1.0, 2.0}, verts.Select(Function(v) v.TruePosition.Y))
        Assert.True(verts(0).Equals(New Vertex(New Vector3(0, 9, 9))))
        Dim v3 As New vectordbl3(1, 2, 3), v2 As New vectordbl2 With {.Z = 4}
        Assert.Equal({0, 0}, {New SortVectorDBL3_References().Compare(v3, v3), New SortVectorDBL2().Compare(v2, v2)})
    End Sub

    Private Shared Function Layer() As ReferenceLayer
        Dim l As ReferenceLayer = New ReferenceLayer("Plan").Clone()
        Dim verts As New List(Of Vertex)
        ' The four corners span x from -2 to 2 and y from -1 to 1, a 4 by 2 rectangle centred on
        ' the origin.
        For Each v As Vector3 In {New Vector3(2, -1, 0), New Vector3(2, 1, 0), New Vector3(-2, 1, 0), New Vector3(-2, -1, 0)}
            verts.Add(New Vertex(v))
        Next
        Dim quad As New ReferenceElement(0, verts)
        quad.PointIDList.AddRange({0, 1, 2, 3})
        l.Elements3D.Add(quad)
        l.Elements2D.Add(New ReferenceElement(4, verts))
        Dim txt As New ReferenceText(6, verts)
        l.ElementsText.Add(txt)
        ' The same ReferenceText object goes into both lists, so a colour set through one list is
        ' read through the other.
        l.ReferenceTexts.Add(txt)
        Return l
    End Function

    <Fact>
    Public Sub ReferenceLayerLookupColoursAndShowAll()
        Dim l As ReferenceLayer = Layer()
        Assert.Equal("Plan", CStr(l.LayerName))
        Assert.Same(l.Elements2D(0), l.GetReferenceElement(New ReferenceIndex With {.Type = ReferenceElementType.ref2D, .Index = 4}))
        ' The only 3D element has index 0, so asking for index 4 gives Nothing; there is no LINE
        ' element at all.
        Assert.Null(l.GetReferenceElement(ReferenceElementType.ref3D, 4))
        Assert.Null(l.GetReferenceElement(ReferenceElementType.LINE, 0))
        l.ShowAll()
        Assert.True(l.Elements2D(0).Selected AndAlso l.ElementsText(0).Selected)
        Assert.False(l.Elements3D(0).Selected)
        l.SetLineColor(System.Drawing.Color.Blue)
        l.SetTextColor(System.Drawing.Color.Green)
        Assert.Equal(System.Drawing.Color.Blue.ToArgb, l.GetBaseColor())
        Assert.Equal(System.Drawing.Color.Green.ToArgb, l.ReferenceTexts(0).Color)
        ' A layer whose line colour was never set reports red.
        Assert.Equal(System.Drawing.Color.Red.ToArgb, New ReferenceLayer("x").Clone().GetBaseColor())
    End Sub

    <Fact>
    Public Sub TexturePointsForAPictureOnAQuad()
        Dim l As ReferenceLayer = Layer()
        ' The two callbacks pass the image through and return Nothing. That leaves Texture as
        ' Nothing, while the texture points are still computed.
        l.LoadNewPicture(Nothing, New System.Drawing.Bitmap(800, 600), Nothing, "", Nothing, Function(img, a) img, Function(img, d) Nothing)
        ' An 800 by 600 picture gives 600 / 800 = 0.75.
        Assert.Equal(0.75F, l.AspectRatio)
        Assert.Null(l.Texture)
        Dim pts As Vector2() = l.TexturePoints.Single()
        ' The opposite corners (2,-1) and (-2,1) map to points mirrored about 0.5, and the origin
        ' maps to the picture centre.
        Assert.Equal(New Vector2(0.375, 0.625), pts(0))
        Assert.Equal(New Vector2(0.625, 0.375), pts(2))
        Assert.Equal(New Vector2(0.5, 0.5), l.GetTexturePoints(Vector3.Zero))
    End Sub

    <Fact>
    Public Sub LineSegmentMeasuresRotatesAndReadsBack()
        Dim s As New linesegment3d(0, 0, 0, 10, 0, 0)
        Assert.Equal(New Vector3(5, 0, 0), s.MidPoint())
        Assert.Equal(New Vector3(3, 0, 0), s.partialPointbyDistance(3))
        Assert.Equal(New Vector3(2.5, 0, 0), s.partialPointbyFraction(0.25))
        Assert.Equal(10.0F, s.length())
        Dim r As Vector3 = s.rotate(CSng(Math.PI / 2), New Vector3(5, 0, 0))
        ' Four decimal places absorb the rounding of a quarter turn done in Single.
        Assert.Equal(5, r.X, 4) : Assert.Equal(5, r.Y, 4)
        ' The text from tostringA, split on commas and semicolons, is what fromstring reads back
        ' into an equal segment.
        Assert.True(s.fromstring(s.tostringA().Split(","c, ";"c)).equal(s))
        Assert.Equal(28, PositionNormalColored.stride)
        Assert.Equal(24, PositionColoredTextured.stride)
    End Sub
End Class
