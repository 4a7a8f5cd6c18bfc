Imports System.Drawing
Imports QualaTro
Imports System.Runtime.CompilerServices

''' <summary>
''' Network and settings of one ventilation model. Only Airways, RollbackAirways and Rooms are
''' created with the object. DefaultSettings, Presets, Info, Doors and the other lists stay Nothing
''' until assigned, so check them before use.
''' </summary>
Public Class VentSimModel
    ''' <summary>
    ''' Declared As New, so each VentSimModel gets its own empty list and two models never share one
    ''' list object.
    ''' </summary>
    Public Airways As New List(Of Airway)
    ''' <summary>
    ''' This is a separate list object from Airways, so adding to or clearing one leaves the other's
    ''' count unchanged, although both lists can hold references to the same Airway objects.
    ''' </summary>
    Public RollbackAirways As New List(Of Airway)
    Private searchListRebuildRequired As Integer
    Public DefaultSettings As DefaultSettings
    Public Presets As Presets
    Public Info As ModelInfo
    Public MessageBoxes As List(Of TypeTextItem)
    Public LiveViewDataConnections As List(Of LiveViewDataConnector)
    Public FlightPaths As List(Of dynamicViewType)
    Public Favourites As List(Of FavouriteType)
    Public IgnoreWarnings As List(Of IgnoreWarning)
    ''' <summary>
    ''' An enum field, so it starts at the enum's zero value rather than Nothing and can be read
    ''' without a check.
    ''' </summary>
    Public fanPressureType As fanPEnum
    Public Rooms As New List(Of Room)
    Public Doors As List(Of Door)
    Public Profiles As Profiles
    Public Heat As typeHeatScript
    ''' <summary>
    ''' A Single that the constructor does not set, so it reads as 0 until some caller assigns it.
    ''' </summary>
    Public TransparencyDimming As Single
    ''' <summary>
    ''' One declaration makes three fields, all typed Object, so any member called on them is
    ''' late-bound and resolved at run time, which only compiles with Option Strict Off.
    ''' </summary>
    Public ventilationFans, vmath, parameters As Object


    ''' <summary>
    ''' Starts False, and as a public field any caller can change it directly.
    ''' </summary>
    Public searchListRebuilt As Boolean
    ''' <summary>
    ''' Array of Point values that stays Nothing until assigned, so check for Nothing before reading
    ''' its Length or indexing it.
    ''' </summary>
    Public UniqueSearchList() As Point

    Private Function GetColorIndexes() As ColorIndexes
        Return Nothing
    End Function

    Private Function GetParentModel() As VentSimModel
        Return Nothing
    End Function

#Region "data"
    ''' <summary>
    ''' Same parameters and defaults as GetReturnData, which it calls directly.
    ''' </summary>
    Public Function ReturnData(ByVal index As Integer, ByVal dataType As Integer, Optional ByVal extension As Boolean = False, Optional ByVal positionOveridge As Integer = -1) As dataValue
        ' Forwards all four arguments unchanged, so ReturnData and GetReturnData give the same
        ' result for the same input.
        Return GetReturnData(index, dataType, extension, positionOveridge)
    End Function
    ''' <summary>
    ''' Only selectors 0 to 4 are handled; any other value falls out of the Select and the function
    ''' returns the default dataValue.
    ''' </summary>
    Public Function GetReturnData(ByVal index As Integer, ByVal dataType As Integer, Optional ByVal extension As Boolean = False, Optional ByVal positionOveridge As Integer = -1) As dataValue
        ' The selector picks the builder by number: dataType 3 goes to ReturnData3, which returns
        ' a dataValue whose type is 3.
        Select Case dataType
            Case 0
                ' Each branch passes the selector on as dataType, so the returned type always
                ' equals the selector that chose the branch.
                Return ReturnData0(index, dataType, extension)
            Case 1
                Return ReturnData1(index, dataType, extension)
            Case 2
                Return ReturnData2(index, dataType, extension)
            Case 3
                Return ReturnData3(index, dataType, extension)
            Case 4
                Return ReturnData4(index, dataType, extension)
        End Select
    End Function
    ''' <summary>
    ''' Each call builds a new dataValue and sets only its type; all other fields keep their
    ''' defaults.
    ''' </summary>
    Public Function ReturnData0(ByVal index As Integer, ByVal dataType As Integer, Optional ByVal extension As Boolean = False) As dataValue
        ' A new dataValue is made on every call, so changing one returned value never affects a
        ' value returned by an earlier call.
        Dim tempResult As New dataValue
        ' Copying the selector into the result lets a caller tell which branch produced it even
        ' after the value has been passed on.
        tempResult.type = dataType


        Return tempResult
    End Function
    ''' <summary>
    ''' Same pattern as ReturnData0: a fresh dataValue with only its type set, which is 1 when this
    ''' is reached through GetReturnData.
    ''' </summary>
    Public Function ReturnData1(ByVal index As Integer, ByVal dataType As Integer, Optional ByVal extension As Boolean = False) As dataValue
        Dim tempResult As New dataValue
        tempResult.type = dataType


        Return tempResult
    End Function
    ''' <summary>
    ''' Same pattern, reached through GetReturnData when dataType is 2, so the result's type is 2.
    ''' </summary>
    Public Function ReturnData2(ByVal index As Integer, ByVal dataType As Integer, Optional ByVal extension As Boolean = False) As dataValue
        Dim tempResult As New dataValue
        tempResult.type = dataType


        Return tempResult
    End Function
    ''' <summary>
    ''' Same pattern, reached through GetReturnData when dataType is 3.
    ''' </summary>
    Public Function ReturnData3(ByVal index As Integer, ByVal dataType As Integer, Optional ByVal extension As Boolean = False) As dataValue
        Dim tempResult As New dataValue
        tempResult.type = dataType


        Return tempResult
    End Function
    ''' <summary>
    ''' Same pattern, reached through GetReturnData when dataType is 4, the highest selector the
    ''' Select handles.
    ''' </summary>
    Public Function ReturnData4(ByVal index As Integer, ByVal dataType As Integer, Optional ByVal extension As Boolean = False) As dataValue
        Dim tempResult As New dataValue
        tempResult.type = dataType


        Return tempResult
    End Function
