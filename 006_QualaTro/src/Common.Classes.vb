' Declares shared data types for a model file: a text label with world and screen positions and
' stage membership, a serializable set of Single readings for a ventilation log point, a regulator
' airway record, coordinate settings built from a file header, and geometry and heat helpers. In
' the code as shown, no property or method reads or writes the private fields. Every getter
' returns a fixed value, every setter discards its input, and every function returns Nothing, zero
' or True whatever its arguments. The types do not call one another, so no call order is required.
Option Strict On

Imports ChasmFileImporter
Imports System.Drawing.Drawing2D

#Region "Properties"
''' <summary>
''' A text label in the model; only its public fields keep what is assigned, so state that must
''' persist has to go through positionTrue, position2D, _stageBits and index.
''' </summary>
Public Class TypeTextItem
    Public positionTrue As vectordbl3
    Public position2D As SharpDX.Rectangle
    ''' <summary>
    ''' Stage membership bit field; none of the stage methods below read or change it, so membership
    ''' only changes when this field is written directly.
    ''' </summary>
    Public _stageBits As Integer

#Region "Properties"
''' <summary>
''' Backing fields that no property in this class uses, so a value written through a property never
''' reaches them.
''' </summary>
Private mForeColor As Integer
Private mBackColor As Integer
Private mBackGround As Boolean
Private mBorder As Boolean
Private mFront As Boolean
Private mFirstLine As Boolean
Private mScaleable As Boolean
Private mFont As String
Private mMessage As TypeStringFileSafe
Private mPensize As Single
''' <summary>
''' Public and written directly, unlike the property-backed values around it.
''' </summary>
Public index As Integer
Private miVisible As Boolean
Private misSelectable As Boolean
Private bisMoving As Boolean
Dim _positionScreen As System.Drawing.PointF
#End Region

#Region "Data Interface"
    ''' <summary>
    ''' Reads give 0 and writes are dropped, so a colour set here cannot be read back; the same
    ''' holds for backColor.
    ''' </summary>
    Public Property foreColor As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Property backColor As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property
    ''' <summary>
    ''' Reads give True whatever was assigned; the other Boolean properties in this region behave
    ''' the same way.
    ''' </summary>
    Public Property background As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property border As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property front As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property firstLine As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property scaleable As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' Reads give Nothing, so callers that use the font name must handle a null string.
    ''' </summary>
    Public Property font As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property
    ''' <summary>
    ''' Reads give Nothing, so callers must not dereference the message without a null check.
    ''' </summary>
    Public Property message As TypeStringFileSafe
        Get
            Return Nothing
        End Get
        Set(value As TypeStringFileSafe)
        End Set
    End Property
    ''' <summary>
    ''' Reads give 0 whatever was set.
    ''' </summary>
    Public Property size As Single
        Get
            Return 0
        End Get
        Set(value As Single)
        End Set
    End Property
    Public Property selected As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property levelVisible As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Property fixScreenLocation As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' Nothing converts to the default PointF here, so reads give (0, 0).
    ''' </summary>
    Public Property screenPortion As System.Drawing.PointF
        Get
            Return Nothing
        End Get
        Set(value As System.Drawing.PointF)
        End Set
    End Property

#End Region

#Region "Stage Bits"

    ''' <summary>
    ''' Has no effect; _stageBits keeps its value.
    ''' </summary>
    Public Sub ClearStage()
    End Sub

    ''' <summary>
    ''' Returns True for any stageIndex, including negative or out-of-range values.
    ''' </summary>
    Public Function IsInStage(stageIndex As Integer) As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Also returns True for every index, so for the same stage this and IsExclusivelyInStage both
    ''' report True.
    ''' </summary>
    Public Function IsInOtherStage(stageIndex As Integer) As Boolean
        Return True
    End Function

    Public Function IsExclusivelyInStage(stageIndex As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Neither argument is used, so membership does not change.
    ''' </summary>
    Public Sub SetStage(stageNumber As Integer, include As Boolean)
    End Sub

#End Region

    ''' <summary>
    ''' Returns Nothing rather than a copy, so any caller that clones must handle a null result.
    ''' </summary>
    Public Function Clone() As TypeTextItem
        Return Nothing
    End Function


End Class
#End Region

#Region "Vent Log Values"
''' <summary>
''' Serializable lets all the public Single fields below be written by .NET serialization; a fresh
''' instance starts with every reading at 0.0.
''' </summary>
<System.Serializable()> _
Public Structure typeVentlogValues
#Region "Initialize"
    ''' <summary>
    ''' Has no body, so the readings keep their current values after a call.
    ''' </summary>
    Sub Reset()
    End Sub
