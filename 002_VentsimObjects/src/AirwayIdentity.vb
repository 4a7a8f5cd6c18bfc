Imports System.ComponentModel
Imports QualaTro

''' <summary>
''' Stores all airway identification parameters and staging information
''' </summary>
Public Class AirwayIdentity
    ''' <summary>
    ''' Only one of mAirway and mPipe is set, depending on which constructor was used. The other
    ''' stays Nothing.
    ''' </summary>
    Friend mState As Boolean
    Friend mAirway As Airway
    Friend mPipe As Pipes
    Private mFrom As TypeStringFileSafe
    Private mTo As TypeStringFileSafe
    Private mThrough As TypeStringFileSafe
    Private mSurvey As TypeStringFileSafe
    Private mStage As Integer
    Private mUniqueIdentifier As Guid
    Public VlNumber As Integer
    Public SurveyIconNumber As Integer
    Public logName As String
    Public logData As String
    Public logComment As String
    Public iterations As Integer
    Public warningKey As Integer
    Public FanID As Object
    Private mExitingPressureReference As Integer

#Region "Constructor"

    ''' <summary>
    ''' links an airway identity to an airway
    ''' </summary>
    ''' <param name="airway">airway to link</param>
    Public Sub New(ByRef airway As Airway)
        mAirway = airway
    End Sub

    ''' <summary>
    ''' links an airway identity to a pipe
    ''' </summary>
    ''' <param name="pipe">pipe to link</param>
    Public Sub New(ByRef pipe As Pipes)
        mPipe = pipe
    End Sub

#End Region

#Region "Airway IDs"

    ''' <summary>
    ''' Gets or sets the FROM message at the starting end of the airway at surface
    ''' </summary>
    ''' <returns>Null string if nothing found</returns>
    <Description("Text message to appear on the ENTRY side of the airway")> _
    Public Property From() As TypeStringFileSafe
        Get
            Return mFrom
        End Get
        Set(ByVal value As TypeStringFileSafe)
            mFrom = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the TO message at the end-point of the airway at surface
    ''' </summary>
    ''' <returns>Null string if nothing found</returns>
    <Description("Text message to appear on the EXIT side of the airway")> _
    Public Property Too() As TypeStringFileSafe
        Get
            Return mTo
        End Get
        Set(ByVal value As TypeStringFileSafe)
            mTo = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the BRANCH message appearing about midway along the airway
    ''' </summary>
    ''' <returns>Null string if nothing found</returns>
    <Description("Text message to appear midway on airway")> _
    Public Property Branch() As TypeStringFileSafe
        Get
            Return mThrough
        End Get
        Set(ByVal value As TypeStringFileSafe)
            mThrough = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the SURVEY information
    ''' </summary>
    ''' <returns>Null string if nothing found</returns>
    <Description("General purpose text message added to the airway BRANCH message")> _
    Public Property Survey() As TypeStringFileSafe
        Get
            Return mSurvey
        End Get
        Set(ByVal value As TypeStringFileSafe)
            mSurvey = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Stage number on which the airway will appear on
    ''' </summary>
    <Description("Stage number on which airway will appear - this is a bitwise integer with each bit representing a stage from least to most significant ")> _
   Public Property Stage() As Integer
        Get
            Return mStage
        End Get
        Set(ByVal value As Integer)
            mStage = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the airway unique key number
    ''' </summary>
    <Description("Unique indentifying number for this airway only - leave 0 for automatic")> _
    Public Property Unique() As Integer
        Get
            ' This is a hash of the stored Guid, not a stored integer. For a Guid assigned through
            ' the Guid property, two distinct Guids can report the same number.
            Return mUniqueIdentifier.GetHashCode
        End Get
        Set(ByVal value As Integer)
            mUniqueIdentifier = System.Guid.Empty
            ' The integer fills the first four-byte field and the rest is zero. For example, 5
            ' gives 00000005-0000-0000-0000-000000000000. Setting Unique replaces any Guid
            ' assigned earlier.
            mUniqueIdentifier = New Guid(value, 0, 0, New Byte(7) {})
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the airway unique key number
    ''' </summary>
    <Description("Unique indentifying guid for this airway only")> _
    Public Property Guid() As Guid
        Get
            Return mUniqueIdentifier
        End Get
        Set(ByVal value As Guid)
            mUniqueIdentifier = value
        End Set
    End Property

    ''' <summary>
    ''' returns whether stage has any bit set
    ''' </summary>
    Public ReadOnly Property Staged() As Boolean
        Get
            Return mStage <> 0
        End Get
    End Property

    ''' <summary>
    ''' remove all stages
    ''' </summary>
    Public Sub ClearStage()
        mStage = 0
    End Sub

    ''' <summary>
    ''' indicate whether airway is shown on given stage
    ''' </summary>
    ''' <param name="stageIndex">stage number</param>
    Public Function IsInStage(ByVal stageIndex As Integer) As Boolean
        ' A zero bit set means the airway shows on every stage. With mStage = 5 (bits 0 and 2),
        ' stage 2 is True and stage 1 is False. VB masks an Integer shift count to five bits, so
        ' stage 32 tests the same bit as stage 0.
        Return mStage = 0 OrElse (mStage And (1 << stageIndex)) <> 0
    End Function

    ''' <summary>
    ''' indicate whether airway is shown on stages other than given stage
    ''' </summary>
    ''' <param name="stageIndex">stage number</param>
    Public Function IsInOtherStage(ByVal stageIndex As Integer) As Boolean
        ' An unstaged airway returns False here, even though IsInStage treats it as present
        ' everywhere. For stage 2, mStage = 4 gives False and mStage = 5 gives True.
        Return mStage <> 0 AndAlso (mStage <> (1 << stageIndex))
    End Function

    ''' <summary>
    ''' indicate whether airway is only shown on given stage
    ''' </summary>
    ''' <param name="stageIndex">stage number</param>
    Public Function IsExclusivelyInStage(ByVal stageIndex As Integer) As Boolean
        ' False for an unstaged airway (mStage = 0), because no single bit is set.
        Return mStage = (1 << stageIndex)
    End Function

    ''' <summary>
    ''' sets given stage number to be included with other stages
    ''' </summary>
    ''' <param name="StageNumberInBits">stage bits to add</param>
    Public Sub StageCombine(ByVal StageNumberInBits As Integer)
        ' Bits are only ever added here. Use SetStageBits or ClearStage to remove them.
        mStage = mStage Or StageNumberInBits
    End Sub

    ''' <summary>
    ''' includes given stage number with other stages
    ''' </summary>
    ''' <param name="stageNumber">stage number</param>
    Public Sub SetStage(ByVal stageNumber As Integer, include As Boolean)
        Dim Bit As Integer = 1 << stageNumber

        If include Then StageCombine(Bit) Else mStage = mStage And Not Bit
    End Sub

    ''' <summary>
    ''' get raw stage bit value
    ''' </summary>
    Public Function GetStageBits() As Integer
        Return mStage
    End Function

    ''' <summary>
    ''' set all stage bits simultaneously
    ''' </summary>
    Public Sub SetStageBits(ByVal bits As Integer)
        mStage = bits
    End Sub

    ''' <summary>
    ''' get array of occupied stages
    ''' </summary>
    Public Function GetAllStages() As Integer()
        ' The first pass counts the set bits so the array can be sized exactly. The second pass
        ' fills it in ascending order. For example, mStage = 10 gives {1, 3}. Bit 31 is the sign
        ' bit, so a negative mStage includes stage 31.
        Dim count As Integer = 0
        Dim x As Integer

        For x = 0 To 31
            If (mStage And 1 << x) Then
                count += 1
            End If
        Next

        ' Returns Nothing rather than an empty array when no stage is set, so callers must test
        ' for Nothing.
        If count = 0 Then Return Nothing

        Dim result As Integer() = New Integer(count - 1) {}

        count = 0
        For x = 0 To 31
            If (mStage And 1 << x) Then
                result(count) = x
                count += 1
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' occupy stages as per the given array
    ''' </summary>
    ''' <param name="result">stage numbers to occupy</param>
    Public Sub SetAllStages(ByRef result As Integer())

        ' Resetting first makes this a replacement, not a merge. An empty array leaves 0, which
        ' means every stage. Duplicate entries are harmless because bits are ORed. The array must
        ' not be Nothing, or the For Each throws.
        mStage = 0
        For Each x As Integer In result
            StageCombine(1 << x)
        Next
    End Sub

    ''' <summary>
    ''' get earliest stage in which airway appears
    ''' </summary>
    Public Function GetFirstStage() As Integer
        For x As Integer = 0 To 31
            If (mStage And 1 << x) <> 0 Then
                Return x
            End If
        Next

        ' Returns 0 both for an unstaged airway and for one whose first stage is 0. Check Staged
        ' to tell them apart.
        Return 0
    End Function
    ''' <summary>
    ''' Without IncludeIdentity the copy is only linked to newAirway. With it, the text labels and
    ''' stage bits are copied, but the Guid, VlNumber, icon number and log fields are not, so the
    ''' copy's Guid is Guid.Empty.
    ''' </summary>
    Public Function Clone(ByRef newAirway As Airway, Optional ByVal IncludeIdentity As Boolean = False) As AirwayIdentity
        Dim out As New AirwayIdentity(newAirway)
        With out
            If (IncludeIdentity = True) Then
                .mFrom = mFrom
                .mTo = mTo
                .mThrough = mThrough
                .mSurvey = mSurvey
                .mStage = mStage
            End If
        End With
        Return out
    End Function


#End Region

End Class
