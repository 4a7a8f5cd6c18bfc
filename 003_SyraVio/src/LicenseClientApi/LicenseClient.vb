' Builds licensing requests, passes them to one service object and returns either its responses or
' License data copied out of them. Most request methods fill the caller fields computerCalling,
' userCalling and version from StringHelper's shared values. They then set one filter, token, item
' list or mail field and make a single call on _wsClient. The TypeAction helpers map an action to
' a method name, a filter value or the matching call. GetLicenseCount and GetProductIndex reduce a
' lookup table to one integer. Besides the constructor's stored values, the only state shared
' across calls is _wsClient, whose UseDefaultCredentials GetLicenseCount turns on after its own
' request.
Imports System.Net
Imports SyraVio
Imports StringSupport
Namespace LicenseClientApi
Friend Class LicenseClient
#Region "Fields"
    ''' <summary>
    ''' Every method that sends a request calls through this field, so each of them depends on it
    ''' being set before use.
    ''' </summary>
    Private _wsClient As StringSupport.StringHelper
    Private _launching As Boolean
    Friend ProductCode As Integer
    Friend _readWriteTimeout As Integer
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Stores the product code and timeout exactly as given, with no range check.
    ''' </summary>
    Friend Sub New(ByVal code As Integer, ByVal timeout As Integer)
        ProductCode = code
        _readWriteTimeout = timeout
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Returns the codeValue of the first table entry whose code equals the argument, ignoring case
    ''' by ordinal comparison. For example, "abc" matching an entry "ABC" with codeValue 5 returns
    ''' 5. The argument must not be Nothing, because Equals is called on it.
    ''' </summary>
    Friend Function GetProductIndex(ByVal code As String) As Integer
        Dim product As StringHelper.productAppCode
        Dim needNext As Boolean = False
        Dim returnValue = 0

        For Each product In ResourceLoading.ProductCodeTable.GetProductAppCodes()
            If code.Equals(product.code, StringComparison.OrdinalIgnoreCase) Then
                returnValue = product.codeValue
                needNext = True
            End If
            ' needNext stops the scan at the first match, so if codes repeat, the earliest entry
            ' wins.
            If needNext Then Exit For
        Next

        ' Stays 0 when no entry matches, so callers cannot tell "not found" from an entry whose
        ' value is 0.
        Return returnValue
    End Function

    ''' <summary>
    ''' Maps each action to a service method name; an action value not listed falls out of the
    ''' Select and the function returns Nothing.
    ''' </summary>
    Private Function GetActionMethodName(ByVal action As TypeAction) As String
        Select Case action
            Case TypeAction.get
                Return "getProductID"
            Case TypeAction.verified
                Return "verifiedProductID"
            Case TypeAction.deb
                Return "debProductID"
            Case TypeAction.deleted
                Return "deletedProductID"
            Case TypeAction.borrowed
                Return "borrowedProductID"
            Case TypeAction.returned
                Return "returnedProductID"
        End Select
    End Function

    ''' <summary>
    ''' Chooses the request field that identifies the target of each action: the license code for
    ''' get, verified and deleted, the mail text for deb, and the identifier as text for borrowed
    ''' and returned.
    ''' </summary>
    Private Function GetActionFilter(ByVal action As TypeAction, ByVal request As Licensing.LicenseRequest) As String
        Select Case action
            Case TypeAction.get
                Return request.filterLicenseCode
            Case TypeAction.verified
                Return request.filterLicenseCode
            Case TypeAction.deb
                Return request.mailMessage
            Case TypeAction.deleted
                Return request.filterLicenseCode
            Case TypeAction.borrowed
                ' filterIdentifier is a Nullable(Of Guid), so ToString is called on the nullable
                ' wrapper rather than on a Guid.
                Return request.filterIdentifier.ToString()
            Case TypeAction.returned
                Return request.filterIdentifier.ToString()
        End Select
    End Function

    ''' <summary>
    ''' Returns the same StringHelper.LicensingUrl value that ConfigureClient assigns as a base
    ''' address.
    ''' </summary>
    Friend Function GetMachineId() As String
        Return StringHelper.LicensingUrl
    End Function

    ''' <summary>
    ''' Sets the client's BaseAddress, so relative addresses on it resolve against the licensing
    ''' URL.
    ''' </summary>
    Friend Sub ConfigureClient(ByRef client As WebClient)
        client.BaseAddress = StringHelper.LicensingUrl
    End Sub

    ''' <summary>
    ''' Same action-to-call mapping as GetActionMethodName, but it makes the call; deb goes to
    ''' Recommendation. An unlisted action returns Nothing without calling anything.
    ''' </summary>
    Friend Function SendLicenseAction(ByVal action As TypeAction, ByVal request As Licensing.LicenseRequest) As Licensing.LicenseResponse
        Select Case action
            Case TypeAction.get
                Return _wsClient.LicenseGet(request)
            Case TypeAction.verified
                Return _wsClient.LicenseVerified(request)
            Case TypeAction.deb
                Return _wsClient.Recommendation(request)
            Case TypeAction.deleted
                Return _wsClient.LicenseDelete(request)
            Case TypeAction.borrowed
                Return _wsClient.LicenseBorrowed(request)
            Case TypeAction.returned
                Return _wsClient.LicenseReturned(request)
        End Select
    End Function

    ''' <summary>
    ''' Fetches licenses with LicenseGet and returns only the first one, rebuilt as a separate
    ''' License object through an XML round trip.
    ''' </summary>
    Friend Function RequestLicense(ByVal request As Licensing.LicenseRequest) As Licensing.License
        Dim customer As New Licensing.License()
        Dim response = _wsClient.LicenseGet(request)
        ' Serialize / deserialize
        Dim ms = New System.IO.MemoryStream()
        Dim serializer = New System.Xml.Serialization.XmlSerializer(GetType(Licensing.License))
        ' Reads index 0, so an empty licenses array throws IndexOutOfRangeException and a missing
        ' one throws NullReferenceException.
        serializer.Serialize(ms, response.licenses(0))
        ' Rewinds the stream after writing; without this, Deserialize would start at the end and
        ' find no XML to read.
        ms.Position = 0
        ' Deserialize builds a new License from the XML, so only members that XmlSerializer writes
        ' survive the trip.
        customer = CType(serializer.Deserialize(ms), Licensing.License)
        ms.Close()
        Return customer
    End Function

    ''' <summary>
    ''' Same round trip as RequestLicense, but it copies the whole licenses array from LicenseGet,
    ''' using a License() serializer so the array itself is the root.
    ''' </summary>
    Friend Function QueryLicenses(ByVal request As Licensing.LicenseRequest) As Licensing.License()
        Dim licensesListOrder As Licensing.License() = {New Licensing.License()}
        Dim response = _wsClient.LicenseGet(request)
        ' Serialize / deserialize
        Dim ms = New System.IO.MemoryStream()
        Dim serializer = New System.Xml.Serialization.XmlSerializer(GetType(Licensing.License()))
        serializer.Serialize(ms, response.licenses)
        ms.Position = 0
        licensesListOrder = CType(serializer.Deserialize(ms), Licensing.License())
        ms.Close()
        Return licensesListOrder
    End Function

    ''' <summary>
    ''' Identical to QueryLicenses except the service call is LicenseVerified instead of LicenseGet.
    ''' </summary>
    Friend Function QueryAllLicenses(ByVal request As Licensing.LicenseRequest) As Licensing.License()
        Dim licensesListOrder As Licensing.License() = {New Licensing.License()}
        Dim response = _wsClient.LicenseVerified(request)
        ' Serialize / deserialize
        Dim ms = New System.IO.MemoryStream()
        Dim serializer = New System.Xml.Serialization.XmlSerializer(GetType(Licensing.License()))
        serializer.Serialize(ms, response.licenses)
        ms.Position = 0
        licensesListOrder = CType(serializer.Deserialize(ms), Licensing.License())
        ms.Close()
        Return licensesListOrder
    End Function

    ''' <summary>
    ''' Sends only the caller fields and filterIdentifier through LicenseBorrowed; a Nothing
    ''' identifier is sent as a nil element, as LicenseRequest marks that property nullable.
    ''' </summary>
    Friend Function GetLicenseStatus(ByVal identifier As Guid?) As Licensing.LicenseResponse
        Dim request As New Licensing.LicenseRequest()
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        request.filterIdentifier = identifier
        Return _wsClient.LicenseBorrowed(request)
    End Function

    ''' <summary>
    ''' Sends the token through LicenseReturned, with no other filter set.
    ''' </summary>
    Friend Function ActivateLicense(ByVal token As String) As Licensing.LicenseResponse
        Dim request As New Licensing.LicenseRequest()
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        request.filterToken = token
        Return _wsClient.LicenseReturned(request)
    End Function

    ''' <summary>
    ''' Sends the token through LicenseDelete.
    ''' </summary>
    Friend Function DeactivateLicense(ByVal token As String) As Licensing.LicenseResponse
        Dim request As New Licensing.LicenseRequest()
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        request.filterToken = token
        Return _wsClient.LicenseDelete(request)
    End Function

    ''' <summary>
    ''' Sends the token through LicenseVerified.
    ''' </summary>
    Friend Function BorrowLicense(ByVal token As String) As Licensing.LicenseResponse
        Dim request As New Licensing.LicenseRequest()
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        request.filterToken = token
        Return _wsClient.LicenseVerified(request)
    End Function

    ''' <summary>
    ''' Fills the mail fields of a request and sends it through Recommendation, returning that
    ''' call's result as a Boolean.
    ''' </summary>
    Friend Function SendLicenseEmail(ByVal mailTo As String, ByVal mailToName As String, ByVal mailFrom As String, ByVal mailFromName As String) As Boolean
        Dim recommendation As Licensing.LicenseRequest = New Licensing.LicenseRequest
        recommendation.computerCalling = StringHelper.computerCalling
        recommendation.userCalling = StringHelper.userCalling
        recommendation.version = StringHelper.clientVersion
        recommendation.mailTo = mailTo 'Support e-mail
        recommendation.mailToName = mailToName 'Support name
        recommendation.mailFrom = mailFrom 'Customer e-mail
        recommendation.mailFromName = mailFromName 'Customer name
        ' Builds a fixed report of program name, program version, OS string, OS version and build
        ' date, one "--- " line each, joined by vbNewLine. The Recommendation and End of
        ' Recommendation labels are concatenated with no text or line break between them.
        recommendation.mailMessage = "--- Program: " & StringHelper.programName & vbNewLine &
               "--- Program Version: " & StringHelper.programVersion & vbNewLine &
               "--- OS: " & System.Environment.OSVersion.ToString & vbNewLine &
               "--- OS Version: " & StringHelper.OsForLicense & vbNewLine &
               "--- Recommendation: " &
               "--- End of Recommendation: " & vbNewLine &
               "--- ServerSyraVio Version " & StringHelper.buildDate
        Return _wsClient.Recommendation(recommendation)
    End Function

    ''' <summary>
    ''' Sends the whole array as Items in one Licensing call; the array reference is passed as is.
    ''' </summary>
    Friend Function SubmitLicenses(ByVal licenses As Licensing.License()) As Licensing.LicenseResponse
        Dim request As New Licensing.LicenseRequest()
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        request.Items = licenses
        Return _wsClient.Licensing(request)
    End Function

    Friend Function ReturnLicense(ByVal license As Licensing.License) As Licensing.LicenseResponse
        Dim request As New Licensing.LicenseRequest()
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        ' Wraps the single license in a one-element array, because Items is an array.
        request.Items = {license}
        Return _wsClient.LicenseSend(request)
    End Function

    Friend Function ReleaseLicense(ByVal license As Licensing.License) As Licensing.LicenseResponse
        Dim request As New Licensing.LicenseRequest()
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        ' Identifies the license to the service only by its identifier; none of its other data
        ' goes into the request.
        request.filterIdentifier = license.identifier
        Return _wsClient.LicenseModified(request)
    End Function

    ''' <summary>
    ''' Asks MaxLicenseNumber for the concurrent-consumer table and returns the license count for
    ''' the first entry whose program code appears in this program's version string. It returns 0
    ''' when no entry matches.
    ''' </summary>
    Friend Function GetLicenseCount() As Integer
        Dim consumer As StringHelper.concurrentConsumer
        Dim nrConcurrentConsumers As Integer = 0
        Dim needNext As Boolean = False

        Dim request As Licensing.LicenseRequest = New Licensing.LicenseRequest
        request.computerCalling = StringHelper.computerCalling
        request.userCalling = StringHelper.userCalling
        request.version = StringHelper.clientVersion
        Dim response As Licensing.LicenseResponse = _wsClient.MaxLicenseNumber(request)

        For Each consumer In response.concurrentConsumers
            ' This is a case-insensitive substring test, not equality. For example, programVersion
            ' "Pro 2.1" with programCodeValue "pro" matches, while the code "Pro3" would not.
            If StringHelper.programVersion.ToUpper.Contains(consumer.programCodeValue.ToUpper) 'Not use matches see ticket #0001556
                ' A count of 0 is treated as 1, so a matching entry never yields 0. A count of 3
                ' returns 3.
                If consumer.licenseCountValue = 0 Then
                    nrConcurrentConsumers = 1
                Else
                    nrConcurrentConsumers = consumer.licenseCountValue
                End If
                needNext = True
            End If
            If needNext Then Exit For
        Next

        ' Set only after MaxLicenseNumber returns, so it affects later calls on _wsClient and not
        ' this one.
        _wsClient.UseDefaultCredentials = True

        Return nrConcurrentConsumers
    End Function
#End Region

End Class
End Namespace
