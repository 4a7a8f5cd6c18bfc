Imports SyraVio
Imports StringSupport
Imports Bootstrap
Imports SharpDX
Imports System.Reflection
Imports LicenseClientApi
Imports Startup
Imports Dialogs
Imports NetworkInterop
Imports ResourceLoading

Namespace Globals
    ''' <summary>
    ''' Every field here is shared by the whole process. The initializers below run together the
    ''' first time any member of the module is used.
    ''' </summary>
    Module AppState
        Private cachedCompanyName As String

#Region "Properties"
        Public Events As EventRaiser = New EventRaiser()

        Friend Settings As LicenseSettings = New LicenseSettings()
        Friend LicenseManager As ClsLicenseManager = New ClsLicenseManager(My.Resources.VentsimVisual, "", 1, 9)
        Friend LicenseService As StringHelper = New StringHelper()
        Friend ConfigReader As Bootstrap.ConfigReader = New Bootstrap.ConfigReader()
        Friend LicenseClient As LicenseClient = New LicenseClient(1, 2)
        ''' <summary>
        ''' If creating the Direct3D 9 object throws, the module's type initializer fails, and every
        ''' later access to AppState throws TypeInitializationException.
        ''' </summary>
        Friend GraphicsDevice As SharpDX.Direct3D9.Direct3D = New SharpDX.Direct3D9.Direct3D()
        Friend ProductKey As String
        Friend ProductCode As String
        Friend LicenseServer As String
        Friend LicenseFilePath As String
        Friend LicenseCode As String
        Friend ExpiryDate As DateTime
        Friend ScaleFactor As Single
        ''' <summary>
        ''' The message and URL fields start as "" so callers can concatenate or compare them
        ''' without a null check. Fields with no initializer start as Nothing.
        ''' </summary>
        Friend TrialMessage As String = ""
        Friend ActivationMessage As String = ""
' ReSharper disable once InconsistentNaming
        Friend ErrorMessage As String = ""
        Friend AboutText As String = My.Resources.About
        Private lastMessage As String
' ReSharper disable once InconsistentNaming
        Public EnableLogging As Boolean
        Friend HelpUrl As String = ""
        Friend SupportUrl As String = ""
        Friend WebsiteUrl As String = ""
        Friend PurchaseUrl As String = ""
        Friend ContactEmail As String
        Friend CompanyName As String
        Friend ProductVersion As String
        Friend LicenseUrl As String = ""
        Friend UserName As String
        Friend IsRegistered As Boolean
        Friend MachineId As String
        Friend TrialDays As Integer
        Friend CustomData As String = ""
        Friend JoinInfo As NetworkJoinInfo
        Friend IsTrial As Boolean = False
        Friend CurrentLanguage As LanguageCode

        ''' <summary>
        ''' Gets the language that was used to install this software
        ''' </summary>
        ''' <remarks></remarks>
' ReSharper disable once UnusedMember.Friend
        <System.ComponentModel.DefaultValue(0), System.ComponentModel.Description("InstallLanguage"), System.ComponentModel.Category("VentsimSystem")>
        Friend ReadOnly Property InstallLanguage() As LanguageCode
            Get
                ' Callers always get Nothing, which is the default of the return type. This
                ' matches the DefaultValue(0) attribute shown to property grids.
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Gets the installer name used to install Ventsim
        ''' </summary>
        ''' <remarks></remarks>
' ReSharper disable once UnusedMember.Friend
        <System.ComponentModel.Description("Installer"), System.ComponentModel.Category("VentsimSystem"), System.ComponentModel.DefaultValue(0)>
        Friend ReadOnly Property Installer() As InstallerInfo
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' User defined language
        ''' </summary>
        ''' <remarks></remarks>
' ReSharper disable once MemberCanBePrivate.Friend
        Friend Property languageUser As LanguageCode
            Get
                ' The setter discards its value, so reading this property after setting it still
                ' returns Nothing.
                Return Nothing
            End Get

            Set(value As LanguageCode)

            End Set
        End Property

        ''' <summary>
        ''' Is 64bit version selected
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Is64BitSelected() As Boolean
            ' Returns True whatever platform the process runs on.
            Return True
        End Function


' ReSharper disable once InconsistentNaming
        Public CurrentInstaller As InstallerInfo

#End Region
#Region "Public Methods"

' ReSharper disable once UnusedMember.Friend
        Friend Function GetDisplayName() As String

            Return Nothing
        End Function


        ''' <summary>
        ''' Returns Nothing for every index, including negative or out-of-range ones.
        ''' </summary>
        Friend Function GetResourceString(ByVal index As Integer) As String


            Return Nothing
        End Function

        ''' <summary>
        ''' Replaces the xml string relating to a phrase translated in a particular language with a replacement translation. Used to add extra phrases
        ''' to the program on the fly with a language change. If the xpath exist in the string, it is replaced with the value input in replacement
        ''' </summary>
        ''' <param name="text">xml string from a resource file where the value is all languages versions of a phrase.</param>
        ''' <param name="xpath">the language portion of the xml file for a phrase</param>
        ''' <param name="replacement">The phrase to be put in place of the xpath language</param>
        ''' <remarks></remarks>
' ReSharper disable once UnusedMember.Friend
        Friend Function FormatMessage(ByVal text As String, ByVal xpath As String, ByVal replacement As String) As String
            ' Returns Nothing rather than the input text, whether or not xpath occurs in it.
            Return Nothing

        End Function

#End Region


        ''' <summary>
        ''' Nothing converts to the zero value of MsgBoxResult, which matches none of its named
        ''' results. A test against MsgBoxResult.Ok is therefore False.
        ''' </summary>
        Friend Function ShowMessage(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly _
                                                , Optional ByVal title As String = "") As MsgBoxResult
            Return Nothing
        End Function

        ''' <summary>
        ''' Returns Nothing, so callers must check the result before reading its members.
        ''' </summary>
        Public Function GetLicenseState() As NetworkJoinInfo
            Return Nothing
        End Function

        ''' <summary>
        ''' Returns Nothing instead of the CompanyName field.
        ''' </summary>
        Public Function GetCompanyName() As String
            Return Nothing
        End Function

        ''' <summary>
        ''' The value is not stored, so CustomData keeps its initial "".
        ''' </summary>
        Public Sub SetCustomData(ByVal value As String)
        End Sub

    End Module
End Namespace