#End Region

#Region "Data Interface"
    Public DifferentialPressure As Single
    Public BarometricPressure As Single
    Public FanPressure As Single
    Public PQResistance As Single
    Public AirflowVolume As Single
    Public AirflowVelocity As Single
    Public WetBulbTemp As Single
    Public DryBulbTemp As Single
    Public EffectiveTemp As Single
    Public WetBulbGlobal As Single
    Public RelativeHumidity As Single
    Public Oxygen As Single
    Public CarbonDioxide As Single
    Public Nitrogen As Single
    Public CarbonMonoxide As Single
    Public NitrousOxide As Single
    Public NitrogenDioxide As Single
    Public NitrogenOxides As Single
    Public SulphurDioxide As Single
    Public Methane As Single
    Public HydrogenSulphide As Single
    Public Ammonia As Single
    Public Radon As Single
    Public DieselParticulates As Single
    Public Silica As Single
    Public NuisanceDust As Single
    Public Smoke As Single
    Public Louve As Single
    Public Door As Single
    Public FanOperating As Single
    Public FanDirection As Single
    Public FanSpeedRPM As Single
    Public FanSpeedPer As Single
    Public TotalRelativePressure As Single
    Public RadiationCounts As Single
    Public RadiationEfficiency As Single
    Public RDPConcentration As Single
#End Region
End Structure
#End Region
#Region "Classes"
''' <summary>
''' A regulator record holding a type code and an opening value, both public and written directly.
''' </summary>
<System.Serializable()> _
Public Structure v_RegulatorAirway
    Public type As Integer
    Public opening As Single

#Region "Initialize"
    Sub Clear()
    End Sub
#End Region

#Region "Save File"
    ''' <summary>
    ''' Returns Nothing for every j, so the caller must check for a null string before writing it to
    ''' a save file.
    ''' </summary>
    Function ToStringSave(j As Integer) As String
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Returns Nothing, so callers must check for a null list before iterating it.
    ''' </summary>
    ReadOnly Property shockCurveFromVentsimOrificeEquation As List(Of RegulatorPointType)
        Get
            Return Nothing
        End Get
    End Property
End Structure

''' <summary>
''' Settings object shown with component model attributes. The constructor does not store the header
''' passed to it, so _fileHeader keeps its default.
''' </summary>
Public Class clsCoordinates
    Dim _fileHeader As TypeVentsimFileHeader
    Public Sub New(ByRef fileHeader As TypeVentsimFileHeader)
    End Sub
    ''' <summary>
    ''' Returns Nothing; _ModelSize below does the same.
    ''' </summary>
    Public Function _CoordCenter() As vectordbl3
        Return Nothing
    End Function
    Public Function _ModelSize() As vectordbl3
        Return Nothing
    End Function
#Region "Problem"

    ''' <summary>
    ''' Category and Description group and label the property in a PropertyGrid. The getter still
    ''' returns Nothing and the setter drops its value.
    ''' </summary>
    <System.ComponentModel.Category("Graphics"), _
     System.ComponentModel.DefaultValue(10), _
     System.ComponentModel.Description("LevelRange")> _
    Public Property LevelRange As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property
    ''' <summary>
    ''' Reads give True whatever was assigned.
    ''' </summary>
    Public Property AutoGrid As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The centre and range coordinates are exposed as strings. Each getter returns Nothing, and
    ''' each setter ignores its value.
    ''' </summary>
    <System.ComponentModel.Category("ModelCoordinates"), _
    System.ComponentModel.Description("CoordinateCentreEasting"), _
    System.ComponentModel.DefaultValue(0)> _
   Public Property CoordinateCentreEasting As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    <System.ComponentModel.Category("ModelCoordinates"), _
    System.ComponentModel.Description("CoordinateCentreNorthing"), _
    System.ComponentModel.DefaultValue(0)> _
   Public Property CoordinateCentreNorthing As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    <System.ComponentModel.Category("ModelCoordinates"), _
    System.ComponentModel.Description("CoordinateCentreElevation"), _
    System.ComponentModel.DefaultValue(0)> _
   Public Property CoordinateCentreElevation As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property
    <System.ComponentModel.Category("ModelCoordinates"), _
   System.ComponentModel.Description("CoordinateRangeElevation"), _
   System.ComponentModel.DefaultValue(0)> _
  Public Property CoordinateRangeElevation As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <System.ComponentModel.Category("ModelCoordinates"), _
    System.ComponentModel.Description("CoordinateRangeNorthing"), _
    System.ComponentModel.DefaultValue(0)> _
   Public Property CoordinateRangeNorthing As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <System.ComponentModel.Category("ModelCoordinates"), _
    System.ComponentModel.Description("CoordinateRangeEasting"), _
    System.ComponentModel.DefaultValue(False)> _
   Public Property CoordinateRangeEasting As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
    <System.ComponentModel.Category("ModelCoordinates"), _
    System.ComponentModel.Description("SpacingGrid"), _
    System.ComponentModel.DefaultValue(10)> _
   Public Property SpacingGrid As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)

        End Set
    End Property
