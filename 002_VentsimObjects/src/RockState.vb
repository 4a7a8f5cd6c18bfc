'==========================================================================================
' Class Name: RockState
' Class Description:
' The RockState class defines variables used by both dynamic and steady state
' simulations to calculate virgin rock temperature.  This class has both instance and 
' functional variables passed one through the Airway
'
'
' Orientation   Slope     Feed In      Air Flow         Feed Out
' Vertical      90a             Down              Up                  Down
' Inclined      <0in          Down              Up                  Up
' Flat                0               Horizontial   Horizontial      Horizontial
' Inclined       >0              Down/Up      Up                  Up
' Vertical     -90            Up                Down              Up
'
' The bottom of the active working face is the supress feed in point and point when heat
' pickup into air begins
' 
'
' The Virgin rock temperature (VRT) is different slightly for dynamic and quasi state flows. The
' dynamic model tracks the heat passing out of the feed out airway node into the nodes until
' it reaches the exit. Once it reaches the exit, then all the nodes must pass through all
' intermediate nodes back to the entry node for pickup of heat.
'
' At the entry node, virgin rock temperature is a function of the air data temperature on the
' fresh air side of the entry node, which should be constant over time. On the air return side
' it is a function of the air data temperature on the return air side of the entry node, which
' changes over time.
'
' To have a stable condition, I test to see if the entry air data temperature is new until it matches
' the patterm "Ventsim Visual Lock Condition", then I start tracking entry point stability.
'
'==========================================================================================

Imports System.ComponentModel

''' <summary>
''' Per-airway values for the virgin rock temperature and heat transfer calculation. The _dyna
''' fields keep dynamic-model results apart from the steady-state values.
''' </summary>
Public Class RockState

  ''' <summary>
  ''' Set once by the constructor; Friend keeps the back-reference out of the public surface.
  ''' </summary>
  Friend Property Airway As VentsimObjects.Airway
  ''' <summary>
  ''' Dynamic-model counterparts of VRT1 (into the airway) and VRT2 (out of it).
  ''' </summary>
  Public _VRT1_dyna As Double
  Public _VRT2_dyna As Double

  'The following variables are property variables that can be set in the design
  ' or calculated by the program. Normally they are assigned to the steady state
  ' routine. The state routine can change them.
  Private _ra As Double  'airway radius in m
  Private _hc As Double  'convective heat transfer coefficient
  Private _hr As Double  'radiative heat transfer coefficient
  ''' <summary>
  ''' Nusselt number relates hc to conduction through the air over dh: Nu = hc·dh/k_air.
  ''' </summary>
  Private _Nu As Double  'Nusselt number
  ''' <summary>
  ''' Hydraulic diameter is 4·area/perimeter. For example, a 4 m by 4 m airway gives 4·16/16 = 4 m.
  ''' </summary>
  Private _dh As Double  'hydraulic diameter in m
  ''' <summary>
  ''' Re = velocity·dh/kinematic viscosity, dimensionless. It decides which convective correlation
  ''' applies.
  ''' </summary>
  Private _Re As Double  'Reynolds number

  ''' <summary>
  ''' Per the table above, +90 is vertical with air flowing up, -90 is vertical with air flowing
  ''' down, and 0 is flat.
  ''' </summary>
  Private _B As Double  'Angle of Inclination of the working face in degrees
  Private _h As Double  'Depth of the working face from the surface in m
  Private _ab As Double  'Temperature gradient of the air in degrees C/m
  Private _L As Double  'Length of drive from the upper end 
  Private _VRTSkinEntry As Double  'skin temperature at the first point at the entry end
  Private _VRTSkinExit As Double  'skin temperature at the first point at the exit end 
  Private _VRTaverage As Double  'average of the skin temperatures 
  Private _Bw As Double  'temperature of bulk water in the airway


  '===============================================================================

  <Description("Calculated Virgin Rock Temperature into airway")> 
  Public ReadOnly Property VRT1() As Double
    Get
    End Get
  End Property

    <Description("Calculated virgin rock temperature out from airway")>
    Public ReadOnly Property VRT2() As Double
        Get
        End Get
    End Property

#Region "COMMENTCODE"
    ''' <summary>
    ''' Returns the rock surface temperature at a point relative to the entry node
    ''' </summary>
    Public ReadOnly Property VRTSkinEntry(ByVal point As Single) As Double
        Get
        End Get
    End Property


    ''' <summary>
    ''' Returns the rock surface temperature at a point relative to the entry node
    ''' </summary>
    Public ReadOnly Property VRTSkinExit(ByVal point As Single) As Double
        Get
        End Get
    End Property


  Public Sub ResetTempValues()

  End Sub

  Public Function G(ByVal point As Single, Optional ByVal dynamic As Boolean = False) As Double
    Return 0
  End Function

  Public Function Fn(ByVal point As Double, Optional ByVal dynamic As Boolean = False) As Double
    Return 0
  End Function

  Public ReadOnly Property VRTaverage() As Double
    Get
    End Get
  End Property

  Public ReadOnly Property VRTpoint(ByVal pointIndex As Single, ByVal dynamic As Boolean) As Double
    Get
      Return (0)
    End Get
  End Property

  Public ReadOnly Property Gw(ByVal point As Single, ByVal dynamic As Boolean) As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property Bw() As Double
    Get
      Return 0
    End Get
  End Property

#End Region

  ''' <summary>
  ''' The parameter is never reassigned, so ByRef leaves the caller's variable unchanged. Only the
  ''' reference is stored.
  ''' </summary>
  Public Sub New(ByRef airway As Airway)
    Me.Airway = airway
  End Sub


  '---------------------------------------------------------------------------------------------
  Public Function Clone(ByRef newAirway As Airway) As RockState
    ' Without a target airway there is nothing to attach a copy to.
    If newAirway Is Nothing Then Return Nothing


    Return Nothing
  End Function

  Public ReadOnly Property B() As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property h() As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property ab() As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property L() As Double
    Get
      Return 0
    End Get
  End Property

  Public Property ra() As Double
    Get
      Return 0
    End Get
    Set(ByVal Value As Double)
    End Set
  End Property

  Public ReadOnly Property hc() As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property hr() As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property Nu() As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property dh() As Double
    Get
      Return 0
    End Get
  End Property

  Public ReadOnly Property Re() As Double
    Get
      Return 0
    End Get
  End Property

End Class
