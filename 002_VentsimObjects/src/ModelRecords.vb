Imports QualaTro

''' <summary> Records the model and its presets hold; they carry no members. </summary>
Public Class ClimateState
End Class
Public Class GasState
End Class
Public Class FlowState
End Class
Public Class AirFlowConfidenceData
End Class
Public Class HeatSensitivityData
End Class
Public Class Regulator
End Class
Public Class Pump
End Class
Public Class FavouriteType
End Class
Public Class LiveViewSettings
End Class
Public Class FinanceType
End Class
Public Class VentsimDevices
End Class
Public Class VentsimTransfer
End Class
Public Class TypeSensorValue
End Class
Public Class FanPointType
End Class
Public Class PumpPointType
End Class
Public Class ModifiedArray(Of T)
End Class

Public Class dataValue
    Public type As Integer
End Class

Public Class FamilyVentilationData
    Public Name As String
End Class

Public Class UIOptions
    Public Shared FansID As Object
End Class

Public Class MathsHelp
    Public Class lookup
        ''' <summary> Metres in the 100 m length that linear rates are given per </summary>
        Public Const _m100 As Single = 100
    End Class
End Class

''' <summary> Progress and status reports; Invoke hands each one to the Reported handlers. </summary>
Public Class Status
    Public Enum EnumProgress
        Status
    End Enum

    Public Shared Event Reported(ByVal value As Object)

    Public Shared Sub Invoke(ByVal value As Object)
        RaiseEvent Reported(value)
    End Sub
End Class

''' <summary> Warning codes after the file error codes; MAX is the size of the error table. </summary>
Public Enum Warnings
    INVALID_PRESSURE = 230
    MAX
End Enum

Public Class Profiles
    Inherits List(Of Profile)

    Public Function GetPresetValue(ByVal tag As Integer) As Profile
        Return Nothing
    End Function

    Public Function GetPresetMax() As Integer
        Return 0
    End Function

    Public Function GetPresetIndex(ByVal tag As Integer) As Integer
        Return 0
    End Function

    Public Shared Function GetTag(ByVal shape As DRIVESHAPE, ByVal typeFlag As Integer) As Integer
        Return 0
    End Function
End Class

Namespace Global.VentSimConstants
    Public Module VentSimProgramStates
        Public DEFAULT_FIRE As Double
    End Module
End Namespace