#End Region

    Public Function GetCurrentAirwaysIndexes() As Integer()
        Return Nothing
    End Function

    Public Function GetCurrentStageSelectedAirwaysIndexes() As Integer()
        Return Nothing
    End Function
    Public Function GetCurrentStageAirwaysIndexes() As Integer()
        Return Nothing
    End Function
    Public Function GetStageAirwaysIndexes(ByVal stageNumber As Integer) As Integer()
        Return Nothing
    End Function
    Public Property CurrentStage As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    Public Sub New()

    End Sub

    Private Sub PreAlloc()
    End Sub

#Region "search"
    ''' <summary> The heat preset with this Guid in the model's presets, or Nothing </summary>
    Public Function GetHeatPreset(ByVal g As Guid) As typePresetHeat
        ' Presets is dereferenced with no Nothing check, and the constructor never assigns it, so
        ' Presets must be set before this is called or the call throws a NullReferenceException.
        Return Presets.GetHeatList.Find(Function(p) p.Guid = g)
    End Function
    Public Function GetIndex(enterUnique As Integer) As Integer
        Return 0
    End Function
    Public Sub RebuildSearchIndex()

    End Sub
    Public Function Find(ByVal g As Guid) As Airway
        Return Nothing
    End Function
    Public Function FastFind(Unique As Integer) As Integer
        Return 0
    End Function
#End Region
#Region "delete"

    Public Sub Deletebranch(ByVal index As Integer)

    End Sub
    Public Sub DeletedClearedBranches()

    End Sub

    Private Sub ClearAirways(c As Dictionary(Of Integer, Boolean))


    End Sub

    Public Sub FireAirwayRemoved(ByRef airway As Airway, ByVal index As Integer)
    End Sub
    ''' <summary>
    ''' Raised through AirwayRemoved so handlers learn which airway left the list, by both position
    ''' and Guid.
    ''' </summary>
    Public Class AirwayRemovedEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' A public field, so a handler can read or change the index directly on the event args it
        ''' receives.
        ''' </summary>
        Public index As Integer
        Private m_Guid As Guid
        Public Sub New()

        End Sub
        Public Property Guid As Guid
            Get
                Return Nothing
            End Get
            Set(value As Guid)
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Handlers get an AirwayRemovedEventArgs carrying the removed airway's index and Guid.
    ''' </summary>
    Public Event AirwayRemoved As EventHandler(Of AirwayRemovedEventArgs)
