' Declares the native structures and entry points for walking Windows devices through SetupAPI,
' the configuration manager and raw device handles, and exposes methods that return device
' records, device id strings and interface path strings. A SetupAPI walk starts with a device
' information set from SetupDiGetClassDevs. It then enumerates members or interfaces by an index
' starting at zero, and reads details, ids and registry properties against the DeviceInfoData each
' step fills. It must end with SetupDiDestroyDeviceInfoList on that set. Handles from CreateFile
' are paired with CloseHandle, and DeviceIoControl takes the open handle between them.
#Region " Imports "

Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Text

#End Region

Namespace DeviceEnumeration
''' <summary>
''' The class has no fields, so each call depends only on its arguments and on native state.
''' </summary>
Friend Class DeviceEnumerator

    #Region " P/Invoke "

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Size must be set to Marshal.SizeOf of this structure before it is passed to any SetupDi
    ''' call, or the call fails; the API fills the other fields.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure DeviceInfoData
        Public Size As Integer
        Public ClassGuid As Guid
        Public DeviceInstance As IntPtr
        Public Reserved As Integer
    End Structure


    <StructLayout(LayoutKind.Sequential)> _
    Private Structure ParentNodeInfo
        Public Size As Int32
        Public Node As DeviceNodeRef

    End Structure


    ''' <summary>
    ''' The same Size rule as DeviceInfoData applies. SetupDiEnumDeviceInterfaces fills the rest,
    ''' and the filled value is then passed ByRef to SetupDiGetDeviceInterfaceDetail.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure DeviceInterfaceData
        Public Size As Integer
        Public InterfaceClassGuid As Guid
        Public Flags As Integer
        Public Reserved As IntPtr
    End Structure


    ''' <summary>
    ''' A 4-byte Size followed by the 8-byte ValueDescriptor makes 12 bytes with no padding.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure RegistryValueInfo
        Public Size As Int32
        Public Descriptor As ValueDescriptor

    End Structure

    ''' <summary>
    ''' Two bytes at offsets 0 and 1 and three Int16 values at 2, 4 and 6 give an 8-byte block with
    ''' no padding.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure ValueDescriptor
        #Region " Fields "

        Public Field1 As Byte

        Public Field2 As Byte

        Public Field3 As Int16

        Public Field4 As Int16

        Public Field5 As Int16

        #End Region

    End Structure


    ''' <summary>
    ''' Pack:=1 removes padding, so the size is 4 + 18 + 3 + 2 + 8 = 35 bytes; Size:=0 lets the
    ''' fields alone set it.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1, Size:=0)> _
    Private Structure ExtendedDeviceInfo
        #Region " Fields "

#Disable Warning CC1005 
        Public Size As Int32
        Public DeviceId As ExtendedDeviceId

        Public Field1 As Byte
        Public Field2 As Byte
        Public Field3 As Byte

        Public Field4 As Int16

        Public Field5 As Int32
        Public Field6 As Int32
#Enable Warning CC1005 
        #End Region

    End Structure

    ''' <summary>
    ''' Name is 2048 characters wide including its terminating null, so at most 2047 characters
    ''' survive marshaling.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure DeviceNameBuffer
        #Region " Fields "
        Public Size As Int32
        Public Length As Int32
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=2048)> _
        Public Name As String

        #End Region

    End Structure

    ''' <summary>
    ''' With Pack:=1, ten single bytes and four Int16 values total 10 + 8 = 18 bytes, the figure
    ''' ExtendedDeviceInfo's size depends on.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1, Size:=0)> _
    Private Structure ExtendedDeviceId
        #Region " Fields "

#Disable Warning CC1005 
        Public Field1 As Byte
        Public Field2 As Byte
        Public Field3 As Int16
        Public Field4 As Byte
        Public Field5 As Byte
        Public Field6 As Byte
        Public Field7 As Byte
        Public Field8 As Int16
        Public Field9 As Int16
        Public Field10 As Int16
        Public Field11 As Byte
        Public Field12 As Byte
        Public Field13 As Byte
        Public Field14 As Byte
#Enable Warning CC1005 
        #End Region


    End Structure


    <StructLayout(LayoutKind.Sequential)> _
    Private Structure DeviceIdInfo
        Public Field1 As Int32
        Public Field2 As Int32
        Public Field3 As Int32


    End Structure


    ''' <summary>
    ''' Size must hold the size the API expects for the native fixed header, not Marshal.SizeOf of
    ''' this whole structure. detailSize bounds how much of the 2048-character path buffer the API
    ''' may write.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure DeviceInterfaceDetail
        Public Size As Int32
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=2048)> _
        Public DevicePath As String
    End Structure

    ''' <summary>
    ''' Description holds up to 254 characters plus its terminating null.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure DeviceDescriptionInfo
        Public Field1 As Byte
        Public Field2 As Byte

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=255)> _
        Public Description As String

    End Structure

    ''' <summary>
    ''' Pack:=1 gives 1 + 1 + 1 + 2 + 1 + 1 + 64 = 71 bytes. Data must hold exactly 64 elements when
    ''' marshaled, since ByValArray copies SizeConst elements.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure HardwareIdBlock
        #Region " Fields "

