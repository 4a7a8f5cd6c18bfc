''' <summary>
''' Holds six Single cost rates, one per area and one per metre for each of the Horiz, Vert and
''' Shaft cases.
''' </summary>
Public Class MiningSettings
    Public Property CostPerAreaHoriz As Single
    Public Property CostPerAreaVert As Single
    Public Property CostPerAreaShaft As Single
    Public Property CostPerMetreHoriz As Single
    Public Property CostPerMetreVert As Single
    Public Property CostPerMetreShaft As Single

End Class
