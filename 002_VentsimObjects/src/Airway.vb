Imports System.Drawing
Public Class Airway : Implements ICloneable
#Region "Storage"

    ''' <summary> Parent Reference Object </summary>
    Public Parent As VentSimModel

    Public Output As Output
    Public Design As Design

    ''' <summary> Multi Flux System properterties </summary>
    Public multiFlux As MultiFluxValues

    Public map, items, diesel, ventFlowQuantities As Object
    Public _AdjustedDensity As Double
    Public heat_AutoCompression As Boolean

#End Region

#Region "Overridden Functions"

    ''' <summary>
    ''' Only the owning model is stored here. Output, Design and multiFlux stay Nothing until
    ''' they are assigned elsewhere.
    ''' </summary>
    Public Sub New(ByRef model As VentSimModel)
        Parent = model
    End Sub

    ''' <summary> The Clone method. </summary>
    ''' <returns> Usually a Deep Copy </returns>
    Public Shadows Function Clone() As Object Implements ICloneable.Clone
        ' Both cloning paths end in the same member-wise copy, so Clone, CloneAirway and
        ' CloneAirwayIncludeIdentity all give the same result.
        Return CloneAirway()
    End Function

    ''' <summary> A deep clone of the Airway, suitable for when we want to reuse coordinates in multiple models </summary>
    Public Function CloneAirway() As Airway
        Return CloneAirwayIncludeIdentity()
    End Function

    ''' <summary> A deep clone of the Airway, suitable for when we want to reuse coordinates in multiple models </summary>
    Public Function CloneAirwayIncludeIdentity() As Airway
        ' MemberwiseClone copies each field as it stands. Parent, Output, Design and multiFlux
        ' therefore refer to the same objects as the source wherever those types are reference
        ' types.
        Return DirectCast(Me.MemberwiseClone(), Airway)
    End Function

#End Region

End Class
