Imports System.IO 'for FileStream
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles
Imports System.Net.Sockets

Partial Module A_HID

#Region "Verbindung Initialisieren, Verschicken, Status erhalten, schließen"

#Region "LAN Verbindung"

    ''' <summary>
    ''' Prefix of the full MAC text, its first seven hex digits. Send_eCMD_ReadMAC appends the five
    ''' digits read from the unit, so the text is the one the discovery reply gives.
    ''' </summary>
    Public MAC_1st_part As String = "00:00:00:0"
    ''' <summary>
    ''' Module-wide six-byte MAC buffer. Send_eCMD_ReadMAC writes indices 3 to 5 from reply bytes 5
    ''' to 7 and then copies the whole array into that unit's MAC_Address_Byte, so it holds the
    ''' bytes of the unit read last.
    ''' </summary>
    Public MAC_Address_Maske(5) As Byte ' 6 bytes

    ''' <summary>
    ''' Re-entry marker for the dispatcher below. A call that finds it set is only logged and still
    ''' goes ahead, so both calls then share MyOutputReportBuffer and MyInputReportBuffer.
    ''' </summary>
    Private HID_Send_Command_and_Receive_with_Timeout_ongoing As Boolean

    ' ASYNC   ### Old Function: HID_Send_Command_USB
    Public Function HID_Send_Command_and_Receive_with_Timeout(ByVal command As Integer,
                                                              ByVal RENBELIXNr As Integer,
                                                              Optional ByVal CheckIn_OrCh As Check_InCh = Check_InCh.do_not_check,
                                                              Optional ByVal Check_Password As PWCheck_e = PWCheck_e.e_CheckPW,
                                                              Optional ByVal Wait_T1_Stopp As Boolean = False) As Boolean

        ' Sends one command to unit RENBELIXNr and reads its reply into the shared MyInputReportBuffer,
        ' so callers must read the reply before the next send. USB is used when present, otherwise
        ' LAN. With neither link the result is False and nothing is sent. CheckIn_OrCh is passed
        ' on to Boolean parameters: do_not_check becomes False and Check_In_Or_Ch becomes True.
        ' blReady is always True here, so the timing steps depend only on RENBELIXNr.
        Dim blReady = True

        If HID_Send_Command_and_Receive_with_Timeout_ongoing Then
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'HID_Send_Command_and_Receive_with_Timeout_ongoing'")
        End If

        HID_Send_Command_and_Receive_with_Timeout_ongoing = True

        'TEST
        If (RENBELIXNr <= 1) And blReady Then
            ' Timing is taken for units 0 and 1 only, matching the two rows of text boxes in
            ' EVAL_WINDOW below.
            Delta_Time_Take(RENBELIXNr, 0)
        End If

        ' Recorded before sending, so it holds the command even when the send fails.
        Last_Used_Command = command
        Dim success As Boolean
        Dim OutOfWhile As Boolean = False

        ' USB wins when a unit is reachable both ways.
        If RENBELIX_Status(RENBELIXNr).USB_isAvailable Then
            success = HID_Send_Command_and_Receive_with_Timeout_USB(command, RENBELIXNr, CheckIn_OrCh, Check_Password)

        ElseIf RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
            success = HID_Send_Command_and_Receive_with_Timeout_LAN(command, RENBELIXNr, CheckIn_OrCh, Check_Password)

        Else
            success = False

        End If

        'TEST
        If (RENBELIXNr <= 1) And blReady Then
            Delta_Time_Take(RENBELIXNr, 1)

            Select Case RENBELIXNr
                Case 0
                    Delta_Time_Print_EVAL_WINDOW(RENBELIXNr, EVAL_WINDOW.TB_RENBELIX_0_single, EVAL_WINDOW.TB_RENBELIX_0_min, EVAL_WINDOW.TB_RENBELIX_0_max)
                    Print_Delta_Time_Average_EVAL_WINDOW(RENBELIXNr, 1, EVAL_WINDOW.TB_RENBELIX_0_average)

                Case 1
                    Delta_Time_Print_EVAL_WINDOW(RENBELIXNr, EVAL_WINDOW.TB_RENBELIX_1_single, EVAL_WINDOW.TB_RENBELIX_1_min, EVAL_WINDOW.TB_RENBELIX_1_max)
                    Print_Delta_Time_Average_EVAL_WINDOW(RENBELIXNr, 1, EVAL_WINDOW.TB_RENBELIX_1_average)

            End Select


        End If

        ' The process time comes from reply bytes, so it is printed only after a successful
        ' exchange.
        If success Then
            Print_RENBELIX_Command_Process_Time(RENBELIXNr, blReady)
        End If

        ' Cleared on every return path of this function.
        HID_Send_Command_and_Receive_with_Timeout_ongoing = False

        Return success

    End Function

    ''' <summary>
    ''' Prints the unit's own timing from the last reply, for units 0 and 1 only. Any exception,
    ''' such as a short buffer, is swallowed, so timing output can never make a command fail.
    ''' </summary>
    Private Sub Print_RENBELIX_Command_Process_Time(ByVal RENBELIXNr As Integer,
                                               ByVal with_debug As Boolean)

        Try

            If RENBELIXNr <= 1 Then

                ' Reply bytes 57 to 60 and 61 to 64 hold two little-endian Single values in
                ' seconds: the transfer time and the processing time on the unit.
                Dim Transfer_Time As Single = BitConverter.ToSingle(MyInputReportBuffer, 57)
                RENBELIX_Command_Process_Time = BitConverter.ToSingle(MyInputReportBuffer, 61)
                Dim RC1_Time_ms As Single = CSng(Delta_Time_ms(RENBELIXNr, 1))

                If with_debug Then

                    ' The size picks the unit. Above 0.1 s the value prints in seconds, above
                    ' 0.001 s in milliseconds, and above 0.000001 s in microseconds; e.g. 0.0042
                    ' prints as "4.2" ms. Smaller values print nothing.
                    If RENBELIX_Command_Process_Time > 0.1 Then
                        Debug.WriteLine("  RENBELIXNr: " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & " -> Time: " & Math.Round(RENBELIX_Command_Process_Time, 3).ToString("0.0") &
                                        " (USB/LAN: " & Math.Round(Transfer_Time, 3).ToString("0.0") & ") sec (RC1: " & RC1_Time_ms & "ms)")

                    ElseIf RENBELIX_Command_Process_Time > 0.001 Then
                        Debug.WriteLine("  RENBELIXNr: " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & " -> Time: " & Math.Round(RENBELIX_Command_Process_Time * 1000.0F, 1).ToString("0.0") &
                                        " (USB/LAN: " & Math.Round(Transfer_Time * 1000.0F, 3).ToString("0.0") & ") ms (RC1: " & RC1_Time_ms & "ms)")

                    ElseIf RENBELIX_Command_Process_Time > 0.000001 Then
                        Debug.WriteLine("  RENBELIXNr: " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & " -> Time: " & Math.Round(RENBELIX_Command_Process_Time * 1000000.0F, 1).ToString("0.0") &
                                        " (USB/LAN: " & Math.Round(Transfer_Time * 1000000.0F, 3).ToString("0.0") & ") us (RC1: " & RC1_Time_ms & "ms)")

                    End If

                End If

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Cleanup when the LAN link to a unit fails. RENBELIXNr -1 means no unit and does nothing. Any
    ''' exception is swallowed, so the calling send path still returns its own result.
    ''' </summary>
    Public Sub RENBELIX_Device_LAN_has_been_lost(ByVal RENBELIXNr As Integer)

        Try
            If RENBELIXNr <> -1 Then

                ' Busy is cleared first, so the next send to this unit is not refused as busy.
                RENBELIX_Status(RENBELIXNr).Ethernet.LAN_is_busy = False

                RENBELIX_Status(RENBELIXNr).Status_fully_received = False

                CheckOut_single_LAN_Device(RENBELIXNr)
                Set_RENBELIX_Status(RENBELIXNr, "LAN connection lost")
                RC1.RC_off__Flag_Checkbox_Volume(RENBELIXNr)

                Handle_the_Master()

                W_Network.Set_RENBELIX_availability(Get_RowNr_from_RENBELIXNr(RENBELIXNr))

            End If
        Catch ex As Exception
            Dim j = 1
        End Try

    End Sub
    ''' <summary>
    ''' LAN send and receive. LAN_is_busy guards the unit against a nested call: a call that finds
    ''' it set returns False without sending. The steps run in order (password, client present,
    ''' client connected, build, exchange), and each runs only if the one before succeeded.
    ''' </summary>
    Public Function HID_Send_Command_and_Receive_with_Timeout_LAN(ByVal command As Integer,
                                                                  ByVal RENBELIXNr As Integer,
                                                                  Optional ByVal CheckIn_OrCh As Boolean = False,
                                                                  Optional ByVal SkipPWCheck As PWCheck_e = PWCheck_e.e_CheckPW) As Boolean

        ' ******************************************************
        ' LAN: Connection und PW-Check, Sende Vorbereitungen
        ' ******************************************************

        Dim tcp_client As TcpClient = RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client
        Dim success As Boolean

        ' *****************************************
        ' 'LAN ist nicht busy', Initialisieren
        ' *****************************************

        If Not RENBELIX_Status(RENBELIXNr).Ethernet.LAN_is_busy Then

            RENBELIX_Status(RENBELIXNr).Ethernet.LAN_is_busy = True

            ' ******************************************************
            ' Connection und PW-Check
            ' ******************************************************

            success = HID_Check_PW(RENBELIXNr, SkipPWCheck)


            ' *****************************************
            ' Verbindung initialisieren und checken
            ' *****************************************

            If success Then

                ' A True result is taken as success and lets the send go on.
                success = RC1_TCP_Client_IsNothing(tcp_client)

                If Not success Then

                    Dim lalla = 1

                End If

            End If


            If success Then

                success = RC1_TCP_Client_IsConnected(tcp_client)

                If Not success Then

                    ' A dropped connection triggers the full lost-unit cleanup, not just a False
                    ' result.
                    RENBELIX_Device_LAN_has_been_lost(RENBELIXNr)

                End If

            End If

            ' *****************************************
            ' Command bereitmachen
            ' *****************************************

            If success Then

                ' Clears the reply buffer, so bytes from an earlier reply cannot be read as this
                ' one.
                HID_Clear_InputReport_Buffer()
                WriteCommandtoOutBuffer(command)

                If CheckIn_OrCh Then
                    ' Byte 64 packs the counts as (NrOfCh - 1) + (NrOfIn - 1) * 4. For example, 2
                    ' inputs and 4 channels give 3 + 4 = 7, the layout the pre-1.4 branch of
                    ' HID_Get_Status_from_RENBELIX_and_Set decodes.
                    MyOutputReportBuffer(64) = RENBELIX_Status(RENBELIXNr).NrOfCh - 1 + (RENBELIX_Status(RENBELIXNr).NrOfIn - 1) * 4
                End If

                ' ****************************************
                ' Daten Command an LAN-Server verschicken
                ' ****************************************

                success = RC1_TCP_Client__Send_and_receive_LAN(RENBELIXNr, MyOutputReportBuffer, MyInputReportBuffer, tcp_client)
                If Not success Then RENBELIX_Device_LAN_has_been_lost(RENBELIXNr)

            End If

            ' Reached on every path that set the flag, failures included.
            RENBELIX_Status(RENBELIXNr).Ethernet.LAN_is_busy = False

        Else

            Dim TEST = 1

        End If

        Return success

    End Function

#End Region

#Region "USB Verbindung"

    ' ################################################################
    ' ################################################################
    ' ################### COMMUNICATION SECTION ######################
    ' ################################################################
    ' ################################################################

    Private TransmitSuccess As Boolean
    ''' <summary>
    ''' Module-wide so the Async Sub can hand its outcome back. stage records how far the last USB
    ''' exchange got, from 1 (command built) to 5 (reply read). tw and tr are the byte counts
    ''' returned by the write and the read.
    ''' </summary>
    Private Stream_can_write As Boolean
    Private stage As Integer
    Private tw As Integer
    Private tr As Integer

    ' ASYNC
    Public Function HID_Send_Command_and_Receive_with_Timeout_USB(ByVal command As Integer,
                                                                  ByVal RENBELIXNr As Integer,
                                                                  Optional ByVal CheckIn_OrCh As Boolean = False,
                                                                  Optional ByVal SkipPWCheck As PWCheck_e = PWCheck_e.e_CheckPW) As Boolean

        ' USB send and receive. Without a handle, or when the exchange fails, the unit is treated
        ' as timed out and closed through Remove_RENBELIX.
        Dim Handle_available As Boolean = Not IsNothing(RENBELIX_Status(RENBELIXNr).HID_Handle)

        ' Transmit PROTECTED
        If Handle_available Then

            ' Drops queued input reports, so the report read next belongs to this command.
            RENBELIX_Status(RENBELIXNr).HID.FlushQueue(RENBELIX_Status(RENBELIXNr).HID_Handle)

            ' The Async Sub returns nothing; its result reaches this function only through
            ' TransmitSuccess.
            HID_Send_Command_and_Receive_with_Timeout_ASYNC(command, RENBELIXNr, CheckIn_OrCh, SkipPWCheck)

        End If

        If Not TransmitSuccess Or Not Handle_available Then

            TransmitSuccess = False
            ' Remove_RENBELIX acts only on this error value, so it is set right before the call.
            Hid.HID_Error = Hid.eHID_Error.Timeout

            Remove_RENBELIX(RENBELIXNr)

        End If

        Return TransmitSuccess

    End Function

    ''' <summary>
    ''' One USB exchange: password check, write of the output report, read of the input report.
    ''' TransmitSuccess starts True, so a refused password exits with True and the caller does not
    ''' close the unit for it.
    ''' </summary>
    Public Async Sub HID_Send_Command_and_Receive_with_Timeout_ASYNC(ByVal command As Integer,
                                                                    ByVal RENBELIXNr As Integer,
                                                                    Optional ByVal CheckIn_OrCh As Boolean = False,
                                                                    Optional ByVal SkipPWCheck As PWCheck_e = PWCheck_e.e_CheckPW)

        Dim Call_while_ongoing As Integer

        If A_SendCommandAndReceiveWithTimeout_ongoing_F Then Call_while_ongoing = 1
        A_SendCommandAndReceiveWithTimeout_ongoing_F = True

        Dim Timeout_F As Boolean = False

        Try

            TransmitSuccess = True
            HID_Clear_InputReport_Buffer()

            If Not HID_Check_PW(RENBELIXNr, SkipPWCheck) Then Exit Try

            stage = 1
            ' From here on, any early exit leaves TransmitSuccess False.
            TransmitSuccess = False
            WriteCommandtoOutBuffer(command)

            If CheckIn_OrCh Then
                MyOutputReportBuffer(64) = RENBELIX_Status(RENBELIXNr).NrOfCh - 1 + (RENBELIX_Status(RENBELIXNr).NrOfIn - 1) * 4
            End If

            Stream_can_write = RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.CanWrite
            If Not Stream_can_write Then Exit Try

            stage = 2
            tw = Await Hid.SendOutputReportViaInterruptTransfer(RENBELIX_Status(RENBELIXNr).fileStreamdevicedata, MyOutputReportBuffer)
            ' Zero bytes written counts as failure.
            If tw = 0 Then Exit Try

            stage = 3
            If Not RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.CanRead Then Exit Try

            stage = 4
            ' The reply overwrites the shared MyInputReportBuffer.
            tr = Await Hid.GetInputReportViaInterruptTransfer(RENBELIX_Status(RENBELIXNr).fileStreamdevicedata, MyInputReportBuffer)
            If tr = 0 Then Exit Try

            stage = 5
            TransmitSuccess = True

        Catch ex As Exception

        Finally
            ' In Finally so an exception cannot leave the flag set.
            A_SendCommandAndReceiveWithTimeout_ongoing_F = False
        End Try

    End Sub

    ''' <summary>
    ''' Closes and drops a unit after a USB timeout, then switches its remote control off and
    ''' rebuilds the status text, the main window and the network list. Any other error value leaves
    ''' the unit untouched.
    ''' </summary>
    Private Sub Remove_RENBELIX(ByVal RENBELIXNr As Integer)

        If Hid.HID_Error = Hid.eHID_Error.Timeout Then

            Close_RENBELIX(RENBELIXNr)

            RC1.RC_off__Flag_Checkbox_Volume(RENBELIXNr)

            Set_RENBELIX_Status(RENBELIXNr)

            RC1.Output_W_Main_all()

            W_Network.Create_Network_List_from_Scratch(False)

        End If

    End Sub

    ' OLD
    Public Function HID_Send_Command_OLDcom(ByVal command As Integer,
                                            ByVal RENBELIXNr As Integer) As Boolean

        Return HID_Send_Command(command, RENBELIXNr)

    End Function

    ''' <summary>
    ''' Sends a command without reading a reply. USB is preferred; with no link the result is False.
    ''' </summary>
    Public Function HID_Send_Command(ByVal command As Integer,
                                     ByVal RENBELIXNr As Integer,
                                     Optional ByVal Password_Check As PWCheck_e = PWCheck_e.e_CheckPW) As Boolean

        Last_Used_Command = command

        If RENBELIX_Status(RENBELIXNr).USB_isAvailable Then
            Return HID_Send_Command_USB(command, RENBELIXNr, Password_Check)

        ElseIf RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
            Return HID_Send_Command_LAN(command, RENBELIXNr, Password_Check)

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' LAN send of a 64-byte command without waiting for a reply.
    ''' </summary>
    Public Function HID_Send_Command_LAN(ByVal command As Integer,
                                         ByVal RENBELIXNr As Integer,
                                         Optional ByVal Password_Check As PWCheck_e = PWCheck_e.e_CheckPW) As Boolean

        Dim success As Boolean

        ' *****************************************
        ' Verbindung initialisieren und checken
        ' *****************************************

        success = RC1_TCP_Client_IsNothing(RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client)

        If Not success Then
            DWL_old("TCP Client is Nothing")
            Return False
        End If

        success = RC1_TCP_Client_IsConnected(RENBELIX_Status(RENBELIXNr).Ethernet.RC1_TCP_Client)
        If Not success Then
            RENBELIX_Device_LAN_has_been_lost(RENBELIXNr)
            DWL_old("TCP Client is not Connectec")
            Return False
        End If

        If Not HID_Check_PW(RENBELIXNr, Password_Check) Then Return False

        ' Clears only the reply buffer; parameter bytes a caller put in the output buffer are sent.
        HID_Clear_InputReport_Buffer()
        WriteCommandtoOutBuffer(command)

        '############################################
        success = RC1_TCP_Client__Send_LAN(RENBELIXNr, MyOutputReportBuffer, 64, False)
        If Not success Then RENBELIX_Device_LAN_has_been_lost(RENBELIXNr)

        Return success

    End Function

    ''' <summary>
    ''' Sends a 256-byte feature report, over USB first, then LAN. Returns False when neither link
    ''' is available.
    ''' </summary>
    Public Function HID_Send_Feature(ByVal RENBELIXNr As Integer,
                                     ByVal FeatureReport As Byte()) ' 256 Bytes

        If RENBELIX_Status(RENBELIXNr).USB_isAvailable Then
            Return HID_Send_Feature_USB(RENBELIXNr, FeatureReport)

        ElseIf RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
            Return HID_Send_Feature_LAN(RENBELIXNr, FeatureReport)

        Else
            Return False
        End If

    End Function

    Public Function HID_Send_Feature_USB(ByVal RENBELIXNr As Integer,
                                         ByVal FeatureReport As Byte())

        Return G_MyHid.SendFeatureReport(RENBELIX_Status(RENBELIXNr).HID_Handle, FeatureReport)

    End Function

    Public Function HID_Send_Feature_LAN(ByVal RENBELIXNr As Integer,
                                         ByVal FeatureReport As Byte())

        Dim success As Boolean

        '############################################
        success = RC1_TCP_Client__Send_LAN(RENBELIXNr, FeatureReport, 256, True)
        If Not success Then RENBELIX_Device_LAN_has_been_lost(RENBELIXNr)

        Return success

    End Function

    ''' <summary>
    ''' USB send without reading a reply. A missing handle throws at the first check and ends in the
    ''' Catch with the same "Problem with USB" text.
    ''' </summary>
    Public Function HID_Send_Command_USB(ByVal command As Integer,
                                         ByVal RENBELIXNr As Integer,
                                         Optional ByVal Password_Check As PWCheck_e = PWCheck_e.e_CheckPW) As Boolean

        ' PROTECTED

        Try

            If Not RENBELIX_Status(RENBELIXNr).HID_Handle.IsInvalid Then

                If Not HID_Check_PW(RENBELIXNr, Password_Check) Then
                    Return False
                End If
                WriteCommandtoOutBuffer(command)

                ' Byte 64 is built from the global A_Filterkurven counts, not from this unit's
                ' NrOfCh and NrOfIn.
                MyOutputReportBuffer(64) = (A_Filterkurven.G_NrOfAvailableChannels - 1) + (A_Filterkurven.G_NrOfAvailableInputs - 1) * 4

                If RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.CanWrite Then
                    RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.Write(MyOutputReportBuffer, 0, MyOutputReportBuffer.Length)
                Else
                    G_StatusText = "Problem with USB"
                    Return False
                End If
            Else
                G_StatusText = "Problem with USB"
                Return False
            End If

            Return True

        Catch ex As Exception
            RC1.TSS_Global_Status.Text = "Problem with USB"
            Return False
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Set by HID_set_Scan_Flag. HID_rebuild_from_Scratch does nothing until it is set and clears
    ''' it at the start.
    ''' </summary>
    Public HID_request_Scan_F As Boolean

#End Region

#Region "Main_Funktionen"

    Public G_Timer1_ongoing_F As Boolean
    Public RENBELIX_Reconnect_expected As Boolean
    Public RENBELIX_Reconnect_DevicePathName As String
    Private New_MasterRENBELIX_Index As Integer
    Friend FrmMy As RC1
    Public Event MasterLost()

#End Region


End Module
