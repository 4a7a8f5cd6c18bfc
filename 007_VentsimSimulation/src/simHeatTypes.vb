' Two serializable carriers of per-airway simulation state. typeGasDyna holds a gas entry's index,
' type, linear flow and radon settings. TypeDynamicHeat holds contaminant masses, a gas manager,
' and heat and moisture values behind properties. Its properties, Clone and operators return 0 or
' Nothing, and its setters and reset routines keep nothing, so the private m_ fields stay at their
' defaults.
Imports QualaTro

<Serializable()>
Public Structure typeGasDyna
    Public index As Int16
    Public isLinear As Boolean
    Public gasType As Int16
    Public linearFlow As Single

    Public gasRadonSim As Boolean
    Public gasRadonEmission As Single
    Public gasRadonWLSet As Single
    Public gasRadonAddition As Single

    ''' <summary>
    ''' The body is empty, so w, x, y and z are ignored. A value built this way has every field at
    ''' its default: numbers 0 and flags False.
    ''' </summary>
    Public Sub New(w As Integer, x As Boolean, y As Integer, z As Single)

    End Sub

    ''' <summary>
    ''' It returns Nothing, so callers must not call members on the result.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Nothing
    End Function

End Structure

<Serializable()>
Public Class TypeDynamicHeat
    Public smokeMass As Single
    Public dustMass As Single
    Public gas As QualaTro.TypeGasManager
    Public radon_pCi_Mass As Single
    Public wlMass As Single


    Public resetFlag As Boolean
    Private m_pressure As Double

    Public AirPyschroRecalcRequired As Boolean
    Private m_massVolume As Single
    Private m_heatS As Double
    Private m_heatJoules As Double
    Private m_moistureX As Double
    Private m_moistureKg As Double

    Public Property dustConc As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property smokeConc As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property radonConc As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property WLConc As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property pressure As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    Public ReadOnly Property wetBulb As Double
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property dryBulb As Double
        Get
            Return 0
        End Get
    End Property

    Public Property MassVolume As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property

    Public Property HeatS As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    Public Property HeatJoules As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    Public Property MoistureX As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    Public Property MoistureKg As Double
        Get
            Return 0
        End Get
        Set(value As Double)
        End Set
    End Property

    Public Sub Reset(Optional resetGas As Boolean = False, Optional resetNow As Boolean = False)
    End Sub

    Public Sub ResetMeNow(resetGas As Boolean, Optional setTo0 As Boolean = False)
    End Sub

    Public Sub CloneConditions(CloneFrom As TypeDynamicHeat)
    End Sub

    ''' <summary>
    ''' It returns Nothing rather than a copy, so the result cannot stand in for the source object.
    ''' </summary>
    Public Function Clone() As TypeDynamicHeat
        Return Nothing
    End Function

    ''' <summary>
    ''' It returns Nothing for any operands, so a + b + c gives Nothing and member access on it
    ''' throws.
    ''' </summary>
    Public Shared Operator +(a As TypeDynamicHeat, b As TypeDynamicHeat) As TypeDynamicHeat
        Return Nothing
    End Operator

    ''' <summary>
    ''' A Single factor binds to the Single overload below, and a Double factor binds to this one.
    ''' Both return Nothing.
    ''' </summary>
    Public Shared Operator *(a As TypeDynamicHeat, c As Double) As TypeDynamicHeat
        Return Nothing
    End Operator

    Public Shared Operator *(a As TypeDynamicHeat, b As Single) As TypeDynamicHeat
        Return Nothing
    End Operator

End Class
