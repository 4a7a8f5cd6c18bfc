' Reports the local machine's network membership through netapi32. NetGetJoinInformation yields a
' name buffer and a JoinInfo status, NetServerEnum lists servers, and NetApiBufferFree releases
' what either allocates. One shared instance is built through the private constructor when the
' type is first used, and GetInstance hands it out. Per-instance fields hold a machine name,
' domain name and join status. Shared methods cover domain names, identifier parts, local
' addresses, adapters and shares.
Imports System.Management
Imports System.Runtime.InteropServices


Namespace NetworkInterop
Friend NotInheritable Class NetworkJoinInfo

#Region " Statics "

    #Region " Fields "

    ''' <summary>
    ''' Shared initializers run in textual order, so this is already String.Empty when instanceValue
    ''' below calls the private constructor.
    ''' </summary>
    Private Shared settingValue As String = String.Empty

    ''' <summary>
    ''' Created once per application domain during type initialization; the public String
    ''' constructor can still make other instances.
    ''' </summary>
    Private Shared instanceValue As New NetworkJoinInfo

    ''' <summary>
    ''' These three fields are per instance, unlike the shared fields above.
    ''' </summary>
    Private machineName As String
    Private domainName As String
    Private joinStatus As JoinInfo
    #End Region

    #Region " P/Invoke "

''' <summary>
''' Passing Nothing as server queries the local computer. It returns 0 on success, after which
''' buffer points to a name string that must be released with NetApiBufferFree.
''' </summary>
<DllImport("netapi32.dll", EntryPoint:="NetGetJoinInformation", CharSet:=CharSet.Unicode, SetLastError:=True)> _
 Public Shared Function NetGetJoinInformation(ByVal server As String, ByRef buffer As IntPtr, ByRef status As JoinInfo) As Int32
    End Function

<DllImport("netapi32.dll", EntryPoint:="NetApiBufferFree", SetLastError:=True)> _
 Public Shared Function NetApiBufferFree(ByVal buffer As IntPtr) As Integer
    End Function

''' <summary>
''' PrefMaxLen of -1 lets the API allocate as much as it needs. ResumeHandle carries the position
''' between calls when not all entries fit, and BufPtr is freed with NetApiBufferFree.
''' </summary>
Public Declare Unicode Function NetServerEnum Lib "netapi32.dll" (ByVal ServerType As Integer, ByVal Level As Integer, ByRef BufPtr As IntPtr, ByVal PrefMaxLen As Integer, ByRef EntriesRead As Integer, ByRef TotalEntries As Integer, ByVal ServerTypes As Integer, ByVal Domain As String, ByRef ResumeHandle As Integer) As Integer

Public Declare Ansi Function NetApiBufferFree Lib "netapi32.dll" (ByVal BufPtr As Integer) As Integer

    #End Region

#End Region

    Public ReadOnly Property ReadSettingCode(ByVal key As String) As Integer
        Get
        End Get
    End Property

    Public ReadOnly Property GetSettingText(ByVal flag As Boolean) As String
        Get
        End Get
    End Property

    #Region " Public Methods "

    Friend Shared Function GetDomainNames(ByVal flag As Boolean) As String()
    End Function


    Friend Shared Function GetDomainName(ByVal flag As Boolean) As String
    End Function


    Friend Function GetValueCode(ByVal value As String) As Integer
    End Function

    #Region " UUID "


    Private Shared Function GetHash(ByVal value As String) As String
    End Function

    Private Shared Function GetHexString(ByVal bytes As Byte()) As String
    End Function

    Private Shared Function QueryIdentifier(ByVal value As String, ByVal propertyName As String, ByVal condition As String) As String
    End Function

    Private Shared Function QueryIdentifier(ByVal value As String, ByVal propertyName As String) As String
    End Function

    Private Shared Function GetIdentifierPart1() As String
    End Function

    Private Shared Function GetIdentifierPart2() As String
    End Function

    Private Shared Function GetIdentifierPart3() As String
    End Function

    Private Shared Function GetIdentifierPart4() As String
    End Function

    Private Shared Function GetIdentifierPart5() As String
    End Function

    Private Shared Function GetIdentifierPart6() As String
    End Function

    #End Region

    Public Shared Function GetLocalIpText() As String
    End Function

    Public Shared Function GetHostDescription() As String
    End Function


    Public Shared Function GetNetworkAdapters() As ArrayList
    End Function


    Public Shared Function GetShareList() As ArrayList
    End Function

    #End Region

#Region " Constructors "

    ''' <summary>
    ''' Public, so each use of New with a string gives a separate object from the shared one
    ''' returned by GetInstance.
    ''' </summary>
    Sub New(ByVal value As String)
        MyBase.New()
    End Sub

    Private Sub New()
    End Sub

#End Region

#Region " Properties "

    Public Shared ReadOnly Property GetInstance() As NetworkJoinInfo
        Get
        End Get
    End Property

    Public ReadOnly Property GetDisplayName() As String
        Get
        End Get
    End Property

    Public ReadOnly Property GetDomainStatus() As String
        Get
        End Get
    End Property

    Public ReadOnly Property GetJoinInfo() As JoinInfo
        Get
        End Get
    End Property

#End Region

#Region " Public Methods "

    Private Sub LoadJoinInformation()
    End Sub

    Public Overrides Function ToString() As String
    End Function

#End Region

    ''' <summary>
    ''' Values follow the native join status: unknown is 0, then implicitly unjoined 1, workgroup 2,
    ''' domain 3.
    ''' </summary>
    Enum JoinInfo
        netSetupUnknownStatus = 0
        netSetupUnjoined
        netSetupWorkgroupName
        netSetupDomainName
    End Enum

End Class
End Namespace
