Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports QualaTro

''' <summary>
''' Holds the preset libraries of one model, with list getters, indexed item getters, index
''' compaction and merging, and the PresetType enumeration. Every member is marked NoInlining, so
''' the JIT keeps each one as a separate call with its own stack frame.
''' </summary>
Public Class Presets

    Public MaxDefaultDataRange As Integer
    ''' <summary>
    ''' Only the constructor assigns this field. It keeps the reference passed at construction for
    ''' the life of the instance.
    ''' </summary>
    Private model As VentSimModel
    ''' <summary>
    ''' The friction, resistance, shock, wet and leakage lists all hold AirAttribute. One element
    ''' type serves five libraries, so an item alone does not say which list it belongs to. The
    ''' PresetType passed beside it is what tells them apart.
    ''' </summary>
    Private listFriction As List(Of AirAttribute)
    Private listResistance As List(Of AirAttribute)
    Private listShock As List(Of AirAttribute)
    Private listGas As List(Of GasAttribute)
    Private listCombustibles As List(Of TypeCombustibles)
    Private listFan As List(Of Fan)
    Private listRegulator As List(Of Regulator)
    Private listLevel As List(Of Level)
    Private listPrimaryLayer As List(Of PrimaryLayer)
    Private listSecondaryLayer As List(Of SecondaryLayer)
    Private listAirTypeLayer As List(Of AirTypeLayer)
    Private listStageLayer As List(Of StageLayer)
    ''' <summary>
    ''' Like every reference field here, this starts as Nothing. GetHeatList creates it on the first
    ''' call and keeps it, so later calls hand back the same list object.
    ''' </summary>
    Private listHeat As List(Of typePresetHeat)
    Private listTunnel As List(Of Tunnel)
    Private listRockProperties As List(Of TypeRockProperties)
    Private listWet As List(Of AirAttribute)
    Private listDuctHeatTransfer As List(Of TypeDuctHeatMaterialProperties)
    Private listLeakage As List(Of AirAttribute)
    Private listFireScripts As List(Of typeHeatScript)
    Private listTrack As List(Of typeTrackAttribute)
    Private listEventName As List(Of String)
    Private listSensor As List(Of TypeVentsimSensor)
    ''' <summary>
    ''' Unlike the other preset lists, this is a public field. Outside code can read or replace it
    ''' directly, as well as going through GetconnectList and GetConnect.
    ''' </summary>
    Public connect As List(Of VentsimDevices)

    ''' <summary>
    ''' PresetType has twelve members, from Pump = 23 through FluidTypeLayer = 34, whose names match
    ''' the twelve fluid, pump and pipe lists declared here.
    ''' </summary>
    Private listFluidTypeLayers As List(Of FluidType)
    Private listPumps As List(Of Pump)
    Private listLossFactors As List(Of Type2WaysLosses)
    Private listContractions As List(Of TypeDiameterChange)
    Private list3Ways As List(Of Type3WaysLosses)
    Private listPipePresets As List(Of TypePipeData)
    Private listPipeGroup As List(Of TypePipeGroups)
    Private listChannel As List(Of TypeChannel)
    Private listValve As List(Of typeValve)
    Private listSprayNozzle As List(Of typeSprayNozzle)
    Private listTankExit As List(Of typeTankExit)
    Private listPipeLeakage As List(Of TypePipeLeakage)

    ''' <summary>
    ''' All eight sensor type lists are public fields with the same element type, TypeSensorValue.
    ''' The same value can sit in SensorTypes and in one of the seven category lists at once.
    ''' </summary>
    Public SensorTypes As List(Of TypeSensorValue)
    Public PressureSensorTypes As List(Of TypeSensorValue)
    Public AirFlowSensorTypes As List(Of TypeSensorValue)
    Public TemperatureSensorTypes As List(Of TypeSensorValue)
    Public GasDustSmokeSensorTypes As List(Of TypeSensorValue)
    Public DoorRegulatorsSensorTypes As List(Of TypeSensorValue)
    Public FansSensorTypes As List(Of TypeSensorValue)
    Public EquipmentSensorTypes As List(Of TypeSensorValue)

    ''' <summary>
    ''' This is a two-dimensional array. FinancialsAsList declares the same FinanceType element but
    ''' as a one-dimensional List.
    ''' </summary>
    Public Financials(,) As FinanceType
    Private dataRanges As String()
    Private relativeDensityRanges As Single()
    Private dateRangeNames As String()
    Private dateRangeUpperValue As Single()
    Private dateTunnelRangeUpperValue As Single()
    Private preDefinedColorsIndex As Single
    ''' <summary>
    ''' This has the same element type as the gDefaultColorSpectrum property and the
    ''' MakeDefaultColorSpectrum result, an array of System.Drawing.Point.
    ''' </summary>
    Private defaultColorSpectrums As System.Drawing.Point()
    ''' <summary>
    ''' Both dictionaries map a PresetType to a list of integer pairs. AddPresetIndex and
    ''' AddMergeIndex each take one such pair as their tuple argument.
    ''' </summary>
    Protected CompactIndexes As Dictionary(Of PresetType, List(Of Tuple(Of Integer, Integer)))
    ''' <summary>
    ''' Both maps are Protected rather than Private, so derived classes can reach them. With the
    ''' Dictionary indexer, reading a PresetType key that was never added throws
    ''' KeyNotFoundException, while TryGetValue returns False.
    ''' </summary>
    Protected MergedIndexes As Dictionary(Of PresetType, List(Of Tuple(Of Integer, Integer)))
    ''' <summary>
    ''' These limits are public constants, so other assemblies compile the values in. A change here
    ''' needs those callers rebuilt as well.
    ''' </summary>
    Public Const gMaxStages As Integer = 23
    ''' <summary>
    ''' gMaxLayersS and gMaxLayersP are separate constants with the same value, 250. Changing one
    ''' limit leaves the other untouched.
    ''' </summary>
    Public Const gMaxLayersS As Integer = 250
    Public Const gMaxLayersP As Integer = 250
    Public Const gMaxAirTypes As Integer = 25

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub PopulateDataValuesOLD()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub PopulateGasDataValues()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub PopulateSensorDataValues()
    End Sub

    ''' <summary>Initializes a new instance of the VentsimObjects.Presets.</summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub New(ByRef model As VentSimModel)
        ' ByRef would let the constructor reassign the caller's variable. This one only stores the
        ' reference it is given.
        MyBase.New()
        ' Only the reference is kept. Changes made through the model object show through this
        ' field, but reassigning the caller's variable after construction does not affect it.
        Me.model = model
    End Sub

    ''' <summary>
    ''' GetCustomProfileList, GetDefaultProfile, GetCustomProfile, GetProfile, GetProfileFromTag,
    ''' GetEventList, GetEvent, GetDefaultProfiles and MakeDefaultColorArray all reach the model
    ''' through this property, not through the model field. Whatever this getter returns decides
    ''' where those members read from.
    ''' </summary>
    Public Property Parent As VentSimModel
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get

        <MethodImpl(MethodImplOptions.NoInlining)> Set(value As VentSimModel)
        End Set
    End Property

    ''' <summary>
    ''' There is no setter, so Financials is changed through the public array field itself.
    ''' </summary>
    Public ReadOnly Property FinancialsAsList As List(Of FinanceType)
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub Clear()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub ClearModelPresets()
    End Sub

    ''' <summary>
    ''' Each library below follows one pattern: a function that returns the whole list, and a
    ''' read-only property that takes an index into it. IsCollectionStartAtZero reports True for
    ''' every PresetType, so these indexes count from 0.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetFrictionList() As List(Of AirAttribute)
        Return Nothing
    End Function

    ''' <summary>
    ''' Because this is the Default property, presets(i) on an instance means GetFriction(i). No
    ''' other preset list gets that short form.
    ''' </summary>
    Default Public ReadOnly Property GetFriction(index As Integer) As AirAttribute
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetResistanceList() As List(Of AirAttribute)
        Return Nothing
    End Function

    Public ReadOnly Property GetResistance(index As Integer) As AirAttribute
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetShockList() As List(Of AirAttribute)
        Return Nothing
    End Function

    Public ReadOnly Property GetShock(index As Integer) As AirAttribute
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property


    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetGasList() As List(Of GasAttribute)
        Return Nothing
    End Function

    Public ReadOnly Property GetGas(index As Integer) As GasAttribute
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property


    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetCombustiblesList() As List(Of TypeCombustibles)
        Return Nothing
    End Function

    Public ReadOnly Property GetCombustibles(index As Integer) As TypeCombustibles
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetFanList() As List(Of Fan)
        Return Nothing
    End Function

    ''' <summary>
    ''' ByVal is already the default for parameters, so GetFan(ByVal index) behaves the same as the
    ''' getters declared without it.
    ''' </summary>
    Public ReadOnly Property GetFan(ByVal index As Integer) As Fan
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetPumpsList() As List(Of Pump)
        Return Nothing
    End Function

    Public ReadOnly Property GetPumps(ByVal index As Integer) As Pump
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The lower-case c is part of the name. VB is case-insensitive, so a call site written
    ''' GetConnectList binds to this function too.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetconnectList() As List(Of VentsimDevices)
        Return Nothing
    End Function

    ''' <summary>
    ''' This is a Function rather than a read-only property like the other indexed getters, though a
    ''' call reads the same: GetConnect(i).
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetConnect(index As Integer) As VentsimDevices
        Return Nothing
    End Function

    ''' <summary>
    ''' The parameter is Object, so any argument compiles at the call site without conversion,
    ''' including Nothing or a boxed PresetType.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub ClearList(ByVal i As Object)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetRegulatorList() As List(Of Regulator)
        Return Nothing
    End Function

    Public ReadOnly Property GetRegulator(ByVal index As Integer) As Regulator
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetLevelList() As List(Of Level)
        Return Nothing
    End Function

    Public ReadOnly Property GetLevel(ByVal index As Integer) As Level
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetPrimaryLayerList() As List(Of PrimaryLayer)
        Return Nothing
    End Function

    Public ReadOnly Property GetPrimaryLayer(ByVal index As Integer) As PrimaryLayer
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetSecondaryLayerList() As List(Of SecondaryLayer)
        Return Nothing
    End Function

    Public ReadOnly Property GetSecondaryLayer(ByVal index As Integer) As SecondaryLayer
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetAirTypeLayerList() As List(Of AirTypeLayer)
        Return Nothing
    End Function

    Public ReadOnly Property GetAirTypeLayer(index As Integer) As AirTypeLayer
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetFluidTypeLayersList() As List(Of FluidType)
        Return Nothing
    End Function

    Public ReadOnly Property GetFluidTypeLayer(index As Integer) As FluidType
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetStageLayerList() As List(Of StageLayer)
        Return Nothing
    End Function

    Public ReadOnly Property GetStageLayer(ByVal index As Integer) As StageLayer
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetHeatList() As List(Of typePresetHeat)
        ' The first call stores a new empty list. From then on this getter never returns Nothing,
        ' and each later call returns that same instance.
        If listHeat Is Nothing Then listHeat = New List(Of typePresetHeat)
        ' The field itself is returned, not a copy. Items a caller adds or removes land in the
        ' stored heat library.
        Return listHeat
    End Function

    Public ReadOnly Property GetHeat(index As Integer) As typePresetHeat
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetTunnelList() As List(Of Tunnel)
        Return Nothing
    End Function

    Public ReadOnly Property GetTunnel(ByVal index As Integer) As Tunnel
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetCustomProfileList() As List(Of Profile)
        ' Profiles are not held in a list field of this class. The whole collection comes from the
        ' parent model, and PresetType.Profile = 9 names this library.
        Return Parent.Profiles
    End Function

    Public ReadOnly Property GetDefaultProfile(shape As DRIVESHAPE) As Profile
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            ' GetDefaultProfile indexes by a DRIVESHAPE and GetCustomProfile by an Integer. Both
            ' go into the same Parent.Profiles collection.
            Return Parent.Profiles(shape)
        End Get
    End Property

    Public ReadOnly Property GetCustomProfile(index As Integer) As Profile
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Parent.Profiles.Item(index)
        End Get
    End Property

    Public ReadOnly Property GetProfile(tunnel As Tunnel) As Profile
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            ' A null tunnel, or one flagged as a custom preset, yields no profile here. Custom
            ' shapes are read through GetCustomProfile by index instead.
            If tunnel Is Nothing OrElse tunnel.TunnelTypeFlag = Tunnel.TunnelTypeFlagCustomPreset Then Return Nothing

            ' The lookup key is a tag built from both the shape and the type flag, so the same
            ' shape under a different flag resolves to a different profile.
            Return Parent.Profiles.GetPresetValue(Profiles.GetTag(tunnel.Shape, tunnel.TunnelTypeFlag))
        End Get
    End Property

    Public ReadOnly Property GetProfileFromTag(ByVal tag As Integer) As Profile
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            ' The bound is inclusive. An index equal to GetPresetMax is still looked up, and only
            ' an index above it returns Nothing.
            If Parent.Profiles.GetPresetMax < Parent.Profiles.GetPresetIndex(tag) Then
                Return Nothing
            Else
                ' The value lookup uses the tag itself, not the index just tested. GetPresetIndex
                ' serves only the bounds check above.
                Return Parent.Profiles.GetPresetValue(tag)
            End If
        End Get
    End Property

    Public ReadOnly Property GetProfileTypeFromTag(tag As Integer) As DRIVESHAPE
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            ' Nothing returned from an enum-typed property becomes the DRIVESHAPE member with
            ' value 0, not a null reference.
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetRockPropertiesList() As List(Of TypeRockProperties)
        Return Nothing
    End Function

    Public ReadOnly Property GetRock(index As Integer) As TypeRockProperties
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetWetList() As List(Of AirAttribute)
        Return Nothing
    End Function

    Public ReadOnly Property GetWet(index As Integer) As AirAttribute
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetDuctHeatTransferList() As List(Of TypeDuctHeatMaterialProperties)
        Return Nothing
    End Function

    Public ReadOnly Property GetDuctHeatTransfer(ByVal index As Integer) As TypeDuctHeatMaterialProperties
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetDuctLeakageList() As List(Of AirAttribute)
        Return Nothing
    End Function

    Public ReadOnly Property GetDuctLeakage(index As Integer) As AirAttribute
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetFireScriptsList() As List(Of typeHeatScript)
        Return Nothing
    End Function

    Public ReadOnly Property GetFireScript(index As Integer) As typeHeatScript
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetTrackList() As List(Of typeTrackAttribute)
        Return Nothing
    End Function

    Public ReadOnly Property GetTrack(index As Integer) As typeTrackAttribute
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetEventList() As List(Of typeHeatEvent)
        ' Events are not kept in a list field here. This returns the list owned by the parent
        ' model's Heat object, not a separate copy held by Presets.
        Return Parent.Heat.Events
    End Function

    Public ReadOnly Property GetEvent(index As Integer) As typeHeatEvent
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            ' This indexes the same Parent.Heat.Events list that GetEventList returns, so
            ' GetEvent(i) and GetEventList()(i) reach the same item.
            Return Parent.Heat.Events(index)
        End Get
    End Property

    ''' <summary>
    ''' Event names have their own String list field, listEventName, apart from the events
    ''' themselves. PresetType gives them EventName = 11, beside HeatEvent = 10.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetEventNameList() As List(Of String)
        Return Nothing
    End Function

    Public ReadOnly Property GetEventName(index As Integer) As String
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetSensorList() As List(Of TypeVentsimSensor)
        Return Nothing
    End Function

    Public ReadOnly Property GetSensor(index As Integer) As TypeVentsimSensor
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loss factors, contractions and three-way junction losses are three distinct element types,
    ''' with PresetType members 24, 25 and 26.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetLossFactorList() As List(Of Type2WaysLosses)
        Return Nothing
    End Function

    Public ReadOnly Property GetLossFactors(index As Integer) As Type2WaysLosses
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetContractionList() As List(Of TypeDiameterChange)
        Return Nothing
    End Function

    Public ReadOnly Property GetContraction(index As Integer) As TypeDiameterChange
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function Get3WaysLossesList() As List(Of Type3WaysLosses)
        Return Nothing
    End Function

    Public ReadOnly Property Get3WaysLosses(index As Integer) As Type3WaysLosses
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetPipePresetList() As List(Of TypePipeData)
        Return Nothing
    End Function

    Public ReadOnly Property GetPipePresets(index As Integer) As TypePipeData
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property


    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetPipeGroupList() As List(Of TypePipeGroups)
        Return Nothing
    End Function

    Public ReadOnly Property GetPipeGroupPresets(index As Integer) As TypePipeGroups
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetChannelList() As List(Of TypeChannel)
        Return Nothing
    End Function

    Public ReadOnly Property GetChannelPresets(index As Integer) As TypeChannel
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property


    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetValveList() As List(Of typeValve)
        Return Nothing
    End Function

    Public ReadOnly Property GetValvePresets(index As Integer) As typeValve
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetSprayList() As List(Of typeSprayNozzle)
        Return Nothing
    End Function

    Public ReadOnly Property GetSprayPresets(index As Integer) As typeSprayNozzle
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetTankExitList() As List(Of typeTankExit)
        Return Nothing
    End Function

    Public ReadOnly Property GetTankExitPresets(index As Integer) As typeTankExit
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetPipeLeakageList() As List(Of TypePipeLeakage)
        Return Nothing
    End Function

    Public ReadOnly Property GetPipeLeakagePresets(index As Integer) As TypePipeLeakage
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub PopulateSensors()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub PopulateCombustibles()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Friend Sub SetFanPresets()
    End Sub



    ''' <summary>
    ''' The array is built from Parent.Profiles by ToArray, in the collection's own order.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetDefaultProfiles() As Profile()
        Return Parent.Profiles.ToArray
    End Function

    ''' <summary>
    ''' Builds the seven-entry colour table. Entry 0 is empty, entry 1 is green, then come nColors
    ''' generated shades, one ramp entry, and magenta. Any slot after magenta stays Nothing.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Private Function MakeDefaultColorArray() As colorArray()
        ' VB array bounds give the upper index, so result(6) has seven slots, 0 to 6. Any slot not
        ' written below stays Nothing.
        Dim result(6) As colorArray
        ' Entry 0 wraps Nothing rather than a colour, so readers of index 0 must allow for an
        ' empty colour.
        Dim gcolnull As New colorArray(Nothing)
        ' The top byte FF gives full alpha. An eight-digit hex literal is already a negative
        ' Integer holding that ARGB bit pattern.
        Dim gcol_darkred As New colorArray(New cColor(&HFF400000))
        Dim gcol_red As New colorArray(New cColor(&HFF800000))
        Dim gcol_yellow As New colorArray(New cColor(&HFFF5F207))
        Dim gcol_orange As New colorArray(New cColor(&HFFFFA100))
        Dim gcol_green As New colorArray(New cColor(&HFF00B000))
        Dim gcol_blue As New colorArray(New cColor(&HFF0000FF))
        Dim gcol_magenta As New colorArray(New cColor(&HFFB000B0))

        '0 undefined/none
        ' 0 = undefined
        result(0) = gcolnull

        ' values less than 85% fill equal the color of the profile
        result(1) = gcol_green

        ' values less than dimming value and 85%
        ' are assigned colors from red-orange-yellow
        Dim nColors As Integer = CInt((Parent.TransparencyDimming * 100 - 85) * 3 / 100)
        ' nColors comes from Parent.TransparencyDimming: scaled by 100, less 85, times 3 / 100,
        ' then rounded by CInt. For a dimming of 1.2 that is (120 - 85) * 3 / 100 = 1.05, so
        ' nColors = 1. For 1.0 it is 0.45, so nColors = 0 and this loop does not run. CInt rounds
        ' halves to even, so an exact 0.5 also gives 0.
        For i As Integer = 1 To nColors
            ' Each step lowers every channel by 4.25 percent, with blue 2 points and green 1 point
            ' below red. For i = 1 that is 255 * 99 / 100 = 252 red, 255 * 98 / 100 = 250 green
            ' and 255 * 97 / 100 = 247 blue.
            Dim newColor As Color = Color.FromArgb(255, CInt(255 * (100 - (1 + (i - 1) * 4.25)) / 100), CInt(255 * (100 - (2 + (i - 1) * 4.25)) / 100), CInt(255 * (100 - (3 + (i - 1) * 4.25)) / 100))
            ' ToArgb packs alpha, red, green and blue into one Integer, the same form as the hex
            ' literals passed to cColor above.
            Dim col As New colorArray(New cColor(newColor.ToArgb()))
            ' The offset of one is needed because entries 0 and 1 are already taken. The generated
            ' shades therefore fill indexes 2 through nColors + 1.
            result(i + 1) = col
        Next

        ' The ramp starts from the last entry before the ramp. When nColors is 0 that entry is the
        ' green at index 1.
        Dim lastRedCol As cColor = result(nColors + 1).Index
        ' values = 100% fill = magenta
        Dim upperSpectrumText As Integer = nColors + 3
        ' With seven slots, magenta at nColors + 3 fits for nColors from 0 to 3. For nColors = 1
        ' the table is null, green, one shade at 2, a ramp entry at 3 and magenta at 4, with slots
        ' 5 and 6 left Nothing.
        result(upperSpectrumText) = gcol_magenta

        ' values = >85% and < gDimming are represented by color spectrum
        For iColRamp As Integer = nColors + 2 To upperSpectrumText - 1
            ' Numerator and denominator both reduce to 1, so RampStep is 100 * 1 / 1 = 100 for
            ' every nColors.
            Dim RampStep As Integer = CInt(100 * (iColRamp - (nColors + 1)) / (upperSpectrumText - 1 - (nColors + 1)))
            ' ColorChange receives the last shade, the magenta colour and the percentage. Its
            ' Integer result is wrapped in a new cColor, the same way the generated shades are.
            result(iColRamp) = New colorArray(New cColor(ColorChange(lastRedCol, gcol_magenta.Index, RampStep)))
        Next iColRamp
        ' The caller receives the array itself, with the Nothing slots after magenta still in
        ' place.
        Return result
    End Function

    ''' <summary>
    ''' Here percent comes from RampStep, which the single ramp entry in MakeDefaultColorArray sets
    ''' to 100.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Private Function ColorChange(ByVal fromColor As cColor, ByVal toColor As cColor, ByVal percent As Integer) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' MakeDefaultColorArray reads TransparencyDimming from Parent, not from this property of
    ''' Presets, so the two values are separate.
    ''' </summary>
    Public Property TransparencyDimming As Single
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return 0
        End Get
        <MethodImpl(MethodImplOptions.NoInlining)> Set(value As Single)
        End Set
    End Property

    Public ReadOnly Property gDefaultColorSpectrum As System.Drawing.Point()
        <MethodImpl(MethodImplOptions.NoInlining)> Get
            Return Nothing
        End Get
    End Property

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function MakeDefaultColorSpectrum(rangeIndex As Integer) As System.Drawing.Point()
        Return Nothing
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetDefaults()
    End Sub

    ''' <summary>
    ''' item is Object, so one method can add to any library. The compiler cannot check that its
    ''' type matches the PresetType given.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub Add(preset As PresetType, item As Object, originalIndex As Integer)
    End Sub

    ''' <summary>
    ''' This returns the non-generic IList, so one method can hand back any of the typed libraries.
    ''' Elements come out as Object and need a cast.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetList(preset As PresetType) As IList
        Return Nothing
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetWetness()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetDuctHeatTransfer()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetFinancials()
    End Sub

    ''' <summary>
    ''' loadedPresets is ByRef, so the method may replace the caller's reference itself, not only
    ''' change the object it points to. merge is a plain ByVal flag.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub MergeFinancials(ByRef loadedPresets As Presets, ByVal merge As Boolean)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetLeakage()
    End Sub

#Region "Friction  Resistance  Shock"

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetFriction()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetShockLosses()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetDefaultShapes()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetResistances()
    End Sub
#End Region

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetRockTypes()
    End Sub

#Region "Heats"

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetHeat()
    End Sub

    ''' <summary>
    ''' This is the only Set member here that is a Function. It returns a TypeCombustibles array,
    ''' while the listCombustibles field is a List of that same type.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function SetCombustibles() As TypeCombustibles()
        Return Nothing
    End Function

