' Defines a SOAP client for the licensing service and the request type it sends. The client, based
' on SoapHttpClientProtocol, takes its endpoint from StringHelper.LicensingUrl. It offers
' MaxLicenseNumber as a blocking call through Invoke and as an asynchronous call through
' InvokeAsync whose completion raises MaxLicenseNumberCompleted. Its Url and UseDefaultCredentials
' properties share one flag: default credentials turn on for a localhost endpoint on port 1024 or
' above and turn off when the URL moves away from one, unless code set them itself. LicenseRequest
' is an XML-serializable bag of caller, filter, mail and license-item fields with no logic.
Namespace SyraVio.Licensing
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="LicensingSoap", [Namespace]:="http://licensing.example/license/")> _
    Public Class Licensing
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Created on the first asynchronous call and reused by every later one, so only one
        ''' delegate instance ever exists per client.
        ''' </summary>
        Private MaxLicenseNumberOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once credentials were chosen by code rather than by the local-endpoint rule; the
        ''' Url setter consults it before changing anything.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        '''<remarks/>
        Public Sub New()
            ' The base is set up first; the following Url assignment then runs through the
            ' shadowing setter below.
            MyBase.New()
            Me.Url = StringSupport.StringHelper.LicensingUrl
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Left False so that a later switch to a non-local URL can undo the automatic
                ' setting.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local start URL the flag is set, so Url changes never touch
                ' credentials afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Declared Overloads, so it hides the base property instead of overriding it; code holding
        ''' a base-typed reference skips the credential logic here.
        ''' </summary>
        Public Overloads Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three hold: the current URL is local,
                ' credentials were set automatically, and the new URL is not local. A move from
                ' localhost:8080 to a remote host clears them, while remote-to-remote leaves them
                ' alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the test because the test reads the old URL from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Also hides the base property, so only assignments made through this type mark the choice
        ''' as explicit.
        ''' </summary>
        Public Overloads Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the Url setter never resets credentials for this instance again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        '''<remarks/>
        Public Event MaxLicenseNumberCompleted As MaxLicenseNumberCompletedEventHandler

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://licensing.example/license/MaxLicenseNumber", RequestNamespace:="http://licensing.example/license/", ResponseNamespace:="http://licensing.example/license/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MaxLicenseNumber(ByVal request As LicenseRequest) As LicenseResponse
            ' Sends the request as the single parameter and casts the first result. A SOAP fault
            ' from the service is raised by Invoke as an exception, so nothing is returned in that
            ' case.
            Dim results() As Object = Me.Invoke("MaxLicenseNumber", New Object() {request})
            Return CType(results(0),LicenseResponse)
        End Function

        '''<remarks/>
        Public Overloads Sub MaxLicenseNumberAsync(ByVal request As LicenseRequest)
            ' Forwards with a Nothing user state; completion handlers then receive Nothing as
            ' UserState.
            Me.MaxLicenseNumberAsync(request, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MaxLicenseNumberAsync(ByVal request As LicenseRequest, ByVal userState As Object)
            ' Lazily binds the completion handler once instead of creating a delegate on every
            ' call.
            If (Me.MaxLicenseNumberOperationCompleted Is Nothing) Then
                Me.MaxLicenseNumberOperationCompleted = AddressOf Me.OnMaxLicenseNumberOperationCompleted
            End If
            ' Returns at once; the result arrives later through
            ' OnMaxLicenseNumberOperationCompleted.
            Me.InvokeAsync("MaxLicenseNumber", New Object() {request}, Me.MaxLicenseNumberOperationCompleted, userState)
        End Sub

        Private Sub OnMaxLicenseNumberOperationCompleted(ByVal arg As Object)
            ' MaxLicenseNumberCompletedEvent is the backing delegate of the event; when it is
            ' Nothing, no handler is attached and no event args are built.
            If (Not (Me.MaxLicenseNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into typed args, so handlers
                ' should check Error and Cancelled before reading the result.
                RaiseEvent MaxLicenseNumberCompleted(Me, New MaxLicenseNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes through to the base; the userState must be the one given to
            ' MaxLicenseNumberAsync for that call to be found.
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string returns False before a Uri is built, since constructing
            ' one from either would throw.
            If ((url Is Nothing)  _
                        OrElse (url = String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL string throws UriFormatException here rather than
            ' returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://licensing.example/license/")> _
    Public Class LicenseRequest

        ''' <summary>
        ''' Every property below is a plain get and set over one of these fields, with no validation
        ''' or defaults.
        ''' </summary>
        Private itemsField() As License

        Private filterLicenseCodeField As String

        Private filterResellerField As String

        Private filterCompanyField As String

        Private filterSiteNameField As String

        ''' <summary>
        ''' Nullable, so "no identifier" is a real state distinct from any Guid value.
        ''' </summary>
        Private filterIdentifierField As System.Nullable(Of System.Guid)

        Private filterTokenField As String

        ''' <summary>
        ''' The mail fields are filled only by mail requests; string fields left as Nothing are
        ''' omitted from the serialized XML.
        ''' </summary>
        Private mailSubjectField As String

        Private mailMessageField As String

        Private mailFromField As String

        Private mailToField As String

        Private mailToNameField As String

        Private mailFromNameField As String

        ''' <summary>
        ''' Being a Boolean, this field is always serialized and is sent as False unless set.
        ''' </summary>
        Private mailHTMLField As Boolean

        Private mailReplyToField As String

        ''' <summary>
        ''' The caller fields computerCalling, userCalling and version are filled from StringHelper
        ''' by each LicenseClient method that builds its own request.
        ''' </summary>
        Private computerCallingField As String

        Private userCallingField As String

        Private versionField As String

        Private macField As String

        Private programVersionField As String

        Private requesterField As String

        Private callerStatusField As Boolean

        '''<remarks/>
        Public Property Items() As License()
            Get
                ' Returns the stored array reference itself, so later changes to that array by the
                ' caller show up when the request is serialized.
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property filterLicenseCode() As String
            Get
                Return Me.filterLicenseCodeField
            End Get
            Set
                Me.filterLicenseCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property filterReseller() As String
            Get
                Return Me.filterResellerField
            End Get
            Set
                Me.filterResellerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property filterCompany() As String
            Get
                Return Me.filterCompanyField
            End Get
            Set
                Me.filterCompanyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property filterSiteName() As String
            Get
                Return Me.filterSiteNameField
            End Get
            Set
                Me.filterSiteNameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property filterIdentifier() As System.Nullable(Of System.Guid)
            Get
                Return Me.filterIdentifierField
            End Get
            Set
                ' Assigning Nothing clears the filter; there is no check that a Guid is present.
                Me.filterIdentifierField = value
            End Set
        End Property

        '''<remarks/>
        Public Property filterToken() As String
            Get
                Return Me.filterTokenField
            End Get
            Set
                Me.filterTokenField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailSubject() As String
            Get
                Return Me.mailSubjectField
            End Get
            Set
                Me.mailSubjectField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailMessage() As String
            Get
                Return Me.mailMessageField
            End Get
            Set
                Me.mailMessageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailFrom() As String
            Get
                Return Me.mailFromField
            End Get
            Set
                Me.mailFromField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailTo() As String
            Get
                Return Me.mailToField
            End Get
            Set
                Me.mailToField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailToName() As String
            Get
                Return Me.mailToNameField
            End Get
            Set
                Me.mailToNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailFromName() As String
            Get
                Return Me.mailFromNameField
            End Get
            Set
                Me.mailFromNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailHTML() As Boolean
            Get
                ' Like callerStatus, a value-type property that is always emitted, defaulting to
                ' False.
                Return Me.mailHTMLField
            End Get
            Set
                Me.mailHTMLField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mailReplyTo() As String
            Get
                Return Me.mailReplyToField
            End Get
            Set
                Me.mailReplyToField = value
            End Set
        End Property

        '''<remarks/>
        Public Property computerCalling() As String
            Get
                Return Me.computerCallingField
            End Get
            Set
                Me.computerCallingField = value
            End Set
        End Property

        '''<remarks/>
        Public Property userCalling() As String
            Get
                Return Me.userCallingField
            End Get
            Set
                Me.userCallingField = value
            End Set
        End Property

        '''<remarks/>
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mac() As String
            Get
                Return Me.macField
            End Get
            Set
                Me.macField = value
            End Set
        End Property

        '''<remarks/>
        Public Property programVersion() As String
            Get
                Return Me.programVersionField
            End Get
            Set
                Me.programVersionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property requester() As String
            Get
                Return Me.requesterField
            End Get
            Set
                Me.requesterField = value
            End Set
        End Property

        '''<remarks/>
        Public Property callerStatus() As Boolean
            Get
                Return Me.callerStatusField
            End Get
            Set
                ' Stored without any check; the server sees whatever Boolean was last assigned.
                Me.callerStatusField = value
            End Set
        End Property
    End Class

End Namespace
