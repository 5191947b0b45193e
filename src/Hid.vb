' Stand-in for the missing HID helper class: thin wrapper of the Windows HID API (hid.dll) with only the
' members that A_HID*.vb, EVAL_WINDOW.vb and the firmware update dialog call. Runs on Windows only.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

Public Class Hid

    Public Enum eHID_Error
        No_Error = 0
        Timeout = 1
    End Enum

    ''' <summary>
    ''' Set by the caller before Remove_RENBELIX, which acts only on Timeout.
    ''' </summary>
    Public Shared HID_Error As eHID_Error

    ''' <summary>
    ''' Same 2 s as tmrReadTimeoutA (USB_TimeOut_StartUp).
    ''' </summary>
    Private Const C_Transfer_Timeout_ms As Integer = 2000

    <StructLayout(LayoutKind.Sequential)>
    Public Structure HIDD_ATTRIBUTES
        Public Size As Integer
        Public VendorID As UShort
        Public ProductID As UShort
        Public VersionNumber As UShort
    End Structure

    ''' <summary>
    ''' Only the leading fields are named; Size covers the 17 reserved and 10 count fields (64 bytes).
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Size:=64)>
    Public Structure HIDP_CAPS
        Public Usage As UShort
        Public UsagePage As UShort
        Public InputReportByteLength As UShort
        Public OutputReportByteLength As UShort
        Public FeatureReportByteLength As UShort
    End Structure

    Public DeviceAttributes As HIDD_ATTRIBUTES
    Public Capabilities As HIDP_CAPS

    Public Declare Sub HidD_GetHidGuid Lib "hid.dll" (ByRef HidGuid As Guid)
    Public Declare Function HidD_GetAttributes Lib "hid.dll" (HidDeviceObject As SafeFileHandle, ByRef Attributes As HIDD_ATTRIBUTES) As Boolean
    Public Declare Unicode Function HidD_GetManufacturerString Lib "hid.dll" (HidDeviceObject As SafeFileHandle, Buffer As StringBuilder, BufferLength As Integer) As Boolean
    Public Declare Unicode Function HidD_GetProductString Lib "hid.dll" (HidDeviceObject As SafeFileHandle, Buffer As StringBuilder, BufferLength As Integer) As Boolean
    Public Declare Unicode Function HidD_GetSerialNumberString Lib "hid.dll" (HidDeviceObject As SafeFileHandle, Buffer As StringBuilder, BufferLength As Integer) As Boolean
    ''' <summary>
    ''' Drops the input reports queued in the driver's buffer.
    ''' </summary>
    Public Declare Function FlushQueue Lib "hid.dll" Alias "HidD_FlushQueue" (HidDeviceObject As SafeFileHandle) As Boolean
    Private Declare Function HidD_SetFeature Lib "hid.dll" (HidDeviceObject As SafeFileHandle, ReportBuffer As Byte(), ReportBufferLength As Integer) As Boolean
    Private Declare Function HidD_GetFeature Lib "hid.dll" (HidDeviceObject As SafeFileHandle, ReportBuffer As Byte(), ReportBufferLength As Integer) As Boolean
    Private Declare Function HidD_GetPreparsedData Lib "hid.dll" (HidDeviceObject As SafeFileHandle, ByRef PreparsedData As IntPtr) As Boolean
    Private Declare Function HidD_FreePreparsedData Lib "hid.dll" (PreparsedData As IntPtr) As Boolean
    Private Declare Function HidP_GetCaps Lib "hid.dll" (PreparsedData As IntPtr, ByRef Capabilities As HIDP_CAPS) As Integer

    Public Function GetDeviceCapabilities(ByVal hidHandle As SafeFileHandle) As HIDP_CAPS

        Dim preparsedData As IntPtr

        If HidD_GetPreparsedData(hidHandle, preparsedData) Then
            HidP_GetCaps(preparsedData, Capabilities)
            HidD_FreePreparsedData(preparsedData)
        End If

        Return Capabilities

    End Function

    ''' <summary>
    ''' Byte 0 of the buffer is the report ID.
    ''' </summary>
    Public Function SendFeatureReport(ByVal hidHandle As SafeFileHandle, ByVal outFeatureReportBuffer As Byte()) As Boolean
        Return HidD_SetFeature(hidHandle, outFeatureReportBuffer, outFeatureReportBuffer.Length)
    End Function

    Public Function GetFeatureReport(ByVal hidHandle As SafeFileHandle, ByVal inFeatureReportBuffer As Byte()) As Boolean
        Return HidD_GetFeature(hidHandle, inFeatureReportBuffer, inFeatureReportBuffer.Length)
    End Function

    ''' <summary>
    ''' Both transfers wait up to C_Transfer_Timeout_ms and return an already completed task with the
    ''' byte count, 0 on timeout: the caller (an Async Sub) reads its result right after the call.
    ''' </summary>
    Public Shared Function SendOutputReportViaInterruptTransfer(ByVal fileStreamDeviceData As FileStream, ByVal outputReportBuffer As Byte()) As Task(Of Integer)
        Return Task.FromResult(If(fileStreamDeviceData.WriteAsync(outputReportBuffer, 0, outputReportBuffer.Length).Wait(C_Transfer_Timeout_ms), outputReportBuffer.Length, 0))
    End Function

    Public Shared Function GetInputReportViaInterruptTransfer(ByVal fileStreamDeviceData As FileStream, ByVal inputReportBuffer As Byte()) As Task(Of Integer)
        Dim read As Task(Of Integer) = fileStreamDeviceData.ReadAsync(inputReportBuffer, 0, inputReportBuffer.Length)
        Return Task.FromResult(If(read.Wait(C_Transfer_Timeout_ms), read.Result, 0))
    End Function

    Public Shared Sub DisplayException(ByVal moduleName As String, ByVal e As Exception)
        MsgBox("Exception: " & e.Message & vbCrLf & "Module: " & moduleName, MsgBoxStyle.Critical, "Unexpected Error")
    End Sub

End Class
