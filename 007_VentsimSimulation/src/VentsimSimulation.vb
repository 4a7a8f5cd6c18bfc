' Declares plain data holders for the simulation: a set of restore switches, state kept for EPANET
' pressure and flow runs, per-cell values for dynamic simulations, and event arguments that carry
' a force-update flag. The types hold no logic of their own, apart from the event-argument
' constructor, which stores its flag.
Imports VentsimObjects
Imports VentsimObjects.VentsimObjects
Imports SyraVio
Imports SharpDX
Imports QualaTro.Time
Imports VentsimSimulation.Simulation
Imports System.Xml.Serialization
Imports HelperClasses
Imports QualaTro

Public Structure typeStorage
    ''' <summary>
    ''' These nine Booleans are independent, and each selects one category of stored model settings.
    ''' </summary>
    Dim RestoreSettings, RestoreFans, RestoreGases As Boolean,
        RestoreResistances, RestoreRockTemps, RestoreHeatSources,
        RestoreGasSources, RestoreFixes, RestoreContaminants As Boolean

    Public Sub Reset()

    End Sub
End Structure


Public Class EPASavedInformation
    Public EPAForceReorder, EPAIsReordered As Boolean
    Public EPAEventList As List(Of EPAEvent)

    Public fanCount As Integer
    Public containsFan As List(Of Integer)
    Public containsJustRealOnFan As List(Of Integer)
    Public surfaceCount As Integer
    Public containsSurface As List(Of Integer)

    Public networkSum As Double
    Public updatePressures As Boolean
    ''' <summary>
    ''' Hold the EPANET Error code, updated by pressure and flowsimulationepanet  - dont modify outside those functions
    ''' </summary>
    ''' <remarks></remarks>
    Public EPAerrorCode As Integer

    Public previousNetworkSum As Double
    Public previousNodeSum As Integer
    Public previousLinkSum As Integer
    Public previousFanSum As Integer
End Class


''' <summary>
''' Dynamic Simulation Cell Info struct
''' </summary>
''' <remarks></remarks>
<System.Serializable()>
Public Structure typeDynaCellInfo
    Public cellNumbers As Single
    Public cellTime As Single
    Public cellMass As Single

    Public Sub New(ByVal x As Single, ByVal y As Single, ByVal z As Single)
    End Sub
End Structure

Public Class ConsolidateNodesEventArgs
    Inherits EventArgs

    Public forceupdate As Boolean

    Public Sub New(ByVal forceUpdate As Boolean)
        ' VB names are not case-sensitive, so the parameter hides the field of the same name and
        ' Me is needed to assign to the field.
        Me.forceupdate = forceUpdate
    End Sub
End Class
