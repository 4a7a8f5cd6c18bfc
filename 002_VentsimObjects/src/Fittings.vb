''' <summary>
''' Holds the cost and pressure limit of one fan or fitting; isOn says whether these values are
''' valid.
''' </summary>
Public Class Fittings
    ''' <summary>
    ''' cost per fan or fitting
    ''' </summary>
    Public cost As Single

    ''' <summary>
    ''' maximum pressure of a fan or fitting pa
    ''' </summary>
    Public maxPressure As Single

    ''' <summary>
    ''' is the current value valid( true) or not (false)
    ''' </summary>
    Public isOn As Boolean

End Class
