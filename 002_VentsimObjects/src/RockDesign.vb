'==========================================================================================
' Class Name: RockDesign
' Class Description:
' The RockDesign class defines variables and methods used when applying a model to 
' an airway to alter the propoerties of its rock.
'
'==========================================================================================
Imports System.ComponentModel

''' <summary> 
''' airway rock properties
''' </summary>
<Description("airway rock properties")> _
Public Class RockDesign
  ''' <summary>
  ''' Back-reference to the owning airway, visible only within this assembly.
  ''' </summary>
  Friend Property Airway As VentsimObjects.Airway
  ''' <summary>
  ''' Airway ages in years for the inward and outward directions. The _dyna pair holds the same ages
  ''' for the dynamic model.
  ''' </summary>
  Public _ageInYears As Double
  Public _ageOutYears As Double
  Public _ageInYears_dyna As Double
  Public _ageOutYears_dyna As Double
  ''' <summary>
  ''' Kr, Cr and Pr together give diffusivity Alpha = kr/(pr·Cr). For example, 3 W/(mC) / (2700
  ''' kg/m3 × 900 J/kgK) ≈ 1.23e-6 m2/s.
  ''' </summary>
  Public _kr As Double       ' thermal conductivity of rock, W/(mC)
  ''' <summary>
  ''' VRT rises with depth at this rate. For example, 0.03 C/m over 500 m adds 15 C to the surface
  ''' rock temperature.
  ''' </summary>
  Public _gGrad As Double   'virgin rock temperature gradient (C/m)
  Public _Cr As Double       ' specific heat rock J/kg K)
  Public _pr As Double      ' density of rock kg/m3
  ''' <summary>
  ''' Fraction of rock surface with water available to evaporate. 1 means significant free water,
  ''' 0.3 wet without pools, and 0 dry.
  ''' </summary>
  Public _wf As Double      ' wetness fraction 0 - 1  0=dry, 1=saturated
  Public mergeIndex As Int16
  Public sortOrder As Integer


  '---------------------------------------------------------------------------------------------
  Public Sub New(ByRef airway As Airway)
    ' Only the back-reference is stored; the rock properties keep their field defaults of 0 here.
    Me.Airway = airway
  End Sub

#Region "COMMENTCODE"
  '---------------------------------------------------------------------------------------------
  Public Function ToStringFile(ByVal header As Boolean, ByVal compareOnly As Boolean, ByVal isCustom As Boolean) As String
    ToStringFile = Nothing
  End Function

  ''' <summary>
  ''' Virgin rock temperature at entry to airway
  ''' </summary>
  ''' <value>
  ''' Returns or sets the Virgin rock temperature at entry to the airway
  ''' </value>
  <Description("Virgin rock temperature at entry to airway")> Public Property _VRT1() As Double
    Get
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  ''' <summary>
  ''' Virgin rock temperature at exit to airway
  ''' </summary>
  ''' <value>
  ''' Returns or sets the Virgin rock temperature at exit to the airway
  ''' </value>
  <Description("Virgin rock temperature at exit from airway")> Public Property _VRT2() As Double
    Get
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  ''' <summary>
  ''' density of rock
  ''' </summary>
  ''' <value>
  ''' Returns or sets the density of rock in kg/m3
  ''' </value>
  <Description("density of rock kg/m3")> Public Property Pr() As Double
    Get
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  ''' <summary>
  ''' diffusivity of rock
  ''' </summary>
  ''' <value>
  ''' Returns or sets the diffusivity of rock m2/s
  ''' </value>
  <Description("rock diffusivity m2/s")> Public ReadOnly Property Alpha() As Double
    Get
    End Get
  End Property

  ''' <summary>
  ''' specific heat of rock
  ''' </summary>
  ''' <value>
  ''' Returns or sets the specific heat of rock in J/kg K)
  ''' </value>
  <Description("specific heat rock J/kg K)")> Public Property Cr() As Double
    Get
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  ''' <summary>
  ''' thermal conductivity of rock
  ''' </summary>
  ''' <value>
  ''' Returns or sets the thermal conductivity of rock in W/(mC)
  ''' </value>
  <Description("thermal conductivity of rock W/(mC)")> Public Property Kr() As Double
    Get
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  Public Property AgeInYears(Optional ByVal dynamic As Boolean = False) As Double
    Get
      Return 0
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  ''' <summary>
  ''' Returns the time passed since the airway was cut from when the 
  ''' simulation commenced in years.  JUST A LEGACY UNIT NO LONGER USED > ITS END
  ''' </summary>
  ''' <value>
  ''' Returns or sets the time passed since the airway was cut  from when the simulation commenced
  ''' </value>
  ''' 
  ''' ageOutYears regresses the age of the drive (positive away from the entry point) to start
  ''' heat pickup. This is either the polnt of the working face, or the position of the leakage node
  ''' from a quasi-stte section, or up to the position of the leakage node if the start point is in an upstream
  ''' quasi-stte section and tha leakage node is in from the entry of the drive to the start node.
  <Description("age outward direction not now used")> _
   Public Property AgeOutYears(Optional ByVal dynamic As Boolean = False) As Double


    Get
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  ''' <summary>
  ''' Rock heat calculations pair ages with Alpha in m2/s, so times must be in seconds; one 365-day
  ''' year is 31,536,000 s.
  ''' </summary>
  Public Function ageReturnInSeconds(Optional ByVal autoCorrect As Boolean = True, _
     Optional ByVal dynamic As Boolean = False) As Double

    Return Nothing
  End Function

  Public Function ageReturnOutInSeconds(Optional ByVal autoCorrect As Boolean = True, _
     Optional ByVal dynamic As Boolean = False) As Double

    Return Nothing
  End Function

  ''' <summary>
  ''' WETNESS FRACTION
  ''' Returns or sets the wetness fraction of the airway
  ''' Wetness is a fraction of 0 = dry to 1= saturated
  ''' </summary>
  ''' Wetness fraction is a value between 0 and 1 that indicates saturated (1) to dry (o).
  ''' This can be used to describe the amount of water on the surface that is avaialible to vapourise
  ''' and add heat to the air flow. In winter, the wet fraction on the surface will convert 
  ''' heat from the air stream into latent heat of evaporation and decrease the temperature rise.
  ''' Te heat has to come from somewhere and the greater the wetness fraction, the more heat is
  ''' drawn into the air stream.
  ''' <remarks>Recommended values for wetness fraction are</remarks>
  ''' <remarks>1 ; there is significant free water on the surfaces</remarks>
  ''' <remarks>0.3 ; the nauke is wet but ther are no significant pools of water form wetting</remarks>
  ''' <remarks>0.01-0.1 ; the nauke has some 'dampness' not perceptable as a wet face</remarks>
  ''' <remarks>0 ; the nauke is dry as in the alps or the desert</remarks>
  <Description("wetness fraction 0 - 1  0=dry, 1=saturated")> Public Property Wf() As Double
    Get
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property
#End Region

  ''' <summary>
  ''' Private skin temperatures at the entry and exit ends of the airway.
  ''' </summary>
  Private _VRTSkinEntry As Double
  Private _VRTSkinExit As Double
  Private Function DefaultValues() As DefaultSettings
    Return Nothing
  End Function

  '---------------------------------------------------------------------------------------------
  Public Function Clone(ByRef newAirway As Airway) As RockDesign
    ' Without a target airway there is nothing to attach a copy to.
    If newAirway Is Nothing Then Return Nothing


    Return Nothing
  End Function


End Class
