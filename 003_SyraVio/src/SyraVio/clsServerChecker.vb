' Holds the client side of a license server exchange: a socket, the server address and host, the
' last data received, and flags for connection and result state. The current license sits in a
' VLicenseData value in LicVals. Public methods connect and disconnect, request a license, its
' status, a list, a timed loan or a release, and report whether a result has arrived and whether
' the client is authorised. The class implements IDisposable, so callers should dispose of each
' instance when finished with it.
Imports System
Imports System.Management
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.Text.RegularExpressions.Regex
Imports System.Text.RegularExpressions.RegexOptions
Imports System.ComponentModel


Imports System.Web
Imports System.Web.Services.Protocols
Imports MailComparers
Imports NetworkInterop
Imports FileComparers
Imports PointComparers
Imports System.Threading.Thread
Imports System.Drawing

Namespace SyraVio
Public Class clsServerChecker
        Implements IDisposable

#Region " Private Class Objects"

        Private serverSocket As System.Net.Sockets.Socket
        Private serverAddress As System.Net.IPAddress

#Disable Warning CC1001 ' Avoid Large Scope Fields Rule: Private access modifier and non static
        Private serverHost As String
#Enable Warning CC1001 
#Disable Warning CC1001 ' Avoid Large Scope Fields Rule: Private access modifier and non static
        Private receivedData As String
#Enable Warning CC1001 
#Disable Warning CC1001 ' Avoid Large Scope Fields Rule: Private access modifier and non static
        Private isConnected As Boolean
#Enable Warning CC1001 
#Disable Warning CC1001 ' Avoid Large Scope Fields Rule: Private access modifier and non static
        Private resultReceived As Boolean
#Enable Warning CC1001 

#End Region

#Region " Public Class Object"
        Public ComputerName As String

        ''' <summary>
        ''' VLicenseData is a class, so this field shares one object with any caller holding the
        ''' same reference, and changes through either are seen by both.
        ''' </summary>
        Public LicVals As VLicenseData

#Disable Warning CC1001 ' Avoid Large Scope Fields Rule: Public access modifier and non static
        Public StatusString As String
#Enable Warning CC1001 

#Disable Warning CC1001 ' Avoid Large Scope Fields Rule: Public access modifier and non static
        Public ProductCodeStart As Integer
#Enable Warning CC1001 

#End Region

        ''' <summary>
        ''' GetUserNameA needs lpBuffer pre-filled to at least nSize characters. On success it
        ''' returns nonzero and sets nSize to the name length including the terminating null, so the
        ''' name is the first nSize - 1 characters.
        ''' </summary>
        Public Declare Ansi Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer

#Disable Warning CC1001 ' Avoid Large Scope Fields Rule: private access modifier and non static
        Private licenseRequested As Boolean
#Enable Warning CC1001 
        Public Sub AnyOtherMethods()

        End Sub

        Public Function GetRandom(ByVal Min As Int32, ByVal Max As Int32) As Integer
        End Function

     
        Public Function ConnectToServer(Optional ByVal ShowConnnectionErrors As Boolean = True) As Boolean
        End Function

        Public Function DisconnectFromServer() As Boolean
        End Function
        Private Function TestConnection() As Boolean
        End Function

     
        Public Sub ReadData(ByVal message As String)
        End Sub
        Public ReadOnly Property HasResult() As Boolean
            Get
            End Get
        End Property
        Public Function RequestLicense() As Boolean

        End Function

        Public Function RequestLicStatus() As Boolean

        End Function

     
        Public Function RequestLicList() As Boolean
        End Function


        Public Function RequestLoan(ByVal timeInHours As Single) As Boolean
        End Function


        Private Function ProcessRequest() As Boolean

        End Function

       
        Public Function ReleaseLicense() As Boolean
        End Function

        Friend Function GetServerMessage() As String
        End Function

        Public Function IsAuthorised() As Boolean
        End Function

        ''' <summary>
        ''' In the standard dispose pattern this overload receives True for an explicit Dispose and
        ''' False from a finalizer; derived classes override it to release their own resources.
        ''' </summary>
        Protected Overridable Sub Dispose( _
                ByVal disposing As Boolean)
        End Sub
        ''' <summary>
        ''' Protected so derived classes can read whether disposal has already happened before
        ''' releasing anything.
        ''' </summary>
        Protected disposed As Boolean

        #Region " IDisposable Members "


        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        #End Region

End Class

''' <summary>
''' Marked Serializable, so every public field below takes part in serialization; the parameterless
''' constructor leaves each field at its default.
''' </summary>
<Serializable()> _
Public Class VLicenseData
    Public MachineName As String

    Public LicCode As String

    Public LicNum As String


    Public SiteVal As String

    Public CompanyVal As String
    Public LicVersion As Integer

    Public LicType As String

    Public LicOptions As Integer
    Public MaintExpiry As Date
    Public LicExpiry As Date


    Public MessageVal As String

    Public Authorised As Boolean

    Public NetworkTimer As Single

    Public LicenseStart As Date

    Public LicenseDays As Integer
    Public LicenseTypeNumber As Integer
    Public DontCheckDate As Boolean
    Public DontCheckMac As Boolean

    Public RandomVal As Integer

    Public Loan As Boolean
    Public LoanExpiry As DateTime


    Public CanBorrow As Boolean

    Public MultiLicenseServer As Boolean


    Public Connections As Integer

    Public Sub New()


    End Sub


    ''' <summary>
    ''' Parameter order differs from field order: LicType comes before LicVersion, LicenseStart
    ''' before MessageVal, and NetworkTimer before Authorised, so arguments must follow the
    ''' signature. LicExpiry, RandomVal, Loan, LoanExpiry, CanBorrow and MultiLicenseServer are not
    ''' set here and keep Date.MinValue, 0 or False. Omitting new_Connections gives 0.
    ''' </summary>
    Public Sub New(ByVal new_MachineName As String, ByVal new_LicCode As String, ByVal new_LicNum As String, ByVal new_SiteVal As String, ByVal new_CompanyVal As String, ByVal new_LicType As String, ByVal new_LicVersion As Integer, ByVal new_LicOptions As Integer, ByVal new_MaintExpiry As Date, ByVal new_LicenseStart As Date, ByVal new_MessageVal As String, ByVal new_NetworkTimer As Single, ByVal new_Authorised As Boolean, ByVal new_LicenseDays As Integer, ByVal new_LicenseTypeNumber As Integer, ByVal new_DontCheckDate As Boolean, ByVal new_DontCheckMac As Boolean, Optional ByVal new_Connections As Integer = 0)

        Me.MachineName = new_MachineName
        Me.LicCode = new_LicCode
        Me.LicNum = new_LicNum
        Me.SiteVal = new_SiteVal
        Me.CompanyVal = new_CompanyVal
        Me.LicType = new_LicType
        Me.LicVersion = new_LicVersion
        Me.LicOptions = new_LicOptions
        Me.MaintExpiry = new_MaintExpiry
        Me.MessageVal = new_MessageVal
        Me.Authorised = new_Authorised
        Me.NetworkTimer = new_NetworkTimer
        Me.LicenseStart = new_LicenseStart
        Me.LicenseDays = new_LicenseDays
        Me.LicenseTypeNumber = new_LicenseTypeNumber
        Me.DontCheckDate = new_DontCheckDate
        Me.DontCheckMac = new_DontCheckMac
        Me.Connections = new_Connections

    End Sub


End Class

End Namespace
