''' <summary>
''' pipe(airway) flag values
''' </summary>
<Serializable()>
Public Class PipeFlags

    ''' <summary>
    ''' Every field of this class is public and, because the class is Serializable, each one is part
    ''' of its serialized state; Boolean flags start as False until set.
    ''' </summary>
    Public SquareBranch As Boolean
    Public RoundBranch As Boolean
    Public FixQAdd As Boolean
    Public FixQResist As Boolean
    ''' <summary>
    ''' This fixPressure is a Boolean flag, unlike the Single of the same name on PumpLink, so the
    ''' two cannot be assigned to each other.
    ''' </summary>
    Public fixPressure As Boolean
    Public ServiceBranch As Boolean
    Public Monitor As Boolean
    ''' <summary>
    ''' ErrorBranch and BadFan hold enum values rather than Booleans and start at their enum's zero
    ''' value; BadFan has the same type as PumpLink.badPump.
    ''' </summary>
    Public ErrorBranch As QualaTro.errorEnum
    Public BadFan As QualaTro.typeFanCondition
    Public fixLength As Boolean
    Public TagBranch As Boolean
    Public FreshBranch As Boolean
    Public ExhaustBranch As Boolean
    Public ShowDataBranch As Boolean
    Public surfaceEntryBranch As Boolean
    Public SurfaceExitBranch As Boolean
    Public SurfaceBranch As Boolean
    Public FixDirection As Boolean
    Public RemoteDisp As Boolean
    Public AreaBranch As Boolean

    Public selectionUser As Boolean
    Public tempFlag As Boolean
    Public FlagSet As Boolean
    Public Deleted As Boolean
    Public Simplified As Boolean
    Public ignoreHeight As Boolean
    Public pressureCalculated As Boolean
    Public isFitting As Boolean
    Public simulated As Boolean
    Public connectedToExcluded As Boolean
    Public closeEnd As Boolean
    Public tankHighlighted As Boolean
    Public ignoreSlope As Boolean
    Public ignoreOverflow As Boolean
    Public isPartOfDeadEnd As Boolean
    Public tooManyChannelConnection As Boolean
    ''' <summary>
    ''' This _exclude is a single Boolean, whereas AirwaySize keeps an Integer of the same name as a
    ''' per-wall bit mask.
    ''' </summary>
    Public _exclude As Boolean

    Public noEntry As Boolean
    Public noExit As Boolean
    Public duct As Boolean
    Public selectionComputer As Boolean
    Public flashing As Boolean
    Public reverseAttempt As Boolean

    Public DensityAdjustR As Boolean
    Public DensityAdjustK As Boolean

    Public enableOrifice As Boolean
    Public ignoreBBHforPressureCalc As Boolean
    Public isGas As Boolean
    Public PathCheck As Boolean

    Public Function ToStringFile(ByVal header As Boolean) As String
        Return Nothing
    End Function

    Public ReadOnly Property closed() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' fixed flow in branch
    ''' </summary>
    ''' <returns>true if fixed flow in branch</returns>
    Public Function fixQ() As Boolean
        Return True
    End Function

    Public Function structureSize() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' long 1
    ''' </summary>
    ''' <param name="Value"></param>
    Public Sub FromString1(ByVal Value As Long)
    End Sub

    ''' <summary>
    ''' long2
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub FromString2(ByVal value As Long)
    End Sub

    ''' <summary>
    ''' Sets flags
    ''' </summary>
    Public Function FlagExpand(ByVal Bit As Long) As PipeFlags
        Return Nothing
    End Function

    Public Function FlagReduceV4() As Long
        Return 0
    End Function

    Public Function FlagExpand_2(ByVal Bit As Long) As PipeFlags
        Return Nothing
    End Function

    Public Function FlagReduceV4_2() As Long
        Return 0
    End Function
End Class
