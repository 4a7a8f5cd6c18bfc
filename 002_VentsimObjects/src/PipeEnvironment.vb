Public Class PipeEnvironment

    Public _StandardWaterDensity As Single 'kg/m3
    '_StandardWaterViscosity Is the project environment viscosity at standard temperature in Pa s (Ns/m2)
    Public _StandardWaterViscosity As Single
    '_Temperature Is the project environment temperature in Celsius
    Public _Temperature As Single 'C

    ''' <summary>
    ''' This is not derived from _Temperature here, so both must be set together; for example, 20 C
    ''' is 293.15 K.
    ''' </summary>
    Public Property TemperatureInKelvin() As Single

End Class
