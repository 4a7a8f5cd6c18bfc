''' <summary>
''' Ties a unit count to a heat preset by Guid and converts that link to and from one tab-separated
''' line holding its own Guid, the preset Guid and the unit count. FromFileString resolves the
''' preset through SimModel only when a model is attached and otherwise keeps the current preset;
''' distributeFlowWeighted is not written to the line.
''' </summary>
<Serializable()>
Public Class typeTrackMachine
    Private presetItem As typePresetHeat
    Friend Property SimModel As VentSimModel


    Private privateGuid As Guid

    Public units As Integer
    Public distributeFlowWeighted As Boolean

    Public Sub New(ByVal presetID As System.Guid, presetItem As typePresetHeat, unitNumbers As Integer, distributeFlow As Boolean, ByRef model As VentSimModel)
        Me.presetItem = presetItem
        privateGuid = presetID
        units = unitNumbers
        SimModel = model
        distributeFlowWeighted = distributeFlow
    End Sub

    Public ReadOnly Property GetPreset As typePresetHeat
        Get
            Return presetItem
        End Get
    End Property

    Property Guid As Guid
        Get
            Return privateGuid
        End Get
        Set(ByVal value As Guid)
            privateGuid = value
        End Set
    End Property


    Public Function ToFileString() As String
        ' presetItem must be set here, because its Guid is written as the second field.
        Return privateGuid.ToString & ChrW(9) &
            presetItem.Guid.ToString & ChrW(9) &
            units.ToString
    End Function

    Public Sub FromFileString(items() As String)
        privateGuid = New Guid(items(0))

        Dim _guidHeat = New Guid(items(1))

        If Not SimModel Is Nothing Then
            presetItem = SimModel.GetHeatPreset(_guidHeat)
        End If

        units = Integer.Parse(items(2))
    End Sub

End Class
