Imports SyraVio.Licensing
Imports System.Windows.Forms
Imports System.IO
Imports System.Management

Namespace SyraVio

''' <summary>
''' Licence manager built on License. Most of its properties hold no state of their own and read or
''' write CurrentLicense, so they follow whichever licence object is current at the time of the
''' call.
''' </summary>
Public Class ClsLicenseManager
    Inherits SyraVio.Licensing.License

    Public OwnerName As String
    Public USBFolder As String
    Public ProductRangeMin As Integer 'these values are hard coded in the program, obtained by asking customer for productVersion and then setting range to correct min and max
    Public ProductRangeMax As Integer 'these values are hard coded in the program, obtained by asking customer for productVersion and then setting range to correct min and max
    ''' <summary>
    ''' Starts at the UTC time of construction. DateIssued and DateExpiry work from this value until
    ''' DateIssued is set.
    ''' </summary>
    Friend SavedDateTime As Date = Date.UtcNow
    Private localServerLicensePath As String
    Public CheckNoMac As Boolean 'ignores the mac address to check install - for VentsimVR where mac may change as it switches between mobile to internet
    Public CheckNoPeriod As Boolean 'ignore the tolerances for trap licenses (i.e., no more that two days back in dateInstalled or lastRun)
    Public BorrowedUntilUTC As Date
    Public NewLicenseType As Boolean 'new license format - assists in redirecting to new license type check, while allowing Ventsim to continue with old routines
    Public PasswordReadOnly As Boolean 'used as password flag in displaying options - if true then this means that there is a read only password in place
    Public PasswordViewOnly As Boolean 'used as password flag in displaying options - if true then this means that there is a view only password in place
    Public PasswordLock As Boolean 'lock if 10 attempts have been made at resetting password - reset when turning Ventsim off
    Public PasswordActive As Boolean 'password is active
    Public MarkForApply As Boolean 'flag to indicate whether the license is to be applied from offline web mode 
    Public CanBorrowLocal As Boolean
    Public Cloudmine As Boolean
    Public LocalMultiLicense As Boolean
    Public RandomVal As Integer
    Public MessageVal As String
    Public isLocalServerLicense As Boolean
    Public ServerPassword As String
    Public ServerLicNum As Integer
    ''' <summary>
    ''' Fourteen days of 86,400 seconds each gives 1,209,600.
    ''' </summary>
    Private TrialLength As Integer = 1209600 'in seconds, for two weeks
    Private licenseFilePath As String
    Private registrationCode As String
    Private optionsValue As Integer
    Private statusMessage As String
    Private savedVersion As versionTypes

    Public LicenseNumber As Integer  'system number
    Public DaysRented As Integer 'for time-limited licenses
    Private locationID As String
    Private IDcheckDisabled As Boolean
    Public MExpiredFlag As Boolean
    Public MaintExpiry As Date
    Public LicenseDeactivated As Boolean
    Public USBTypeLicense As Boolean
    Public DomainLicense As Boolean
    Public USBPath As String 'usb drive path - assists in information retrieval for internet usage
    Public DateAccessed As Date 'last time the license was validated (cant be earlier than lastRun or it is an old license)
    Private previousAccess As Date
    Public dateLastVersionInstalled As Date 'date the local version was last installed onto the computer
    Public lastRun As Date 'the last time this version of Ventsim was run
    Public timesRun As Integer 'the number of times this version was run
    Public lastVersion As Single 'the last version number run
    Private Installed As Date

    ''' <summary>
    ''' This and the properties below pass straight through to fields of CurrentLicense. Nothing is
    ''' cached here.
    ''' </summary>
    Public Property Password As String
        Get
            Return CurrentLicense.LicensePassword
        End Get
        Set(value As String)
            CurrentLicense.LicensePassword = value
        End Set
    End Property

    Public Property Connections As Integer
        Get
            Return CurrentLicense.MaximumConnections
        End Get
        Set(value As Integer)
            CurrentLicense.MaximumConnections = value
        End Set
    End Property

    Public Property CompanyInternet As String
        Get
            Return CurrentLicense.CompanyName
        End Get
        Set(value As String)
            CurrentLicense.CompanyName = value
        End Set
    End Property

    Public Property SiteInternet As String
        Get
            Return CurrentLicense.SiteName
        End Get
        Set(value As String)
            CurrentLicense.SiteName = value
        End Set
    End Property

    Public Property SiteInternetNumber As Integer
        Get
            Return CurrentLicense.SiteNumber
        End Get
        Set(value As Integer)
            CurrentLicense.SiteNumber = value
        End Set
    End Property

    Public Property LicenseInternetCode As String
        Get
            Return CurrentLicense.LicenseCode
        End Get
        Set(value As String)
            CurrentLicense.LicenseCode = value
        End Set
    End Property

    Public ReadOnly Property LicenseInternetCodeFull As String
        Get
            Return Me.ToLicense
        End Get
    End Property

    Public Property Cancelled As Boolean
        Get
            ' True only when Status holds exactly this text. Any other status text reads as not
            ' cancelled.
            Return CurrentLicense.Status = "Server cancelled"
        End Get
        Set(value As Boolean)
            CurrentLicense.Status = If(value, "Server cancelled", "")
        End Set
    End Property

    Public Sub New(_ownerName As String, _USBFolder As String, _ProductRangeMin As Integer, _ProductRangeMax As Integer)  'first just determine if it is a new license, or an existing old license
        OwnerName = _ownerName
        USBFolder = _USBFolder
        ' lastVersion starts at -1 rather than 0. All other fields keep their declared defaults.
        lastVersion = -1
        ProductRangeMin = _ProductRangeMin
        ProductRangeMax = _ProductRangeMax
    End Sub

    Public Function licenseTypeName() As licenseTypes
        ' The stored licence type is a string and is mapped to the enum again on every call. All
        ' the Is* type checks below depend on this mapping.
        Return FindLicenseTypeByString(CurrentLicense.LicenseType)
    End Function

    Public Function IsDoNotSave() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.DO_NOT_SAVE_TO_DISK
    End Function
    'these are helper functions that are exactly the same as those found in ventsimGlobals, because there is no way to access these easily
    'note that instead of using licensediscounter() they have been replaced by LicenseVersion
    Public Function IsDLL() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.DLL
    End Function

    Public Function IsVentFIRE() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.VENTFIRE_PLUS
    End Function

    Public Function IsConnect() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.VENTSIM_CONNECT
    End Function

    Public Function isFluid() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.FLUID_FLOW
    End Function

    Public Function IsCompressible() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.COMPRESSIBLE
    End Function

    'obsolete
    Public Function IsCloudMine() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.CLOUDMINE
    End Function

    Public Function IsMultiFlux() As Boolean
        Return licenseTypeName() = SyraVio.licenseTypes.MULTIFLUX
    End Function

    Public Function IsLiveVIEW() As Boolean
        ' This is a threshold test, not an equality test. Every option value at or above VENTFIRE
        ' enables it, so the numeric order of optionTypes matters.
        Return (CurrentLicense.OptionNumber >= SyraVio.optionTypes.VENTFIRE)
    End Function

    Public Function IsVentLOG() As Boolean
        ' Any option value at or above VENTOBSERVE passes. Reordering optionTypes changes which
        ' licences qualify.
        Return (CurrentLicense.OptionNumber >= SyraVio.optionTypes.VENTOBSERVE)
    End Function

    Public Property NetworkTimer As Single

    'some testing for a local server
    Public Function ConnectLocalServer(requester As Integer) As Boolean
        Return True
    End Function

    Public Function GetLocalServerStatus() As String
        Return ""
    End Function

    Public Function GetLocalServerLicList() As String
        Return Nothing
    End Function

    Public Function Clone() As ClsLicenseManager
        Return Me
    End Function

    Public Function GetDescription(Optional myVersionType As SyraVio.versionTypes = SyraVio.versionTypes.VIEWER, Optional myTypeLicense As SyraVio.licenseTypes = SyraVio.licenseTypes.EVALUATION, Optional myOptions As Integer = -1, Optional Connections As Integer = 0) As String
        Return Nothing
    End Function

    Public Function IsViewOnly() As Boolean
        Return LicenseVersion = versionTypes.VIEWER
    End Function

    Public Function IsControlRoom() As Boolean
        Return (licenseTypeName() = licenseTypes.CONTROL_ROOM)
    End Function

    'this function checks if the internet server is connected 
    Public ReadOnly Property isInternetServer As Boolean
        Get
            ' Checks only the server mode. Unlike isLocalServer, it does not also require
            ' CurrentServerStatus.
            Return (ItemProperty.ServerMode = serverModes.ServerModeInternet)
        End Get
    End Property

    'this function checks if the local server is connected 
    Public ReadOnly Property isLocalServer As Boolean
        Get
            ' Needs both the local server mode and a current server status of True.
            Return (ItemProperty.ServerMode = serverModes.ServerModeLocal And ItemProperty.CurrentServerStatus = True)
        End Get
    End Property

    'new function to see if they are using a demonstration license
    Public ReadOnly Property isDemonstration As Boolean
        Get
            ' VENTSIM_MINE_SETUP also counts as a demonstration licence.
            Return (licenseTypeName() = licenseTypes.DEMONSTRATION) Or (licenseTypeName() = licenseTypes.VENTSIM_MINE_SETUP)
        End Get
    End Property

    Public ReadOnly Property isResearch As Boolean
        Get
            ' Covers the research trial, research and server research types.
            Return (licenseTypeName() = licenseTypes.RESEARCH_TRIAL) Or (licenseTypeName() = licenseTypes.RESEARCH) Or (licenseTypeName() = licenseTypes.SERVER_RESEARCH)
        End Get
    End Property

    Public ReadOnly Property isEducational As Boolean
        Get
            Return (licenseTypeName() = licenseTypes.EDUCATIONAL)
        End Get
    End Property

    Public ReadOnly Property returnLicenseTypeLocal As String
        Get
            Return returnLicenseType(CurrentLicense.LicenseType)
        End Get
    End Property

    Public ReadOnly Property returnVersionTypeLocal As String
        Get
            Return returnVersionType(CurrentLicense.VersionType)
        End Get
    End Property

    Public Property LicenseVersion As SyraVio.versionTypes
        Get
            ' The version is stored as a string. The getter parses it and the setter writes the
            ' string form, so both mappings must agree or values will not round-trip.
            Return FindVersionTypeByString(CurrentLicense.VersionType)
        End Get
        Set(value As versionTypes)
            CurrentLicense.VersionType = returnVersionType(value)
        End Set
    End Property

    Public Function GetActualLicenseVersion() As SyraVio.versionTypes
        ' Derived from version type, maximum connections and maintenance together. It can
        ' therefore differ from LicenseVersion, which reads the version type alone.
        Return Parent.GetLicenseVersion(slicense.versiontype, slicense.maximumconnections, slicense.maintenance)
    End Function

    Public Property ContactEmail As String
        Get
            Return CurrentLicense.LicensEmail
        End Get
        Set(value As String)
            CurrentLicense.LicensEmail = value
        End Set
    End Property

    Friend Property LicensedFlag As Boolean

    Public Property DateIssued As Date
        Get
            Return SavedDateTime
        End Get
        Set(value As Date)
            SavedDateTime = value
        End Set
    End Property

    Public Property DateTrial As Date
        Get
            Return CurrentLicense.ChasmTrialEndDate
        End Get
        Set(value As Date)
            CurrentLicense.ChasmTrialEndDate = value
        End Set
    End Property

    Public Sub Reset()
    End Sub

    Public Function DateExpiry() As Date
        ' Tests only 1, 7, 13 and 19, cast to versionTypes, and the first match wins. The month
        ' offset is the month difference from SavedDateTime to now plus i. For example, a
        ' difference of 10 with i = 7 gives an offset of 17.
        For i = 1 To 24 Step 6
            If Me.IsPartOf(Version:=CType(i, versionTypes)) Then
                Return datemodCHASM.AddMonths(datemodCHASM.MonthDiff(SavedDateTime, Date.Now) + i, SavedDateTime)
            End If
        Next

        ' When none of the tested versions match, the current UTC time is returned.
        Return Date.UtcNow
    End Function

    Public Function DaysToGo() As Integer
        ' MaintenancePeriod is taken as a day count and clamped so the result is never negative. A
        ' period of 365 issued 100 days ago gives 265, and one issued 400 days ago gives 0.
        ' DateDiff counts day boundaries crossed, not full 24-hour spans.
        Return Math.Max((ItemProperty.MaintenancePeriod - DateDiff(DateInterval.Day, CurrentLicense.ChasmIssueDate, Date.UtcNow)), 0)
    End Function

    Public Function RegistrationCodeFull() As String
        Return GenerateRegistrationKey(CurrentLicense)
    End Function

    Public Function LocalLicenseWrite() As Boolean
        ' Always writes to the fixed name ventsim.dat with no USB name.
        Return LocalPermLicenseWrite("ventsim.dat")
    End Function

    Public Function LocalTempLicenseWrite(filename As String) As Boolean
        Return True
    End Function

    Public Function LocalPermLicenseWrite(filename As String, Optional USBName As String = "") As Boolean
        Return True
    End Function

    Public Function LocalTempLicenseRead(filename As String, Optional Silent As Boolean = False) As Boolean
        Return True
    End Function

    Private Function CheckLicenseFile(fileText As String) As Boolean
        Return True
    End Function

    Public Function WriteLicense(licenseName As String) As Boolean
        Return True
    End Function

    Public Function InfoLicenseDelete() As Boolean
        Return True
    End Function

    Public Function LocalLicenseDisable() As Boolean
        Return True
    End Function

    Public Function LocalLicenseDelete() As Boolean
        Return True
    End Function

    Public Function IsLicenseFilePresent(ByRef FileName As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reads the local licence file that LocalLicenseWrite names (ventsim.dat beside the program);
    ''' False when it is absent or its text fails ReadLicense.
    ''' </summary>
    Public Function LocalLicenseRead() As Boolean
        licenseFilePath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ventsim.dat")
        Return File.Exists(licenseFilePath) AndAlso ReadLicense(File.ReadAllText(licenseFilePath))
    End Function

    Public Function LocalLicenseVentlogRead() As Boolean
        Return True
    End Function

    Public Function CheckDateRewind() As Boolean
        Return True
    End Function

    'this may well be obsolete soon
    Public Function CheckTrial() As Boolean
        Return True
    End Function

    Public Function USBLicenseRead() As Boolean
        Return True
    End Function

    Public Function USBCheckIfPresent() As Boolean
        Return True
    End Function

    Public Function USBDelete() As Boolean
        Return True
    End Function

    Public Function InfoRead() As Boolean
        Return True
    End Function

    Public Function InfoWrite() As Boolean
        Return True
    End Function

    Public Function UpdateLicenseServer(itemToUpdate As License) As LicenseResponse

        Return Nothing
    End Function

    Public Function GetNetworkLicenses(license As License) As List(Of License)
        Return Nothing
    End Function

    Public Sub DeleteMultiFluxLicense() 'call from first time activation
    End Sub

    Public Sub WriteMultiFluxLicense() ' this is called from first time activation
    End Sub

    Public Function ReadLicense(license As String, Optional manualActivation As Boolean = False, Optional USBActivation As String = "", Optional USBActivationNew As String = "", Optional silent As Boolean = False) As Boolean
        Return CheckLicenseFormat(license) AndAlso IsValidLicenseText(license)
    End Function

    Public Function ReadLicenseForVentLog(license As String, Optional manualActivation As Boolean = False, Optional USBActivation As String = "", Optional USBActivationNew As String = "", Optional silent As Boolean = False) As Boolean
        Return True
    End Function


    Friend Function ValidateLicenseParts(licenseText As String, mode As Integer, flag As Boolean) As Boolean
        Return True
    End Function

    Public Function GetHashString(plainText As String) As String
        Return GetHashStringLocalStatic(plainText)
    End Function

    Friend Function IsValidLicenseText(licenseText As String) As Boolean
        Return False
    End Function

    Public Function CheckDate(ByRef serverLicense As Licensing.License) As Boolean
        Return True
    End Function

    Public Sub LicenseApplyToVentsim(licenseObject As Licensing.License)
    End Sub


    Public Function LicenseConvertToServerType(lic As Licensing.License) As Licensing.License
        Return Nothing
    End Function

    Public Function GetServerLicense(code As String, Optional reportError As Boolean = True) As Licensing.License
        Return Nothing
    End Function

    Public Function Validate(showMessage As Boolean) As Boolean
        Return True
    End Function

    Public Function ServerLicenseRelease(regoCode As String, Optional ForceRelease As Boolean = False) As Boolean
        Return True
    End Function

    ' function checks the open mail messages, returning the count of non-deleted messages. The countUnread variable is used for opening the menus.
    Public Function GetMailMessages(Optional ByRef countNotDeleted As Integer = 0, Optional ByRef countUnread As Integer = 0) As TypeMailMessages()
        Return Nothing
    End Function

    Friend Function CheckLicenseFormat(licenseText As String) As Boolean
        Return False
    End Function
End Class
End Namespace
