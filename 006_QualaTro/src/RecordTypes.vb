' Records that other types hold or pass on; each carries only the members its users name.
Public Class SensorSchemaType
End Class
Public Class SensorSchemaMapped
    ''' <summary>
    ''' gTime holds Date's default value until something sets it.
    ''' </summary>
    Public gTime As Date
End Class
Public Class RegulatorPointType
End Class
Public Class TypeVentsimFileHeader
End Class
Public Class TypeUnits
End Class
Public Class Maths
End Class
Public Class CoolingTWL
End Class
Public Class CoolingACP2
End Class
Public Class DefaultColorSpectrum
End Class
Public Class cColor
    Public Sub New(_argb As Integer)
    End Sub
End Class
Public Class colorArray
    Public Index As cColor
    ''' <summary>
    ''' Stores the given cColor object itself, not a copy, because cColor is a class.
    ''' </summary>
    Public Sub New(_index As cColor)
        Index = _index
    End Sub
End Class
Public Class v_fanAirway
    Public Type As fanTypes
    ''' <summary>
    ''' fanFamilyGuid is Guid.Empty until set; ElectricalPower is typed Object, so readers must cast
    ''' it.
    ''' </summary>
    Public fanFamilyGuid As Guid
    Public ElectricalPower As Object
End Class
Public Class eventRecordingType
End Class
Public Class TypeArrayValue
    ''' <summary>
    ''' item is Nothing until an array is assigned.
    ''' </summary>
    Public item As Object()
End Class
Public Class TypeVentsimSensor
End Class
Namespace Global.hseNomogram
    Public Class NormalTempEffective
    End Class
    Public Class BasicTempEffective
    End Class
End Namespace
