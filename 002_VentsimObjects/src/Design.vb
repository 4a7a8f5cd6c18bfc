''' <summary>
''' Groups the design data of one airway and keeps a link to the airway that owns it. Clone starts
''' from a memberwise copy and rebinds the parent. It then copies the layers, resistance, size,
''' heat, UI elements, sensor lists, flow and, on request, identity, so they belong to the new
''' airway. All other fields keep the memberwise values, so reference-type ones still point at the
''' source's objects.
''' </summary>
Public Class Design

    Friend Property ParentAirway As Airway
    Public Identity As AirwayIdentity
    Public Layers As AirwayLayers
    Public Size As AirwaySize
    Public SensorNumbers As List(Of Integer)
    Private _sensorNames As List(Of String)
    Public Flag As AirwayFlags
    Public Flow As FlowDesign
    Public Resistance As AirwayResistance
    Public Heat As TypeHeatSource
    Public UIElements As AirwayUIElements
    Public contaminants As ContaminantDesign
    Public Fan As QualaTro.v_fanAirway
    Public Radon As RadonDesign
    Public Rock As RockDesign
    Public Gas As QualaTro.TypeGasInAirway
    Public PresetValues As PresetValues


    Public Sub New(ByRef airway As Airway)
        _ParentAirway = airway
    End Sub

    ''' <summary>
    ''' Throws NullReferenceException if Layers, Resistance, Size, Heat, UIElements or Flow is
    ''' Nothing, or if Identity is Nothing when IncludeIdentity is True.
    ''' </summary>
    Public Function Clone(ByRef newAirway As Airway, Optional IncludeIdentity As Boolean = False) As Design

        Clone = Me.MemberwiseClone

        ' The parent must be set before the parts are copied, so each copy belongs to the new airway.
        Clone._ParentAirway = newAirway


        ' Without IncludeIdentity the clone keeps the Identity from the memberwise copy.
        If IncludeIdentity Then
            Clone.Identity = Me.Identity.Clone(newAirway, IncludeIdentity)
        End If

        Clone.Layers = DirectCast(Me.Layers.Clone, AirwayLayers)
        Clone.Resistance = Me.Resistance.Clone(newAirway)
        Clone.Size = Me.Size.Clone(newAirway)

        Clone.Heat = DirectCast(Me.Heat.Clone, TypeHeatSource)

        Clone.UIElements = Me.UIElements.Clone(newAirway)

        ' New lists are built so that changes to the clone's sensor lists do not reach the source;
        ' a Nothing list stays Nothing.
        If Me.SensorNumbers IsNot Nothing Then
            Clone.SensorNumbers = New List(Of Integer)(Me.SensorNumbers)
        End If
        If Me._sensorNames IsNot Nothing Then
            Clone._sensorNames = New List(Of String)(Me._sensorNames)
        End If

        Clone.Flow = Me.Flow.Clone(newAirway)


    End Function

    ''' <summary>
    ''' Reads through the parent airway, so both the parent and its output must be set.
    ''' </summary>
    Public ReadOnly Property ProfileKey As Single
        Get
            Return Me._ParentAirway.output.profileKey
        End Get
    End Property

    Public ReadOnly Property GetLength As Single
        Get
            Return Me.Size.Length
        End Get
    End Property
    ''' <summary>
    ''' The getter never returns Nothing, because a missing list is created and stored on the first
    ''' read; the setter can still store Nothing.
    ''' </summary>
    Public Property SensorNames() As List(Of String)
        Get

            If Me._sensorNames Is Nothing Then Me._sensorNames = New List(Of String)
            Return Me._sensorNames
        End Get
        Set(ByVal value As List(Of String))
            Me._sensorNames = value
        End Set
    End Property

    Public Function ventFirePresent() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Only the first two entries are checked, one per direction. For example, {0, 5} gives True at
    ''' direction 1, {0} or an empty list gives False, and a Nothing list returns 0, which converts
    ''' to False.
    ''' </summary>
    Public Function SensorPresent() As Boolean
        For Direction As Integer = 0 To 1
            If Me.SensorNumbers Is Nothing Then Return 0
            If Me.SensorNumbers.Count > Direction AndAlso Me.SensorNumbers(Direction) > 0 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' A catalogue fan gives its family Guid. Otherwise a set electrical power ID is mapped through
    ''' UIOptions.FansID.FanPower, and with neither the default Guid is returned.
    ''' </summary>
    Public ReadOnly Property FanAtLocationGuid As Guid
        Get
            If Me.Fan.Type = fanTypes.fanCatalogue Then
                Return Me.Fan.fanFamilyGuid
            ElseIf Me.Fan.ElectricalPower.ID.HasValue Then
                Dim GUID As Guid = Me.Fan.ElectricalPower.ID.Value
                Return UIOptions.FansID.FanPower(GUID)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Uses the same lookup as FanAtLocationGuid, so both return the same Guid for a given Fan.
    ''' </summary>
    Public ReadOnly Property RegulatorAtLocationGuid As Guid
        Get
            If Me.Fan.Type = fanTypes.fanCatalogue Then
                Return Me.Fan.fanFamilyGuid
            ElseIf Me.Fan.ElectricalPower.ID.HasValue Then
                Dim GUID As Guid = Me.Fan.ElectricalPower.ID.Value
                Return UIOptions.FansID.FanPower(GUID)
            End If
            Return Nothing
        End Get
    End Property


    Public ReadOnly Property returnFanName As String
        Get
            ' An empty string is returned when the fan ID has no project or name, or when no
            ' family matches. This needs ParentAirway.Parent.
            If Me.Identity.FanID.Project Is Nothing OrElse Me.Identity.FanID.Name = "" Then Return ""
            Dim family As FamilyVentilationData = _ParentAirway.Parent.ventilationFans.FindFamily(Me.Identity.FanID)
            If family Is Nothing Then Return ""
            Return family.Name
        End Get
    End Property

End Class
