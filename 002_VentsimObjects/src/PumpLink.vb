Public Class PumpLink

    Public type As QualaTro.fanTypes
    Public curve As QualaTro.fanPressureCurve

    ''' <summary>
    '''  number of fans
    ''' </summary>
    Public index, numbers As Integer
    Public staticPart As Single
    ''' <summary>
    ''' is it parallel or series connection
    ''' </summary>
    Public config As QualaTro.fanConfig

    ''' <summary>
    ''' turnedOff is a plain field, while turnedOn is a read-only property, so only turnedOff
    ''' can be set directly.
    ''' </summary>
    Public turnedOff As Boolean
    Public selfClosing As Boolean
    Public rpm As Single
    Public simIndex As Integer

    ''' <summary>
    ''' fan flow is in reverse
    ''' </summary>
    Public airFlowReversed As Boolean
    ''' <summary>
    ''' currently runs in reverse
    ''' </summary>
    Public runInReverse As Boolean
    ''' <summary>
    ''' Uses the same typeFanCondition enum as PipeFlags.BadFan.
    ''' </summary>
    Public badPump As QualaTro.typeFanCondition
    Public isTurbine As Boolean

    ''' <summary>
    ''' These are Single values, unlike the Boolean fixPressure flag in PipeFlags. Check which
    ''' object is being read.
    ''' </summary>
    Public fixPressure As Single
    Public fixFlow As Single
    Public fixPower As Single
    Public directionId As Integer

    Public Function ParallelFans() As Integer
        Return 0
    End Function

    Public ReadOnly Property turnedOn() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Function active() As Boolean
        Return True
    End Function

    Public Function structureSize() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' comma seperated list
    ''' </summary>
    Public Function ToStringA() As String
        Return Nothing
    End Function

    ''' <summary>
    ''' comma seperated list
    ''' </summary>
    Public Overrides Function ToString() As String
        ' Overrides Object.ToString, so String.Format, string conversion and the debugger
        ' display all show this list.
        Return Nothing
    End Function

    ''' <summary>
    ''' for file header
    ''' </summary>
    ''' <param name="header"></param>
    ''' <param name="compareOnly"></param>
    Public Function ToStringHeader(ByRef header As Boolean, ByRef compareOnly As Boolean) As String
        ' header and compareOnly are passed ByRef, so this method can change the caller's
        ' variables.
        Return Nothing
    End Function

    Public Function fromString(ByVal inputString() As String, Optional ByVal count As Integer = 0) As Integer
        ' count is optional and defaults to 0.
        Return 0
    End Function
End Class
