' Stand-in for StringSupport.StringHelper, the licence web service's client: there is no service
' here, so every call refuses (throws WebException). Machine, user and version strings come from
' the running machine and program.
Imports System.Net
Imports System.Reflection

Namespace StringSupport
    Public Class StringHelper
        Public Structure productAppCode
            Public code As String
            Public codeValue As Integer
        End Structure

        Public Structure concurrentConsumer
            Public programCodeValue As String
            Public licenseCountValue As Integer
        End Structure

        Private Shared ReadOnly program As Assembly = If(Assembly.GetEntryAssembly(), Assembly.GetExecutingAssembly())
        Public Shared LicensingUrl As String
        Public Shared ReadOnly computerCalling As String = Environment.MachineName
        Public Shared ReadOnly userCalling As String = Environment.UserName
        Public Shared ReadOnly programName As String = program.GetName().Name
        Public Shared ReadOnly programVersion As String = program.GetName().Version.ToString()
        Public Shared ReadOnly clientVersion As String = programVersion
        Public Shared ReadOnly OsForLicense As String = Environment.OSVersion.VersionString
        Public Shared ReadOnly buildDate As String = IO.File.GetLastWriteTime(program.Location).ToString("yyyy-MM-dd")
        Public UseDefaultCredentials As Boolean

        Private Shared Function Refuse() As Object
            Throw New WebException("The licence service refused the call.")
        End Function

        Public Function LicenseGet(request As Object) As Object
            Return Refuse()
        End Function

        Public Function LicenseVerified(request As Object) As Object
            Return Refuse()
        End Function

        Public Function LicenseDelete(request As Object) As Object
            Return Refuse()
        End Function

        Public Function LicenseBorrowed(request As Object) As Object
            Return Refuse()
        End Function

        Public Function LicenseReturned(request As Object) As Object
            Return Refuse()
        End Function

        Public Function LicenseSend(request As Object) As Object
            Return Refuse()
        End Function

        Public Function LicenseModified(request As Object) As Object
            Return Refuse()
        End Function

        Public Function Licensing(request As Object) As Object
            Return Refuse()
        End Function

        Public Function Recommendation(request As Object) As Object
            Return Refuse()
        End Function

        Public Function MaxLicenseNumber(request As Object) As Object
            Return Refuse()
        End Function
    End Class
End Namespace