#End Region


#Region "Layers"

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetDefaultAirLayers()
    End Sub
#End Region


#Region "Fans"

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetFans()
    End Sub

#End Region

#Region "Regulators"

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetRegulators()
    End Sub

#End Region

#Region "Levels  PrimaryLayers  SecondaryLayers"

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetDefaultPrimaryLayers()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetDefaultSecondaryLayers()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetDefaultLevels()
    End Sub

#End Region


    ''' <summary>
    ''' Tuple(Of Integer, Integer) is immutable. ByRef is what lets this method swap the caller's
    ''' pair for a new one, since it cannot change Item1 or Item2 in place.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub AddPresetIndex(presetType As PresetType, ByRef compaction As Tuple(Of Integer, Integer))
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function IsCollectionStartAtZero(preset As PresetType) As Boolean
        ' Every preset type currently reports a collection that starts at index 0.
        Return True
    End Function

    ''' <summary>
    ''' The index goes in, and any result comes back through the same ByRef variable. A result
    ''' reaches the caller only when a variable is passed, not a literal or expression.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub GetCompactedPresetIndex(presetType As PresetType, ByRef preCompacted As Integer)
    End Sub

    ''' <summary>
    ''' The argument order is the reverse of GetCompactedPresetIndex: the ByRef index comes first
    ''' and the PresetType second. Positional calls must not copy the other method's order.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub CorrectInvalidPresetIndex(ByRef preCompacted As Integer, presetType As PresetType)
    End Sub

    ''' <summary>
    ''' Both arguments arrive as strings. The result is always 0 as written.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetPresetIndex(presetType As String, index As String) As Integer
        Return 0
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub ResetAirwayIndexes()
    End Sub


#Region "Stages"


    ''' <summary>
    ''' stage and resetAll come in the same order and types as in ResetStage. Both are Private, so
    ''' only members of this class can call them.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub ClearStage(stage As Integer, resetAll As Boolean)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub ResetStage(ByVal stage As Integer, ByVal resetAll As Boolean)
    End Sub

    ''' <summary>
    ''' Takes one TypeTextItem and returns an Integer array, the same type SetAllStages accepts in
    ''' its result parameter.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetAllStages(textBox As TypeTextItem) As Integer()
        Return Nothing
    End Function

    ''' <summary>
    ''' Both parameters are ByRef, so the method may replace the caller's text item reference and
    ''' array reference themselves.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub SetAllStages(ByRef textBox As TypeTextItem, ByRef result As Integer())
    End Sub
