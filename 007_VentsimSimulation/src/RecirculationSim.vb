Imports VentsimGraph
Imports VentsimObjects
Imports System.ComponentModel
Imports QualaTro
Imports System.Collections.Generic

Public Class RecirculationSimulation
    Inherits HeatSimulation


    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Recirculation
    ''' </summary>
    Public Sub SimRecirculation()


    End Sub

    ''' <summary>
    ''' Makes a backup of the smoke or contaminant so the source can be a point
    ''' </summary>
    Public Function SmokeStore() As storeContaminants()
        Return Nothing
    End Function

    ''' <summary>
    ''' tempSmoke is ByVal, but arrays are reference types. Changes to its elements are visible to
    ''' the caller, and only reassigning the array itself is not.
    ''' </summary>
    Public Sub SmokeRecover(ByVal tempSmoke() As storeContaminants)

    End Sub


    ''' <summary>
    ''' Compares bitarrays
    ''' </summary>
    Public Function compareBitArray(ByVal bitA As BitArray, ByVal bitB As BitArray) As Boolean
        Return True

    End Function

    Private Function CompareNodes(ByVal nodeA As Integer, ByVal nodeB As Integer) As Integer
        Return 0
    End Function
    ''' <summary>
    ''' Given an airway list, it finds the amount that is recirculating
    ''' </summary>
    Public Function SimRecircAmount(ByRef recircArray() As Integer, ByRef startIndex As Integer, ByRef airways() As Airway) As Double

    End Function

    Public Sub SimRecircAmountDownstream(ByVal recircArray() As Integer, ByVal modelAirways() As Airway)


    End Sub

End Class


''' <summary>
''' Contaminants Results 
''' </summary>
<Serializable>
Public Structure typeContaminantResults

    ''' <summary>
    ''' This is a Structure, so an element read from a list or array is a copy. Changed fields must
    ''' be written back to be kept.
    ''' </summary>
    Public simConcentrationIn As Double
    Public simConcentrationOut As Double

    Public dustIn As Single
    Public dustOut As Single

    Public blastPressure As Single

    Public contaminantSourceType As typeSourceSim

    Public timeStart As Double
    Public timeEnd As Double
    Public recirculationPctg As Single
    Public recirculationStream As Single
    Public recirculationLoop As Integer

    Public weighting As Single

    Public ReadOnly Property simConcentrationAverage() As Double
        Get
            Return 0
        End Get
    End Property

    Public Function ToStringFile(header As Boolean, compareOnly As Boolean) As String
        Return Nothing

    End Function

End Structure
