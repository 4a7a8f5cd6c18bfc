Public Class IgnoreWarning
    ''' <summary>
    ''' Key is a plain field, so property-based binding and grids show only airwayUniqueId and
    ''' errorType.
    ''' </summary>
    Public Key As Integer
    Private _airwayUniqueId As Integer
    Public Property airwayUniqueId As Integer
        Get
            Return _airwayUniqueId
        End Get
        Set(value As Integer)
            _airwayUniqueId = value
        End Set
    End Property
    Private _errorType As errorEnum
    Public Property errorType As errorEnum
        Get
            Return _errorType
        End Get
        Set(value As errorEnum)
            _errorType = value
        End Set
    End Property
End Class
