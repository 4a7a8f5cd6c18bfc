Imports System.Runtime.InteropServices
Imports VentsimObjects
Imports VentsimGraph
Imports System.Windows.Forms


''' <summary>
'''   Used to calculate duct pressure/quality drops etc
''' </summary>
Public Class clsDuctCalc
    Public Pin As Double
    Public Pout As Double
    Public Win As Double
    Public diameter As Double
    Public Qout As Double
    Public Qin As Double
    Public frictionFactor As Double
    Public RDuctRead As Double
    Public RLeakRead As Double
    Public length As Double
    ''' <summary>
    ''' getTotalPipeR takes a parameter also named n, which hides this field inside that method.
    ''' </summary>
    Public n As Integer
    Public crossSectionType As Integer
    Public arraysInitialized As Integer

    ''' <summary>
    ''' Given P in and Length. Computes pressure out and flow
    ''' </summary>
    Public Sub in_PiL_out_Qo()
    End Sub

    ''' <summary>
    ''' Given W in and Length. Computes Pressure in, W out, pressure out and q leak
    ''' </summary>
    Public Sub in_WiL_out_PQio()
    End Sub

    ''' <summary>
    ''' Given W out and Q leak. Computes Pin, and length
    ''' </summary>
    Public Sub in_WiQo_out_L()
    End Sub


    ''' <summary>
    ''' Initializes an airway when not all properties have been selected and applies properties set
    ''' </summary>    
    Public Sub initializeDuct(ByRef L As Double, ByRef RSum() As Double, ByRef QLeak() As Double, ByRef QSect() As Double, ByRef RLeak As Double)
    End Sub

    ''' <summary>
    ''' Sim should now be ready to calculate the flows
    ''' </summary>    
    Public Sub getSegmentFlows_Pin(ByRef pressureIn As Double, ByRef RLeak As Double, ByRef RSum() As Double, ByRef Qsect() As Double, ByRef QLeak() As Double)
    End Sub

    ''' <summary>
    ''' Calculates the Total R for each section
    ''' </summary>
    ''' <param name="n">The number of nodes along the duct</param>
    ''' <param name="RDuct">The resistance of each duct section</param>
    ''' <param name="RLeak">The resistance of the leak</param>
    ''' <param name="Rsum">Returns the total resistance of each section we are calculating between (used to proportion out the flow). Starts at the top of the duct and works down</param>
    Public Sub getTotalPipeR(n As Integer, ByRef RDuct As Double, ByRef RLeak As Double, ByRef Rsum() As Double)
    End Sub

    ''' <summary>
    ''' Calculates the parallelR
    ''' </summary>    
    Public Function getParallelR(R1 As Double, R2 As Double) As Double
        Return 0
    End Function


    ''' <summary>
    ''' frictionFactor, Length, diameter and crossSectionType share names with fields, and VB names
    ''' ignore case. Inside this function they hide those fields, which can only be reached through
    ''' Me.
    ''' </summary>
    Public Function calculateDuctResistance(frictionFactor As Double, Length As Double, diameter As Double, crossSectionType As Integer, Optional otherDiameter As Double = 0) As Double
        Return 0
    End Function

End Class
