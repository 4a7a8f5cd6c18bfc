''' <summary>
''' Holds the simulation results of one airway: a state object per model, recorded events,
''' confidence and sensitivity data, node and mesh values, and the profile key that
''' Design.ProfileKey reads. It keeps a link to its owning airway, which the constructor sets and
''' Clone rebinds.
''' </summary>
Public Class Output
    Public HeatState As HeatState
    Public GasState As GasState
    Public RockState As RockState
    Public ClimateState As ClimateState
    Public FlowState As FlowState
    Public HeatTrack As TypeHeatSource
    Public ContaminantsState As ContaminantsState
    Public RadonState As RadonState
    Public recordingList As List(Of QualaTro.eventRecordingType)
    Friend Property ParentAirway As Airway
    Public Property segment_number As Integer
    Public Property AirFlowConfidence As AirFlowConfidenceData
    Public Property HeatSensitivity As HeatSensitivityData
    Public nodeID As QualaTro.NodePoint
    Public profileKey As Single
    Public meshed As Boolean
    Public meshValid As Boolean
    Public meshNumber As Integer
    Public meshResistance As Double
    Public meshPass As Integer
    Public meshDistance As Double

    Public Sub New(ByRef airway As Airway)
        _ParentAirway = airway
    End Sub

    Public Function Clone(ByRef newAirway As Airway) As Output

        ' The copy is shallow, so reference-type result fields are shared with the source and only
        ' the parent link differs.
        Clone = Me.MemberwiseClone
        Clone._ParentAirway = newAirway

    End Function

    Public Function Gradient() As Single
        Return 0
    End Function

End Class