#Disable Warning CC1005 
        Public Field1 As Byte
        Public Field2 As Byte
        Public Field3 As Byte
        Public Field4 As Int16
        Public Field5 As Byte
        Public Field6 As Byte

        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=64)> _
         Public Data As Byte()
#Enable Warning CC1005 
        #End Region

    End Structure


        ''' <summary>
        ''' The packed block has 1-byte alignment, so Flag sits right after its 71 bytes, giving 72
        ''' in all.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential)> _
         Private Structure DeviceNodeRef
        Public Block As HardwareIdBlock
        Public Flag As Byte

    End Structure


    ''' <summary>
    ''' Returns a configuration manager status where 0 means success; only then does parent hold the
    ''' parent's device instance handle. flags must be 0.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="CM_Get_Parent", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function CM_Get_Parent(ByRef parent As System.IntPtr, ByVal devInst As IntPtr, ByVal flags As Integer) As Integer

    End Function

    ''' <summary>
    ''' Writes the id into unmanaged memory the caller allocates and later frees; bufferLength
    ''' counts characters, not bytes.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="CM_Get_Device_ID", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function CM_Get_Device_ID(ByVal devInst As IntPtr, ByVal buffer As IntPtr, ByVal bufferLength As Integer, ByVal flags As Integer) As Integer

    End Function

    ''' <summary>
    ''' On failure this returns the invalid handle value -1 rather than zero, so results must be
    ''' checked against -1.
    ''' </summary>
    Private Declare Auto Function CreateFile Lib "kernel32" (ByVal fileName As String, ByVal desiredAccess As Integer, ByVal shareMode As Integer, ByVal securityAttributes As IntPtr, ByVal creationDisposition As Integer, ByVal flagsAndAttributes As Integer, ByVal templateFile As IntPtr) As IntPtr

    Private Declare Ansi Function CloseHandle Lib "kernel32" (ByVal handle As IntPtr) As Boolean

    Private Declare Unicode Function DeviceIoControl Lib "kernel32" (ByVal device As IntPtr, ByVal ioControlCode As Integer, ByVal inBuffer As IntPtr, ByVal inBufferSize As Integer, ByVal outBuffer As IntPtr, ByVal outBufferSize As Integer, ByRef bytesReturned As Integer, ByVal overlapped As IntPtr) As Boolean

    ''' <summary>
    ''' Passing 0 as enumerator sends a null pointer, so classGuid and flags alone choose the
    ''' devices. A result of -1 signals failure.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetClassDevs", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function SetupDiGetClassDevs(ByRef classGuid As Guid, ByVal enumerator As Integer, ByVal parent As IntPtr, ByVal flags As Integer) As IntPtr

    End Function

    ''' <summary>
    ''' This overload takes the enumerator as a string. The compiler picks between the two
    ''' declarations only by these parameter types.
    ''' </summary>
    Private Declare Auto Function SetupDiGetClassDevs Lib "setupapi.dll" Alias "SetupDiGetClassDevs" (ByRef classGuid As Integer, ByVal enumerator As String, ByVal parent As IntPtr, ByVal flags As Integer) As IntPtr

    ''' <summary>
    ''' Called with memberIndex 0, 1, 2 and so on; it returns False once the index passes the last
    ''' interface, which ends the walk.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiEnumDeviceInterfaces", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function SetupDiEnumDeviceInterfaces(ByVal deviceInfoSet As IntPtr, ByVal deviceInfo As IntPtr, ByRef interfaceClassGuid As Guid, ByVal memberIndex As Integer, ByRef interfaceData As DeviceInterfaceData) As Boolean

    End Function

    ''' <summary>
    ''' Fills detail with the device path and deviceInfo with the owning device, which then feeds
    ''' the instance id and registry property calls.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetDeviceInterfaceDetail", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function SetupDiGetDeviceInterfaceDetail(ByVal deviceInfoSet As IntPtr, ByRef interfaceData As DeviceInterfaceData, ByRef detail As DeviceInterfaceDetail, ByVal detailSize As Integer, ByRef requiredSize As Integer, ByRef deviceInfo As DeviceInfoData) As Boolean

    End Function

    ''' <summary>
    ''' instanceIdSize is in characters and must not exceed the StringBuilder's capacity; when the
    ''' buffer is too small, requiredSize reports the length needed.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetDeviceInstanceId", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function SetupDiGetDeviceInstanceId(ByVal deviceInfoSet As IntPtr, ByRef deviceInfo As DeviceInfoData, ByVal instanceId As StringBuilder, ByVal instanceIdSize As Integer, ByRef requiredSize As Integer) As Boolean

    End Function

    <DllImport("setupapi.dll", EntryPoint:="SetupDiEnumDeviceInfo", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function SetupDiEnumDeviceInfo(ByVal deviceInfoSet As IntPtr, ByVal memberIndex As Integer, ByRef deviceInfo As DeviceInfoData) As Boolean

    End Function

    ''' <summary>
    ''' Writes raw property bytes to the caller's buffer and the registry value type to
    ''' propertyRegDataType; a too-small buffer fails and reports the needed byte count in
    ''' requiredSize.
    ''' </summary>
    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetDeviceRegistryProperty", CharSet:=CharSet.Auto, SetLastError:=True)> _
     Private Shared Function SetupDiGetDeviceRegistryProperty(ByVal deviceInfoSet As IntPtr, ByRef deviceInfo As DeviceInfoData, ByVal propertyId As Integer, ByRef propertyRegDataType As Int32, ByVal propertyBuffer As IntPtr, ByVal propertyBufferSize As Integer, ByRef requiredSize As Integer) As Boolean

    End Function


    Private Declare Ansi Function SetupDiDestroyDeviceInfoList Lib "setupapi.dll" (ByVal deviceInfoSet As IntPtr) As Boolean

#End Region

#Region " Public Methods "


    Friend Function GetDevices() As Models.StringRecord()
    End Function

    Friend Function GetDeviceIds(ByVal value As String) As String()
    End Function

    Friend Function GetDeviceInterfaces(ByVal value As String) As String()
    End Function




#End Region

#Region " Private Methods "

    Private Function GetIndexForPath(ByVal value As String) As Int32
    End Function


    Private Function TrySplitDeviceId(ByVal value As String, ByRef firstPart As String, ByRef secondPart As String) As Boolean
    End Function


    Private Function GetDeviceString(ByVal value As String, ByVal index As Int32) As String
    End Function

    Private Function GetDeviceNumber(ByVal value As String) As Int32
    End Function


    Private Function GetParentDeviceId(ByVal value As String) As String
    End Function


    Private Function ReadExtendedDeviceId(ByVal value As String, ByVal index As Int32) As ExtendedDeviceId
    End Function

    Private Function ReadDeviceText(ByVal value As String, ByVal index As Int32, ByVal length As Int32) As String
    End Function

#End Region

End Class
End Namespace