#End Region

#Region "clear"
    Sub Clear()

    End Sub
#End Region


End Class
''' <summary>
''' Display state tied to one model. The model is stored when the view is created.
''' </summary>
Public Class ActiveView

    ''' <summary>
    ''' Set only by the constructor. VentSimModel is a class, so this holds a reference to the
    ''' caller's model, not a copy of it.
    ''' </summary>
    Dim m_parent As VentSimModel

    ''' <summary>
    ''' Not set by the constructor, so it keeps its default until assigned.
    ''' </summary>
    Public VColour As ColorManager
    Public ModelSpace As modelSpaceType

    ''' <summary>
    ''' ByRef only lets the constructor reassign the caller's variable; what gets stored is the
    ''' reference to the same model object.
    ''' </summary>
    Public Sub New(ByRef model As VentSimModel)
        m_parent = model

    End Sub

    Public Property Parent() As VentSimModel
        Get
            Return Nothing
        End Get
        Set(value As VentSimModel)
        End Set
    End Property

End Class

''' <summary>
''' Saved camera and display settings for a 3D view. The level and range arrays hold pairs of
''' values, as Point and PointF.
''' </summary>
Public Class SavedView
    'OBSOLETE
    Public Culture As String
    ''' <summary>
    ''' The camera fields are public and start at 0, so a new SavedView describes an unrotated,
    ''' unzoomed view until they are filled in.
    ''' </summary>
    Public pitchAngle As Single
    Public spinAngle As Single
    Public ZoomDistance As Single
    Public modelCentreTrue As vectordbl3
    Public tilt As Single
    ''' <summary>
    ''' Stored as a plain Integer index, with no range check on assignment.
    ''' </summary>
    Public ColorIndex As Integer
    Public TypeText As Integer
    Public Perspective As Integer
    Public menuNoFlowR As Boolean
    Public menuExclude As Boolean
    Private m_PrimaryString As String
    Private m_SecondaryString As String
    Private m_LevelString As String
    Private m_ViewName As String
    Private m_AirTypeString As String
    Private m_showAllTextData As Boolean
    Private m_showAllNodeData As Boolean
    Private m_showAllArrowData As Boolean
    'ENDS OBSOLETE
    Public levelRange() As Point
    ''' <summary>
    ''' A private index with no accessor in this class, so code outside it cannot read or change
    ''' this value.
    ''' </summary>
    Private m_levelRangeIndex As Integer
    ''' <summary>
    ''' Holds floating-point pairs, unlike the integer Point pairs in levelRange, and stays Nothing
    ''' until an array is assigned.
    ''' </summary>
    Public ranges() As PointF
    Public AllLevels As Integer
    ''' <summary>
    ''' A public Integer with no bounds check, so a caller that uses it to index ranges must first
    ''' make sure ranges is not Nothing and the index is within its bounds.
    ''' </summary>
    Public activeRangeIndex As Integer
    Public ScaleTexts As Single
    Private M_ShowAllLiveData As Boolean
    Public Limit As Boolean
    Public colorLegendStatus As Boolean
    Private m_CurrentStage As Integer
    Private m_transparencyOpaque As Integer
    Private m_viewFlags As String

    Public Sub New()

    End Sub

    Public Property primaryString() As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property

    Public Property secondaryString() As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property

    Public Property levelString() As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property

    Public Property viewName() As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property

    Public Property airTypeString() As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property
    Public Property ShowAllTextData As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Property ShowAllNodeData As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Property ShowAllArrowData As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Property menuDataPos() As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    Public Property ShowAllLiveData As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Property currentStage() As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    Public Property TransparencyOpaque() As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    Public Property viewFlags() As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>
    ''' All three settings parameters are ByRef, so the method can replace the caller's variables
    ''' and not only read them.
    ''' </summary>
    Public Function GetViewSettings(ByRef display As displayWindowStructure, ByRef VColour As ColorManager, ByRef displayGlobal As displayGlobalStructure) As String


    End Function
    Public Sub SetViewSettings(ByVal s As String, ByRef display As displayWindowStructure, ByRef VColour As ColorManager, ByRef displayGlobal As displayGlobalStructure)

    End Sub
End Class
