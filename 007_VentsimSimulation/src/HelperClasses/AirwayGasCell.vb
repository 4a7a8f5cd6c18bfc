Imports VentsimSimulation
Namespace Global.HelperClasses
    ''' <summary>
    ''' Value type: a cell read from a list or array is a copy, so UpdateCell or Reset on that copy
    ''' leaves the stored cell unchanged.
    ''' </summary>
    Friend Structure AirwayGasCell
        Public Saturation As Single
        Public CellCount As Integer
        Public AirwayIndex As Integer
        Public Volume As Single
        Private _updateCount As Integer


        ''' <summary>
        ''' Airway Class used to hold the satuation and volume for the dynamic gas calculations
        ''' </summary>
        ''' <param name="initialSaturation"></param>
        ''' <param name="initialVolume"></param>
        ''' <param name="index"></param>
        ''' <param name="fixedValue"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal initialSaturation As Single, ByVal initialVolume As Single, ByVal index As Integer, Optional ByVal fixedValue As Boolean = False)
        End Sub


        ''' <summary>
        ''' newVolume defaults to -1 and resetCell to False when the caller passes only amount.
        ''' </summary>
        Public Sub UpdateCell(ByVal amount As Single, Optional ByVal newVolume As Single = -1, Optional ByVal resetCell As Boolean = False)
        End Sub


        Public Function GetVolume() As Single
            Return 0
        End Function


        Public Sub Reset()
        End Sub
    End Structure
End Namespace
