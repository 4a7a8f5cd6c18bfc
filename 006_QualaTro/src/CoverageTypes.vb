''' <summary>
''' Stores attributes of a loaded sensor to information from form
''' </summary>
<Serializable>
Public Class TypeSensorClass
    ''' <summary>
    ''' Typed schema values stored with the sensor settings.
    ''' </summary>
    Public Property SchemaValues As SensorSchemaType
    Public Property SchemaCheck As SensorSchemaMapped
    Public Property SensorAirflowSimulationCheck As Boolean = True
    Public Property SensorAutoUpdateCheck As Boolean = True
    Public Property SensorDatabaseType As Integer = 0 '0=None 1=Auto 2=SQL 3=Access 4=Excel/Database
    ''' <summary>
    ''' Has no initializer, so it holds the default Date value until assigned; the paired check flag
    ''' below defaults to True regardless.
    ''' </summary>
    Public Property SensorDateLimitLower As Date
    Public Property SensorDateLimitUpper As Date
    Public Property SensorDateLimitLowerCheck As Boolean = True
    Public Property SensorDateLimitUpperCheck As Boolean = True
    Public Property SensorGasSimulationCheck As Boolean = True
    Public Property SensorHeatSimulationCheck As Boolean = True
    Public Property sensorDPMSimulation As Boolean = True
    Public Property sensorDUSTSimulation As Boolean = True
    Public Property OverwriteLogFile As Boolean = True
    Public Property SensorLogFileOn As Boolean = True
    ''' <summary>
    ''' Like the other String properties without an initializer, this is Nothing until assigned, not
    ''' an empty string.
    ''' </summary>
    Public Property sensorLogFolder As String
    Public Property SensorManualUpdateCheck As Boolean = True
    Public Property SensorSimDynammic As Boolean = True
    Public Property SensorSimDynaScript As Boolean = True
    Public Property SensorSimulationManualUpdateCheck As Boolean = True
    Public Property SensorSimUpdateSeconds As Decimal
    Public Property SensorDataFilter As Integer = 0 '0=None 1=Average 2= median 3=mode Do nothing, take average, take medium, take mode
    Public Property SensorSQLServer As String
    Public Property SensorString As String
    Public Property SensorUpdateAfterSensorCheck As Boolean = True
    Public Property SensorUpdateEveryMinutesCheck As Boolean = True
    Public Property SensorUpdateTime As Decimal
    Public Property SQLDatabaseName As String
    ''' <summary>
    ''' Stored as a plain String property, so it is serialized along with the other members of this
    ''' Serializable class.
    ''' </summary>
    Public Property SQLPassword As String
    Public Property SQLTable As String
    Public Property SQLSchema As String
    Public Property SQLUserName As String
    Public Property AccessTable As String
    Public Property ExcelTable As String
    Public Property RecentXLS As String
    Public Property RecentACC As String
    Public Property BackupACC As String
    Public Property RecentSQL As String
    Public Property RecentTXT As String
    Public Property OfflineMode As Boolean = True
    Public Property multiColumn As Boolean = True
    ''' <summary>
    ''' Nothing until assigned; callers must check for Nothing before reading its length.
    ''' </summary>
    Public Property SensorColumns As String()
    Public Property SQLVentlog As Boolean = True
    Public Property GetVentlogFile As String
End Class
''' <summary>
''' Each Boolean flags whether one section is included, and GetCode packs the flags into a single
''' number. Unlike TypeSensorClass, this class carries no Serializable attribute.
''' </summary>
Public Class TypeTemplate
    Public Presets As Boolean
    Public Layers As Boolean
    Public Levels As Boolean
    Public Settings As Boolean 'Settings
    Public Fan As Boolean
    Public Colour As Boolean
    Public Financials As Boolean
    Public Sensors As Boolean 'Sensors
    Public Units As Boolean
    Public favourites As Boolean
    Public multfluxsettings As Boolean
    ''' <summary>
    ''' Note and TimeSaved are not part of the number produced by GetCode, so SetCode leaves them
    ''' untouched.
    ''' </summary>
    Public Note As String
    Public TimeSaved As String
    Public Refuge As Boolean
    Public Stages As Boolean
    Public Coordinates As Boolean
    Public IconPictures As Boolean
    ''' <summary>
    ''' Appends one "1" or "0" per flag in a fixed order, then parses the 15-character string as
    ''' base 2. Presets becomes the highest bit (16384) and IconPictures the lowest (1). For
    ''' example, only Presets and IconPictures set gives "100000000000001", which is 16385. The
    ''' result always lies between 0 and 32767.
    ''' </summary>
    Public Function GetCode() As Long
        Dim binaryCode As String = ""
        binaryCode += If(Presets, "1", "0")
        binaryCode += If(Layers, "1", "0")
        binaryCode += If(Levels, "1", "0")
        binaryCode += If(Settings, "1", "0")
        binaryCode += If(Fan, "1", "0")
        binaryCode += If(Colour, "1", "0")
        binaryCode += If(Financials, "1", "0")
        binaryCode += If(Sensors, "1", "0")
        binaryCode += If(Units, "1", "0")
        binaryCode += If(favourites, "1", "0")
        binaryCode += If(multfluxsettings, "1", "0")
        binaryCode += If(Refuge, "1", "0")
        binaryCode += If(Stages, "1", "0")
        binaryCode += If(Coordinates, "1", "0")
        binaryCode += If(IconPictures, "1", "0")
        Return Convert.ToInt64(binaryCode, 2)
    End Function
    Public Sub SetCode(code As Long)
        ' Expects a value from GetCode (0 to 32767). Convert.ToString drops leading zeros, and
        ' PadLeft restores them so each character lines up with GetCode's order. For example, code
        ' 5 gives "101", padded to "000000000000101", which sets Coordinates and IconPictures.
        Dim binaryCode As String = Convert.ToString(code, 2).PadLeft(15, "0"c)
        ' The index order must match the append order in GetCode exactly; reordering or adding a
        ' flag in one method without the other changes which flags saved codes restore.
        Presets = binaryCode.Substring(0, 1) = "1"
        Layers = binaryCode.Substring(1, 1) = "1"
        Levels = binaryCode.Substring(2, 1) = "1"
        Settings = binaryCode.Substring(3, 1) = "1"
        Fan = binaryCode.Substring(4, 1) = "1"
        Colour = binaryCode.Substring(5, 1) = "1"
        Financials = binaryCode.Substring(6, 1) = "1"
        Sensors = binaryCode.Substring(7, 1) = "1"
        Units = binaryCode.Substring(8, 1) = "1"
        favourites = binaryCode.Substring(9, 1) = "1"
        multfluxsettings = binaryCode.Substring(10, 1) = "1"
        Refuge = binaryCode.Substring(11, 1) = "1"
        Stages = binaryCode.Substring(12, 1) = "1"
        Coordinates = binaryCode.Substring(13, 1) = "1"
        ' Index 14 is the least significant bit, matching IconPictures being appended last in
        ' GetCode.
        IconPictures = binaryCode.Substring(14, 1) = "1"
    End Sub
End Class