#End Region

#Region "Wipe Pressure"

    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub WipeTotalPressure(ByRef element As ReferenceElement, resetAll As Boolean)
    End Sub

    ''' <summary>
    ''' value is a ByRef Integer, so any reset this method performs lands in the caller's own
    ''' variable.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub WipeStaticPressure(ByRef value As Integer, resetAll As Boolean)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub WipeTotalPressures()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub WipeStaticPressures()
    End Sub
#End Region

    ''' <summary>
    ''' item is ByRef Object. An argument of another declared type goes through a converted
    ''' temporary and is copied back after the call.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function GetName(preset As PresetType, ByRef item As Object) As String
        Return Nothing
    End Function

#Region "Validation on presets"

    ''' <summary>
    ''' Each element pairs an Integer with a List of PresetType, the same list type that
    ''' IsValidPreset accepts as listInvalidEntries.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function FindInvalidPresets() As List(Of Tuple(Of Integer, List(Of PresetType)))
        Return Nothing
    End Function

    ''' <summary>
    ''' The three overloads match the exact type of the caller's index field: Short, Integer or
    ''' DRIVESHAPE. A ByRef argument of another type would be passed through a converted temporary
    ''' and copied back, rather than bound to the field itself.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function IsValidPreset(presetType As PresetType, ByRef index As Short, ByRef listInvalidEntries As List(Of PresetType)) As Boolean
        Return True
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function IsValidPreset(presetType As PresetType, ByRef index As Integer, ByRef listInvalidEntries As List(Of PresetType)) As Boolean
        Return True
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function IsValidPreset(presetType As PresetType, ByRef index As DRIVESHAPE, ByRef listInvalidEntries As List(Of PresetType)) As Boolean
        Return True
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub ResetAirwayValueToDefault(presetType As PresetType, airwayIndex As Integer)
    End Sub


#End Region

    ''' <summary>
    ''' This has the same signature as AddPresetIndex, so swapping the two calls still compiles. The
    ''' method names are all that tell the compaction pair from the merge pair.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub AddMergeIndex(presetType As PresetType, ByRef mapping As Tuple(Of Integer, Integer))
    End Sub

    ''' <summary>
    ''' These overloads follow the same rule as IsValidPreset. One exists per index field type, so
    ''' the ByRef preMerge binds to the caller's own variable.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub GetMergeIndex(presetType As PresetType, ByRef preMerge As Short)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub GetMergeIndex(presetType As PresetType, ByRef preMerge As DRIVESHAPE)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub GetMergeIndex(presetType As PresetType, ByRef preMerge As Integer)
    End Sub

    ''' <summary>
    ''' Despite the general name, this returns only fans, as a Fan array. DeepPaste takes that same
    ''' array type back, just as DeepCloneRegulators and DeepPasteRegulators do for regulators.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Function DeepClone() As Fan()
        Return Nothing
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Public Function DeepCloneRegulators() As Regulator()
        Return Nothing
    End Function

    ''' <summary>
    ''' tempFanDatabase is ByVal, but an array is a reference type. Changes to its elements inside
    ''' the method are seen by the caller; only reassigning the parameter stays local.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub DeepPaste(ByVal tempFanDatabase As Fan())
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub DeepPasteRegulators(ByVal tempRegulatorDatabase As Regulator())
    End Sub

    ''' <summary>
    ''' The optional ByRef counters default to 0. A caller that omits them passes a temporary and
    ''' never sees the counts.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub MergePresetList(preset As PresetType, ByRef loadedPresets As Presets, newAirways As Integer(), Optional ByRef mergedPresetCount As Integer = 0, Optional ByRef addedPresetCount As Integer = 0)
    End Sub

    ''' <summary>
    ''' list is ByRef IList, so the method can replace the caller's list reference as well as edit
    ''' its items.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub CompactPresetList(preset As PresetType, ByRef list As IList)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Private Function IsPresetAvailable(preset As PresetType, name As String, index As Integer) As Boolean
        Return True
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub CompactAllPresets()
    End Sub

    ''' <summary>
    ''' Takes loadedPresets and newAirways in the same order as MergePresets. MergePresets also
    ''' offers optional counters for merged and added presets.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub MergeStages(ByRef loadedPresets As Presets, ByVal newAirways As Integer())
    End Sub

    ''' <summary>
    ''' mergedPresetCount and addedpresetcount are Optional ByRef. A caller that leaves them out
    ''' receives nothing back through them.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub MergePresets(ByRef loadedPresets As Presets, ByVal newAirways As Integer(), Optional ByRef mergedPresetCount As Integer = 0, Optional ByRef addedpresetcount As Integer = 0)
    End Sub

    ''' <summary>
    ''' Takes only the loaded presets, with no airway array, unlike MergeStages and MergePresets.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Public Sub MergeIcons(ByRef loadedPresets As Presets)
    End Sub

#Region "UNNATURAL  LAYERS  CORRECT"

    ''' <summary>
    ''' Both correction helpers take an Integer array of airways ByVal. Writes to its elements
    ''' inside a helper still reach the caller's array.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub CorrectPrimaryLayers(ByVal airways As Integer())
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> Private Sub CorrectSecondaryLayers(ByVal airways As Integer())
    End Sub


