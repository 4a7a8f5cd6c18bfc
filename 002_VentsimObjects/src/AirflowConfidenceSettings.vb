''' <summary>
''' Holds two tuning values: trials defaults to 100 and maximumPerturbation defaults to 50.
''' </summary>
Public Class AirflowConfidenceSettings
    Public Property trials As Int32 = 100
    Public Property maximumPerturbation As Single = 50
End Class
