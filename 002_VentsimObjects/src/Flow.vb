''' <summary>
''' flow calculations
''' </summary>
Public Class Flow

    ''' <summary>
    ''' Callers bind to the property name quantityIntotIcon as spelled, not to this field name.
    ''' </summary>
    Private _quantityIntoIcon As Double
    Private _dryMassFlow As Double

    Public Sub New(ByRef pipe As Pipes)
    End Sub

    ''' <summary>
    ''' parent pipe
    ''' </summary>
    Friend Property Parent As Pipes

    ''' <summary>
    ''' quantity of flow into the icon m3/sec or kg/sec
    ''' </summary>
    Public Property quantityIntotIcon() As Double
        Get
            ' The unit is m3/sec or kg/sec, so check which one is in use before comparing with
            ' dryMassFlow in kg/sec.
            Return 0
        End Get
        Set(ByVal Value As Double)
        End Set
    End Property

    ''' <summary>
    ''' dry air mass flow rate kg/sec
    ''' </summary>
    Public Property dryMassFlow() As Double
        Get
            Return 0
        End Get
        Set(ByVal Value As Double)
        End Set
    End Property

End Class
