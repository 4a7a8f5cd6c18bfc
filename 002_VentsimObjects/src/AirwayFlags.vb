' Holds the on/off state of one airway as a set of Boolean switches, plus an Integer display
' setting and two status values typed by QualaTro enums. The switches come in two kinds: public
' properties carrying Description text, and plain public fields. The class is marked Serializable
' and implements ICloneable, so a copy can be produced through Clone or by serializing the
' instance. The remaining members are named for packing the flags into Long values and unpacking
' them again.
Imports System.ComponentModel

''' <summary>
''' The runtime serializer writes every instance field, including the hidden backing fields of the
''' auto-properties, so renaming or retyping any member changes the serialized layout.
''' </summary>
<Serializable()>
Public Class AirwayFlags 'bit wise from version 2967
    Implements ICloneable
    ''' <summary>
    ''' Every flag below, like the plain public fields, starts False on a new instance.
    ''' </summary>
    <Description("Airway has a fixed air or mass flow")>
    Public Property FixQAdd As Boolean 'FIXQADD
    <Description("Airway has a fixed airflow acting as a resistance or regulator")>
    Public Property FixQResist As Boolean 'FIXQ
    <Description("Airway has a fixed pressure (+ve = boost, -ve = retard")>
    Public Property FixPressure As Boolean 'FIXPRESSURE
    <Description("Airway has an active contaminant in use")>
    Public Property SmokeBranch As Boolean 'TRAIN
    <Description("Airway has services reducing area by 1m2 (depreciated Classic option)")>
    Public Property ServiceBranch As Boolean 'SERVICE
    <Description("Airway has a fixed length which overides the auto calculated length")>
    Public Property FixLength As Boolean 'FIXLENGTH
    <Description("Airway intructed to graphically show data when the LIMIT option is turned on")>
    Public Property ShowDataBranch As Boolean 'SHOWDATA
    <Description("Free end of the Airway connects to the surface")>
    Public Property SurfaceBranch As Boolean 'SURFTAG
    <Description("Airway instructed not to change direction during simulation and show warning if it tries to")>
    Public Property FixDirection As Boolean
    <Description("Airway permitted to be a dead end without warning")>
    Public Property AllowOpen As Boolean
    <Description("Airway excluded from simulation")>
    Public Property Exclude As Boolean
    <Description("Airway is considered a ventilation duct")>
    Public Property Duct As Boolean
    <Description("Airway preset resistance is assumed already adjusted for local air density. It will not be adjusted during simulation")>
    Public Property DensityAdjustedR As Boolean
    <Description("Airway friction factor is assume already adjsuted for local air density.  It will not be adjusted during simulation")>
    Public Property DensityAdjustK As Boolean
    <Description("Enable an orifice within the airway")>
    Public Property enableOrifice As Boolean
    <Description("Enable a VentFIRE script is assumed to be active in the airway")>
    Public Property VentFireActive As Boolean
    <Description("A dynamic monitor is placed in the airway")>
    Public Property VentFireMonitor As Boolean
    <Description("A PQ Length Type Survey is present in the airway")>
    Public Property PQLength As Boolean 'PQLENGTH
    <Description("A PQ survey is placed in the airway.  Check the PQLENGTH option to enable the length distribution")>
    Public Property PQActive As Boolean 'PQActive
    <Description("A fixed fan power is placed in the airway")>
    Public Property FixPower As Boolean 'FIXPOWER
    <Description("Activate Gas emission activity in the airway")>
    Public Property gasActivate As Boolean 'GASACTIVATE
    <Description("Activate Linear Gas emission option in the airway")>
    Public Property gasLinear As Boolean 'GASLINEAR

    ''' <summary>
    ''' Unlike the flags around it, this is an Integer: it starts at 0 rather than False and can
    ''' hold more than two states.
    ''' </summary>
    <Description("show airway on display")>
    Public Property showOnDisplay As Integer


    ''' <summary>
    ''' Plain fields, unlike the properties above, are not returned by TypeDescriptor.GetProperties,
    ''' so a property grid never shows them.
    ''' </summary>
    Public AreaBranch As Boolean
    Public SurfaceEntryBranch As Boolean
    Public SurfaceExitBranch As Boolean
    Public FanBranch As Boolean
    ''' <summary>
    ''' Both enum-typed fields start at underlying value 0 on a new instance, whatever member of
    ''' QualaTro.errorEnum or QualaTro.typeFanCondition that maps to.
    ''' </summary>
    Public ErrorBranch As QualaTro.errorEnum
    Public BadFan As QualaTro.typeFanCondition

    Public SquareBranch As Boolean
    Public RoundBranch As Boolean
    Public TagBranch As Boolean
    Public FreshBranch As Boolean
    Public ExhaustBranch As Boolean
    Public RemoteDisp As Boolean

    Public selectionUser As Boolean  'User selection does not change
    Public tempFlag As Boolean 'for internal purpose

    Public FlagSet As Boolean
    Public Deleted As Boolean
    Public Simplified As Boolean
    Public noEntry As Boolean
    Public noExit As Boolean

    ''' <summary>
    ''' A Description attribute is allowed on a field, but because this is a field and not a
    ''' property it stays out of property listings; Waterway below is the same case.
    ''' </summary>
    <Description("Conduit is considered a leakage path")>
    Public DuctLeakage As Boolean
    Public selectionComputer As Boolean
    Public flashing As Boolean
    Public reverseAttempt As Boolean
    Public ignoreBBHforPressureCalc As Boolean
    Public rollback As Boolean

    Public refuge As Boolean
    <Description("Conduit is considered a waterway")>
    Public Waterway As Boolean
    Public notValidToUseAsEscapeRoute As Boolean

    ''' <summary>
    ''' Being a property, this flag is listed with the other described properties, unlike the fields
    ''' just above.
    ''' </summary>
    <Description("Airway is part of a dead end, having no connection to the airflow circuit")>
    Public Property IsPartOfDeadEnd As Boolean

    Function fixQ() As Boolean
        Return True
    End Function

    Function ToStringFile(header As Boolean, compareOnly As Boolean) As String
        Return Nothing
    End Function

    Sub FromString1(value As Long)

    End Sub

    Sub FromString2(value As Long)

    End Sub

    Private Sub ApplyFlagBits(ByVal c As Long)

    End Sub

    Sub FlagExpand(ByVal Bit As Long)

    End Sub

    Function FlagReduceV4(Optional compareOnly As Boolean = False) As Long
        Return Nothing
    End Function

    Function FlagReduceV4_2(Optional compareOnly As Boolean = False) As Long
        Return 0
    End Function

    Function FlagReduceV3() As Long
        Return 0
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Nothing
    End Function
End Class
