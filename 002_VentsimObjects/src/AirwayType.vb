' Stores an airway type's dimensions as public fields; Area and Perimeter are set separately,
' never derived from Width and Height.
Option Strict On
Option Explicit On

Public Class AirwayType
#Region "Properties"
    Public Property Name As String

    Public Width As Single

    Public MergeIndex As Int16
    Public Height As Single
    Public Perimeter As Single
    Public Area As Single
    Public Shape As Int16
    Public FrictionType As Int16
    Public SortOrder As Single

    Public Velocity As Single
#End Region
End Class
