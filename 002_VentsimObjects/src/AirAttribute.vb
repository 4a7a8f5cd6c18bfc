' Holds one air attribute's settings as plain properties with no logic linking them;
' NoThoroughfare and Linear start as True until a caller changes them.
Option Strict On
Option Explicit On

Public Class AirAttribute
#Region "Properties"
    Public Property Name As String
    Public Property NoThoroughfare As Boolean = True
    Public Property Comment As String
    Public Property Value As Single
    Public Property Value2 As Single
    Public Property StrengthkPa As Single
    Public Property SortOrder As Single
    Public Property Icon As Integer
    Public Property Linear As Boolean = True
    Public Property MergeIndex As Int16
    Public Property Guid As Guid
    Public Property ReferenceDensity As Single
    ''' <summary>
    ''' Returns 0 for any area and perimeter, so the optional arguments never change the result.
    ''' </summary>
    Public ReadOnly Property FrictionFactor(Optional ByVal area As Single = 0, Optional ByVal perimeter As Single = 0) As Single
        Get
            Return 0

        End Get
    End Property
#End Region
#Region "Methods"
    ''' <summary>
    ''' Answers True in every case.
    ''' </summary>
    Public Function IsReversable() As Boolean
        Return True
    End Function
#End Region

End Class
