Imports QualaTro
Imports SharpDX
Imports SharpDX.Direct3D9

Public Class RenderWindow
    'File hosts the functions that write primitive data to vertex buffers, render primitives, and maintain those buffers

    Public Swap As SwapChain
    Public BackBuffer As Surface
    Public ZBuffer As Surface

    Public GridData As Grid

    Public SmoothSolidConduitBufferRequiredSize As Integer
    Public FlatSolidConduitBufferRequiredSize As Integer
    Public SmoothTransparentConduitBufferRequiredSize As Integer
    Public FlatTransparentConduitBufferRequiredSize As Integer
    Public WireConduitBufferRequiredSize As Integer
    Public TrackConduitBufferRequiredSize As Integer
    Public ArrowBufferRequiredSize As Integer
    Public Reference3DRequiredSize As Integer
    Public Reference3DTexturedRequiredSize As Integer
    Public Reference2DRequiredSize As Integer
    Public RoomSolidRequiredSize As Integer
    Public RoomWireRequiredSize As Integer
    Public DoorSolidRequiredSize As Integer
    Public DoorWireRequiredSize As Integer
    Public GridRequiredSize As Integer
    Public GridSheetRequiredSize As Integer

    'they keep the rendering data tied to the device duced by writing/render classes.  they are generated when a RenderWindow is added to a scene.
    'as a consequence they are specific to the panel they are tied to and to the device they are tied to.

    'vertex buffers for storing velements that will be rendered

    Public SmoothSolidConduitBuffer As VertexBuffer
    Public FlatSolidConduitBuffer As VertexBuffer
    Public SmoothTransparentConduitBuffer As VertexBuffer
    Public FlatTransparentConduitBuffer As VertexBuffer
    Public WireConduitBuffer As VertexBuffer
    Public TrackConduitBuffer As VertexBuffer
    Public ArrowBuffer As VertexBuffer
    Public Reference3DBuffer As VertexBuffer
    Public Reference3DTexturedBuffer As VertexBuffer
    Public Reference2DBuffer As VertexBuffer
    Public RoomSolidBuffer As VertexBuffer
    Public RoomWireBuffer As VertexBuffer
    Public DoorSolidBuffer As VertexBuffer
    Public DoorWireBuffer As VertexBuffer
    Public GridBuffer As VertexBuffer
    Public GridSheetBuffer As VertexBuffer

    ''' <summary>
    ''' Generates and initializes the visual elements to be used by the window
    ''' </summary>
    ''' <returns></returns>
    Public Function CreateSwapChain(winHandle As IntPtr, width As Integer, height As Integer, aaQuality As Integer, ByRef aaFail As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Destroys the window's visual elements
    ''' </summary>
    Public Sub DisposeBuffers()

    End Sub

    'Functions to monitor the state of the buffers

    Public Function AnyBuffersNotInitialized() As Boolean
        Return True
    End Function

    Public Function AnyBuffersInitialized() As Boolean
        Return True
    End Function

    Public Function AllBuffersDisposed() As Boolean
        Return True
    End Function

    Public Function AnyBuffersDisposed() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Runs the disposal subroutine for each vertex buffer. 
    ''' </summary>
    Public Sub CleanMemory()

    End Sub

    ''' <summary>
    ''' Initializes all vertex buffers based off of the size of the device.  Run whenever a device reset occurs.
    ''' </summary>
    ''' <param name="_device"></param>
    ''' <returns></returns>
    Public Function InitializeBuffers(ByVal _device As Device) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Sets buffer size based on what is being currently displayed.  This function typically runs once before anything is actually rendered.
    ''' </summary>
    ''' <param name="_validateBufferSize"></param>
    ''' <param name="_vertexNumberSmoothSolids"></param>
    ''' <param name="_vertexNumberFlatSolids"></param>
    ''' <param name="_vertexNumberSmoothTransparents"></param>
    ''' <param name="_vertexNumberFlatTransparents"></param>
    ''' <param name="_vertexNumberWire"></param>
    ''' <param name="_vertexNumberArrows"></param>
    ''' <param name="_vertexNumber3D"></param>
    ''' <param name="_vertexNumber3DTextured"></param>
    ''' <param name="_vertexNumber2D"></param>
    ''' <param name="_vertexNumberRoomSolid"></param>
    ''' <param name="_vertexNumberRoomWire"></param>
    ''' <param name="_vertexNumberDoorSolid"></param>
    ''' <param name="_vertexNumberDoorWire"></param>
    Public Sub ValidateBufferSize(ByRef _validateBufferSize As Boolean, _vertexNumberSmoothSolids As Integer, _vertexNumberFlatSolids As Integer,
                                      _vertexNumberSmoothTransparents As Integer, _vertexNumberFlatTransparents As Integer, _vertexNumberWire As Integer, _vertexNumberArrows As Integer,
                                      _vertexNumber3D As Integer, _vertexNumber3DTextured As Integer, _vertexNumber2D As Integer,
                                      _vertexNumberRoomSolid As Integer, _vertexNumberRoomWire As Integer, _vertexNumberDoorSolid As Integer, _vertexNumberDoorWire As Integer,
                                      _vertexNumberTrack As Integer)

    End Sub

    ' WRITING SECTION

    ''' <summary>
    ''' Writes all arrows for a project  to the buffer
    ''' </summary>
    ''' <param name="_indices"></param>
    ''' <param name="_show"></param>
    ''' <param name="_displayWire"></param>
    ''' <returns></returns>
    Public Function WriteArrowsToBuffer(_indices As Integer(), _show As Boolean(), _displayWire As Boolean) As Tuple(Of Boolean, Integer)
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes all conduit facets to the buffer
    ''' </summary>
    ''' <returns></returns>
    Public Function WriteConduitsToBuffer(ByRef _indices As Integer(), _maxAirwayIndex As Integer, ByRef _show As Integer(), _showTransparent As Boolean, leakages As Boolean(), ByRef _colors As Integer()()) As Tuple(Of Boolean, Integer, Integer, Integer, Integer, Integer(), Integer())
        ' The index, show and colour arrays are passed ByRef, so this method can replace the
        ' arrays the caller holds, not only change their contents.
        Return Nothing
    End Function

    'Writes the data for a single conduit to the buffer, as well as information about how the conduit data was matched with the data for other conduits
    'By placing it in the buffer in spots previously written to, this should be faster than rendering the entire buffer again
    Public Sub UpdateSingleConduitInBuffer(_index As Integer, _show As Integer, _showTransparent As Boolean, _colors As Integer(), _buffStart As Integer, _buffCapStart As Integer)

    End Sub


    ''' <summary>
    ''' Generates vertices for a circle about a given origin and normal.  Used to build cylindrical conduit and track facets
    ''' </summary>
    ''' <param name="origin"></param>
    ''' <param name="normal"></param>
    ''' <param name="radius"></param>
    ''' <param name="widthScale"></param>
    ''' <param name="heightScale"></param>
    ''' <returns></returns>
    Private Function GenerateCircleVertices(origin As Vector3, normal As Vector3, radius As Single, widthScale As Single, heightScale As Single) As Vector3()
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes all track conduit facets to the buffer
    ''' </summary>
    ''' <param name="_indices"></param>
    ''' <param name="_show"></param>
    ''' <param name="_showTransparent"></param>
    ''' <returns></returns>
    Public Function WriteTrackConduitsToBuffer(ByRef _indices As Integer(), ByRef _show As Integer(), _showTransparent As Boolean, ByRef _colors As Integer(), offsets As Single(), trackref As Integer()) As Tuple(Of Boolean, Integer)
        ' The index, show and colour arrays are passed ByRef, so the caller's arrays can be
        ' swapped for new ones by this call.
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes all wire conduit facets to the buffer
    ''' </summary>
    ''' <param name="_indices"></param>
    ''' <param name="_show"></param>
    ''' <param name="_showTransparent"></param>
    ''' <returns></returns>
    Public Function WriteWireConduitsToBuffer(ByRef _indices As Integer(), ByRef _show As Integer(), _showTransparent As Boolean, ByRef _colors As Integer()()) As Tuple(Of Boolean, Integer)
        ' The index, show and colour arrays are passed ByRef, so the caller's arrays can be
        ' swapped for new ones by this call.
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes all grid facets to the buffer
    ''' </summary>
    Public Sub WriteGridToBuffer()

    End Sub

    ''' <summary>
    ''' Writes all gridsheet facets to the buffer
    ''' </summary>
    Public Sub WriteGridSheetToBuffer()

    End Sub

    ''' <summary>
    ''' Writes all references to the wire buffer
    ''' </summary>
    ''' <param name="_refIndices"></param>
    ''' <param name="_showLayer"></param>
    ''' <returns></returns>
    Public Function WriteReference3DToBuffer(_selColor As Integer, _refIndices As List(Of ReferenceIndex), _refIndicesTextured As List(Of ReferenceIndex), _refTextureChangeIndices As List(Of Integer), _showLayer As Boolean(), _stageMask As Integer, _primaryLayers As Boolean(), _secondaryLayers As Boolean()) As Tuple(Of Boolean, Integer, Integer)
        Return Nothing
    End Function

    ''' <summary>
    ''' Unlike the 3D writer, this takes no textured or texture-change lists, so its tuple carries a
    ''' single Integer after the Boolean rather than two.
    ''' </summary>
    Public Function WriteReference2DToBuffer(_selColor As Integer, _refIndices As List(Of ReferenceIndex), _showLayer As Boolean(), _stageMask As Integer, _primaryLayers As Boolean(), _secondaryLayers As Boolean()) As Tuple(Of Boolean, Integer)
        Return Nothing
    End Function

    Public Function WriteRoomSolidToBuffer(transparencies As Integer()) As Tuple(Of Boolean, Integer)
        Return Nothing
    End Function

    ''' <summary>
    ''' Room wire and door wire both take a floor-only switch, while the solid room and door writers
    ''' do not.
    ''' </summary>
    Public Function WriteRoomWireToBuffer(floorOnly As Boolean, transparencies As Integer()) As Tuple(Of Boolean, Integer)
        Return Nothing
    End Function

    Public Function WriteDoorSolidToBuffer() As Tuple(Of Boolean, Integer)
        Return Nothing
    End Function

    Public Function WriteDoorWireToBuffer(_floorOnly As Boolean) As Tuple(Of Boolean, Integer)
        Return Nothing
    End Function

    ' RENDER SECTION

    Public Sub RenderSolids(_device As Device, _material As Material, _backFaceCulling As Boolean, _maxPrimitiveCount As Integer, _vertexNumberSmoothSolids As Integer, _vertexNumberFlatSolids As Integer)

    End Sub

    Public Sub RenderTransparents(_device As Device, _material As Material, _backFaceCulling As Boolean, _maxPrimitiveCount As Integer, _vertexNumberSmoothTransparents As Integer, _vertexNumberFlatTransparents As Integer)

    End Sub

    Public Sub RenderGrid(_device As Device, _material As Material, _maxPrimitiveCount As Integer)

    End Sub

    Public Sub RenderGridSheet(_device As Device, _material As Material, _maxPrimitiveCount As Integer)

    End Sub

    Public Sub RenderArrows(_device As Device, _material As Material, _backFaceCulling As Boolean, _maxPrimitiveCount As Integer, _vertexNumberArrows As Integer)

    End Sub

    ''' <summary>
    ''' Only the wire and track renderers receive the anti-aliasing quality and failure flag, which
    ''' are the values CreateSwapChain takes and reports back through its ByRef aaFail.
    ''' </summary>
    Public Sub RenderWire(_device As Device, _material As Material, _aaQuality As Integer, _aaFail As Boolean, _maxPrimitiveCount As Integer, _vertexNumberWire As Integer)

    End Sub

    Public Sub RenderTrack(_device As Device, _material As Material, _aaQuality As Integer, _aaFail As Boolean, _maxPrimitiveCount As Integer, _vertexNumberTrack As Integer)

    End Sub

    ''' <summary>
    ''' This takes textured-reference and texture-change lists of the same types that
    ''' WriteReference3DToBuffer receives.
    ''' </summary>
    Public Sub RenderReference3D(_device As Device, _material As Material, _maxPrimitiveCount As Integer, _vertexNumber3D As Integer, _vertexNumber3DTextured As Integer, _refIndicesTextured As List(Of ReferenceIndex), _refTextureChangedIndices As List(Of Integer))

    End Sub

    Public Sub RenderReference2D(_device As Device, _material As Material, _maxPrimitiveCount As Integer, _vertexNumber2D As Integer)

    End Sub

    Public Sub RenderReferenceText(_device As Device, _material As Material, _showLayer As Boolean(), _spriteText As Sprite, _font As Direct3D9.Font, _selCol As Integer, _worldTransform As Matrix, _viewTransform As Matrix)

    End Sub

    Public Sub RenderRoomSolid(_device As Device, _material As Material, _maxPrimitiveCount As Integer, _vertexNumberRoomSolid As Integer)

    End Sub

    Public Sub RenderRoomWire(_device As Device, _material As Material, _maxPrimitiveCount As Integer, _vertexNumberRoomWire As Integer)

    End Sub

    Public Sub RenderDoorSolid(_device As Device, _material As Material, _maxPrimitiveCount As Integer, _vertexNumberDoorSolid As Integer)

    End Sub

    Public Sub RenderDoorWire(_device As Device, _material As Material, _maxPrimitiveCount As Integer, _vertexNumberDoorWire As Integer)

    End Sub

    Public Sub RenderOrientationGuide(_device As Device, _material As Material, _view As Matrix, _proj As Matrix)

    End Sub

End Class
