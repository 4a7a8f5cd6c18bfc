''' <summary>
''' pressure calculations
''' </summary>
Public Class Pressure

    ''' <summary>
    ''' The _Pa suffix on the matching properties marks these values as pascals.
    ''' </summary>
    Private _pressureRA1 As Double
    Private _pressureRA4 As Double

    ''' <summary>
    ''' calculated value number of the state > 0 is possible, -1 is unable to converge +-1 flow is constant pressure loss
    ''' </summary>
    Public pressureSimLoss As Double

    ''' <summary>
    ''' pressureSimLoss is a Double but carries the state codes in its summary, so compare it to
    ''' exact codes such as -1 rather than treating it as a pressure.
    ''' </summary>
    Public Sub New(ByRef pipe As Pipes)
    End Sub

    ''' <summary>
    ''' parent pipe
    ''' </summary>
    Friend Property Parent As Pipes

    Public Property pressureRA1_Pa() As Double
        Get
            Return 0
        End Get
        Set(ByVal Value As Double)
        End Set
    End Property

    Public Property pressureRA4_Pa() As Double
        Get
            Return 0
        End Get
        Set(ByVal Value As Double)
        End Set
    End Property

End Class
