' Holds one reference layer: lists of 3D, 2D and text elements plus an optional picture mapped
' onto the four-point 3D elements as a texture. LoadNewPicture stores the image and resets scale,
' rotation and centre. It then calls TextureLayer, which builds the Direct3D texture through
' caller-supplied opacity and conversion delegates. Last, RecalculateTexture turns scale, aspect
' ratio and rotation into corner texture coordinates for each quad. The constructor creates none
' of the element lists, so they must be assigned before ShowAll, the colour setters or
' RecalculateTexture run.
Imports SharpDX, SharpDX.Direct3D9, System.Drawing
''' <summary>
''' ReferenceLayer is the highest-level class used by the analyser's main form to 
''' refer to the reference pictures that a user might load to show where their airways
''' are. This data is loaded via Diagnostics.frmAirwayArea and not used directly by the
''' main form.
''' </summary>
Public Class ReferenceLayer
    Private _layerName As String
    Public Property LayerName As TypeStringFileSafe
        Get
            Return _layerName
        End Get
        Set(value As TypeStringFileSafe)
            _layerName = value
        End Set
    End Property
    Public layerNumber As Integer
    ''' <summary>
    ''' A new layer starts hidden until Hidden is set to False; Clone copies this flag.
    ''' </summary>
    Public _hidden As Boolean = True
    <System.ComponentModel.Browsable(False)>
    Public Property Hidden As Boolean
        Get
            Return _hidden
        End Get
        Set(value As Boolean)
            _hidden = value
        End Set
    End Property
    Public Property BaseColor As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property OriginalImage As Image
    <System.ComponentModel.Browsable(False)>
    Public Property AspectRatio As Single
    ''' <summary>
    ''' The layer owns this texture: it is disposed whenever a new picture or rebuilt texture
    ''' replaces it.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property Texture As Texture
    <System.ComponentModel.Browsable(False)>
    Public Property TextureScale As Single
    ''' <summary>
    ''' Angle in radians, since RotationMatrix feeds its negative to Matrix.RotationZ; zero means no
    ''' rotation.
    ''' </summary>
    Public TextureRotation As Single
    Public TextureCentreMapped As Vector2   'texture in the range [0->1]
    ''' <summary>
    ''' Passed to setImageOpacity each time TextureLayer rebuilds the texture, so changing it has no
    ''' effect until the next rebuild.
    ''' </summary>
    Public TextureTransparency As Single

    Public EdgeVertices As List(Of Vertex) 'used for reference pictures
    Public Edges As List(Of Edge)       'these are for physical borders
    Public TriangleVertices As List(Of Vertex)
    Public Triangles As List(Of Triangle)
    Public ReferenceTexts As List(Of ReferenceText)
    Public Colors As List(Of Integer())
    Public EdgeColors As List(Of Integer()) 'these are for physical borders
    ''' <summary>
    ''' Rebuilt from scratch by RecalculateTexture; holds one array of four corner coordinates per
    ''' four-point 3D element.
    ''' </summary>
    Public TexturePoints As List(Of Vector2())

    Public Elements3D As List(Of ReferenceElement)
    Public Elements2D As List(Of ReferenceElement)
    Public ElementsText As List(Of ReferenceElement)

    ''' <summary>
    ''' Reference layers represent collections of elements loaded as .xrs files and can
    ''' include triangles, quadrilaterals and reference pictures
    ''' </summary>
    ''' <remarks>Based on class defined within frmAirwayArea originally.</remarks>
    Public Sub New(name As String)
        ' Only the name is set here, so every element list is still Nothing after construction.
        LayerName = name
    End Sub
    ''' <summary>
    ''' ReferenceLayers are a simplified construct that do not currently allow classification of
    ''' elements by type.   This causes a major bottleneck when calculating lung level dependent airway
    ''' areas, and this function is added to get around that issue.
    ''' </summary>
    Public Sub ShowAll()
        ' Marks every reference text, 2D element and text element as selected; Elements3D is left
        ' unchanged, and a list that is still Nothing makes this throw.
        For Each refText As ReferenceText In ReferenceTexts
            refText.Selected = True
        Next
        For Each elem As ReferenceElement In Elements2D
            elem.Selected = True
        Next
        For Each elem As ReferenceElement In ElementsText
            elem.Selected = True
        Next
    End Sub
    ''' <summary>
    ''' Picks the list for the requested element type, then returns the first element whose ID
    ''' matches; an unknown type or an unmatched ID gives Nothing.
    ''' </summary>
    Public Function GetReferenceElement(_type As ReferenceElementType, _index As Integer) As ReferenceElement
        Dim targetList As List(Of ReferenceElement)
        Select Case _type
            Case ReferenceElementType.ref3D
                targetList = Elements3D
                Exit Select
            Case ReferenceElementType.ref2D
                targetList = Elements2D
                Exit Select
            Case ReferenceElementType.Text
                targetList = ElementsText
                Exit Select
            Case Else
                Return Nothing
        End Select
        ' The search is by the element's ID field, not by its position in the list, so IDs need
        ' not be contiguous.
        For Each elem As ReferenceElement In targetList
            If elem.ID = _index Then
                Return elem
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Unpacks a ReferenceIndex into its type and index and defers to the overload above.
    ''' </summary>
    Public Function GetReferenceElement(_refIndex As ReferenceIndex) As ReferenceElement
        Return GetReferenceElement(_refIndex.Type, _refIndex.Index)
    End Function
    ''' <summary>
    ''' Uses the line colour of the first 2D element, or if there are none, of the first 3D element;
    ''' with both lists empty it returns opaque red as an ARGB integer.
    ''' </summary>
    Public Function GetBaseColor() As Integer
        If Elements2D.Count <> 0 Then Return Elements2D(0).LineColor
        If Elements3D.Count <> 0 Then Return Elements3D(0).LineColor
        If Elements2D.Count <> 0 Then Return Elements2D(0).SurfaceColor
        If Elements3D.Count <> 0 Then Return Elements3D(0).SurfaceColor
        Return System.Drawing.Color.Red.ToArgb
    End Function
    ''' <summary>
    ''' Converts the colour to ARGB once and writes it to every 2D and 3D element; text elements
    ''' keep their colour.
    ''' </summary>
    Public Sub SetLineColor(color As System.Drawing.Color)
        Dim argbCol As Integer = color.ToArgb
        For Each elem As ReferenceElement In Elements2D
            elem.LineColor = argbCol
        Next
        For Each elem As ReferenceElement In Elements3D
            elem.LineColor = argbCol
        Next
    End Sub
    Public Sub SetSurfaceColor(color As System.Drawing.Color)
        Dim argbCol As Integer = color.ToArgb
        For Each elem As ReferenceElement In Elements2D
            elem.SurfaceColor = argbCol
        Next
        For Each elem As ReferenceElement In Elements3D
            elem.SurfaceColor = argbCol
        Next
    End Sub
    ''' <summary>
    ''' Only ElementsText is recoloured, each item being handled as a ReferenceText.
    ''' </summary>
    Public Sub SetTextColor(color As System.Drawing.Color)
        Dim argbCol As Integer = color.ToArgb
        For Each refTxt As ReferenceText In ElementsText
            refTxt.Color = argbCol
        Next
    End Sub
    ''' <summary>
    ''' Copies the name, layer number, base colour and hidden flag and gives the copy fresh empty
    ''' lists; no elements, picture or texture settings are carried over.
    ''' </summary>
    Public Function Clone() As ReferenceLayer
        Dim clonedLayer As New ReferenceLayer(LayerName)
        clonedLayer.Colors = New List(Of Integer())
        clonedLayer.Edges = New List(Of Edge)
        clonedLayer.EdgeColors = New List(Of Integer())
        clonedLayer.EdgeVertices = New List(Of Vertex)
        clonedLayer.TriangleVertices = New List(Of Vertex)
        clonedLayer.Triangles = New List(Of Triangle)
        clonedLayer.ReferenceTexts = New List(Of ReferenceText)
        clonedLayer.TexturePoints = New List(Of Vector2())
        clonedLayer.Elements3D = New List(Of ReferenceElement)
        clonedLayer.Elements2D = New List(Of ReferenceElement)
        clonedLayer.ElementsText = New List(Of ReferenceElement)
        clonedLayer.layerNumber = layerNumber
        clonedLayer.BaseColor = BaseColor
        clonedLayer.Hidden = Hidden
        Return clonedLayer
    End Function
    ''' <summary>
    ''' Uses the given image as OriginalImage, resets the mapping to centre (1,1), scale 1 and
    ''' rotation 0, and drops the old texture before building a new one.
    ''' </summary>
    Public Sub LoadNewPicture(_device As Device, _picture As Image, _message As Action(Of String, MsgBoxStyle), _imgTooSmall As String,
                                     _getImages As Func(Of Image, Integer, Boolean, Boolean, Image()), setImageOpacity As Func(Of Image, Single, Image),
                                     imageToTexture As Func(Of Image, Device, Texture))
        TextureCentreMapped = New Vector2(1, 1) : TextureScale = 1.0 : TextureRotation = 0
        OriginalImage = _picture
        Texture?.Dispose()
        Texture = Nothing
        ' TextureLayer must run first because it sets AspectRatio, which RecalculateTexture reads
        ' when sizing the texture corners.
        Call TextureLayer(_device, 1.0, setImageOpacity, imageToTexture)
        Call RecalculateTexture()
    End Sub
    Public Sub LoadNewPicture(_device As Device, _fileName As String, _message As Action(Of String, MsgBoxStyle), _imgTooSmall As String,
                                     _getImages As Func(Of Image, Integer, Boolean, Boolean, Image()), setImageOpacity As Func(Of Image, Single, Image),
                                     imageToTexture As Func(Of Image, Device, Texture))
        TextureCentreMapped = New Vector2(1, 1) : TextureScale = 1.0 : TextureRotation = 0
        ' Releases the previous image before loading from disk.
        OriginalImage?.Dispose()
        ' Image.FromFile throws if the file cannot be read as an image, and the exception reaches
        ' the caller.
        OriginalImage = Image.FromFile(_fileName)
        Texture?.Dispose()
        Texture = Nothing
        Call TextureLayer(_device, 1.0, setImageOpacity, imageToTexture)
        Call RecalculateTexture()
    End Sub
    ''' <summary>
    ''' Turns OriginalImage into a texture: opacity is applied first, then the caller's converter
    ''' builds the Direct3D texture.
    ''' </summary>
    Public Sub TextureLayer(_device As Device, aspectRatio As Single, setImageOpacity As Func(Of Image, Single, Image),
                                   imageToTexture As Func(Of Image, Device, Texture)) 'turn OriginalImage into a texture
        ' Height over width, as floating-point division: a 200×100 picture gives 0.5.
        Me.AspectRatio = OriginalImage.Height / OriginalImage.Width

        Dim temp As Texture = imageToTexture(setImageOpacity(OriginalImage, TextureTransparency), _device)
        ' A Nothing result from the converter leaves the current texture in place; the old texture
        ' is disposed only after a replacement exists.
        If temp IsNot Nothing Then Texture?.Dispose() : Texture = temp
    End Sub
    ''' <summary>
    ''' Negates the angle when rotating about Z; with a zero angle it returns the identity matrix
    ''' and skips the trigonometry.
    ''' </summary>
    Public Function RotationMatrix() As Matrix
        If TextureRotation <> 0 Then Return Matrix.RotationZ(-TextureRotation)
        Return Matrix.Identity
    End Function
    ''' <summary>
    ''' The texture has to be recalculated under two circumstances:
    ''' 1-changing the scale/aspect ratio/rotation
    ''' 2-loading a new texture
    ''' due to bi-directional texutre mapping, when the centre coordinate is known, the texture
    ''' may be translated by that much in x and y.  This needs to be taken into account in such
    ''' a way that texture tranlation is proportional to texture scale
    ''' </summary>
    Public Sub RecalculateTexture()
        TexturePoints = New List(Of Vector2())

        ' The rotated x axis and the rotated negative y axis; together they span the texture's
        ' width and height directions.
        Dim cosVector As Vector3 = Vector3.Transform(New Vector3(1, 0, 0), RotationMatrix)
        Dim sinVector As Vector3 = Vector3.Transform(New Vector3(0, -1, 0), RotationMatrix)

        ' Corner offsets of a rectangle TextureScale wide and AspectRatio×TextureScale high,
        ' centred on the origin. With scale 1, aspect 0.5 and no rotation, corners 1 to 4 come out
        ' as (-0.5,-0.25), (-0.5,0.25), (0.5,0.25) and (0.5,-0.25).
        Dim _1Vector As Vector3 = -0.5 * (TextureScale * cosVector - AspectRatio * TextureScale * sinVector)
        Dim _2Vector As Vector3 = -0.5 * (TextureScale * cosVector + AspectRatio * TextureScale * sinVector)
        Dim _3Vector As Vector3 = 0.5 * (TextureScale * cosVector - AspectRatio * TextureScale * sinVector)
        Dim _4Vector As Vector3 = 0.5 * (TextureScale * cosVector + AspectRatio * TextureScale * sinVector)

        For Each refElem As ReferenceElement In Elements3D
            ' An element without exactly four points is skipped and gets no texture points.
            If refElem.PointIDList.Count <> 4 Then Continue For
            Dim centrePoint As vectordbl3 = refElem.Centre.Position
            ' Relies on each element's ID equalling its position in Elements3D, because the points
            ' are read by indexing with that ID.
            Dim _v1 As vectordbl3 = Elements3D(refElem.ID).GetPolygonPoint(0).Position
            Dim _v2 As vectordbl3 = Elements3D(refElem.ID).GetPolygonPoint(1).Position
            Dim _v3 As vectordbl3 = Elements3D(refElem.ID).GetPolygonPoint(2).Position
            Dim _v4 As vectordbl3 = Elements3D(refElem.ID).GetPolygonPoint(3).Position

            'v1,v2,v3,v4 - vertices, pt1->4 are in "clockwise" order
            If _v1.distance(_v2) + _v3.distance(_v4) > _v2.distance(_v3) + _v1.distance(_v4) Then
                ' Reached when the 0–1 and 2–3 sides together are longer than the 1–2 and 0–3
                ' sides; reordering to points 0, 3, 1, 2 keeps v1–v4 and v2–v3 as the opposite
                ' corners used below.
                _v1 = Elements3D(refElem.ID).GetPolygonPoint(0).Position
                _v2 = Elements3D(refElem.ID).GetPolygonPoint(3).Position
                _v3 = Elements3D(refElem.ID).GetPolygonPoint(1).Position
                _v4 = Elements3D(refElem.ID).GetPolygonPoint(2).Position
            End If

            ' Half of each diagonal; only the x and y parts take part in the dot products, so z is
            ' ignored.
            Dim halfDiagonal1 As SharpDX.Vector3 = 0.5 * (_v1 - _v4).SharpDX
            Dim halfDiagonal2 As SharpDX.Vector3 = 0.5 * (_v2 - _v3).SharpDX

            ' Each coordinate is 0.5 plus or minus one eighth of a dot product. With half-diagonal
            ' (2,1) and corner (-0.5,-0.25) the dot product is -1.25, giving (0.34375, 0.65625).
            Dim Pt1 As Vector2 = New Vector2(0.5 + 1.0 / 8.0 * Vector2.Dot(halfDiagonal1.XY, _1Vector.XY),
                                            0.5 - 1.0 / 8.0 * Vector2.Dot(halfDiagonal1.XY, _1Vector.XY))
            Dim Pt2 As Vector2 = New Vector2(0.5 + 1.0 / 8.0 * Vector2.Dot(halfDiagonal2.XY, _2Vector.XY),
                                             0.5 - 1.0 / 8.0 * Vector2.Dot(halfDiagonal2.XY, _2Vector.XY))
            Dim Pt3 As Vector2 = New Vector2(0.5 + 1.0 / 8.0 * Vector2.Dot(halfDiagonal1.XY, _3Vector.XY),
                                             0.5 - 1.0 / 8.0 * Vector2.Dot(halfDiagonal1.XY, _3Vector.XY))
            Dim Pt4 As Vector2 = New Vector2(0.5 + 1.0 / 8.0 * Vector2.Dot(halfDiagonal2.XY, _4Vector.XY),
                                             0.5 - 1.0 / 8.0 * Vector2.Dot(halfDiagonal2.XY, _4Vector.XY))


            ' Entries are added only for four-point elements, so an index into TexturePoints
            ' matches Elements3D only when every element there is a quad.
            TexturePoints.Add(New Vector2() {Pt1, Pt2, Pt3, Pt4})
        Next
    End Sub
    ''' <summary>
    ''' Maps a centre coordinate into texture space with the same eighth scaling used for the
    ''' corners. With scale 1, no rotation and centre (2,4), the result is (0.5+1/8, 0.5-2/8) =
    ''' (0.625, 0.25).
    ''' </summary>
    Public Function GetTexturePoints(newCentreCoord As Vector3) As Vector2
        Return New Vector2(0.5 + 1.0 / 8.0 * Vector2.Dot(TextureScale * 0.5 * newCentreCoord.XY, Vector2.Transform(Vector2.UnitX, RotationMatrix)), 0.5 - 1.0 / 8.0 * Vector2.Dot(TextureScale * 0.5 * newCentreCoord.XY, Vector2.Transform(Vector2.UnitY, RotationMatrix)))
    End Function
    Public Sub FromString1(items() As String)
    End Sub
End Class
