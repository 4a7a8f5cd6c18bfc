Namespace SyraVio.Licensing
    ''' <summary>
    ''' A licence record, as the licence service sends it (XML-serializable), and the base of the
    ''' licence manager, whose checks read CurrentLicense. Type and version are stored as text.
    ''' </summary>
    Public Class License
        Public identifier As Guid?
        Public LicenseCode As String
        Public LicensePassword As String
        Public LicensEmail As String
        Public CompanyName As String
        Public SiteName As String
        Public SiteNumber As Integer
        Public MaximumConnections As Integer
        Public Status As String
        Public LicenseType As String
        Public VersionType As String
        Public OptionNumber As Integer
        Public MaintenancePeriod As Integer
        Public ChasmIssueDate As Date
        Public ChasmTrialEndDate As Date
        Public ServerMode As serverModes
        Public CurrentServerStatus As Boolean
        <Xml.Serialization.XmlIgnore> Public CurrentLicense As License
        <Xml.Serialization.XmlIgnore> Public Parent As Object
        <Xml.Serialization.XmlIgnore> Public slicense As Object

        ''' <summary>
        ''' The settings of the current licence (server mode and status, maintenance period).
        ''' </summary>
        Public ReadOnly Property ItemProperty As License
            Get
                Return CurrentLicense
            End Get
        End Property

        ''' <summary>
        ''' Maps a type name (any case) or number to the licence type; anything else is DONTKNOW.
        ''' </summary>
        Public Function FindLicenseTypeByString(text As String) As licenseTypes
            Return FindDefinedMember(text, licenseTypes.DONTKNOW)
        End Function

        Public Function FindVersionTypeByString(text As String) As versionTypes
            Return FindDefinedMember(text, versionTypes.DONTKNOW)
        End Function

        ''' <summary>
        ''' A single member's name (any case) or number; a comma list or an undefined number gives dontKnow.
        ''' </summary>
        Private Shared Function FindDefinedMember(Of T As Structure)(text As String, dontKnow As T) As T
            Dim result As T
            Return If(InStr(text, ",") = 0 AndAlso [Enum].TryParse(text, True, result) AndAlso [Enum].IsDefined(GetType(T), result), result, dontKnow)
        End Function

        Public Function returnLicenseType(text As String) As String
            Return FindLicenseTypeByString(text).ToString()
        End Function

        ''' <summary>
        ''' The stored text of a version; a versionTypes argument arrives as its number.
        ''' </summary>
        Public Function returnVersionType(text As String) As String
            Return FindVersionTypeByString(text).ToString()
        End Function

        Public Function IsPartOf(Version As versionTypes) As Boolean
            Return FindVersionTypeByString(CurrentLicense.VersionType) = Version
        End Function

        Public Function ToLicense() As String
        End Function

        Public Function GenerateRegistrationKey(license As License) As String
        End Function

        Public Shared Function GetHashStringLocalStatic(plainText As String) As String
        End Function
    End Class

    Public Class LicenseResponse
        Public licenses As License()
        Public concurrentConsumers As StringSupport.StringHelper.concurrentConsumer()
    End Class

    Public Delegate Sub MaxLicenseNumberCompletedEventHandler(sender As Object, e As MaxLicenseNumberCompletedEventArgs)

    Public Class MaxLicenseNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Friend Sub New(results As Object(), exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Module LicensingOptions
        Public CustomScheme As Boolean
    End Module
End Namespace
