''' <summary>
''' Holds the settings for one live-data source: the kind of source, server, database and table
''' names, login details, a date format, a date filter window, and flags for multi-column data,
''' first row and on/off state. Each property reads and writes a single backing field, and where
''' that field is Public it can also be reached directly. The date format defaults to a day-first
''' pattern with 24-hour time, and FileToString uses it to render the mapped schema's gTime. The
''' schema fields keep the standard, name and mapped sensor schemas alongside the connection
''' settings.
''' </summary>
Public Class LiveViewDataConnector


    Public SchemaMapped As SensorSchemaMapped    ' one for each sensor connected to this profile

    Public SchemaStandard As SensorSchemaType
    Public SchemaNames As SensorSchemaType

    Private schemaMultiColNamesVar As List(Of String)
    Private connectMultiColumnFlag As Boolean
    Public connectDateSymbol As String

    ''' <summary>
    ''' Members take the values 0 to 4 in declaration order, so NULL is the value of any
    ''' typeConnection that has not been set.
    ''' </summary>
    Public Enum typeConnection

        [NULL]          ' used in flight path
        SQL             ' SQL database
        [Access]        ' Access
        [ExcelNew]    ' Excel (version 2007 onwards)
        Text            ' text file


    End Enum

    ''' <summary>
    ''' Public as well as wrapped by connectType, so both routes share one value that starts at
    ''' NULL.
    ''' </summary>
    Public _ConnectionType As typeConnection

    Private _connectServerName As String
    ' sql only - remote server name

    Private _connectionName As String

    Private _connectDatabaseName As String

    Private _connectTableName As String

    ''' <summary>
    ''' Declares two public strings: _connectDateFormat, which backs connectDateFormat and has a
    ''' default, and connectSQLSchema, which starts as Nothing.
    ''' </summary>
    Public _connectDateFormat As String = "dd/MM/yyyy HH:mm:ss", connectSQLSchema As String

    Private _connectWindowAuthentication As Boolean
    ' windows or sql login
    Private _connectSQLType As Integer
    ' mssql server version  1.2.3.4.
    Private _connectUserName As String

    Private _connectPassWord As String

    ''' <summary>
    ''' Both filter dates start at the default Date value until set, and nothing checks that From
    ''' comes before To.
    ''' </summary>
    Private connectFilterDateFromVar As Date
    Private connectFilterDateToVar As Date

    Public gDate As String
    ''' <summary>
    ''' Returns an array with bounds 0 to 100 in which only slot 0 is filled; every other slot stays
    ''' Nothing.
    ''' </summary>
    Public Function FileToString() As String()
        Dim i As Integer = 0
        Dim myArray(100) As String
        ' Writes this trace message on every call, before the array is filled.
        Trace.WriteLine("File to string too small")

        ' Formats SchemaMapped.gTime with the connectDateFormat property. i is advanced after the
        ' write, so a further field would land in slot 1.
        myArray(i) = SchemaMapped.gTime.ToString(connectDateFormat) : i += 1   '  "yyyy/MM/dd HH;mm;ss"
        Return myArray
    End Function

    ''' <summary>
    ''' Returns Nothing whatever the input; fileString is not read.
    ''' </summary>
    Public Function FileFromString(ByVal fileString() As String) As LiveViewDataConnector
        Dim i As Integer = 0

        Return Nothing
    End Function
    Public Overrides Function ToString() As String

    End Function

    Private connectEncodingVar As Integer

    Private connectFirstRowVar As Boolean

    Private connectTurnedOffVar As Boolean

    Public Sub Clear()

    End Sub
    Public Function Clone() As LiveViewDataConnector
        Dim newLiveViewDataConnector As New LiveViewDataConnector

        Return newLiveViewDataConnector
    End Function
    Public Property connectEncoding As Integer
        Get
            Return connectEncodingVar
        End Get
        Set(ByVal value As Integer)
            connectEncodingVar = value
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter share _connectDateFormat, so FileToString picks up a change at once. A
    ''' one-character value that is not a standard format specifier makes Date.ToString throw
    ''' FormatException there.
    ''' </summary>
    Public Property connectDateFormat As String
        Get
            Return _connectDateFormat
        End Get
        Set(ByVal value As String)
            _connectDateFormat = value
        End Set
    End Property


    Public Property connectTurnedOff() As Boolean
        Get
            Return connectTurnedOffVar
        End Get
        Set(ByVal value As Boolean)
            connectTurnedOffVar = value
        End Set
    End Property

    Public Property connectFirstRow() As Boolean
        Get
            Return connectFirstRowVar
        End Get
        Set(ByVal value As Boolean)
            connectFirstRowVar = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored list itself rather than a copy, so later changes made by a caller through
    ''' that list show up here too.
    ''' </summary>
    Public Property SchemaMultiColNames() As List(Of String)
        Get
            Return schemaMultiColNamesVar
        End Get
        Set(ByVal value As List(Of String))
            schemaMultiColNamesVar = value
        End Set
    End Property


    Public Property connectMultiColumn() As Boolean
        Get
            Return connectMultiColumnFlag
        End Get
        Set(ByVal value As Boolean)
            connectMultiColumnFlag = value
        End Set
    End Property


    Public Property connectType As typeConnection
        Get
            Return _ConnectionType
        End Get
        Set(ByVal value As typeConnection)
            _ConnectionType = value


        End Set
    End Property

    Public Property connectServerName() As String
        Get
            Return _connectServerName
        End Get
        Set(ByVal strValue As String)
            _connectServerName = strValue
        End Set
    End Property
    ''' <summary>
    ''' Returns the same value as the connectionName property.
    ''' </summary>
    Public Function Name() As String

        Return connectionName

    End Function

    Public Property connectionName() As String
        Get
            Return _connectionName
        End Get
        Set(ByVal strValue As String)
            _connectionName = strValue
        End Set
    End Property

    Public Property connectDatabaseName() As String
        Get
            Return _connectDatabaseName
        End Get
        Set(ByVal strValue As String)
            _connectDatabaseName = strValue
        End Set
    End Property

    Public Property connectTableName() As String
        Get
            Return _connectTableName
        End Get
        Set(ByVal strValue As String)
            _connectTableName = strValue
        End Set
    End Property

    Public Property connectWindowAuthentication() As Boolean
        Get
            Return _connectWindowAuthentication
        End Get
        Set(ByVal Value As Boolean)
            _connectWindowAuthentication = Value
        End Set
    End Property

    Public Property connectSQLType() As Integer
        Get
            Return _connectSQLType
        End Get
        Set(ByVal Value As Integer)
            _connectSQLType = Value
        End Set
    End Property
    Public Property connectUserName() As String
        Get
            Return _connectUserName

        End Get
        Set(ByVal value As String)
            _connectUserName = value
        End Set


    End Property
    Public Property connectPassWord() As String
        Get
            Return _connectPassWord
        End Get
        Set(ByVal value As String)
            _connectPassWord = value
        End Set

    End Property


    ''' <summary>
    ''' A plain accessor pair over connectFilterDateFromVar; connectFilterDateTo below works the
    ''' same way over its own field.
    ''' </summary>
    Public Property connectFilterDateFrom As Date
        Get
            Return connectFilterDateFromVar
        End Get
        Set(ByVal value As Date)
            connectFilterDateFromVar = value
        End Set

    End Property
    Public Property connectFilterDateTo As Date
        Get
            Return connectFilterDateToVar
        End Get
        Set(ByVal value As Date)
            connectFilterDateToVar = value
        End Set
    End Property


End Class
