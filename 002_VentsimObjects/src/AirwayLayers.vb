''' <summary>
''' Holds three Short indexes, one each into the primary, secondary and airtype layer tables.
''' </summary>
Public Class AirwayLayers
    Implements ICloneable

    Public Sub New()
    End Sub

    <System.ComponentModel.Description("Index of the Primary Layer table")> _
    Public Property PrimaryLayer() As Short

    <System.ComponentModel.Description("Index of the Secondary Layer table")> _
    Public Property SecondaryLayer() As Short

    <System.ComponentModel.Description("Index of the Airtype Layer table")> _
    Public Property AirType() As Short

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' MemberwiseClone gives a fully independent copy here because every field is a Short
        ' value.
        Return Me.MemberwiseClone()
    End Function

End Class
