' Creates a company-and-application folder under the machine-wide common application data folder.
' The constructor keeps the two names and creates the folder at once. CompanyFolderPath is the
' parent of ApplicationFolderPath, and ToString returns ApplicationFolderPath.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization
Imports System.Security
Public Class CommonApplicationData

    Private _multiUserCompanyFolder As String

    Private _multiUserApplicationFolder As String

    ''' <summary>
    ''' Read once and shared by every instance; both path properties start from it.
    ''' </summary>
    Private Shared ReadOnly _settingsFolder As String = Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)

    Public Sub New(ByVal companyFolder As String, ByVal applicationFolder As String)

        Me.New(companyFolder, applicationFolder, False)

    End Sub

    Public Sub New(ByVal companyFolder As String, ByVal applicationFolder As String, ByVal allUsers As Boolean)

        MyBase.New()

        Me.SetFolderScope(allUsers)

        If Not companyFolder Is Nothing Then

            ' A name shorter than two characters is ignored, so the field stays Nothing and joins
            ' as an empty string. "A" then gives a path ending in a bare separator.
            If companyFolder.Length > 1 Then

                Me._multiUserCompanyFolder = companyFolder

            End If

        End If

        If Not applicationFolder Is Nothing Then

            If applicationFolder.Length > 1 Then

                Me._multiUserApplicationFolder = applicationFolder

            End If

        End If

        ' Creates any missing parent folders too, and leaves existing ones as they are.
        Directory.CreateDirectory(Me.ApplicationFolderPath)

    End Sub

    Public ReadOnly Property ApplicationFolderPath() As String
        Get

            ' For company "Co" and application "App", this gives the settings folder followed
            ' by \Co\App (/Co/App under Mono on Linux).
            Return Me.CompanyFolderPath & Path.DirectorySeparatorChar & Me._multiUserApplicationFolder

        End Get
    End Property

    Public ReadOnly Property CompanyFolderPath() As String
        Get

            Return CommonApplicationData._settingsFolder & Path.DirectorySeparatorChar & Me._multiUserCompanyFolder

        End Get
    End Property

    Private Sub SetFolderScope(ByVal allUsers As Boolean)

    End Sub

    Public Overrides Function ToString() As String

        Return ApplicationFolderPath

    End Function


End Class
