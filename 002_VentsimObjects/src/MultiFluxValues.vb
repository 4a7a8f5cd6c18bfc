Imports System.Drawing

Public Class MultiFluxValues : Implements ICloneable
    Public air As ClimateState, density As Single, pressureLoss As Single, velocity As Single, massflow As Single, resistance As Single, CompressionEnergy As Single ' Outputs all can numbers can go here
    Public nodes As Point ' Inputs
    Public Function Clone() As Object Implements ICloneable.Clone
        ' Shallow copy. The Single fields and the Point are duplicated. The air field is only
        ' an independent copy if ClimateState is a structure.
        Return Me.MemberwiseClone
    End Function
End Class
