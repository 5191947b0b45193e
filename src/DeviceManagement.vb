' Stand-in for the missing device management class: finds HID device paths (setupapi.dll) and registers a
' window for device notices (user32.dll). Only the members A_HID.2.vb calls. Runs on Windows only.
Imports System.Runtime.InteropServices

Public Class DeviceManagement

    Private Const DIGCF_PRESENT As Integer = &H2
    Private Const DIGCF_DEVICEINTERFACE As Integer = &H10
    Private Const DBT_DEVTYP_DEVICEINTERFACE As Integer = 5
    Private Const DEVICE_NOTIFY_WINDOW_HANDLE As Integer = 0

    <StructLayout(LayoutKind.Sequential)>
    Private Structure SP_DEVICE_INTERFACE_DATA
        Public cbSize As Integer
        Public InterfaceClassGuid As Guid
        Public Flags As Integer
        Public Reserved As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Private Structure DEV_BROADCAST_DEVICEINTERFACE
        Public dbcc_size As Integer
        Public dbcc_devicetype As Integer
        Public dbcc_reserved As Integer
        Public dbcc_classguid As Guid
        Public dbcc_name As Short
    End Structure

    Private Declare Auto Function SetupDiGetClassDevs Lib "setupapi.dll" (ByRef ClassGuid As Guid, Enumerator As IntPtr, hwndParent As IntPtr, Flags As Integer) As IntPtr
    Private Declare Function SetupDiEnumDeviceInterfaces Lib "setupapi.dll" (DeviceInfoSet As IntPtr, DeviceInfoData As IntPtr, ByRef InterfaceClassGuid As Guid, MemberIndex As Integer, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA) As Boolean
    Private Declare Auto Function SetupDiGetDeviceInterfaceDetail Lib "setupapi.dll" (DeviceInfoSet As IntPtr, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, DeviceInterfaceDetailData As IntPtr, DeviceInterfaceDetailDataSize As Integer, ByRef RequiredSize As Integer, DeviceInfoData As IntPtr) As Boolean
    Private Declare Function SetupDiDestroyDeviceInfoList Lib "setupapi.dll" (DeviceInfoSet As IntPtr) As Boolean
    Private Declare Auto Function RegisterDeviceNotification Lib "user32.dll" (hRecipient As IntPtr, ByRef NotificationFilter As DEV_BROADCAST_DEVICEINTERFACE, Flags As Integer) As IntPtr
    Public Declare Function StopReceivingDeviceNotifications Lib "user32.dll" Alias "UnregisterDeviceNotification" (Handle As IntPtr) As Boolean

    ''' <summary>
    ''' Fills devicePathName with the paths of all present devices of the class myGuid, resized to
    ''' their number. False when none is present.
    ''' </summary>
    Public Function FindDeviceFromGuid(ByVal myGuid As Guid, ByRef devicePathName() As String) As Boolean

        Dim deviceInfoSet As IntPtr = SetupDiGetClassDevs(myGuid, IntPtr.Zero, IntPtr.Zero, DIGCF_PRESENT Or DIGCF_DEVICEINTERFACE)
        Dim interfaceData As New SP_DEVICE_INTERFACE_DATA With {.cbSize = Marshal.SizeOf(GetType(SP_DEVICE_INTERFACE_DATA))}
        Dim memberIndex As Integer = 0
        Dim bufferSize As Integer

        While SetupDiEnumDeviceInterfaces(deviceInfoSet, IntPtr.Zero, myGuid, memberIndex, interfaceData)

            ' First call asks for the size, the second fills SP_DEVICE_INTERFACE_DETAIL_DATA: cbSize, then the path.
            SetupDiGetDeviceInterfaceDetail(deviceInfoSet, interfaceData, IntPtr.Zero, 0, bufferSize, IntPtr.Zero)
            Dim detailData As IntPtr = Marshal.AllocHGlobal(bufferSize)
            Marshal.WriteInt32(detailData, If(IntPtr.Size = 8, 8, 4 + Marshal.SystemDefaultCharSize))
            SetupDiGetDeviceInterfaceDetail(deviceInfoSet, interfaceData, detailData, bufferSize, bufferSize, IntPtr.Zero)

            ReDim Preserve devicePathName(memberIndex)
            devicePathName(memberIndex) = Marshal.PtrToStringAuto(detailData + 4)
            Marshal.FreeHGlobal(detailData)
            memberIndex += 1

        End While

        SetupDiDestroyDeviceInfoList(deviceInfoSet)
        Return memberIndex > 0

    End Function

    ''' <summary>
    ''' Asks Windows to send WM_DEVICECHANGE to formHandle when a device of the class classGuid
    ''' arrives or leaves. devicePathName is not used: the whole class is watched.
    ''' </summary>
    Public Function RegisterForDeviceNotifications(ByVal devicePathName As String, ByVal formHandle As IntPtr, ByVal classGuid As Guid, ByRef deviceNotificationHandle As IntPtr) As Boolean

        Dim filter As New DEV_BROADCAST_DEVICEINTERFACE With {.dbcc_devicetype = DBT_DEVTYP_DEVICEINTERFACE, .dbcc_classguid = classGuid}
        filter.dbcc_size = Marshal.SizeOf(filter)

        deviceNotificationHandle = RegisterDeviceNotification(formHandle, filter, DEVICE_NOTIFY_WINDOW_HANDLE)
        Return deviceNotificationHandle <> IntPtr.Zero

    End Function

End Class
