' Holds radon state for one airway: the inflow and outflow concentrations, working-level values,
' and a simulation flag that defaults to True. It also has members for an average concentration, a
' text header, cloning onto a new airway and a working-level lookup.
Imports QualaTro
Public Class RadonState

    Public Sub New(ByRef airway As Airway)

    End Sub

    Friend Property Airway As Airway

    Public Property gasRadonSim As Boolean = True

    Public Property gasRadonConcentrationOut As Single

    Public Property gasRadonConcentrationIn As Single

    Public Function gasRadonConcentrationAverage() As Single

    End Function

    Public Property wlOut As Single

    Public Property gasRadonWL1 As Single

    Public Property gasRadonWL2 As Single

    Public Property gasRadonWL3 As Single

    Public Overloads Function ToStringHeader(header As Boolean, compareOnly As Boolean) As String

    End Function
    Public Function Clone(ByRef newAirway As Airway) As RadonState

    End Function

    ''' <summary>
    ''' Being the Default member, this is read with indexer syntax on an instance, state(conc, flow,
    ''' time, wlIn, area, perimeter), and returns a Point4F.
    ''' </summary>
    Default Public ReadOnly Property WL(radonConcInBqL As Double, radonflow As Single, timeResidence As Double, WLin As Double, area As Single, perimeter As Single) As Point4F
        Get

        End Get
    End Property

End Class