#End Region
End Class
#End Region
#Region "Functions"
''' <summary>
''' Cross-section helpers; both functions return 0.0F whatever shape, dimensions, obstruction or
''' backfill are passed.
''' </summary>
Public Class ClsGeometry

    ''' <summary>
    ''' The four side flags are optional and default to False; none of the arguments affect the
    ''' result.
    ''' </summary>
    Public Function GetPerimeterObstructed(ByVal type As DRIVESHAPE, ByVal width As Single, _
                                                                 ByVal height As Single, _
                                                                 ByVal area As Single, _
                                                                 ByVal perimeter As Single, _
                                                                 ByVal obstruction As Single, ByVal backfill As Single, _
                                                                 Optional ByVal top As Boolean = False, _
                                                                 Optional ByVal floor As Boolean = False, _
                                                                 Optional ByVal left As Boolean = False, _
                                                                 Optional ByVal right As Boolean = False) As Single
        Return 0.0F

    End Function
    ''' <summary>
    ''' Takes the shape as an Integer, while GetPerimeterObstructed takes a DRIVESHAPE; callers pass
    ''' a different type to each.
    ''' </summary>
    Public Function GetAreaObstructed(ByVal type As Integer, ByVal width As Single, _
 ByVal height As Single, _
 ByVal area As Single, _
 ByVal obstruction As Single, ByVal backfill As Single) As Single
        Return 0.0F
    End Function

End Class
#End Region
#Region "HeatCalculations"
''' <summary>
''' Psychrometric and rock-property helpers; the two gas constants are the only values here that are
''' not fixed zeros.
''' </summary>
Public Class HeatCalculations
    ''' <summary>
    ''' Gas constant for dry air. Its ratio to Rv, 287.04 / 461.5 ≈ 0.622, is the standard factor
    ''' that relates vapour pressure to moisture content.
    ''' </summary>
    Public Const Ra As Double = 287.04 'J/kg.K
    ''' <summary>
    ''' Gas constant for water vapour, in the same units as Ra.
    ''' </summary>
    Public Const Rv As Double = 461.5 'J/kg.K

    ''' <summary>
    ''' There are two overloads, one taking a sigma heat value and one taking a dry bulb and a
    ''' target relative humidity. Both return 0.0.
    ''' </summary>
    Public Function calcWetBulb(ByVal pressure As Double, ByVal sigmaheat As Double) As Double
        Return 0.0
    End Function
    Public Function calcWetBulb(ByVal pressure As Double, ByVal dryBulb As Double, ByVal targetRH As Double) As Double
        Return 0.0
    End Function
    Public Function sigmaHeat(ByVal pressure As Double, ByVal wetbulb As Double) As Double
        Return 0.0
    End Function

    ''' <summary>
    ''' Returns 0.0 for any wet bulb; eSdb below likewise returns 0.0 for any dry bulb.
    ''' </summary>
    Public Function eSwb(ByVal wetbulb As Double) As Double
        Return 0.0
    End Function
    Public Function eSdb(ByVal drybulb As Double) As Double
        Return 0.0
    End Function
    Public Function coefFactor(ByVal pressure As Double, ByVal drybulb As Double) As Double
        Return 0.0
    End Function
    ''' <summary>
    ''' Inside this function the parameter named eSwb hides the eSwb method. Calling that method
    ''' from here would need Me.eSwb.
    ''' </summary>
    Public Function Xs(ByVal pressure As Double, ByVal eSwb As Double) As Double
        Return 0.0
    End Function
    Public Function Lw(ByVal wetbulb As Double) As Double
        Return 0.0
    End Function
    ''' <summary>
    ''' Returns 0.0 for any inputs, so dividing by its result would raise an error or give infinity;
    ''' GetCalcDensity below does the same.
    ''' </summary>
    Public Function GetCalcDiffusivity(ByVal pr As Double, ByVal cr As Double, ByVal kr As Double) As Double
        Return 0.0
    End Function
    Public Function GetCalcDensity(ByVal alpha As Double, ByVal cr As Double, ByVal kr As Double) As Double
        Return 0.0
    End Function

End Class
#End Region 'HeatCalculations