#End Region

#Region "Delacred VARIABLES"

    ''' <summary>
    ''' Every member carries an explicit value, so inserting or reordering members does not renumber
    ''' the others. CompactIndexes and MergedIndexes are keyed by this enum.
    ''' </summary>
    Public Enum PresetType As Integer
        ''' <summary>
        ''' Values run without gaps from 0 to 37, thirty-eight members in all. A loop from 0 to 37
        ''' reaches each member exactly once, and CInt of a member gives the number shown.
        ''' </summary>
        Friction = 0
        Resistance = 1
        ''' <summary>
        ''' Leak = 2 and PipeLeakage = 32 are separate members, just as listLeakage and
        ''' listPipeLeakage are separate fields.
        ''' </summary>
        Leak = 2
        Wet = 3
        Shock = 4
        Track = 5
        Gas = 6
        Rock = 7
        Tunnel = 8
        ''' <summary>
        ''' Profile has no list field of its own here. The profile getters read Parent.Profiles
        ''' instead.
        ''' </summary>
        Profile = 9
        ''' <summary>
        ''' HeatEvent likewise has no list field here, since events come from Parent.Heat.Events.
        ''' EventName, the next member, has the listEventName field.
        ''' </summary>
        HeatEvent = 10
        EventName = 11
        Heat = 12
        PrimaryLayer = 13
        SecondaryLayer = 14
        AirTypeLayer = 15
        Fan = 16
        Regulator = 17
        Level = 18
        Combustible = 19
        Stage = 20
        HeatScript = 21
        DuctHeatTransfer = 22
        Pump = 23
        LossFactor = 24
        Contraction = 25
        Loss3WayJunction = 26
        PipePresets = 27
        PipeGroup = 28
        Channels = 29
        Valves = 30
        Spray = 31
        PipeLeakage = 32
        TankExit = 33
        FluidTypeLayer = 34
        Sensor = 35
        Financials = 36
        ''' <summary>
        ''' Connect = 37 is the highest value, so a member added after it takes 38 if the explicit
        ''' numbering is kept.
        ''' </summary>
        Connect = 37
    End Enum

#End Region
End Class
