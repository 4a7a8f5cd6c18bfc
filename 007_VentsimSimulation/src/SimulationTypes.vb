Imports VentsimObjects

''' <summary>
''' The kind of simulation running; Reset sets None.
''' </summary>
Public Enum SimulationType
    None
End Enum

''' <summary>
''' The project and model every simulation works on.
''' </summary>
Public Module CurrentModel
    Public CurrentProject As Project
    Public Model As VentSimModel
End Module

''' <summary>
''' The open project: its simulation settings and the EPANET flags an air run clears.
''' </summary>
Public Class Project
    Public simulationSettings As New ProjectSimulationSettings
    Public EPAModificationBeforeAirsim As Boolean
    Public preAirsimEPA As Boolean
End Class

Public Class ProjectSimulationSettings
    Public airSim As Boolean
    Public heatSim As Boolean
End Class

Public Structure TypeGoalSeekData
    Public v_adjust_method, v_target_method, v_n_targetAirways, v_goal_seek_runs, v_targetMode, current_target As Integer
    Public v_targetAirways() As Integer
End Structure

Public Class TypeSimulation
End Class

Public Class fanCurveType
End Class

Public Class TypeOfHeatFlow
End Class

Public Class TypeOfHeatsAndGases
End Class

Public Class typeDynaContams
End Class

Public Class typeFixStore
End Class

Public Class TypeOfNodeCollection
End Class

Public Class storeContaminants
End Class
