Imports VentsimObjects
Imports QualaTro
Imports System.IO
Imports System.Globalization
Imports OTSDX = SharpDX
Imports System.Math
Imports System.Drawing


''' <summary>
''' All the Public Shared fields below belong to the type, not to an instance. Every serializer
''' reads and writes the same culture, path and display settings, so changing one from any instance
''' changes it for all.
''' </summary>
Friend Class ModelSerializer
    ''' <summary>
    ''' structure used to store strings from the .f3d file
    ''' </summary>
    Structure RecordSlots
        ''' <summary>
        ''' A newly declared RecordSlots has IsEnabled False and every slot 0. A slot that is never
        ''' assigned therefore reads as 0 instead of raising an error.
        ''' </summary>
        Dim IsEnabled As Boolean
        ''' <summary>
        ''' RecordSlots is a Structure, so it is copied on assignment and when returned by value.
        ''' Changes made to a copy do not reach the original.
        ''' </summary>
        Dim Slot001 As Integer
        ''' <summary>
        ''' Slot002 onward has the same form as Slot001: each slot is a 32-bit Integer holding
        ''' values from -2,147,483,648 to 2,147,483,647. A RecordSlots value therefore carries 212
        ''' Integers (848 bytes) plus IsEnabled, and every assignment or by-value return copies all
        ''' of them.
        ''' </summary>
        Dim Slot002 As Integer
        Dim Slot003 As Integer
        Dim Slot004 As Integer
        Dim Slot005 As Integer
        Dim Slot006 As Integer
        Dim Slot007 As Integer
        Dim Slot008 As Integer
        Dim Slot009 As Integer
        Dim Slot010 As Integer
        Dim Slot011 As Integer
        Dim Slot012 As Integer
        Dim Slot013 As Integer
        Dim Slot014 As Integer
        Dim Slot015 As Integer
        Dim Slot016 As Integer
        Dim Slot017 As Integer
        Dim Slot018 As Integer
        Dim Slot019 As Integer
        Dim Slot020 As Integer
        Dim Slot021 As Integer
        Dim Slot022 As Integer
        Dim Slot023 As Integer
        Dim Slot024 As Integer
        Dim Slot025 As Integer
        Dim Slot026 As Integer
        Dim Slot027 As Integer
        Dim Slot028 As Integer
        Dim Slot029 As Integer
        Dim Slot030 As Integer
        Dim Slot031 As Integer
        Dim Slot032 As Integer
        Dim Slot033 As Integer
        Dim Slot034 As Integer
        Dim Slot035 As Integer
        Dim Slot036 As Integer
        Dim Slot037 As Integer
        Dim Slot038 As Integer
        Dim Slot039 As Integer
        Dim Slot040 As Integer
        Dim Slot041 As Integer
        Dim Slot042 As Integer
        Dim Slot043 As Integer
        Dim Slot044 As Integer
        Dim Slot045 As Integer
        Dim Slot046 As Integer
        Dim Slot047 As Integer
        Dim Slot048 As Integer
        Dim Slot049 As Integer
        Dim Slot050 As Integer
        Dim Slot051 As Integer
        Dim Slot052 As Integer
        Dim Slot053 As Integer
        Dim Slot054 As Integer
        Dim Slot055 As Integer
        Dim Slot056 As Integer
        Dim Slot057 As Integer
        Dim Slot058 As Integer
        Dim Slot059 As Integer
        Dim Slot060 As Integer
        Dim Slot061 As Integer
        Dim Slot062 As Integer
        Dim Slot063 As Integer
        Dim Slot064 As Integer
        Dim Slot065 As Integer
        Dim Slot066 As Integer
        Dim Slot067 As Integer
        Dim Slot068 As Integer
        Dim Slot069 As Integer
        Dim Slot070 As Integer
        Dim Slot071 As Integer
        Dim Slot072 As Integer
        Dim Slot073 As Integer
        Dim Slot074 As Integer
        Dim Slot075 As Integer
        Dim Slot076 As Integer
        Dim Slot077 As Integer
        Dim Slot078 As Integer
        Dim Slot079 As Integer
        Dim Slot080 As Integer
        Dim Slot081 As Integer
        Dim Slot082 As Integer
        Dim Slot083 As Integer
        Dim Slot084 As Integer
        Dim Slot085 As Integer
        Dim Slot086 As Integer
        Dim Slot087 As Integer
        Dim Slot088 As Integer
        Dim Slot089 As Integer
        Dim Slot090 As Integer
        Dim Slot091 As Integer
        Dim Slot092 As Integer
        Dim Slot093 As Integer
        Dim Slot094 As Integer
        Dim Slot095 As Integer
        Dim Slot096 As Integer
        Dim Slot097 As Integer
        Dim Slot098 As Integer
        Dim Slot099 As Integer
        Dim Slot100 As Integer
        Dim Slot101 As Integer
        Dim Slot102 As Integer
        Dim Slot103 As Integer
        Dim Slot104 As Integer
        Dim Slot105 As Integer
        Dim Slot106 As Integer
        Dim Slot107 As Integer
        Dim Slot108 As Integer
        Dim Slot109 As Integer
        Dim Slot110 As Integer
        Dim Slot111 As Integer
        Dim Slot112 As Integer
        Dim Slot113 As Integer
        Dim Slot114 As Integer
        Dim Slot115 As Integer
        Dim Slot116 As Integer
        Dim Slot117 As Integer
        Dim Slot118 As Integer
        Dim Slot119 As Integer
        Dim Slot120 As Integer
        Dim Slot121 As Integer
        Dim Slot122 As Integer
        Dim Slot123 As Integer
        Dim Slot124 As Integer
        Dim Slot125 As Integer
        Dim Slot126 As Integer
        Dim Slot127 As Integer
        Dim Slot128 As Integer
        Dim Slot129 As Integer
        Dim Slot130 As Integer
        Dim Slot131 As Integer
        Dim Slot132 As Integer
        Dim Slot133 As Integer
        Dim Slot134 As Integer
        Dim Slot135 As Integer
        Dim Slot136 As Integer
        Dim Slot137 As Integer
        Dim Slot138 As Integer
        Dim Slot139 As Integer
        Dim Slot140 As Integer
        Dim Slot141 As Integer
        Dim Slot142 As Integer
        Dim Slot143 As Integer
        Dim Slot144 As Integer
        Dim Slot145 As Integer
        Dim Slot146 As Integer
        Dim Slot147 As Integer
        Dim Slot148 As Integer
        Dim Slot149 As Integer
        Dim Slot150 As Integer
        Dim Slot151 As Integer
        Dim Slot152 As Integer
        Dim Slot153 As Integer
        Dim Slot154 As Integer
        Dim Slot155 As Integer
        Dim Slot156 As Integer
        Dim Slot157 As Integer
        Dim Slot158 As Integer
        Dim Slot159 As Integer
        Dim Slot160 As Integer
        Dim Slot161 As Integer
        Dim Slot162 As Integer
        Dim Slot163 As Integer
        Dim Slot164 As Integer
        Dim Slot165 As Integer
        Dim Slot166 As Integer
        Dim Slot167 As Integer
        Dim Slot168 As Integer
        Dim Slot169 As Integer
        Dim Slot170 As Integer
        Dim Slot171 As Integer
        Dim Slot172 As Integer
        Dim Slot173 As Integer
        Dim Slot174 As Integer
        Dim Slot175 As Integer
        Dim Slot176 As Integer
        Dim Slot177 As Integer
        Dim Slot178 As Integer
        Dim Slot179 As Integer
        Dim Slot180 As Integer
        Dim Slot181 As Integer
        Dim Slot182 As Integer
        Dim Slot183 As Integer
        Dim Slot184 As Integer
        Dim Slot185 As Integer
        Dim Slot186 As Integer
        Dim Slot187 As Integer
        Dim Slot188 As Integer
        Dim Slot189 As Integer
        Dim Slot190 As Integer
        Dim Slot191 As Integer
        Dim Slot192 As Integer
        Dim Slot193 As Integer
        Dim Slot194 As Integer
        Dim Slot195 As Integer
        Dim Slot196 As Integer
        Dim Slot197 As Integer
        Dim Slot198 As Integer
        Dim Slot199 As Integer
        Dim Slot200 As Integer
        Dim Slot201 As Integer
        Dim Slot202 As Integer
        Dim Slot203 As Integer
        Dim Slot204 As Integer
        Dim Slot205 As Integer
        Dim Slot206 As Integer
        Dim Slot207 As Integer
        Dim Slot208 As Integer
        Dim Slot209 As Integer
        Dim Slot210 As Integer
        Dim Slot211 As Integer
        ''' <summary>
        ''' Slot212 is the last slot. The slots are separate named fields, not an array, so code
        ''' cannot loop over them by index. Each one has to be read or written by its own name.
        ''' </summary>
        Dim Slot212 As Integer
    End Structure
    ''' <summary>
    ''' _solver is declared without New, so it is Nothing on every new instance until some code
    ''' assigns it. ResetRecord takes a solver of this same type ByRef.
    ''' </summary>
    Private _solver As RecordLibrary.NetworkSolver
    ''' <summary>
    ''' The working stream is created along with each instance. It is not Nothing after construction
    ''' unless something later assigns Nothing to it.
    ''' </summary>
    Friend _workingRecord As New LayoutLibrary.RecordStream
    ''' <summary>
    ''' _stringList has no initializer and is Nothing after construction. Calling Add or Count on it
    ''' before a List is assigned raises NullReferenceException.
    ''' </summary>
    Private _stringList As List(Of String)

    ''' <summary>
    ''' The shared constructor never assigns DefaultDirectory, DefaultPrecision, StatusText,
    ''' DefaultUnits, IsDebugMode, ElapsedTicks, ProjectName, ExportFolder or TitleText. Until other
    ''' code sets them, the strings are Nothing, the two numbers are 0 and IsDebugMode is False.
    ''' </summary>
    Public Shared DefaultDirectory As String
    Public Shared DefaultPrecision As Integer
    Public Shared StatusText As String
    Public Shared DefaultUnits As String
    Public Shared IsDebugMode As Boolean
    ''' <summary>
    ''' Long is a 64-bit signed integer, so this field holds values up to 9,223,372,036,854,775,807.
    ''' It does not wrap where an Integer would.
    ''' </summary>
    Public Shared ElapsedTicks As Long
    Public Shared ProjectName As String
    Public Shared ExportFolder As String
    Public Shared TitleText As String
    ''' <summary>
    ''' The shared constructor sets this to the same CultureInfo object as the application culture.
    ''' Assigning a different culture here later does not refresh NumberFormat, DecimalSeparator,
    ''' GroupSeparator or GroupSize, because those were taken from the application culture only
    ''' once.
    ''' </summary>
    Public Shared CurrentCulture As CultureInfo
    ''' <summary>
    ''' NumberFormat holds a private, writable clone made in the shared constructor. Passing it to a
    ''' call such as value.ToString("N2", NumberFormat) formats with the captured separators. Under
    ''' a culture that uses "." and ",", 1234.5 becomes 1,234.50.
    ''' </summary>
    Public Shared NumberFormat As NumberFormatInfo
    ''' <summary>
    ''' The framework exposes the separator as a String, not a Char. Code that compares, splits or
    ''' replaces on it should use string operations rather than assume a single character.
    ''' </summary>
    Public Shared DecimalSeparator As String
    Public Shared GroupSeparator As String
    ''' <summary>
    ''' GroupSize is 3 for cultures that group in thousands. Under sizes {3, 2} it is still 3, so
    ''' code that groups with only this value shows 12345678 as 12,345,678 rather than the culture's
    ''' 1,23,45,678.
    ''' </summary>
    Public Shared GroupSize As Integer
    ''' <summary>
    ''' FixedCulture is built with New CultureInfo from a name inside the shared constructor. If
    ''' that name is not a culture the system knows, the constructor throws
    ''' CultureNotFoundException. The type then fails to initialize, and every later use of
    ''' ModelSerializer throws TypeInitializationException.
    ''' </summary>
    Public Shared FixedCulture As CultureInfo
    ''' <summary>
    ''' SessionContext is an instance field, unlike the shared settings above, so each serializer
    ''' has its own. It is Nothing until assigned.
    ''' </summary>
    Friend SessionContext As ModelInfo
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Reading Length or calling a method
    ''' on _lineText before it is assigned raises NullReferenceException.
    ''' </summary>
    Private _lineText As String
    ''' <summary>
    ''' _lineIndex starts at 0 on each new instance.
    ''' </summary>
    Private _lineIndex As Integer
    ''' <summary>
    ''' _columnOffsets and _columnWidths are declared without bounds, so both are Nothing until a
    ''' ReDim or an array assignment. Indexing either one first raises NullReferenceException.
    ''' </summary>
    Private _columnOffsets() As Integer
    Private _columnWidths() As Integer
    ''' <summary>
    ''' _fieldCount and _recordCount start at 0 on every instance and are not shared between
    ''' serializers.
    ''' </summary>
    Private _fieldCount As Integer
    Private _recordCount As Integer
    ''' <summary>
    ''' The three offsets start at 0 on a new instance.
    ''' </summary>
    Private _offsetX As Double
    Private _offsetY As Double
    Private _offsetZ As Double

    ''' <summary>
    ''' This runs once, before the type is first used. Each shared field holds the application
    ''' culture's values as they were at that moment, so a later change to the application culture
    ''' does not reach them.
    ''' </summary>
    Shared Sub New()
        ' This stores a reference, not a copy. CurrentCulture and the application culture are the
        ' same object at this point, whereas NumberFormat below gets its own clone.
        CurrentCulture = My.Application.Culture
        ' Clone returns a writable copy. Later edits to NumberFormat therefore leave the
        ' application's own culture object alone, and that object may be read-only.
        NumberFormat = CType(My.Application.Culture.NumberFormat.Clone(), NumberFormatInfo)
        ' The separators and group size are read from the application culture, not from the
        ' NumberFormat clone. Editing NumberFormat later does not change them.
        DecimalSeparator = My.Application.Culture.NumberFormat.NumberDecimalSeparator
        ' NumberGroupSeparator is used, not CurrencyGroupSeparator. The captured value follows the
        ' culture's number formatting rather than its currency formatting, and in some cultures
        ' the two differ.
        GroupSeparator = My.Application.Culture.NumberFormat.NumberGroupSeparator
        ' Only the first group size is kept. With sizes {3}, 1234567 groups as 1,234,567 and
        ' GroupSize is 3. A culture with several group sizes keeps just the first one here.
        GroupSize = My.Application.Culture.NumberFormat.NumberGroupSizes(0)
        ' FixedCulture is created from its own culture name, not from the application culture, so
        ' the user's regional settings do not change it.
        FixedCulture = New CultureInfo(Bootstrap.Initializer.rhPntThhW1(11780))
    End Sub

    ''' <summary>
    ''' Field initializers run before this empty body, so every new instance already owns a fresh
    ''' RecordStream in _workingRecord. The shared constructor has finished by this time, so the
    ''' culture fields are already set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' solver is passed ByRef, so an assignment to the parameter inside this method would replace
    ''' the caller's variable itself, not just a local copy of the reference.
    ''' </summary>
    Friend Sub ResetRecord(ByRef solver As RecordLibrary.NetworkSolver)
    End Sub

    ''' <summary>
    ''' model is ByRef, so the method can hand the caller a different VentSimModel object. fileName
    ''' and isRead are ByVal and stay unchanged for the caller. Public here gives no wider reach
    ''' than Friend, because ModelSerializer itself is Friend.
    ''' </summary>
    Public Function TryOpenModel(ByVal fileName As String, ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Passing a List ByRef lets the method replace the whole list seen by the caller. Changes to
    ''' the list's contents would reach the caller even with ByVal, because List is a reference
    ''' type.
    ''' </summary>
    Friend Function ValidateSensorValues(ByRef values As List(Of TypeSensorValue), ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' ByRef lets changes reach the caller whether TypeSensorValue is a class or a Structure. With
    ''' ByVal, a Structure argument would be copied and any edits would be lost when the method
    ''' returns.
    ''' </summary>
    Private Sub ApplySensorValue(ByRef value As TypeSensorValue, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' model is ByRef and isRead is ByVal, the same parameter shape as most of the model-level
    ''' Validate functions below.
    ''' </summary>
    Friend Sub ApplyModelSettings(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' Callers that leave out the last two arguments get includeExtra True and overwrite False.
    ''' </summary>
    Friend Shared Sub ApplyAirwayState(ByRef stream As LayoutLibrary.RecordStream, ByRef airway As Airway, ByVal isRead As Boolean, Optional ByVal includeExtra As Boolean = True, Optional ByVal overwrite As Boolean = False)
    End Sub

    ''' <summary>
    ''' JoinStringList is Shared, so it is called as ModelSerializer.JoinStringList without an
    ''' instance. It cannot reach _stringList or any other instance field.
    ''' </summary>
    Friend Shared Function JoinStringList(ByVal items As List(Of String)) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' WriteGasValue is Private Shared, so only code in this class can call it, and it has no
    ''' access to instance state. stream is ByRef. manager is ByVal, but if TypeGasManager is a
    ''' class, its members can still be changed through the passed reference.
    ''' </summary>
    Private Shared Sub WriteGasValue(ByRef stream As LayoutLibrary.RecordStream, ByVal gas As gasNames, ByVal manager As TypeGasManager, ByVal isRead As Boolean, ByVal text As String)
    End Sub

    Friend Sub ApplyAirwayFlags(ByRef airway As Airway, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelFlags(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' index is ByRef, so the method can move it on and the caller sees the new position. A caller
    ''' that passes an expression such as i + 1 gets no change back, because VB passes a temporary.
    ''' </summary>
    Friend Sub ApplyRoomSettings(ByRef room As Room, ByVal isRead As Boolean, ByRef index As Integer)
    End Sub

    Friend Function ValidateModelAirflow(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Sub ApplyDoorSettings(ByRef door As Door, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelDoors(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Sub ApplyWarningSettings(ByRef warning As IgnoreWarning, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelWarnings(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Sub ApplyFavouriteType(ByRef favourite As FavouriteType, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelFavourites(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Sub ApplyIconPicture(ByRef picture As IconPicture, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelIcons(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Sub ApplyIconPictureList(ByRef pictures As List(Of IconPicture))
    End Sub

    Friend Sub ApplyIconPictureIndex(ByRef picture As IconPicture, ByRef index As Integer)
    End Sub

    Friend Function ValidateModelPictures(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' ApplyPoint is Private, so only members of this class can call it. ApplyPointAt has the same
    ''' point and isRead parameters plus an index.
    ''' </summary>
    Private Sub ApplyPoint(ByRef point As Point4F, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateFlightPathPoint(ByRef point As typeFlightPathPoint, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Function ValidateModelFlightPaths(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Function ValidateModelScenes(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The result is typed Object, so a value-type result such as an Integer or Double comes back
    ''' boxed. Callers must convert it with CType or DirectCast to the type they passed in
    ''' valueType.
    ''' </summary>
    Public Function ParseObjectValue(ByVal text As String, ByVal valueType As System.Type) As Object
        Return Nothing
    End Function

    ''' <summary>
    ''' value is typed Object, so a value-type argument is boxed at the call. valueType is passed
    ''' separately and can differ from value.GetType(), for example when value is Nothing.
    ''' </summary>
    Public Function FormatObjectValue(ByVal value As Object, ByVal valueType As System.Type) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' FormatObjectText has the same parameters as FormatObjectValue and returns a String. Callers
    ''' choose between them by name, since their parameter lists are identical.
    ''' </summary>
    Public Function FormatObjectText(ByVal value As Object, ByVal valueType As System.Type) As String
        Return Nothing
    End Function

    Friend Function ValidateModelViews(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyLiveViewSettings(ByRef settings As LiveViewSettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelLiveView(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Here index is ByRef and comes last, as in ApplyRoomSettings, ApplyColor and ApplyFan. Any
    ''' change the method makes to index is visible to the caller afterwards.
    ''' </summary>
    Private Sub ApplyDataConnector(ByRef connector As LiveViewDataConnector, ByVal isRead As Boolean, ByRef index As Integer)
    End Sub

    Friend Function ValidateModelConnectors(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplySensor(ByRef sensor As TypeVentsimSensor, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelSensors(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' color is ByRef, so a new colorConstructor assigned to the parameter, or edits to it if it is
    ''' a Structure, reach the caller's variable.
    ''' </summary>
    Private Sub ApplyColor(ByRef color As colorConstructor, ByVal isRead As Boolean, ByRef index As Integer)
    End Sub

    Friend Function ValidateModelColors(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyTextItem(ByRef item As TypeTextItem, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelText(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyFan(ByRef fan As Fan, ByVal isRead As Boolean, ByRef index As Integer)
    End Sub

    ''' <summary>
    ''' RectangleF is a System.Drawing Structure, so ByRef is what lets changes to X, Y, Width or
    ''' Height reach the caller. index is ByVal, so unlike ApplyFan's index it cannot be advanced
    ''' for the caller.
    ''' </summary>
    Private Sub ApplyRectangle(ByRef rect As RectangleF, ByVal isRead As Boolean, ByVal index As Integer)
    End Sub

    ''' <summary>
    ''' index is ByVal, as in ApplyRectangle. Changing it inside this method does not move the
    ''' caller's position.
    ''' </summary>
    Private Sub ApplyPointAt(ByRef point As Point4F, ByVal isRead As Boolean, ByVal index As Integer)
    End Sub

    Friend Function ValidateModelFans(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyEventRecording(ByRef recording As eventRecordingType, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelEvents(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyHeatEvent(ByRef heatEvent As typeHeatEvent, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelHeat(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Function ValidateModelRecording(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Friend Function ValidateModelTimes(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyWaterwayProperties(ByRef properties As WaterwayProperties, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' ShowMessage, LocalizeText and ResetCaches are Shared. They can be called before any
    ''' ModelSerializer is constructed, once the shared constructor has run.
    ''' </summary>
    Public Shared Sub ShowMessage(ByVal message As String)
    End Sub

    ''' <summary>
    ''' LocalizeText returns a String and takes text ByVal, so the caller's string variable is never
    ''' replaced by this call.
    ''' </summary>
    Public Shared Function LocalizeText(ByVal text As String) As String
        Return Nothing
    End Function

    Public Shared Sub ResetCaches()
    End Sub

    ''' <summary>
    ''' view is ByRef but index is ByVal, the same split as ApplyRectangle and ApplyPointAt.
    ''' </summary>
    Private Sub ApplySavedView(ByRef view As SavedView, ByVal isRead As Boolean, ByVal index As Integer)
    End Sub

    Friend Sub RefreshModelView(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Private Sub ApplyModelView(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Friend Sub RefreshModelSettings(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Private Sub ApplyModelViewSettings(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelSettings(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyModelSettingsValues(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateDefaultSettings(ByRef settings As DefaultSettings, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyDefaultSettings(ByRef settings As DefaultSettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateAirwaySettings(ByRef settings As AirwaySettings, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyAirwaySettings(ByRef settings As AirwaySettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelTheme(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyModelTheme(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateContaminantSettings(ByRef settings As ContaminantSettings, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyContaminantSettings(ByRef settings As ContaminantSettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateHeatSettings(ByRef settings As HeatSettings, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyHeatSettings(ByRef settings As HeatSettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateEscapewaySettings(ByRef settings As EscapewaySettings, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyEscapewaySettings(ByRef settings As EscapewaySettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelUnits(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyModelUnits(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateDefaultUnits(ByRef settings As DefaultSettings, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyDefaultUnits(ByRef settings As DefaultSettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateGraphicsSettings(ByRef settings As GraphicsSettings, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyGraphicsSettings(ByRef settings As GraphicsSettings, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelGraphics(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyModelGraphics(ByRef model As VentSimModel, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelPlanes(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' ApplyReferenceLayer takes index first, then the layer ByRef. This is a different order from
    ''' the Apply methods that take their index last, so positional calls must follow this method's
    ''' own order.
    ''' </summary>
    Private Sub ApplyReferenceLayer(ByVal index As Integer, ByRef layer As ReferenceLayer, ByVal isRead As Boolean)
    End Sub

    Friend Function ValidateModelReferences(ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' text is ByRef here, unlike ResolveString and ResolveStringAlias, whose text is ByVal.
    ''' Assigning a new ReferenceText to the parameter therefore replaces the caller's variable.
    ''' </summary>
    Private Sub ApplyReferenceText(ByRef text As ReferenceText, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' ResolveString and ResolveStringAlias have the same signature, one String in and one String
    ''' out. They differ only by name.
    ''' </summary>
    Friend Function ResolveString(ByVal text As String) As String
        Return Nothing
    End Function

    Friend Function ResolveStringAlias(ByVal text As String) As String
        Return Nothing
    End Function

    Friend Sub ReloadDefaults()
    End Sub

    ''' <summary>
    ''' GetNumberFormat is an instance function returning NumberFormatInfo. It is a separate member
    ''' from the shared NumberFormat field.
    ''' </summary>
    Public Function GetNumberFormat() As NumberFormatInfo
        Return Nothing
    End Function

    ''' <summary>
    ''' OTSDX is the Imports alias for SharpDX, so OTSDX.Vector2 is SharpDX.Vector2. It is a
    ''' Structure passed ByVal and copied, so changes to position inside the method never reach the
    ''' caller.
    ''' </summary>
    Friend Function BuildReferenceLabel(ByVal vertex As Vertex, ByVal element As ReferenceElement, ByVal index As Integer, ByVal referenceIndex As ReferenceIndex, ByVal position As OTSDX.Vector2, ByVal text As String, ByVal isRead As Boolean) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' SharpDX.Vector3 stores three Single components. Any Double placed in it keeps only about
    ''' seven significant digits: 1234567.891 becomes 1234567.875, the nearest Single, since Singles
    ''' at that size are spaced 0.125 apart.
    ''' </summary>
    Friend Function ToSharpVector3(ByVal vector As vectordbl3) As OTSDX.Vector3
        ' Return Nothing in a function whose return type is a Structure yields that type's default
        ' value. Here that is a Vector3 with X, Y and Z all 0.
        Return Nothing
    End Function

    ''' <summary>
    ''' The argument is a SharpDX.Vector3 Structure passed ByVal. The method works on a copy and
    ''' cannot change the caller's vector.
    ''' </summary>
    Friend Function FromSharpVector3(ByVal vector As OTSDX.Vector3) As vectordbl3
        Return Nothing
    End Function

    ''' <summary>
    ''' presets is ByRef, so the method can replace the caller's Presets variable as well as change
    ''' what it refers to.
    ''' </summary>
    Friend Function CanLoadPresets(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' index comes first here, as in the other Load helpers below. ApplyRoomSettings,
    ''' ApplyDataConnector, ApplyColor and ApplyFan take index last instead.
    ''' </summary>
    Private Sub LoadPipeLeakage(ByRef index As Integer, ByRef item As TypePipeLeakage, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadTankExit(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadTankExit(ByRef index As Integer, ByRef item As typeTankExit, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadSprayNozzle(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadSprayNozzle(ByRef index As Integer, ByRef item As typeSprayNozzle, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadValve(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadValve(ByRef index As Integer, ByRef item As typeValve, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadChannel(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadChannel(ByRef index As Integer, ByRef item As TypeChannel, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadPipeGroups(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadPipeGroups(ByRef index As Integer, ByRef item As TypePipeGroups, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadPipeData(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadPipeData(ByRef index As Integer, ByRef item As TypePipeData, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoad3WaysLosses(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub Load3WaysLosses(ByRef index As Integer, ByRef item As Type3WaysLosses, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadDiameterChange(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadDiameterChange(ByRef index As Integer, ByRef item As TypeDiameterChange, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoad2WaysLosses(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub Load2WaysLosses(ByRef index As Integer, ByRef item As Type2WaysLosses, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadHeatScript(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub ApplyHeatScript(ByRef script As typeHeatScript, ByVal isRead As Boolean)
    End Sub

    Private Sub ApplyHeatScriptEvents(ByRef script As typeHeatScript, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' AppendHeatEvent is Public. index is ByRef and can be advanced for the caller. count is
    ''' ByVal, so the caller's count is never changed.
    ''' </summary>
    Public Sub AppendHeatEvent(ByRef heatEvent As typeHeatEvent, ByRef index As Integer, ByVal isRead As Boolean, ByVal count As Integer)
    End Sub

    ''' <summary>
    ''' item is a ByRef Object, so the method can replace the reference the caller holds. A
    ''' value-type argument reaches the method boxed.
    ''' </summary>
    Public Sub AppendObject(ByRef item As Object, ByRef index As Integer, ByVal isRead As Boolean, ByVal count As Integer)
    End Sub

    Friend Function CanLoadAirAttribute(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadAirAttribute(ByRef index As Integer, ByRef item As AirAttribute, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadAirAttributeEntries(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadAirAttributeEntry(ByRef index As Integer, ByRef item As AirAttribute, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadDuctHeatMaterial(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadDuctHeatMaterial(ByRef index As Integer, ByRef item As TypeDuctHeatMaterialProperties, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadRockProperties(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadRockProperties(ByRef index As Integer, ByRef item As TypeRockProperties, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadPresetHeat(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadPresetHeat(ByRef index As Integer, ByRef item As typePresetHeat, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadCombustibles(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' LoadCombustibles is Friend, unlike the Private Load helpers around it, so other code in the
    ''' assembly can call it directly.
    ''' </summary>
    Friend Sub LoadCombustibles(ByRef index As Integer, ByRef item As TypeCombustibles, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadGasAttribute(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadGasAttribute(ByRef index As Integer, ByRef item As GasAttribute, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' CanLoadFans, CanLoadTrackMachines, CanLoadPump, CanLoadRegulator, CanLoadVentsimDevices and
    ''' CanLoadFluidTypes take model ByRef as well as presets. The other CanLoad functions take only
    ''' presets.
    ''' </summary>
    Friend Function CanLoadFans(ByRef presets As Presets, ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadFan(ByRef index As Integer, ByRef item As Fan, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' points is an array passed ByRef, so a ReDim or a new array assigned inside reaches the
    ''' caller. Element changes would reach the caller even with ByVal, because arrays are reference
    ''' types.
    ''' </summary>
    Private Sub LoadFanPoint(ByRef index As Integer, ByRef point As FanPointType, ByVal isRead As Boolean, ByRef points As FanPointType())
    End Sub

    Friend Function CanLoadTrackMachines(ByRef presets As Presets, ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadTrackMachine(ByRef index As Integer, ByRef item As typeTrackMachine, ByVal isRead As Boolean)
    End Sub

    Private Sub LoadTrackAttribute(ByRef index As Integer, ByRef item As typeTrackAttribute, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' The result is typed Object, so callers receive any value type boxed and must convert it.
    ''' </summary>
    Private Function ReadTrackAttribute(ByRef index As Integer, ByRef item As typeTrackAttribute, ByVal isRead As Boolean) As Object
        Return Nothing
    End Function

    Friend Function CanLoadPump(ByRef presets As Presets, ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadPump(ByRef index As Integer, ByRef item As Pump, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' LoadPumpPoint has the same shape as LoadFanPoint, with an index, one point and the whole
    ''' point array, all ByRef except isRead.
    ''' </summary>
    Private Sub LoadPumpPoint(ByRef index As Integer, ByRef point As PumpPointType, ByVal isRead As Boolean, ByRef points As PumpPointType())
    End Sub

    Friend Function CanLoadRegulator(ByRef presets As Presets, ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadRegulator(ByRef index As Integer, ByRef item As Regulator, ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' Unlike LoadFanPoint and LoadPumpPoint, this takes no array of points, so the method only
    ''' sees the single point passed in.
    ''' </summary>
    Private Sub LoadRegulatorPoint(ByRef index As Integer, ByRef point As RegulatorPointType, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadVentsimDevices(ByRef presets As Presets, ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' LoadVentsimDevice returns an Integer as well as taking index ByRef. The caller gets one
    ''' value through the return and possibly another through index.
    ''' </summary>
    Private Function LoadVentsimDevice(ByRef index As Integer, ByRef item As VentsimDevices, ByVal isRead As Boolean) As Integer
        Return 0
    End Function

    Private Sub LoadVentsimTransfer(ByRef index As Integer, ByRef item As VentsimTransfer, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadProfile(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadProfile(ByRef index As Integer, ByRef item As Profile, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadTunnel(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadTunnel(ByRef index As Integer, ByRef item As Tunnel, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadPrimaryLayer(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' LoadPrimaryLayer and LoadSecondaryLayer return Integer, while the neighbouring
    ''' LoadAirTypeLayer and LoadStageLayer are Subs.
    ''' </summary>
    Private Function LoadPrimaryLayer(ByRef index As Integer, ByRef item As PrimaryLayer, ByVal isRead As Boolean) As Integer
        Return 0
    End Function

    Friend Function CanLoadSecondaryLayer(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Function LoadSecondaryLayer(ByRef index As Integer, ByRef item As SecondaryLayer, ByVal isRead As Boolean) As Integer
        Return 0
    End Function

    Friend Function CanLoadAirTypeLayer(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadAirTypeLayer(ByRef index As Integer, ByRef item As AirTypeLayer, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadFluidTypes(ByRef presets As Presets, ByRef model As VentSimModel, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadFluidType(ByRef index As Integer, ByRef item As FluidType, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadStageLayer(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' LoadStageLayer is the only Load helper here that also receives presets ByRef, alongside its
    ''' item.
    ''' </summary>
    Private Sub LoadStageLayer(ByRef index As Integer, ByRef item As StageLayer, ByVal isRead As Boolean, ByRef presets As Presets)
    End Sub

    ''' <summary>
    ''' IsSupportedFormat is Public Shared and takes only a file name, so it can be called without a
    ''' ModelSerializer instance.
    ''' </summary>
    Public Shared Function IsSupportedFormat(ByVal fileName As String) As Boolean
        Return True
    End Function

    Friend Function CanLoadLevel(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadLevel(ByRef index As Integer, ByRef item As Level, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadAirAttributeSet(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadAirAttributeSet(ByRef index As Integer, ByRef item As AirAttribute, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadAirAttributeList(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadAirAttributeListItem(ByRef index As Integer, ByRef item As AirAttribute, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadAirAttributeValues(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    Private Sub LoadAirAttributeValue(ByRef index As Integer, ByRef item As AirAttribute, ByVal isRead As Boolean)
    End Sub

    Friend Function CanLoadPresetGrid(ByRef presets As Presets, ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' grid is a two-dimensional FinanceType array indexed as grid(row, column), and ByRef lets the
    ''' method ReDim it for the caller. ReDim Preserve on such an array can only change the last
    ''' dimension, the column count.
    ''' </summary>
    Private Sub LoadPresetGridCell(ByVal row As Integer, ByVal column As Integer, ByRef grid As FinanceType(,), ByVal isRead As Boolean)
    End Sub

    Friend Function IsFlagSet(ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' index is ByRef here but ByVal in ApplyFlagValue. Only this method can move the caller's
    ''' index.
    ''' </summary>
    Private Sub ApplyFlagIndex(ByRef index As Integer, ByVal isRead As Boolean)
    End Sub

    Private Sub ApplyFlagValue(ByVal index As Integer, ByVal isRead As Boolean)
    End Sub

    Friend Function IsOptionSet(ByVal isRead As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' units is an array passed ByVal. Setting units(i) changes the caller's elements, because the
    ''' array reference is shared, but a ReDim or reassignment of units inside does not reach the
    ''' caller.
    ''' </summary>
    Private Sub ApplyUnit(ByVal index As Integer, ByVal name As String, ByVal unitText As String, ByVal units As TypeUnits(), ByVal isRead As Boolean)
    End Sub

    ''' <summary>
    ''' RecordSlots is returned by value, so the caller gets its own copy.
    ''' </summary>
    Public Function ParseRecord(ByRef fields As String()) As RecordSlots
        ' Return Nothing in a function returning a Structure gives its default value. That is a
        ' RecordSlots with IsEnabled False and every slot 0.
        Return Nothing
    End Function

    ''' <summary>
    ''' slots is passed ByRef, so any assignment to it inside this method reaches the caller's
    ''' variable instead of a copy.
    ''' </summary>
    Public Sub FillRecord(ByVal fields As String(), ByRef slots As RecordSlots, ByRef airway As Airway)
    End Sub

    ''' <summary>
    ''' SplitLine is Shared and returns a List(Of String), so it is callable without an instance and
    ''' cannot use _lineText or the column arrays.
    ''' </summary>
    Friend Shared Function SplitLine(ByVal line As String) As List(Of String)
        Return Nothing
    End Function

    ''' <summary>
    ''' ResetAirway is Public Shared with airway ByRef, so it can replace the caller's Airway
    ''' variable without needing a serializer instance.
    ''' </summary>
    Public Shared Sub ResetAirway(ByRef airway As Airway)
    End Sub

    ''' <summary>
    ''' fields is ByRef, so the method could swap the caller's whole array, while index is ByVal.
    ''' For a fields array of length 5, the valid positions are 0 through 4.
    ''' </summary>
    Public Function ReadString(ByRef fields As String(), ByVal index As Integer) As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Guid is a Structure, so the caller receives its own copy of the result.
    ''' </summary>
    Public Function ReadGuid(ByRef fields As String(), ByVal index As Integer) As Guid
        Return Nothing
    End Function

    ''' <summary>
    ''' The result is a 32-bit Integer. Any whole value outside -2,147,483,648 to 2,147,483,647
    ''' cannot be returned as is.
    ''' </summary>
    Public Function ReadInt(ByRef fields As String(), ByVal index As Integer) As Integer
        Return 0
    End Function

    Public Function ReadDouble(ByRef fields As String(), ByVal index As Integer) As Double
        Return 0
    End Function

    ''' <summary>
    ''' Callers that leave out defaultValue get 0.
    ''' </summary>
    Public Function ReadShort(ByRef fields As String(), ByVal index As Integer, Optional ByVal defaultValue As Short = 0) As Short
        Return 0
    End Function

    ''' <summary>
    ''' Single holds about seven significant digits. A field value with more digits comes back
    ''' rounded, the way 1234567.891 becomes 1234567.875.
    ''' </summary>
    Public Function ReadFloat(ByRef fields As String(), ByVal index As Integer) As Single
        Return 0
    End Function

    Public Function ReadBool(ByRef fields As String(), ByVal index As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Long is 64-bit and holds whole values up to 9,223,372,036,854,775,807, beyond the Integer
    ''' range that ReadInt returns.
    ''' </summary>
    Public Function ReadLong(ByRef fields As String(), ByVal index As Integer) As Long
        Return 0
    End Function

End Class
