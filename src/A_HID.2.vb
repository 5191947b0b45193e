' Keeps RENBELIX_Status, the table of known units, in step with the devices present and fills each
' entry from the unit's replies. HID_rebuild_from_Scratch runs the cycle: list matching HID paths,
' update the USB flag of known slots, probe each unknown path in scratch slot 128, merge it by MAC
' text or append it, drop slots with no link, then settle the master. Every exchange shares
' MyOutputReportBuffer and MyInputReportBuffer, so a caller writes its parameter bytes, sends, and
' reads the reply before the next exchange. Init__ReDim_RENBELIX_Status_and_HID must run first,
' since the reset and clone routines write into arrays they do not allocate.
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.IO
Imports System.Threading.Thread
Imports System.Math
Imports System.BitConverter
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

Partial Module A_HID

    ''' <summary>
    ''' HID_rebuild_from_Scratch sets this counter back to 0 at the start of each rebuild.
    ''' </summary>
    Private HID_rebuild_from_Scratch_call_cnt As Integer

#Region "HID Error Flags"

    ''' <summary>
    ''' When True, Scan_for_new_DevicePathNames re-reads the master's full status and marks it
    ''' Connection_Return. This happens once for every listed path that already belongs to a known
    ''' slot not in a firmware update. When False, known paths are left alone.
    ''' </summary>
    Public Rescan_RENBELIX_Status As Boolean

    Public G_Delay_SUM_ms As Single

#End Region

    Public G_2nd_Reconnect_after_FW_Update As Boolean ' Wird nur gebraucht um bei einer USB Verbindung nach FW update die generelle Info zu holen.

    ''' <summary>
    ''' Allocates the per-unit arrays for every slot from 0 to 128, the scratch slot included. Must
    ''' run before Init_RENBELIX_Status, which writes into Ch_Mute, Names_Input, Names_Channel and the
    ''' welcome texts without allocating them.
    ''' </summary>
    Public Sub Init__ReDim_RENBELIX_Status_and_HID()

        ' The bound C_MaxNrOfDSCs + 1 equals the upper index of RENBELIX_Status, so the scratch
        ' slot gets its arrays too. Scan_for_new_DevicePathNames calls Init_RENBELIX_Status(128),
        ' which writes into Ch_Mute, the name arrays and the welcome texts of that slot and would
        ' fail on Nothing.
        For RENBELIXNr As Integer = 0 To C_MaxNrOfDSCs + 1

            ' Each slot gets its own Hid object here. Clone_RENBELIX later copies this reference,
            ' so after a merge or a shift two slots can point at one Hid instance.
            RENBELIX_Status(RENBELIXNr).HID = New Hid()

            ' The IP byte array is replaced only while the slot has no IP text, so a slot that
            ' already carries an address keeps its bytes. A String field that is still Nothing
            ' compares equal to "" in Visual Basic, so on the first run every slot takes this
            ' branch. The MAC, DNS, gateway, RC1 IP and subnet arrays below are always replaced.
            If RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String = "" Then ReDim RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_Byte(3)
            ReDim RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_Byte(5)
            ReDim RENBELIX_Status(RENBELIXNr).Ethernet.DNS(3)
            ReDim RENBELIX_Status(RENBELIXNr).Ethernet.GATEWAY(3)
            ReDim RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_Byte(3)
            ReDim RENBELIX_Status(RENBELIXNr).Ethernet.SUBNETMASK(3)

            ' ReDim x(8) makes nine elements, 0 to 8. The per-channel arrays are used from index
            ' 1, as the loops in Init_RENBELIX_Status (1 to 8) and Clone_RENBELIX (from 1) show,
            ' so index 0 is spare.
            ReDim RENBELIX_Status(RENBELIXNr).RENBELIX_Pot_Volume_AD_Index(8)
            ReDim RENBELIX_Status(RENBELIXNr).RENBELIX_Volume_changed(8)
            ReDim RENBELIX_Status(RENBELIXNr).Ch_Mute(8)
            ReDim RENBELIX_Status(RENBELIXNr).RENBELIX_Mute_changed(8)
            ' Jumper(7) gives eight entries, index 0 for JP1 up to index 7 for JP8, matching the
            ' eight reads in Send_eCMD_ReadJumper_and_available_Functions.
            ReDim RENBELIX_Status(RENBELIXNr).Jumper(7)
            ReDim RENBELIX_Status(RENBELIXNr).Factory_Delay_In_ms(8)
            ReDim RENBELIX_Status(RENBELIXNr).Factory_Delay_Ch_ms(8)
            ' This allocates four user and four factory welcome lines, two MME lines, eight input
            ' and eight channel names (0-based) and four subgroup names. Clone_RENBELIX copies
            ' exactly these ranges, so changing a size here means changing its loops too.
            ReDim RENBELIX_Status(RENBELIXNr).Welcome_Text_User(3)
            ReDim RENBELIX_Status(RENBELIXNr).Welcome_Text_Factory(3)

            ' ReDim leaves String elements at Nothing, and only the factory lines are made empty
            ' here. The other text arrays get their values from Init_RENBELIX_Status.
            For i As Integer = 0 To 3
                RENBELIX_Status(RENBELIXNr).Welcome_Text_Factory(i) = ""
            Next

            ReDim RENBELIX_Status(RENBELIXNr).Welcome_Text_MME(1)
            ReDim RENBELIX_Status(RENBELIXNr).Names_Input(7)
            ReDim RENBELIX_Status(RENBELIXNr).Names_Channel(7)
            ReDim RENBELIX_Status(RENBELIXNr).Names_SubGroup(3)

            ' Per-slot setup of the parameter limits is delegated to A_Factory_Param_Limit.
            ' Clone_RENBELIX copies Param_Limit only when the destination array is not Nothing, so
            ' a slot left out here receives no limits in a clone.
            A_Factory_Param_Limit.ReDim_RENBELIX_Status_Param_Limit(RENBELIXNr)

        Next

    End Sub

    ''' <summary>
    ''' Stores a finished status text. The one-argument overload further down builds the text from
    ''' the slot's link, version and password state and then calls this one. RENBELIXNr must be a
    ''' valid slot index, and there is no check for -1.
    ''' </summary>
    Public Sub Set_RENBELIX_Status(ByVal RENBELIXNr As Integer, ByVal value As String)

        RENBELIX_Status(RENBELIXNr).Status = value

    End Sub

    ''' <summary>
    ''' Returns the text last stored by either Set_RENBELIX_Status overload.
    ''' </summary>
    Public Function Get_RENBELIX_Status(ByVal RENBELIXNr As Integer) As String

        Return RENBELIX_Status(RENBELIXNr).Status

    End Function

    ''' <summary>
    ''' Switches remote control off on the master, then redraws the master's state in the main
    ''' window and network list whether or not the command succeeded. Only the status-bar text
    ''' depends on the reply.
    ''' </summary>
    Public Sub RemoteControlOff_and_Status()

        HID_Clear_OutputReport_Buffer()

        ' With the supplier-ID option, bytes 9 to 12 are filled with 255 and the ID text is copied
        ' from byte 5. For a four-character ASCII ID, bytes 5 to 8 hold the text and 9 to 12 stay
        ' 255. When a master exists, Send_eCMD_RCon_and_Set_RENBELIX_Status sends its GetStatus
        ' request with this buffer and clears it before the RCon command.
        If RC1.G_Supplier_ID_F Then

            Dim Supplier_ID_Bytes As Byte()

            For i As Integer = 1 To 4
                MyOutputReportBuffer(i + 8) = 255
            Next

            Supplier_ID_Bytes = Encoding.UTF8.GetBytes(W_RC1_Funktionen.G_Supplier_ID_String)
            Array.Copy(Supplier_ID_Bytes, 0, MyOutputReportBuffer, 5, W_RC1_Funktionen.G_Supplier_ID_String.Length)

        End If

        Send_eCMD_RCon_and_Set_RENBELIX_Status(G_MasterRENBELIX, RC_OnOff_e._off, RCon.Show_Message)

        RC1.RC_off__Flag_Checkbox_Volume(G_MasterRENBELIX)

        RC1.Output_W_Main_all()

        W_Network.Set_RENBELIX_availability(Get_RowNr_from_RENBELIXNr(G_MasterRENBELIX))
        W_Network.Group_Format_Remote_Control()

        RC1.TSS_PresetName.Text = ""

        ' &H55 in reply byte 1 counts as success. The buffer holds the reply of the last exchange
        ' made inside Send_eCMD_RCon_and_Set_RENBELIX_Status. With no master nothing is sent
        ' there, and the buffer still holds an older reply.
        If MyInputReportBuffer(1) = &H55 Then
            RC1.TSS_Global_Status.Text = "Remote Control switched off"
        Else
            RC1.TSS_Global_Status.Text = "Remote Control switch off failed!"
        End If

    End Sub

    ''' <summary>
    ''' Sets RENBELIX_and_RC1_Version and RENBELIX_and_RC1_Firmware for one unit from its application version
    ''' and firmware date. Always returns 0. Exceptions are swallowed and leave both at
    ''' not_compared.
    ''' </summary>
    Public Function HID_Verify_Hardware_Version_and_Firmware(ByVal RENBELIXNr As Integer) As Integer

        RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Version = age_Version.not_compared
        RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Firmware = age_Firmware.not_compared

        Try

            If RENBELIXNr >= 0 Then

                If RENBELIX_Status(RENBELIXNr).Hardware_PCB <> Hardware_Nr_e.HW_not_defined Then

                    If RENBELIX_Status(RENBELIXNr).Reply_from_Application Then

                        ' The 1.4 literal is the version this program is written for. Below it the
                        ' unit counts as older, exactly 1.4 as the same age, and anything higher
                        ' as younger; only the younger case shows a dialog in this Select.
                        ' Application_Version_double comes from the last letter of the version
                        ' text, so an 'E' unit (1.3) lands in the older branch.
                        Select Case RENBELIX_Status(RENBELIXNr).Application_Version_double

                            Case Is < 1.4

                                RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Version = age_Version.RENBELIX_older_than_RC1

                            Case 1.4

                                RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Version = age_Version.same_age

                            Case Else

                                RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Version = age_Version.RENBELIX_younger_than_RC1

                                myDialog_Info.MyMsgBox("Connected " & RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Name & " (Firmware: " & RENBELIX_Status(RENBELIXNr).Application_Firmware_String &
                                                    ") can't be used with current 'RC1 Digital Sound Control' v" & 1.4 & "'", MsgBoxStyle.OkOnly, "Firmware", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")

                        End Select

                        ' Firmware dates are compared only when the versions match; otherwise the
                        ' firmware result is can_not_be_compared_due_to_Version_mismatch. A date
                        ' earlier than the firmware resource date gives older, a later one gives
                        ' younger, and an equal one gives up_to_date.
                        If RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Version = age_Version.same_age Then

                            If RENBELIX_Status(RENBELIXNr).Application_Firmware_Date < myDialog_RENBELIX_FW_Update_v2.Get_FW_Resource_Date(RENBELIXNr) Then
                                RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Firmware = age_Firmware.RENBELIX_older_than_RC1

                            ElseIf RENBELIX_Status(RENBELIXNr).Application_Firmware_Date > myDialog_RENBELIX_FW_Update_v2.Get_FW_Resource_Date(RENBELIXNr) Then
                                RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Firmware = age_Firmware.RENBELIX_younger_than_RC1

                            Else
                                RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Firmware = age_Firmware.up_to_date

                            End If

                        Else
                            RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Firmware = age_Firmware.can_not_be_compared_due_to_Version_mismatch
                        End If

                        ' A RENBELIX_2_2_STD unit below 1.3 is marked as no longer updatable.
                        If RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_2_2_STD And RENBELIX_Status(RENBELIXNr).Application_Version_double < 1.3 Then RENBELIX_Status(RENBELIXNr).FW_Update_is_no_more_possible = True

                    End If

                Else
                    myDialog_Info.MyMsgBox("Connected " & RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Name & " (Firmware: " & RENBELIX_Status(RENBELIXNr).Application_Firmware_String &
                                           ") can't be used with current 'RC1 Digital Sound Control' v" & 1.4 & "': Unknown Hardware", MsgBoxStyle.OkOnly, "Firmware", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
                End If

            End If
        Catch ex As Exception
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Sets the global match flag by comparing the unit's model with the project model. RENBELIXNr
    ''' -1 leaves the flag as it was.
    ''' </summary>
    Public Sub HID_Compare_ConnectedRENBELIX_to_ProjectRENBELIX(ByVal RENBELIXNr As Integer)

        If RENBELIXNr >= 0 Then

            G_Project_and_RENBELIX_matches_F = IIf(RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = Project_RENBELIX_Model, True, False)

        End If

    End Sub

#Region "Find the HIDs"

    ' ################################################################
    ' ################################################################
    ' ################### FIND THE HID SECTION #######################
    ' ################################################################
    ' ################################################################


    Public tmrReadTimeoutA As System.Timers.Timer
    Public tmrReadTimeoutB As System.Timers.Timer

    ''' <summary>
    ''' Creates the 2000 ms read-timeout timer. Setting SynchronizingObject to RC1 makes
    ''' System.Timers raise Elapsed on the form's thread, so a handler may touch controls. The timer
    ''' is left stopped. OnReadTimeoutA has the Elapsed signature, but no handler is attached in
    ''' this routine.
    ''' </summary>
    Public Sub USB_TimeOut_StartUp()

        tmrReadTimeoutA = New System.Timers.Timer(2000)

        tmrReadTimeoutA.SynchronizingObject = RC1

        tmrReadTimeoutA.Stop()

        Debug.WriteLine("Timeout Start")

    End Sub

#End Region

#Region "Send and Get Reports"

    ' ################################################################
    ' ################################################################
    ' #################### MANAGE DATA REPORTS #######################
    ' ################################################################
    ' ################################################################

    Public Sub Clear_FeatureReport()

        ' MyFeatureReport is declared without an array, so Array.Clear throws
        ' ArgumentNullException until some caller assigns one.
        Array.Clear(MyFeatureReport, 0, MyFeatureReport.Length)

    End Sub

    ''' <summary>
    ''' Clears both the reply and the request buffer. It is used before exchanges whose every
    ''' parameter byte is set by the caller, such as the MAC read and the RC1 IP command.
    ''' </summary>
    Public Sub HID_Clear_In_and_Outbuffer()

        HID_Clear_InputReport_Buffer()
        HID_Clear_OutputReport_Buffer()

    End Sub

    Public Sub HID_Clear_InputReport_Buffer()

        ' Both shared buffers hold 65 bytes (New Byte(64)), so these clears cover indexes 0 to 64.
        Array.Clear(MyInputReportBuffer, 0, MyInputReportBuffer.Length)

    End Sub

    Public Sub HID_Clear_OutputReport_Buffer()

        Array.Clear(MyOutputReportBuffer, 0, MyOutputReportBuffer.Length)

    End Sub

    ''' <summary>
    ''' Clears 52 bytes from index 6, that is bytes 6 to 57. Byte 0, the command word in bytes 1 to
    ''' 4, byte 5 and bytes 58 to 64 keep their values.
    ''' </summary>
    Public Sub HID_Clear_OutputReport_Buffer_5_52()

        Array.Clear(MyOutputReportBuffer, 5 + 1, 52)

    End Sub

    ''' <summary>
    ''' Decides whether a command may be sent. Skip mode and an already unlocked unit pass at once.
    ''' Otherwise the password dialog is labelled with the unit's ID and name, and
    ''' Handle_Password(Verify) gives the answer. The exchange paths call this before writing the
    ''' command word, so a False result means nothing was sent.
    ''' </summary>
    Private Function HID_Check_PW(ByVal RENBELIXNr As Integer,
                                  Optional ByVal SkipPWCheck As PWCheck_e = PWCheck_e.e_CheckPW) As Boolean
        Dim success As Boolean

        If SkipPWCheck = PWCheck_e.e_CheckPW Then

            If RENBELIX_Status(RENBELIXNr).Password_is_unlocked Then

                success = True

            Else

                myDialog_Password_Verify.Form_Header_Text = "Unlock RENBELIX"
                myDialog_Password_Verify.L_PW1.Text = "Enter Password: " & Get_RENBELIX__ID_Name__String(RENBELIXNr)
                success = Handle_Password(e_Password.Verify, RENBELIXNr, True)

            End If

        Else
            success = True
        End If

        Return success

    End Function

#End Region

#Region "Macro Funktionen"

    ' ################################################################
    ' ################################################################
    ' ################### MACRO-FKTs COMMUNICATION SECTION ###########
    ' ################################################################
    ' ################################################################

    Public Sub ClearReportBuffer(ByRef buffer As Byte())

        ' clear report buffer
        Dim z As Integer

        ' Zeroes every element in place, the same as the Array.Clear helpers above but for any
        ' buffer. Passing Nothing throws at buffer.Length.
        For z = 0 To buffer.Length - 1
            buffer(z) = CType(0, Byte)

        Next

    End Sub
    ''' <summary>
    ''' Public entry to Close_RENBELIX, which closes the stream and the handle, clears the USB flag
    ''' and sets Connection_Lost when no LAN link remains.
    ''' </summary>
    Public Sub CloseCommunications(ByVal RENBELIXNr As Integer)

        Close_RENBELIX(RENBELIXNr)

    End Sub

    ' ################################################################
    Public Sub Shutdown()

        ' Closes slots 0 to G_NrOfConnectedDSCs - 1, then ends the device notifications that
        ' RegisterUSB set up. An exception is shown through Hid.DisplayException and skips every
        ' step after it, including the unregistration.
        Try

            For i As Integer = 0 To G_NrOfConnectedDSCs - 1
                CloseCommunications(i)
            Next

            MyDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)

        Catch ex As Exception
            Hid.DisplayException(MethodBase.GetCurrentMethod().DeclaringType.Name, ex)
        End Try

    End Sub

#End Region

#Region "Read and Write Operations"

    'write outputs

    Private Sub WriteCommandtoOutBuffer(ByVal command As Integer)

        ' Writes the command word into the output report. Byte 0 is set to 0, and bytes 1 to 4
        ' take the Integer least significant byte first, as BitConverter gives it on little-endian
        ' machines. For example, &H12345678 becomes 78 56 34 12. Bytes 5 to 64 are left as the
        ' caller set them.
        Dim values As Byte()
        values = BitConverter.GetBytes(command)
        MyOutputReportBuffer(0) = 0
        MyOutputReportBuffer(1) = values(0)
        MyOutputReportBuffer(2) = values(1)
        MyOutputReportBuffer(3) = values(2)
        MyOutputReportBuffer(4) = values(3)

    End Sub
    ''' <summary>
    ''' Uses the same layout inside a caller's feature buffer, shifted by Pos: bytes Pos + 1 to Pos
    ''' + 4 take the command and byte 0 is set to 0. Pos = 0 gives the output-report layout, and the
    ''' buffer must be at least Pos + 5 bytes long. Pos is a Byte, but the index sums are Integer,
    ''' so Pos = 255 reaches index 259 without Byte overflow.
    ''' </summary>
    Public Sub WriteCommandtofeatureBuffer(ByVal command As Integer,
                                           ByVal Pos As Byte,
                                           ByRef FeatureBuffer As Byte())

        Dim values As Byte()
        values = BitConverter.GetBytes(command)
        FeatureBuffer(0) = 0
        FeatureBuffer(Pos + 1) = values(0)
        FeatureBuffer(Pos + 2) = values(1)
        FeatureBuffer(Pos + 3) = values(2)
        FeatureBuffer(Pos + 4) = values(3)

    End Sub

    ''' <summary>
    ''' Returns True only when the reply buffer equals the request buffer byte for byte over the
    ''' reply buffer's length; the first difference returns False. Both shared buffers are 65 bytes,
    ''' so no index runs out of range.
    ''' </summary>
    Private Function CompareBuffer() As Boolean

        Dim i As Integer
        For i = 0 To UBound(MyInputReportBuffer)
            If MyInputReportBuffer(i) <> MyOutputReportBuffer(i) Then Return False

        Next

        Return True

    End Function

#End Region

#Region "Anzeigen und Hilfs-Funktionen"


    Private Sub InformAndShowTimeOutUSB(ByVal RENBELIXNr As Integer,
                ByVal WriteOrRead As Boolean,
                ByVal Nr As Integer)

        Dim Extend_Str As String

        If G_NrOfConnectedDSCs > 1 Then
            ' Unit 0 is named RENBELIX-A, unit 1 RENBELIX-B, and so on. The letter is added only when more
            ' than one unit is connected.
            Extend_Str = ": RENBELIX-" & Convert.ToChar(65 + RENBELIXNr)
        ElseIf G_NrOfConnectedDSCs > 0 Then
            Extend_Str = ""
        Else
            Extend_Str = ""
        End If

        Extend_Str += IIf(WriteOrRead = False, " (write)", " (read)")

    End Sub

    ''' <summary>
    ''' Elapsed handler for tmrReadTimeoutA. It stops the timer so it fires once, then clears
    ''' FileStream_transfer_ongoing_F.
    ''' </summary>
    Public Sub OnReadTimeoutA(ByVal source As Object,
                              ByVal e As System.Timers.ElapsedEventArgs)

        tmrReadTimeoutA.Stop()
        FileStream_transfer_ongoing_F = False


    End Sub

#End Region

#Region "Status from RENBELIX"

    ''' <summary>
    ''' Builds the status text of a unit from its link, mode, remote state, hardware and version.
    ''' Status_UP becomes True only when a link exists and the application, not the bootloader,
    ''' answered. RENBELIXNr -1 does nothing.
    ''' </summary>
    Public Sub Set_RENBELIX_Status(ByVal RENBELIXNr As Integer)

        Dim Status_Str As String = ""

        If RENBELIXNr >= 0 Then

            ' Status_UP is cleared first, so every branch that does not reach the
            ' application-reply case leaves it False.
            RENBELIX_Status(RENBELIXNr).Status_UP = False

            ' This branch means no HID handle and no LAN link. A LAN-capable unit then reads "LAN
            ' not connected", and any other unit reads "Problem with Communication".
            If IsNothing(RENBELIX_Status(RENBELIXNr).HID_Handle) And Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then

                If RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available Then

                    If Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then
                        Status_Str = "LAN not connected"
                    Else
                        Status_Str = ""
                    End If

                Else
                    Status_Str = "Problem with Communication"
                End If

            Else

                ' Reached when a handle exists or LAN is up. If neither link flag is set,
                ' Status_Str stays empty and the stored text becomes "".
                If Either_USB_or_LAN_isAvailable(RENBELIXNr) Then

                    ' A unit answering from its bootloader shows "FW Update" and keeps Status_UP
                    ' False.
                    If Not RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Then

                        RENBELIX_Status(RENBELIXNr).Status_UP = True

                        ' The remote-on text takes priority over the version and hardware texts.
                        ' With LAN group control, the master is named as group master.
                        If RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff_e._on Then

                            If W_Network_Funktionen.G_LAN_Group_Control Then
                                Status_Str = IIf(RENBELIX_Status(RENBELIXNr).IsMaster, "Remote On (Group Master)", "Remote On")
                            Else
                                Status_Str = "Remote On"
                            End If

                        Else

                            ' Hardware_PCB is HW_not_defined when
                            ' HID_Get_Status_from_RENBELIX_and_Set read a number outside 0 to 6
                            ' from the bootloader version text.
                            If RENBELIX_Status(RENBELIXNr).Hardware_PCB = Hardware_Nr_e.HW_not_defined Then

                                Status_Str = "Hardware unknown"

                            Else

                                Select Case RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Version

                                    ' For older firmware, 1.2 reads "connected (FW update
                                    ' mandatory)" and 1.3 reads "connected". Any other older
                                    ' version leaves the text empty.
                                    Case age_Version.RENBELIX_older_than_RC1

                                        Select Case RENBELIX_Status(RENBELIXNr).Application_Version_double
                                            Case 1.2
                                                Status_Str = "connected (FW update mandatory)"
                                            Case 1.3
                                                Status_Str = "connected"
                                        End Select

                                    ' For the same version, the base text gets an optional
                                    ' group-master note and, for LAN-capable units, a link note.
                                    ' For example, group control on, this unit as master and
                                    ' Link_Status 2 give "connected (Group Master) (waiting IP)";
                                    ' Link_Status 3 adds nothing.
                                    Case age_Version.same_age

                                        If W_Network_Funktionen.G_LAN_Group_Control Then
                                            Status_Str = IIf(RENBELIX_Status(RENBELIXNr).IsMaster, "connected (Group Master)", "connected")
                                        Else
                                            Status_Str = "connected"
                                        End If

                                        Select Case RENBELIX_Status(RENBELIXNr).RENBELIX_and_RC1_Firmware
                                            Case age_Firmware.RENBELIX_older_than_RC1

                                            Case age_Firmware.up_to_date
                                                Status_Str &= ""

                                            Case age_Firmware.RENBELIX_younger_than_RC1
                                                Status_Str &= ""

                                        End Select

                                        If RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available Then

                                            Select Case RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status
                                                Case 1
                                                    Status_Str &= " (LAN cable detached)"
                                                Case 2
                                                    Status_Str &= " (waiting IP)"
                                                Case 3

                                            End Select

                                        End If

                                    Case age_Version.RENBELIX_younger_than_RC1

                                        Status_Str = "RENBELIX v" & RENBELIX_Status(RENBELIXNr).Application_Version_double & " not accepted by RC1 v" & 1.4

                                End Select

                                ' A nonzero Factory_Flash_Model that differs from the unit's model
                                ' replaces everything built so far, link notes included, with the
                                ' erase warning. The password note below is still appended.
                                If RENBELIX_Status(RENBELIXNr).Factory_Flash_Model <> 0 Then
                                    If RENBELIX_Status(RENBELIXNr).Factory_Flash_Model <> RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr Then Status_Str = " ! Erase Factory Setup !"
                                End If

                            End If

                        End If

                        ' The password note is added in every application-mode case, so "Remote On
                        ' (protected)" is possible.
                        If RENBELIX_Status(RENBELIXNr).Password_is_requested Then
                            Status_Str &= " (" & IIf(RENBELIX_Status(RENBELIXNr).Password_is_unlocked, "unlocked", "protected") & ")"
                        End If

                    Else

                        If RENBELIX_Status(RENBELIXNr).DeviceID = "STM32F401" Then
                            Status_Str = "FW Update"
                        Else
                            Status_Str = "FW Update"
                        End If

                    End If

                End If

            End If

            ' Status_Str starts as "" and is never set to Nothing, so the text, empty or not, is
            ' always stored.
            If Not IsNothing(Status_Str) Then Set_RENBELIX_Status(RENBELIXNr, Status_Str)

        End If

    End Sub

    ''' <summary>
    ''' Turns ErrorNr into one line per set bit; bit b uses ErrorNr_str(b + 1) because entry 0 is
    ''' "no Error". ErrorNr_str has 27 entries, so bits 0 to 25 have texts. The first set bit from
    ''' 26 on logs an error and ends the scan, and bit 31 is never examined. For example, ErrorNr =
    ''' 5 sets bits 0 and 2, giving the EE_Init_EETest and Save_PresetNr lines. The result ends with
    ''' an extra line break.
    ''' </summary>
    Private Function Get_ErrorNr_Str(ByVal RENBELIXNr As Integer) As String

        Dim Error_Str As String = ""

        For Bit As Integer = 0 To 30

            If (RENBELIX_Status(RENBELIXNr).ErrorNr And (1 << Bit)) <> 0 Then

                If Bit + 1 >= ErrorNr_str.Length Then
                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Get_ErrorNr_Str': FehlerNr Größer als die vorhandenen Einträge!")
                    Exit For
                End If

                Error_Str = Error_Str & ErrorNr_str(Bit + 1) & vbCrLf

            End If

        Next

        Return Error_Str & vbCrLf

    End Function

    ''' <summary>
    ''' Reads memory words from a unit in bootloader mode to find which application layout is
    ''' present, and sets RENBELIX_Model_Nr and Application_Start_Address from it. Nothing is evaluated
    ''' when the exchange fails or when bytes 1 to 4 still hold the command code.
    ''' </summary>
    Public Sub Get_Memory_Version(ByVal RENBELIXNr As Integer)

        Debug.WriteLine("")
        Debug.WriteLine("-----------------------")
        Debug.WriteLine("- Get Memory Version: -")
        Debug.WriteLine("-----------------------")

        HID_Clear_OutputReport_Buffer()
        ' The request goes out with a cleared buffer, so it carries only the command word.
        ' HID_Get_Status_from_RENBELIX_and_Set calls this after setting Password_is_unlocked True,
        ' so the e_CheckPW request does not prompt.
        Dim success As Boolean = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Get_Memory_Version, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

        Dim Valid_10_Version, Valid_0C_Version, EE_Header_4000, EE_Header_8000, EE_Header_40000, EE_Header_60000 As Boolean
        Dim Reply_Command As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 1)

        If success And Reply_Command <> Commands.eCMD_Get_Memory_Version Then

            ' The reply layout as read here is little-endian 32-bit words at offsets 1, 5, 9 up to
            ' 37, the model byte of the 0x10 layout at 38 and of the 0x0C layout at 46, and
            ' three-character texts at 9 and 42, read as UTF-8.
            Dim Mem_0800C1A4 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 1)
            Dim Mem_080101A4 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 5)
            Dim Mem_10_Start As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 9)
            Dim Mem_0C_Start As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 13)
            Dim Mem_EE_4000 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 17)
            Dim Mem_EE_8000 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 21)
            Dim Mem_25 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 25)
            Dim Mem_29 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 29)
            Dim Mem_EE_40000 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 33)
            Dim Mem_EE_60000 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 37)
            Dim Mem_38 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 38)
            Dim Mem_42 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 42)
            Dim Mem_46 As UInteger = BitConverter.ToUInt32(MyInputReportBuffer, 46)
            Dim Model_0C As RENBELIX_Model_Nr_e = MyInputReportBuffer(46)
            Dim Model_10 As RENBELIX_Model_Nr_e = MyInputReportBuffer(38)
            Dim RENBELIX_Str_0C As String = Encoding.UTF8.GetString(MyInputReportBuffer, 9, 3)
            Dim RENBELIX_Str_10 As String = Encoding.UTF8.GetString(MyInputReportBuffer, 42, 3)

            ' When the word at offset 1 has the marker value while the 0x10 start word at offset 9
            ' matches, the conflict message is shown and the Else part, with every other check, is
            ' skipped.
            If Mem_0800C1A4 = &H20202020UI And Mem_10_Start = &H8010000UI Then

                Debug.WriteLine(vbCrLf & "  !!! 0x0C Version over 0x10 Version programmed !!! Erase Flash!" & vbCrLf)
                myDialog_Info.MyMsgBox("  !!! 0x0C Version over 0x10 Version programmed !!! Erase Flash!", MsgBoxStyle.OkOnly, "Memory Status", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")

            Else

                ' A layout counts as valid when its marker word (offset 5 for 0x10, offset 1 for
                ' 0x0C) has the marker value and its start word (offset 9 or 13) has the expected
                ' value. The same marker with a start word of UInteger.MaxValue shows the
                ' update-required message instead and leaves the layout invalid.
                If Mem_080101A4 = &H20202020UI And Mem_10_Start = &H8010000UI Then
                    Debug.WriteLine("  0x10 Version with adr_cnt_crc detected")
                    Valid_10_Version = True
                End If

                If Mem_080101A4 = &H20202020UI And Mem_10_Start = UInteger.MaxValue Then
                    Debug.WriteLine("  0x10 Version with missing adr_cnt_crc -> Firmware Update mandatory")
                    myDialog_Info.MyMsgBox("  !!! 0c10 Version without adr cnt crc !!! Firmware update neccessary!", MsgBoxStyle.OkOnly, "Memory Status", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
                End If

                If Mem_0800C1A4 = &H20202020UI And Mem_0C_Start = &H800C000UI Then
                    Debug.WriteLine("  0x0C Version with adr_cnt_crc detected")
                    Valid_0C_Version = True
                End If

                If Mem_0800C1A4 = &H20202020UI And Mem_0C_Start = UInteger.MaxValue Then
                    Debug.WriteLine("  0x0C Version with missing adr_cnt_crc -> Firmware Update mandatory")
                    myDialog_Info.MyMsgBox("  !!! 0x0C Version without adr cnt crc !!! Firmware update neccessary!", MsgBoxStyle.OkOnly, "Memory Status", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
                End If

                ' Both markers at once are only logged; the validity flags above are unaffected.
                If Mem_080101A4 = &H20202020UI And Mem_0800C1A4 = &H20202020UI Then
                    Debug.WriteLine("  ERROR: _080101A4_ = &H20202020UI And _0800C1A4_ = &H20202020UI")
                End If

                ' The four header checks test the same pattern at four positions. Only the 0x40000
                ' and 0x60000 results feed the model and start-address decisions; the 0x4000 and
                ' 0x8000 results are only logged.
                If Mem_EE_4000 = &HFFFF0000UI Then
                    Debug.WriteLine("  0x4000: EEprom Header detected")
                    EE_Header_4000 = True
                End If

                If Mem_EE_8000 = &HFFFF0000UI Then
                    Debug.WriteLine("  0x8000: EEprom Header detected")
                    EE_Header_8000 = True
                End If

                If Mem_EE_40000 = &HFFFF0000UI Then
                    Debug.WriteLine("  0x40000: EEprom Header detected")
                    EE_Header_40000 = True
                End If

                If Mem_EE_60000 = &HFFFF0000UI Then
                    Debug.WriteLine("  0x60000: EEprom Header detected")
                    EE_Header_60000 = True
                End If

                ' A layout's model is taken only when three things hold: the layout is valid, an
                ' EEPROM header exists at 0x40000 or 0x60000, and its text reads "RENBELIX". When both
                ' layouts pass, the 0x10 one is assigned last and wins.
                If Valid_0C_Version And (EE_Header_40000 Or EE_Header_60000) Then
                    If RENBELIX_Str_0C = "RENBELIX" Then
                        Debug.WriteLine(" -> Valid 0xc0 Version detected: Model: " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Model_0C, -1, False))
                        RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = Model_0C
                    Else
                        Debug.WriteLine(" -> Valid 0xc0 Version detected: But illegal Model and 'RENBELIX': " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Model_0C, -1, False) & ": " & RENBELIX_Str_0C)
                    End If
                End If

                If Valid_10_Version And (EE_Header_40000 Or EE_Header_60000) Then
                    If RENBELIX_Str_10 = "RENBELIX" Then
                        Debug.WriteLine(" -> Valid 0x10 Version detected: Model: " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Model_10, -1, False))
                        RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = Model_10
                    Else
                        Debug.WriteLine(" -> Valid 0xc0 Version detected: But illegal Model and 'RENBELIX': " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Model_10, -1, False) & ": " & RENBELIX_Str_10)
                    End If
                End If

                ' Application_Start_Address is resolved only when it is 1, the value
                ' HID_Get_Status_from_RENBELIX_and_Set may copy from status byte 14 before calling
                ' this. With both layouts valid, 16 wins because it is assigned second. For
                ' example, 1 with only the 0x0C layout valid becomes 12.
                Select Case RENBELIX_Status(RENBELIXNr).Application_Start_Address
                    Case 1
                        If Valid_0C_Version And (EE_Header_40000 Or EE_Header_60000) Then RENBELIX_Status(RENBELIXNr).Application_Start_Address = 12
                        If Valid_10_Version And (EE_Header_40000 Or EE_Header_60000) Then RENBELIX_Status(RENBELIXNr).Application_Start_Address = 16
                End Select

            End If

        End If

        Debug.WriteLine("")
        Debug.WriteLine("")

    End Sub

    ''' <summary>
    ''' Reads the full status of one unit and fills its RENBELIX_Status entry. Order: USB strings, status
    ''' command, bootloader or application decode, ID, name, volume and mute, then LAN data. Returns
    ''' False when a step fails or throws. Status_fully_received is set only on success.
    ''' </summary>
    Public Function HID_Get_Status_from_RENBELIX_and_Set(ByVal RENBELIXNr As Integer) As Boolean

        Dim Error_Str As String = ""

        Debug_WriteLine_MESSAGE_WITH_FILTER("TASK: Get Status from RENBELIX Nr: " & RENBELIXNr)

        Dim success As Boolean
        Dim Show_EEPROM_Message As Boolean
        Dim EEPROM_Message As String = ""

        Try

            ' USB only: the manufacturer, product and serial texts are fetched with the HidD
            ' string calls into 128-character StringBuilders. Each builder is created when it is
            ' Nothing and reused afterwards. For a LAN-only unit these fields keep their earlier
            ' values.
            If RENBELIX_Status(RENBELIXNr).USB_isAvailable Then

                If IsNothing(RENBELIX_Status(RENBELIXNr).Manufacturer) Then RENBELIX_Status(RENBELIXNr).Manufacturer = New StringBuilder(128)
                Hid.HidD_GetManufacturerString(RENBELIX_Status(RENBELIXNr).HID_Handle, RENBELIX_Status(RENBELIXNr).Manufacturer, RENBELIX_Status(RENBELIXNr).Manufacturer.Capacity)

                If IsNothing(RENBELIX_Status(RENBELIXNr).Product) Then RENBELIX_Status(RENBELIXNr).Product = New StringBuilder(128)
                Hid.HidD_GetProductString(RENBELIX_Status(RENBELIXNr).HID_Handle, RENBELIX_Status(RENBELIXNr).Product, RENBELIX_Status(RENBELIXNr).Product.Capacity)

                If IsNothing(RENBELIX_Status(RENBELIXNr).SerialNumberSB) Then RENBELIX_Status(RENBELIXNr).SerialNumberSB = New StringBuilder(128)
                Hid.HidD_GetSerialNumberString(RENBELIX_Status(RENBELIXNr).HID_Handle, RENBELIX_Status(RENBELIXNr).SerialNumberSB, RENBELIX_Status(RENBELIXNr).SerialNumberSB.Capacity)

            End If

            ' Set True before the first exchange, so the GetStatus request, sent with e_CheckPW,
            ' passes HID_Check_PW without opening the password dialog. The real state is written
            ' further down, in the application branch, once the reply says whether a password is
            ' requested.
            RENBELIX_Status(RENBELIXNr).Password_is_unlocked = True

            ' Bytes 6 and 7 hold the GetStatus request parameters. The buffer is not cleared
            ' first, so other bytes keep whatever the previous command left.
            MyOutputReportBuffer(6) = 0
            MyOutputReportBuffer(7) = 4

            success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetStatus, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

            If success Then

                ' ASCII decoding gives one character per byte, so the Substring offsets below are
                ' byte offsets in the reply.
                Dim Buffer_String As String = Encoding.ASCII.GetString(MyInputReportBuffer)

                ' For chip identification, RevID is the 16-bit word at 26 and DevID the low 12
                ' bits of the word at 24. For example, bytes 24 and 25 = &H13 and &H64 give &H6413
                ' And &HFFF = &H413.
                RENBELIX_Status(RENBELIXNr).RevID = BitConverter.ToUInt16(MyInputReportBuffer, 26)
                RENBELIX_Status(RENBELIXNr).DevID = BitConverter.ToUInt16(MyInputReportBuffer, 24) And &HFFF

                Dim Hardware_Nr As Integer

                ' DevID picks the chip text. RevisionID is set only for DevIDs that have a
                ' revision table below; for any other DevID it keeps its previous value, which is
                ' "" after Init_RENBELIX_Status.
                Select Case RENBELIX_Status(RENBELIXNr).DevID
                    Case &H413
                        RENBELIX_Status(RENBELIXNr).DeviceID = "STM32F405xx/07xx, 415xx/417xx"
                    Case &H419
                        RENBELIX_Status(RENBELIXNr).DeviceID = "STM32F42xxx, 43xxx"
                    Case &H423
                        RENBELIX_Status(RENBELIXNr).DeviceID = "STM32F401"
                    Case &H451
                        RENBELIX_Status(RENBELIXNr).DeviceID = "STM32F76x"
                    Case &H450
                        RENBELIX_Status(RENBELIXNr).DeviceID = "STM32H742, STM32H743/753 and STM32H750"
                    Case Else
                        RENBELIX_Status(RENBELIXNr).DeviceID = "unknown STM32"
                End Select

                If RENBELIX_Status(RENBELIXNr).DevID = &H413 Or RENBELIX_Status(RENBELIXNr).DevID = &H419 Then
                    If RENBELIX_Status(RENBELIXNr).RevID = &H1001 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision Z"
                    ElseIf RENBELIX_Status(RENBELIXNr).RevID = &H1000 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision A"
                    Else
                        RENBELIX_Status(RENBELIXNr).RevisionID = "unknown Revision"
                    End If
                End If

                If RENBELIX_Status(RENBELIXNr).DevID = &H423 Then
                    If RENBELIX_Status(RENBELIXNr).RevID = &H1000 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision A"
                    ElseIf RENBELIX_Status(RENBELIXNr).RevID = &H1007 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision 1"
                    Else
                        RENBELIX_Status(RENBELIXNr).RevisionID = "unknown Revision"
                    End If
                End If

                If RENBELIX_Status(RENBELIXNr).DevID = &H450 Then
                    If RENBELIX_Status(RENBELIXNr).RevID = &H1001 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision Z"
                    ElseIf RENBELIX_Status(RENBELIXNr).RevID = &H1003 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision Y"
                    ElseIf RENBELIX_Status(RENBELIXNr).RevID = &H2001 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision X"
                    ElseIf RENBELIX_Status(RENBELIXNr).RevID = &H2003 Then
                        RENBELIX_Status(RENBELIXNr).RevisionID = "Revision V"
                    Else
                        RENBELIX_Status(RENBELIXNr).RevisionID = "unknown Revision"
                    End If
                End If

                ' The bootloader version text is reply bytes 6 to 13. Mid(...,4,2) reads its 4th
                ' and 5th characters as the bootloader number, and Right(...,2) reads its last two
                ' as the hardware number; a text such as "xxx04x03" gives 4 and hardware 3.
                ' Non-digit characters there make the conversion throw, which ends the whole read
                ' with False through the Catch.
                RENBELIX_Status(RENBELIXNr).Bootloader_Version_String = Buffer_String.Substring(6, 8)
                RENBELIX_Status(RENBELIXNr).Bootloader_Version_double = Convert.ToByte(Mid(RENBELIX_Status(RENBELIXNr).Bootloader_Version_String, 4, 2))

                Hardware_Nr = Convert.ToInt32(Right(RENBELIX_Status(RENBELIXNr).Bootloader_Version_String, 2))
                ' Hardware numbers 0 to 6 are used as the Hardware_Nr_e value itself. Any other
                ' number, including a negative one, becomes HW_not_defined.
                RENBELIX_Status(RENBELIXNr).Hardware_PCB = IIf(Hardware_Nr >= 0 And Hardware_Nr <= 6, Hardware_Nr, Hardware_Nr_e.HW_not_defined)

                ' Both reply flags are cleared, then reply byte 1 picks the mode: 1 is bootloader
                ' and 2 is application. Any other value sets neither, and then only the chip and
                ' bootloader fields above are updated.
                RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader = False
                RENBELIX_Status(RENBELIXNr).Reply_from_Application = False

                If MyInputReportBuffer(1) = 1 Then

                    RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader = True

                    ' From bootloader 4 on, the bootloader answers further queries. The start
                    ' address must be stored before Get_Memory_Version, which resolves only the
                    ' value 1. These calls run their own exchanges and overwrite
                    ' MyInputReportBuffer, so no status-reply byte may be read after them; this
                    ' branch reads none.
                    Dim Bootloader_Version As Byte = Mid(RENBELIX_Status(RENBELIXNr).Bootloader_Version_String, 4, 2)

                    If Bootloader_Version >= 4 Then
                        RENBELIX_Status(RENBELIXNr).Application_Start_Address = MyInputReportBuffer(14)
                        Get_Memory_Version(RENBELIXNr)
                        Send_eCMD_ReadMAC(RENBELIXNr)
                        Send_eCMD_Read_Original_Model_from_OTP(RENBELIXNr)
                    End If

                ElseIf MyInputReportBuffer(1) = 2 Then

                    RENBELIX_Status(RENBELIXNr).Reply_from_Application = True
                    ' The application version text is reply bytes 15 to 22, and its last letter
                    ' sets the version number as (character code - 66) / 10 + 1. So 'B' maps to
                    ' 1.0, each following letter adds 0.1, and 'F' gives 1.4.
                    RENBELIX_Status(RENBELIXNr).Application_Version_String = Buffer_String.Substring(15, 8)
                    RENBELIX_Status(RENBELIXNr).Application_Version_double = (Convert.ToByte(Convert.ToChar(Right(RENBELIX_Status(RENBELIXNr).Application_Version_String, 1))) - 66) / 10 + 1

                    If RENBELIX_Status(RENBELIXNr).Application_Version_double >= 1.4 Then
                        ' From 1.4 on, a version text containing ".3" selects start address 16 and
                        ' any other text selects 12. Byte 64 then holds the counts as two nibbles,
                        ' so &H37 gives 4 inputs and 8 channels. Older firmware packs them in
                        ' two-bit fields, so 13 (binary 1101) gives 4 inputs and 2 channels.
                        RENBELIX_Status(RENBELIXNr).Application_Start_Address = IIf(RENBELIX_Status(RENBELIXNr).Application_Version_String.Contains(".3"), 16, 12)
                        RENBELIX_Status(RENBELIXNr).NrOfIn = ((MyInputReportBuffer(64) >> 4) And 15) + 1
                        RENBELIX_Status(RENBELIXNr).NrOfCh = (MyInputReportBuffer(64) And 15) + 1
                    Else
                        RENBELIX_Status(RENBELIXNr).NrOfIn = ((MyInputReportBuffer(64) >> 2) And 3) + 1
                        RENBELIX_Status(RENBELIXNr).NrOfCh = (MyInputReportBuffer(64) And 3) + 1
                    End If

                    ' The error block is ErrorNr from bytes 51 to 54 (little-endian), the EEPROM
                    ' error code from byte 62, the error-source count from byte 63 and the error
                    ' source from byte 45.
                    RENBELIX_Status(RENBELIXNr).ErrorNr = BitConverter.ToInt32(MyInputReportBuffer, 51)
                    RENBELIX_Status(RENBELIXNr).EEPROM_Error = Convert.ToUInt32(MyInputReportBuffer(62))
                    RENBELIX_Status(RENBELIXNr).SU_FehlerQuelleCnt = Convert.ToUInt32(MyInputReportBuffer(63))
                    RENBELIX_Status(RENBELIXNr).SU_FehlerQuelle = Convert.ToUInt32(MyInputReportBuffer(45))

                    ' The detailed EEPROM log is built only in the manufacturer edition and only
                    ' goes to the filtered debug output. Codes 1 to 9 have a pattern text; any
                    ' other code leaves it empty, and the bit list and error-source lines still
                    ' follow.
                    If RENBELIX_Status(RENBELIXNr).ErrorNr > 0 And RC1.G_Manufacturer_Edition_F Then

                        Dim EEPROM_Error_Str As String = ""

                        Select Case RENBELIX_Status(RENBELIXNr).EEPROM_Error
                            Case 1
                                EEPROM_Error_Str = "EEPROM Error 1: P0:FFFF P1:0000"
                            Case 2
                                EEPROM_Error_Str = "EEPROM Error 2: P0:FFFF P1:EEEE"
                            Case 3
                                EEPROM_Error_Str = "EEPROM Error 3: P0:FFFF P1:FFFF"
                            Case 4
                                EEPROM_Error_Str = "EEPROM Error 4: P0:EEEE P1:0000"
                            Case 5
                                EEPROM_Error_Str = "EEPROM Error 5: P0:EEEE P1:FFFF"
                            Case 6
                                EEPROM_Error_Str = "EEPROM Error 6: P0:EEEE P1:????"
                            Case 7
                                EEPROM_Error_Str = "EEPROM Error 7: P0:0000 P1:0000"
                            Case 8
                                EEPROM_Error_Str = "EEPROM Error 8: P0:0000 P1:EEEE"
                            Case 9
                                EEPROM_Error_Str = "EEPROM Error 9: P0:0000 P1:FFFF"
                        End Select

                        EEPROM_Error_Str = EEPROM_Error_Str & vbCrLf & vbCrLf & Get_ErrorNr_Str(RENBELIXNr)
                        EEPROM_Error_Str = EEPROM_Error_Str & "Error Source    : " & RENBELIX_Status(RENBELIXNr).SU_FehlerQuelle.ToString("X8") & vbCrLf
                        EEPROM_Error_Str = EEPROM_Error_Str & "Error Source Cnt: " & RENBELIX_Status(RENBELIXNr).SU_FehlerQuelleCnt

                        Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: RENBELIX EEPROM Errors:" & EEPROM_Error_Str)

                    End If

                    ' Bits 0, 11 and 12 (values 1, 2048 and 4096) each select one of the EEPROM
                    ' dialog texts. The checks run in that order and the last match wins, so with
                    ' bits 0 and 12 set Error_Message3 is shown. ErrorNr_str names these bits
                    ' EE_Init_EETest, EE_Init_Format and EE_Init_OtherError. After the dialog a
                    ' ConfirmKeyShortPress command is sent, and its result does not change the
                    ' flow.
                    If RENBELIX_Status(RENBELIXNr).ErrorNr <> 0 Then

                        Dim Error_Bit As ULong = RENBELIX_Status(RENBELIXNr).ErrorNr And 1UL

                        If (RENBELIX_Status(RENBELIXNr).ErrorNr And 1UL) > 0 Then
                            Show_EEPROM_Message = True
                            EEPROM_Message = Error_Message1
                        End If

                        If (RENBELIX_Status(RENBELIXNr).ErrorNr And 2048UL) > 0 Then
                            Show_EEPROM_Message = True
                            EEPROM_Message = Error_Message2
                        End If

                        If (RENBELIX_Status(RENBELIXNr).ErrorNr And 4096UL) > 0 Then
                            Show_EEPROM_Message = True
                            EEPROM_Message = Error_Message3
                        End If

                        If Show_EEPROM_Message Then

                            myDialog_Info.MyMsgBox(EEPROM_Message, MsgBoxStyle.OkOnly, "EEPROM Error", 3, "Segoe UI", 12, "px")

                            If HID_Send_Command(Commands.eCMD_ConfirmKeyShortPress, RENBELIXNr, PWCheck_e.e_CheckPW) Then

                            Else

                            End If

                        End If

                    End If

                    ' Bit 0 of byte 59 says whether a password is requested. The password name is
                    ' the four characters at bytes 55 to 58, or empty otherwise. A protected unit
                    ' takes its unlock state from ProtectedFlags at this slot index, which for a
                    ' unit probed in slot 128 is entry 128. An unprotected unit counts as
                    ' unlocked.
                    RENBELIX_Status(RENBELIXNr).Password_is_requested = Convert.ToBoolean(MyInputReportBuffer(59) And 1)
                    RENBELIX_Status(RENBELIXNr).Password_Name = IIf(RENBELIX_Status(RENBELIXNr).Password_is_requested, Buffer_String.Substring(55, 4), "")

                    If RENBELIX_Status(RENBELIXNr).Password_is_requested Then
                        RENBELIX_Status(RENBELIXNr).Password_is_unlocked = ProtectedFlags(RENBELIXNr)
                    Else
                        RENBELIX_Status(RENBELIXNr).Password_is_unlocked = True
                    End If

                    Debug.WriteLine("INFO:    Password: " & RENBELIX_Status(RENBELIXNr).Password_Name & ", requested: " & RENBELIX_Status(RENBELIXNr).Password_is_requested & ", unlocked: " & RENBELIX_Status(RENBELIXNr).Password_is_unlocked)

                    ' Must run while the status reply is still in the buffer, since
                    ' Send_eCMD_ReadJumper_and_available_Functions below runs an exchange of its
                    ' own. A False result returns at once, which also skips
                    ' HID_Verify_Hardware_Version_and_Firmware, Set_RENBELIX_Status and
                    ' Status_fully_received at the end. The later ID and name failures return the
                    ' same way.
                    If Not A_Communication.Get_Firmware_from_Buffer(RENBELIXNr) Then Return False

                    A_File.Set_RENBELIX_Model_and_Name_from_ProgramVersion(RENBELIXNr)
                    Send_eCMD_ReadJumper_and_available_Functions(RENBELIXNr)
                    A_File.Handle_ProX_Version(RENBELIXNr)
                    A_Factory_Flash.Load_Factory_Flash(RENBELIXNr)
                    A_User_Flash.Load_User_Flash_during_Get_Status_from_RENBELIX(RENBELIXNr)

                    ' Byte 5 = 0 reads the ID. HID_Change_RENBELIX_ID sends the same command with byte
                    ' 5 = 1 and the new ID in byte 6.
                    MyOutputReportBuffer(5) = 0
                    MyOutputReportBuffer(6) = 0
                    MyInputReportBuffer(7) = 0

                    ' The ID query carries the In/Ch counts in byte 64 and skips the password
                    ' check. A transport failure returns False immediately.
                    If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetSetID, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) Then Return False

                    ' &H55 in byte 7 marks a valid ID in byte 6; without it, RENBELIX_ID keeps its
                    ' earlier value.
                    If MyInputReportBuffer(7) = &H55 Then RENBELIX_Status(RENBELIXNr).RENBELIX_ID = MyInputReportBuffer(6)
                    RENBELIX_Status(RENBELIXNr).RENBELIX_ID_Available = IIf(MyInputReportBuffer(7) = &H55, True, False)

                    ' The name is requested only when the ID marker was present. A name reply
                    ' counts when byte 17 holds &H55, and GetRENBELIXName_From_InBuff decodes it
                    ' from the same reply buffer.
                    If RENBELIX_Status(RENBELIXNr).RENBELIX_ID_Available Then

                        MyOutputReportBuffer(5) = 0
                        MyInputReportBuffer(17) = 0

                        If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetSetName, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) Then Return False

                        If MyInputReportBuffer(17) = &H55 Then
                            RENBELIX_Status(RENBELIXNr).RENBELIX_Name = A_Communication.GetRENBELIXName_From_InBuff()
                            Debug.WriteLine("INFO:    RENBELIX Name: " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name)
                            RENBELIX_Status(RENBELIXNr).RENBELIX_Name_Available = True
                        End If

                    End If

                    Get_Power_On_Preset()

                    ' A failed levels read does not fail the status read; the volume and mute
                    ' fields then keep their values. Byte 53 is read as JP2_Pot_Volume_Off and,
                    ' after the factory presets are loaded, as Digital_Volume_available. While the
                    ' pot is active, channel n takes its AD index from byte 48 + n, so channels 1
                    ' to 4 use bytes 49 to 52.
                    If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetLevels, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) Then

                        RENBELIX_Status(RENBELIXNr).JP2_Pot_Volume_Off = Convert.ToBoolean(MyInputReportBuffer(53))

                        If Not RENBELIX_Status(RENBELIXNr).JP2_Pot_Volume_Off Then
                            For Ch As Integer = 1 To 4
                                RENBELIX_Status(RENBELIXNr).RENBELIX_Pot_Volume_AD_Index(Ch) = MyInputReportBuffer(49 + Ch - 1)
                            Next
                        End If

                        A_Factory_Setup.Load_Factory_Presets_from_Factory_Flash_to_RENBELIX_Status(RENBELIXNr)

                        RENBELIX_Status(RENBELIXNr).Digital_Volume_available = Convert.ToBoolean(MyInputReportBuffer(53))

                        W_RC1_Funktionen.Get_Digital_Volume(RENBELIXNr)
                        W_RC1_Funktionen.Get_Mute(RENBELIXNr)

                    End If

                    ' Shows a blocking message box when the unit reports that its factory flash
                    ' carries a model and that model differs from RENBELIX_Model_Nr.
                    Check_Factory_Flash_with_Model_matches(RENBELIXNr)

                    ' For LAN-capable units, RC1's own address from G_IP_address_string is written
                    ' to the unit, and success now reflects that exchange instead of GetStatus.
                    ' The MAC is read for LAN-capable or group-capable units, and
                    ' Generate_MAC_if_necessary may then program a random one.
                    If RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available Then success = Send_eCMD_Get_Set_RC1_IP(RENBELIXNr, GetSet_Values.Set_Values)

                    If success And (RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available Or RENBELIX_Status(RENBELIXNr).d_bit_Group_Control) Then

                        success = Send_eCMD_ReadMAC(RENBELIXNr)
                        Generate_MAC_if_necessary(RENBELIXNr)

                        If success Then

                        End If

                    End If

                End If

            Else

                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Read Status RENBELIX failed!")
                DWL_old("Read Status RENBELIX failed!")

            End If

            ' These two calls run after a failed GetStatus as well, but not after the early
            ' returns above.
            HID_Verify_Hardware_Version_and_Firmware(RENBELIXNr)
            Set_RENBELIX_Status(RENBELIXNr)

            If success Then
                RENBELIX_Status(RENBELIXNr).Status_fully_received = True
            Else
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Status not fully received!")
            End If

        Catch ex As Exception
            ' Any exception, including a conversion failure on reply text, ends with False.
            ' Status_fully_received is left unchanged.
            success = False
            Debug.WriteLine("Exeption in Function: 'HID_Get_Status_from_RENBELIX_and_Set()': " & ex.Message)
        End Try

        If Not success Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: HID_Get_Status_from_DAC_and_Set: " & Error_Str)

        Return success

    End Function

#End Region

#Region "Hilfe View"

#End Region


#Region "Preset Menu"


    Private Sub Get_Power_On_Preset()

    End Sub

#End Region

#Region "Change_RENBELIX_Name / ID / Word"

    ''' <summary>
    ''' Warns when the unit reports that its factory flash carries a model and that model differs
    ''' from RENBELIX_Model_Nr, with a debug line plus a modal MsgBox. A unit without that
    ''' capability is not checked.
    ''' </summary>
    Private Sub Check_Factory_Flash_with_Model_matches(ByVal RENBELIXNr As Integer)

        If RENBELIX_Status(RENBELIXNr).d_Bit_Factory_Flash_with_Model Then
            If RENBELIX_Status(RENBELIXNr).Factory_Flash_Model <> RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr Then
                Dim Message As String = "ERROR: Factory Setup (" & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(RENBELIXNr).Factory_Flash_Model, RENBELIXNr, False) & ") does not match with the RENBELIX Model (" & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr, RENBELIXNr, False) & ") "
                Debug.WriteLine(Message)
                MsgBox(Message & vbNewLine & vbNewLine & "Erase Factory Setup")
            Else
                Debug_WriteLine_MESSAGE_WITH_FILTER("OK: Factory Setup (" & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(RENBELIXNr).Factory_Flash_Model, RENBELIXNr, False) &
                    ") matches RENBELIX Model (" & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr, RENBELIXNr, False) & ") ")
            End If
        End If

    End Sub

#End Region

#Region "Read FW-Version from RENBELIX"

    ''' <summary>
    ''' Fills menu entries 1 to 20. With units connected, the factory-preset entries and the
    ''' RENBELIX preset entries come from their name arrays. With none, only the factory entries are
    ''' hidden and their names cleared, and the RENBELIX entries keep what they show.
    ''' </summary>
    Public Sub Handle_RENBELIX_and_FP_Preset_Menu()

        If G_NrOfConnectedDSCs > 0 Then

            For Entry As Integer = 1 To 20

                RC1.MenuItem_FP_Set_Name_and_Visible(Entry, Preset_Names_from_FP(Entry))

                RC1.MenuItem_RENBELIX_Set_Name_and_Enable(Entry, Preset_Names_from_RENBELIX(Entry))

            Next

        Else

            For Entry As Integer = 1 To 20

                RC1.MenuItem_FP_Set_Name_and_Visible(Entry, Nothing)
                Preset_Names_from_FP(Entry) = Nothing

            Next

        End If

    End Sub

    ''' <summary>
    ''' Names are always loaded from the master; RENBELIXNr only decides whether factory presets are
    ''' stored. Without a master nothing happens.
    ''' </summary>
    Public Sub RENBELIX_Read_All_U_and_F_Preset_Names(ByVal RENBELIXNr As Integer)

        If G_MasterRENBELIX > -1 Then

            ' User-preset names are loaded from the master whatever RENBELIXNr is. The If has no
            ' body, so a failed load changes nothing here.
            If Load_All_User_or_Factory_PresetNames(G_MasterRENBELIX, False, True, PresetType.UserPreset) Then

            End If

            ' Factory names are loaded only with the program-level factory-preset option and only
            ' when the unit has presets stored in its factory flash. Otherwise the twenty factory
            ' entries are hidden and cleared.
            If RC1.G_Factory_Presets_F Then

                If RENBELIX_Status(RENBELIXNr).stored_in_Factory_Flash__Presets Then

                    If Load_All_User_or_Factory_PresetNames(G_MasterRENBELIX, False, True, PresetType.FactoryPreset) Then

                    End If

                Else

                    For Entry As Integer = 1 To 20

                        RC1.MenuItem_FP_Set_Name_and_Visible(Entry, Nothing)
                        Preset_Names_from_FP(Entry) = Nothing

                    Next

                End If

            End If

            ' Pushes the loaded names into both menus.
            Handle_RENBELIX_and_FP_Preset_Menu()

        Else

            Dim LALA = 1

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Returns True for every call.
    ''' </summary>
    Private Function List_of_DevicePathNames_has_changed() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Makes New_MasterRENBELIX the master; -1 drops the master. Undo history is reset when either side
    ''' is -1 or the two models differ. The old master's remote control is switched off unless group
    ''' control is on. The new master reads its settings only when three things hold: remote control
    ''' was on, the standard-direction box is unchecked, and its firmware is 1.3 or higher.
    ''' Exceptions are swallowed.
    ''' </summary>
    Public Sub HID_Change_Master(ByVal New_MasterRENBELIX As Integer)

        Dim Reload_necessary As Boolean
        ' Records the remote-control state at entry, before any remote-control change below. The
        ' settings read for the new master depends on it.
        Dim Remote_Control_unchanged As Boolean = G_RemoteControlOn_F

        G_MasterRENBELIX_old = G_MasterRENBELIX

        Try

            ' Undo history is reset before anything else. So it is also reset when the index stays
            ' -1, and the routine then does nothing more.
            If G_MasterRENBELIX = -1 Or New_MasterRENBELIX = -1 Then
                Reload_necessary = True
            Else
                Reload_necessary =
                    IIf(RENBELIX_Status(G_MasterRENBELIX_old).RENBELIX_Model_Nr <> RENBELIX_Status(New_MasterRENBELIX).RENBELIX_Model_Nr, True, False)
            End If

            If Reload_necessary Then Reset_Undo()

            ' When the index stays the same, nothing beyond the undo check above happens.
            If G_MasterRENBELIX <> New_MasterRENBELIX Then

                If New_MasterRENBELIX = -1 Then

                    RC1.Level_Indikator_Off()

                    Set_Flag_IsMaster(False, G_MasterRENBELIX)

                    G_MasterRENBELIX = New_MasterRENBELIX    ' geändert

                    ChangeModel_Set_Input_Channel_Ms_Threshold("")

                    RC1.Output_W_Main_all()

                Else

                    If G_MasterRENBELIX_old <> -1 Then

                        'Read out Group_Parameter
                        If Remote_Control_unchanged And Not RC1.CB_std_RC_Direction.Checked And RENBELIX_Status(G_MasterRENBELIX).Application_Version_double >= 1.3 Then
                            RENBELIX_Status(New_MasterRENBELIX).Remote_Control_On = RENBELIX_Status(G_MasterRENBELIX).Remote_Control_On
                        End If

                        ' IsMaster kopieren
                        RENBELIX_Status(New_MasterRENBELIX).IsMaster = RENBELIX_Status(G_MasterRENBELIX).IsMaster

                        W_Network.Set_Selected_Row_Color(Get_RowNr_from_RENBELIXNr(New_MasterRENBELIX))

                        If Not W_Group_Control_Funktionen.G_Group_Control_OnOff = RC_OnOff_e._on Then
                            Send_eCMD_RCon_and_Set_RENBELIX_Status(G_MasterRENBELIX, RC_OnOff_e._off, RCon.Show_Message)
                        End If

                        If G_MasterRENBELIX > -1 Then Set_Flag_IsMaster(False, G_MasterRENBELIX)

                        W_Network.Set_Selected_Row_Color(Get_RowNr_from_RENBELIXNr(G_MasterRENBELIX))

                        Application.DoEvents()

                    End If

                    RC1.Level_Indikator_Off()

                    G_MasterRENBELIX = New_MasterRENBELIX

                    If G_MasterRENBELIX > -1 Then

                        Set_Flag_IsMaster(True, G_MasterRENBELIX)

                        ChangeModel_Set_Input_Channel_Ms_Threshold("")

                        'Read out Group_Parameter
                        If Remote_Control_unchanged And Not RC1.CB_std_RC_Direction.Checked And RENBELIX_Status(G_MasterRENBELIX).Application_Version_double >= 1.3 Then

                            RC1.Read_Settings_and_RC_on()
                            CheckMute()

                        End If

                        RENBELIX_Read_All_U_and_F_Preset_Names(G_MasterRENBELIX)

                        If Remote_Control_unchanged And Not (RENBELIX_Status(G_MasterRENBELIX).Application_Version_double >= 1.3) Then
                            RC1.RC_off__Flag_Checkbox_Volume(G_MasterRENBELIX)
                        End If

                        RC1.Output_W_Main_all()

                    End If

                End If

                If G_MasterRENBELIX > -1 Then
                    W_Generator.Refresh_Generator()
                Else
                    Dim i As Integer = 1
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Sub Compare_RENBELIX_and_Project__Read_UandF_Presets()

        Dim RENBELIXNr As Integer = G_MasterRENBELIX

        If RENBELIXNr > -1 Then

            If Not IsNothing(RENBELIX_Status(RENBELIXNr).HID_Handle) Then

                If Not RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Then

                    If RENBELIX_Status(RENBELIXNr).stored_in_Factory_Flash__Presets Then
                        RENBELIX_Read_All_U_and_F_Preset_Names(RENBELIXNr)
                    End If

                End If

            End If

        End If

    End Sub

#Region "GetDeviceCapabilities"

    ' ################################################################
    ' ################################################################
    ' #################### RECEIVED MESSAGE SECTION ##################
    ' ################################################################
    ' ################################################################

    Public Function RegisterUSB(ByVal MyHandle As IntPtr) As Boolean

        Dim MyGuid As Guid

        Try
            Hid.HidD_GetHidGuid(MyGuid)

            Return MyDeviceManagement.RegisterForDeviceNotifications("", MyHandle, MyGuid, deviceNotificationHandle)
        Catch ex As TypeLoadException ' hid.dll or user32 missing (not Windows): no USB notices
            Return False
        End Try

    End Function

    Private Sub Close_RENBELIX(ByVal RENBELIXNr As Integer)

        If Not IsNothing(RENBELIX_Status(RENBELIXNr).fileStreamdevicedata) Then
            RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.Close()
            RENBELIX_Status(RENBELIXNr).fileStreamdevicedata = Nothing
        End If

        If Not IsNothing(RENBELIX_Status(RENBELIXNr).HID_Handle) Then
            RENBELIX_Status(RENBELIXNr).HID_Handle.Close()
            RENBELIX_Status(RENBELIXNr).HID_Handle = Nothing
        End If

        RENBELIX_Status(RENBELIXNr).USB_isAvailable = False

        If No_USB_and_LAN_isAvailable(RENBELIXNr) Then
            RENBELIX_Status(RENBELIXNr).Connection_Lost = True
        End If

        Debug.WriteLine(" -------------------------- RENBELIX Connection: " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & ": Verbindung verloren")

    End Sub

    Private Sub Close_HID_Stream_and_Handle(ByVal RENBELIXNr As Integer)

        If Not IsNothing(RENBELIX_Status(RENBELIXNr).fileStreamdevicedata) Then RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.Close()
        RENBELIX_Status(RENBELIXNr).fileStreamdevicedata = Nothing
        If Not IsNothing(RENBELIX_Status(RENBELIXNr).HID_Handle) Then RENBELIX_Status(RENBELIXNr).HID_Handle.Close()
        RENBELIX_Status(RENBELIXNr).HID_Handle = Nothing

    End Sub


    Private Sub Close_all_DSCs()

        If G_NrOfConnectedDSCs > 0 And G_NrOfConnectedDSCs_BU > 0 Then

            For ActualRENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1

                ProtectedFlags(ActualRENBELIXNr) = False

                For OldRENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs_BU - 1

                    If RENBELIX_Status(OldRENBELIXNr).Device_PathName = List_of_DevicePathNames(ActualRENBELIXNr) Then
                        ProtectedFlags(ActualRENBELIXNr) = RENBELIX_Status(OldRENBELIXNr).Password_is_unlocked
                        Exit For

                    End If

                Next

            Next

        End If

        ' First close all, then rebuild
        For CloseAllRENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs_BU - 1
            Close_RENBELIX(CloseAllRENBELIXNr)
            Init_RENBELIX_Status(CloseAllRENBELIXNr)
        Next

        For rebuildRENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1
            RENBELIX_Status(rebuildRENBELIXNr).Device_PathName = List_of_DevicePathNames(rebuildRENBELIXNr)
            RENBELIX_Status(rebuildRENBELIXNr).Device_PathName_Short = Mid(List_of_DevicePathNames(rebuildRENBELIXNr), 29, 8)
        Next

    End Sub


#Region "Creat File and Streams and Read"

    ''' <summary>
    ''' Opens the device at Device_PathName for read and write, with sharing allowed. It then reads
    ''' the capabilities and attributes, wraps the handle in a stream, and flushes queued reports.
    ''' Taken ByRef because S_RENBELIX_Status is a value type. On failure the exception is shown and the
    ''' fields set so far stay.
    ''' </summary>
    Public Sub Create_HID_Handle(ByRef L_RENBELIX_Status As S_RENBELIX_Status)

        Dim readBuff() As Byte = Nothing
        Dim writeBuff() As Byte = Nothing

        Try

            L_RENBELIX_Status.HID_Handle = FileIO.CreateFile(L_RENBELIX_Status.Device_PathName, FileIO.EFileAccess.GenericRead + FileIO.EFileAccess.GenericWrite,
                                            FileIO.EFileShare.Read + FileIO.EFileShare.Write,
                                            IntPtr.Zero,
                                            FileIO.ECreationDisposition.OpenExisting,
                                            0,
                                            0)

            ' Learn the capabilities of the device.
            L_RENBELIX_Status.HID.Capabilities = L_RENBELIX_Status.HID.GetDeviceCapabilities(L_RENBELIX_Status.HID_Handle)
            L_RENBELIX_Status.HID.DeviceAttributes.Size = Marshal.SizeOf(L_RENBELIX_Status.HID.DeviceAttributes)

            ' Get the Vendor ID, Product ID, and Version Number.
            Hid.HidD_GetAttributes(L_RENBELIX_Status.HID_Handle, L_RENBELIX_Status.HID.DeviceAttributes)

            ' Set the size of the reports.
            Array.Resize(readBuff, CType(L_RENBELIX_Status.HID.Capabilities.InputReportByteLength, Integer))
            Array.Resize(writeBuff, CType(L_RENBELIX_Status.HID.Capabilities.OutputReportByteLength, Integer))

            'Get a FileStream to read the InputReport
            L_RENBELIX_Status.fileStreamdevicedata = New FileStream(L_RENBELIX_Status.HID_Handle, FileAccess.ReadWrite, readBuff.Length, False)

            L_RENBELIX_Status.HID.FlushQueue(L_RENBELIX_Status.HID_Handle)

        Catch ex As Exception
            Hid.DisplayException(MethodBase.GetCurrentMethod().DeclaringType.Name, ex)

        End Try

    End Sub

#End Region

#End Region

#Region "OLD Functions"

    Public Function Send_eCMD_RCon_and_Set_RENBELIX_Status(ByVal RENBELIXNr As Integer,
                                                      ByVal RC_OnOff As RC_OnOff_e,
                                                      ByVal Skip_RCon_Message As RCon) As Boolean

        Dim Master_success As Boolean
        Dim Slave_success As Boolean

        If RENBELIXNr > -1 Then

            Master_success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetStatus, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

            If Master_success Then
                RENBELIX_Status(RENBELIXNr).Password_is_requested = Convert.ToBoolean(MyInputReportBuffer(59) And 1)
            End If

            HID_Clear_OutputReport_Buffer()
            MyOutputReportBuffer(6) = RC_OnOff
            MyOutputReportBuffer(7) = Skip_RCon_Message

            If W_Network_Funktionen.G_LAN_Group_Control Then

                For RENBELIXNr_i As Integer = 0 To G_NrOfConnectedDSCs - 1

                    If RENBELIX_Status(RENBELIXNr_i).Ethernet.Group_Control Then
                        Slave_success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_RCon, RENBELIXNr_i, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                    End If

                    RENBELIX_Status(RENBELIXNr_i).Remote_Control_On = IIf(Slave_success, RC_OnOff_e._on, RC_OnOff_e._off)
                    Set_RENBELIX_Status(RENBELIXNr_i)

                    Master_success = Master_success Or Slave_success

                Next

            Else
                Master_success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_RCon, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

                If Master_success Then
                    RENBELIX_Status(RENBELIXNr).Remote_Control_On = RC_OnOff
                    Set_RENBELIX_Status(RENBELIXNr)
                End If

            End If

        End If

        Return Master_success

    End Function

    Public Sub Send_eCMD_ReadJumper_and_available_Functions(ByVal RENBELIXNr As Integer)

        W_RC1_Funktionen.G_JP4_is_available = False

        HID_Clear_OutputReport_Buffer()
        Dim success As Boolean = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_ReadJumper, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

        If success Then

            RENBELIX_Status(RENBELIXNr).Port_A = MyInputReportBuffer(2) * 256 + MyInputReportBuffer(1)
            RENBELIX_Status(RENBELIXNr).Port_B = MyInputReportBuffer(4) * 256 + MyInputReportBuffer(3)
            RENBELIX_Status(RENBELIXNr).Port_C = MyInputReportBuffer(6) * 256 + MyInputReportBuffer(5)
            RENBELIX_Status(RENBELIXNr).Port_D = MyInputReportBuffer(8) * 256 + MyInputReportBuffer(7)
            RENBELIX_Status(RENBELIXNr).Port_E = MyInputReportBuffer(10) * 256 + MyInputReportBuffer(9)

            ' JP4 exists above firmware 1.3. At 1.3 and below it exists only on RENBELIX_2_4_PRO and
            ' RENBELIX_4_4_PRO.
            G_JP4_is_available = (RENBELIX_Status(RENBELIXNr).Application_Version_double > 1.3 Or
                                    (RENBELIX_Status(RENBELIXNr).Application_Version_double <= 1.3 And
                                    (RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO Or RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO)))

            ' Jumper are inverse
            Select Case RENBELIX_Status(RENBELIXNr).Hardware_PCB

                Case Hardware_Nr_e.HW_913040

                    ' JP1
                    RENBELIX_Status(RENBELIXNr).Jumper(0) = IIf((RENBELIX_Status(RENBELIXNr).Port_B And &H400) <> 0, False, True)
                    ' JP2
                    RENBELIX_Status(RENBELIXNr).Jumper(1) = IIf((RENBELIX_Status(RENBELIXNr).Port_C And &H8000) <> 0, False, True)
                    ' JP3
                    RENBELIX_Status(RENBELIXNr).Jumper(2) = IIf((RENBELIX_Status(RENBELIXNr).Port_B And &H4) <> 0, False, True)
                    ' JP4
                    RENBELIX_Status(RENBELIXNr).Jumper(3) = IIf((RENBELIX_Status(RENBELIXNr).Port_C And &H80) <> 0, False, True)
                    ' JP5
                    RENBELIX_Status(RENBELIXNr).Jumper(4) = IIf((RENBELIX_Status(RENBELIXNr).Port_C And &H200) <> 0, False, True)
                    ' JP6
                    RENBELIX_Status(RENBELIXNr).Jumper(5) = IIf((RENBELIX_Status(RENBELIXNr).Port_A And &H400) <> 0, False, True)
                    ' JP7
                    RENBELIX_Status(RENBELIXNr).Jumper(6) = IIf((RENBELIX_Status(RENBELIXNr).Port_A And &H100) <> 0, False, True)
                    ' JP8
                    RENBELIX_Status(RENBELIXNr).Jumper(7) = IIf((RENBELIX_Status(RENBELIXNr).Port_C And &H100) <> 0, False, True)

                Case Hardware_Nr_e.HW_612051 ' jumper in port E

                    For Jumper_Nr As Integer = 0 To 8 - 1

                        RENBELIX_Status(RENBELIXNr).Jumper(Jumper_Nr) = IIf((RENBELIX_Status(RENBELIXNr).Port_E And (1 << (Jumper_Nr + 8))) <> 0, False, True)

                    Next


                Case Hardware_Nr_e.HW___EVAL

                    For Jumper_Nr As Integer = 0 To 8 - 1

                        RENBELIX_Status(RENBELIXNr).Jumper(Jumper_Nr) = IIf((MyInputReportBuffer(11) And (1 << Jumper_Nr)) <> 0, True, False)

                    Next

            End Select

            RENBELIX_Status(RENBELIXNr).Jumper(3) = RENBELIX_Status(RENBELIXNr).Jumper(3) And G_JP4_is_available

            If IIf(Control.ModifierKeys = Keys.Shift, True, False) Then
                MsgBox("IO Ports:  " &
                       vbNewLine & "IO Port A: " & Convert.ToString(RENBELIX_Status(RENBELIXNr).Port_A, 2) &
                       vbNewLine & "IO Port B: " & Convert.ToString(RENBELIX_Status(RENBELIXNr).Port_B, 2) &
                       vbNewLine & "IO Port C: " & Convert.ToString(RENBELIX_Status(RENBELIXNr).Port_C, 2) &
                       vbNewLine & "IO Port D: " & Convert.ToString(RENBELIX_Status(RENBELIXNr).Port_D, 2) &
                       vbNewLine & "IO Port E: " & Convert.ToString(RENBELIX_Status(RENBELIXNr).Port_E, 2) &
                       vbNewLine)
            End If


            RENBELIX_Status(RENBELIXNr).Display_Type = MyInputReportBuffer(26)

            RENBELIX_Status(RENBELIXNr).d_Bit_Input_Bargraph = Convert.ToBoolean(MyInputReportBuffer(28) And 1)
            RENBELIX_Status(RENBELIXNr).d_Bit_new_Link_Order = Convert.ToBoolean(MyInputReportBuffer(28) And 2)
            RENBELIX_Status(RENBELIXNr).d_Bit_Input_and_Channel_Names = Convert.ToBoolean(MyInputReportBuffer(28) And 4)
            RENBELIX_Status(RENBELIXNr).d_Bit_Zone_Mixer = Convert.ToBoolean(MyInputReportBuffer(28) And 8)
            RENBELIX_Status(RENBELIXNr).d_Bit_Detailed_Parameter = Convert.ToBoolean(MyInputReportBuffer(28) And 16)
            RENBELIX_Status(RENBELIXNr).d_Bit_Factory_Presets_on_all_DSCs = Convert.ToBoolean(MyInputReportBuffer(28) And 32)
            RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available = Convert.ToBoolean(MyInputReportBuffer(28) And 64)
            RENBELIX_Status(RENBELIXNr).d_Bit_Feature_available_Factory_Welcome_Text_and_User = Convert.ToBoolean(MyInputReportBuffer(28) And 128)

            RENBELIX_Status(RENBELIXNr).d_Bit_Feature_available_Factory_Flags_Pin_Reference = Convert.ToBoolean(MyInputReportBuffer(29) And 2)
            RENBELIX_Status(RENBELIXNr).d_Bit_Limiter_offset_5dB = Convert.ToBoolean(MyInputReportBuffer(29) And 4)
            RENBELIX_Status(RENBELIXNr).d_bit_Fast_Transfer = Convert.ToBoolean(MyInputReportBuffer(29) And 8)
            RENBELIX_Status(RENBELIXNr).d_bit_Generator = Convert.ToBoolean(MyInputReportBuffer(29) And 16)
            RENBELIX_Status(RENBELIXNr).d_bit_Group_Control = Convert.ToBoolean(MyInputReportBuffer(29) And 32)
            RENBELIX_Status(RENBELIXNr).d_bit_Encoder_Volume = Convert.ToBoolean(MyInputReportBuffer(29) And 64)
            RENBELIX_Status(RENBELIXNr).d_bit_Supplier_ID = Convert.ToBoolean(MyInputReportBuffer(29) And 128)

            RENBELIX_Status(RENBELIXNr).d_Bit_Slope = Slope_Index_e.e_48dB
            RENBELIX_Status(RENBELIXNr).d_Bit_Feature_available_Factory_Delays = Convert.ToBoolean(MyInputReportBuffer(30) And 1)
            If Convert.ToBoolean(MyInputReportBuffer(30) And 2) Then RENBELIX_Status(RENBELIXNr).d_Bit_Slope = Slope_Index_e.e_24dB
            If Convert.ToBoolean(MyInputReportBuffer(30) And 4) Then RENBELIX_Status(RENBELIXNr).d_Bit_Slope = Slope_Index_e.e_36dB
            RENBELIX_Status(RENBELIXNr).d_Bit_EQ_Single_Fc_Gain = Convert.ToBoolean(MyInputReportBuffer(30) And 8)
            RENBELIX_Status(RENBELIXNr).d_Bit_Factory_Flash_with_Model = Convert.ToBoolean(MyInputReportBuffer(30) And 16)
            RENBELIX_Status(RENBELIXNr).d_Bit_ProX_Version = Convert.ToBoolean(MyInputReportBuffer(30) And 32)
            RENBELIX_Status(RENBELIXNr).d_Bit_new_Volume_Scala = Convert.ToBoolean(MyInputReportBuffer(30) And 64)
            RENBELIX_Status(RENBELIXNr).d_bit_d_Preset_Access_User = Convert.ToBoolean(MyInputReportBuffer(30) And 128)

            ' Factory setup modell 
            RENBELIX_Status(RENBELIXNr).Factory_Flash_Model = MyInputReportBuffer(31)

            If RENBELIX_Status(RENBELIXNr).Factory_Flash_Model = 255 Then RENBELIX_Status(RENBELIXNr).Factory_Flash_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined

            ' Needs RENBELIX_Model_Nr set first, which HID_Get_Status_from_RENBELIX_and_Set does right
            ' before this call.
            If RENBELIX_Status(RENBELIXNr).d_Bit_Factory_Flash_with_Model Then
                G_Factory_Flash_with_Model_matches = IIf(RENBELIX_Status(RENBELIXNr).Factory_Flash_Model = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr, True, False)
            Else
                G_Factory_Flash_with_Model_matches = True
            End If

            RENBELIX_Status(RENBELIXNr).d_bit_Input_Source = Convert.ToBoolean(MyInputReportBuffer(32) And 1)
            RENBELIX_Status(RENBELIXNr).d_Bit_Feature_available_Factory_Param_Limit = Convert.ToBoolean(MyInputReportBuffer(32) And 2)

            ' Supplier ID
            If RENBELIX_Status(RENBELIXNr).d_bit_Supplier_ID Then
                Try

                    RENBELIX_Status(RENBELIXNr).Supplier_ID = BitConverter.ToUInt32(MyInputReportBuffer, 33)

                    If RENBELIX_Status(RENBELIXNr).Supplier_ID = UInteger.MaxValue Then
                        RENBELIX_Status(RENBELIXNr).Supplier_ID_String = ""
                        Debug.WriteLine("INFO:    Supplier ID: ---- not set ---")

                    Else
                        RENBELIX_Status(RENBELIXNr).Supplier_ID_String = Encoding.UTF8.GetString(MyInputReportBuffer, 33, 4)
                        Debug.WriteLine("INFO:    Supplier ID: ---- " & RENBELIX_Status(RENBELIXNr).Supplier_ID_String & " ---")

                    End If

                Catch ex As Exception
                    RENBELIX_Status(RENBELIXNr).Supplier_ID = ""
                End Try
            End If

        End If

    End Sub


    Public Function Send_eCMD_Get_Set_RC1_IP(ByVal RENBELIXNr As Integer, ByVal flag As GetSet_Values) As Boolean

        HID_Clear_In_and_Outbuffer()

        Dim success As Boolean
        Dim IP_Byte As Byte() = Net.IPAddress.Parse(G_IP_address_string).GetAddressBytes

        MyOutputReportBuffer(5) = flag

        Select Case flag

            Case GetSet_Values.Set_Values

                Array.Copy(IP_Byte, 0, MyOutputReportBuffer, 9, 4) ' Byte 9-12
                success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Get_Set_RC1_IP, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

            Case GetSet_Values.Get_Values

                success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Get_Set_RC1_IP, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                If success Then Array.Copy(MyInputReportBuffer, 9, RENBELIX_Status(RENBELIXNr).Ethernet.IP_RC1_Byte, 0, 4) ' Byte 9-12

            Case GetSet_Values.Get_Link_Status

                success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Get_Set_RC1_IP, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

                If success Then
                ' Link-Status
                If RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status <> MyInputReportBuffer(6) Then
                    RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status = MyInputReportBuffer(6)
                    RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status_changed = True
                End If

                ' Group_Nr
                Dim lala As Integer = MyInputReportBuffer(7)
                If RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr <> lala Then
                    RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr = lala
                    RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr_changed = True
                End If

                ' UDP-Hunter-Port
                Dim lali As UInt16 = ToUInt16(MyInputReportBuffer, 9)
                If RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter <> lali Then
                    RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter = lali
                    RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter_changed = True
                End If
                End If

        End Select

        Return success


    End Function
#Region "Read Memory of Bootloader"

    ' ################################################################
    ' ################################################################
    ' ########## Read Kompatibility Version from OTP  ################
    ' ###### only on BB RENBELIX, on RFID-RENBELIX read from Flash #############
    Public Function Send_eCMD_Read_Original_Model_from_OTP(ByVal RENBELIXNr As Integer) As Boolean

        ' Reads the model from OTP. Reply bytes 1 to 32 are scanned from the end: the first byte
        ' that is neither 0 nor &HFF becomes RENBELIX_Model_Nr_from_OTP, and cnt counts all such bytes.
        ' Both are reset first, so a failed read leaves them at not defined and 0.
        Debug.WriteLine("TODO: Command 'eCMD_OTP_Read_limited_8_11' gibt es scheinbar nicht im der FW des RENBELIX's!")

        RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr_from_OTP = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
        RENBELIX_Status(RENBELIXNr).RENBELIX_Model_from_OTP_cnt = 0

        MyOutputReportBuffer(5) = &H8 ' 4 Byte Fix

        HID_Clear_InputReport_Buffer()

        Dim cnt As Integer

        If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_OTP_Read_limited_8_11, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False) Then
            Return False

        Else

            For i As Integer = 31 To 0 Step -1

                If (MyInputReportBuffer(i + 1) <> 0) And (MyInputReportBuffer(i + 1) <> &HFF) Then
                    cnt += 1
                    If RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr_from_OTP = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined Then
                        RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr_from_OTP = MyInputReportBuffer(i + 1)
                    End If
                End If

            Next

            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_from_OTP_cnt = cnt

            Return True

        End If

    End Function
#End Region

#Region "Change IP_String and MAC_Address"

#Region "Handle MAC_Address"

    Public Sub Set_IP_String(ByVal RenbelixNr As Integer, ByVal str As String)

        RENBELIX_Status(RenbelixNr).Ethernet.IP_RENBELIX_String = str

        If str = "" Or IsNothing(str) Then
            Dim lalla As Integer = 1
        End If

    End Sub

    Public Function Send_eCMD_ReadMAC_Group(ByVal RENBELIXNr As Integer) As Boolean

        Dim success As Boolean

        If RENBELIX_Status(RENBELIXNr).d_bit_Group_Control Then

            success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Read_MAC, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

            If success Then
                Dim MAC_Group As String =
                    MyInputReportBuffer(5).ToString("X2") &
                    ":" &
                    MyInputReportBuffer(6).ToString("X2") &
                    ":" &
                    MyInputReportBuffer(7).ToString("X2")

            End If

        End If

        Return success

    End Function

    Private Function Check_if_other_connected_RENBELIX_with_same_MAC(ByVal MAC_Short_RND As String) As Boolean

        ' Check if RENBELIX with random MAC_short is found
        For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1

            If RENBELIX_Status(RENBELIXNr).MAC_Short = MAC_Short_RND Then Return True

        Next

        Return False

    End Function

    Private Sub Make_Random_MAC()

        Dim rnd_gen As New Random()

        Dim MAC_Extention_First As Integer = rnd_gen.Next(983040, 1048575)
        Dim MAC_Extension_Second As Integer
        Generate_MAC(MAC_Extention_First, MAC_Extension_Second, MAC_String_with_Separator, MAC_Array)

        While Check_if_other_connected_RENBELIX_with_same_MAC(MAC_String_with_Separator)
            MAC_Extention_First = rnd_gen.Next(983040, 1048575)
            Generate_MAC(MAC_Extention_First, MAC_Extension_Second, MAC_String_with_Separator, MAC_Array)
        End While

        Debug.WriteLine("SUCCESS: Random MAC generated: " & MAC_String_with_Separator)

    End Sub

    Public Sub Generate_MAC_if_necessary(ByVal RENBELIXNr As Integer)

        If RENBELIX_Status(RENBELIXNr).MAC_Short = "F:FF:FF" And
           RENBELIX_Status(RENBELIXNr).Reply_from_Application Then
            Debug.WriteLine("INFO: RENBELIX ohne MAC gefunden. Auto MAC wird ausgeführt:")
            Make_Random_MAC()
            Bootloader_Program_MAC(RENBELIXNr)
        End If

    End Sub
    Public Function Send_eCMD_ReadMAC(ByVal RENBELIXNr As Integer) As Boolean

        HID_Clear_In_and_Outbuffer()

        RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String = Nothing
        RENBELIX_Status(RENBELIXNr).SerialNumber_Production = 0
        Array.Clear(RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_Byte, 0, 6)

        Dim expected_success As Boolean
        MyOutputReportBuffer(5) = 0

        If RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader Then

            expected_success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Read_MAC, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

        Else

            expected_success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Read_MAC_application, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

        End If

        If expected_success Then

            Dim ReadMAC_hex As String

            ReadMAC_hex =
                           MyInputReportBuffer(7).ToString("X2") &
                           ":" &
                           MyInputReportBuffer(6).ToString("X2") &
                           ":" &
                           MyInputReportBuffer(5).ToString("X2")

            ReadMAC_hex = Right(ReadMAC_hex, Len(ReadMAC_hex) - 1)

            If ReadMAC_hex <> "0:00:00" Then


                Dim Factory_Production_MAC As String
                Factory_Production_MAC =
                           MyInputReportBuffer(23).ToString("X2") &
                           ":" &
                           MyInputReportBuffer(22).ToString("X2") &
                           ":" &
                           MyInputReportBuffer(21).ToString("X2")

                Factory_Production_MAC = Right(Factory_Production_MAC, Len(Factory_Production_MAC) - 1)

                If ReadMAC_hex = "F:FF:FF" And Factory_Production_MAC <> "F:FF:FF" Then
                    ReadMAC_hex = Factory_Production_MAC
                    Debug.WriteLine("SUCCESS: Auto-MAC found: " & Factory_Production_MAC)
                ElseIf ReadMAC_hex <> "F:FF:FF" Then
                    Debug.WriteLine("SUCCESS: MAC found: " & ReadMAC_hex)
                End If

                ' Der Mac wird immer gelesen da die DevicID wiedererkennung mit der MAC funktioniert.
                RENBELIX_Status(RENBELIXNr).MAC_Short = ReadMAC_hex

                If RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available Then

                    If (ReadMAC_hex = "5:17:59" And MyInputReportBuffer(4) = 77) Then

                    Else
                        Array.Copy(MyInputReportBuffer, 5, MAC_Address_Maske, 3, 3)
                        RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String = MAC_1st_part & ReadMAC_hex
                        Debug_WriteLine_MESSAGE_WITH_FILTER("INFO: MAC: " & RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String)
                        RENBELIX_Status(RENBELIXNr).SerialNumber_Production = (MyInputReportBuffer(8) * 2 ^ 16 + MyInputReportBuffer(9) * 2 ^ 8 + MyInputReportBuffer(10))

                        Array.Copy(MAC_Address_Maske, RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_Byte, 6)

                    End If

                    RENBELIX_Status(RENBELIXNr).Ethernet.DHCP = Convert.ToBoolean(MyInputReportBuffer(37) - 1)
                    RENBELIX_Status(RENBELIXNr).Ethernet.Group_Nr = MyInputReportBuffer(38)
                    RENBELIX_Status(RENBELIXNr).Ethernet.Link_Status = MyInputReportBuffer(39)

                    RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter = ToUInt16(MyInputReportBuffer, 45)
                    RENBELIX_Status(RENBELIXNr).Ethernet.PORT_TCP_RC1_to_RENBELIX_1 = RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter + 1
                    RENBELIX_Status(RENBELIXNr).Ethernet.PORT_TCP_RENBELIX_to_RC1_2 = RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter + 2
                    RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RENBELIX_to_RC1_3 = RENBELIX_Status(RENBELIXNr).Ethernet.PORT_UDP_RC1_to_RENBELIX_Hunter + 3

                    If Not (MyInputReportBuffer(41) = 0 And MyInputReportBuffer(42) = 0 And MyInputReportBuffer(43) = 0 And MyInputReportBuffer(44) = 0) Then '0.0.0.0
                        Array.Copy(MyInputReportBuffer, 41, RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_Byte, 0, 4)
                        RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX = New Net.IPAddress(RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_Byte)
                        Set_IP_String(RENBELIXNr, RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX.ToString)
                        Debug_WriteLine_MESSAGE_WITH_FILTER("INFO: IP:  " & RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String)
                    Else
                        Debug_WriteLine_MESSAGE_WITH_FILTER("INFO: IP:  not available")
                    End If

                End If

            End If
        End If

        Return expected_success

    End Function

#End Region

    Public Function HID_Change_RENBELIX_ID(ByVal RENBELIXNr As Integer,
                                      ByVal value As String) As Boolean

        DS_FT("HID_Change_RENBELIX_ID")

        Dim success As Boolean = True
        Dim newid As Integer

        ' Check ID-Change

        If Integer.TryParse(value, newid) Then

            If newid >= 0 And newid <= 255 Then

                If newid <> RENBELIX_Status(RENBELIXNr).RENBELIX_ID Then

                    RC1.Wait_Timer1_finished_and_Stop()

                    HID_Clear_OutputReport_Buffer()
                    MyOutputReportBuffer(5) = 1
                    MyOutputReportBuffer(6) = CType(newid, Byte)

                    If RENBELIX_Status(RENBELIXNr).FW_Update_ongoing Then MyOutputReportBuffer(22) = &H55

                    success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetSetID, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                    If success Then

                        If MyInputReportBuffer(1) = 0 Then

                            DWL_old("ID successfully set: " & newid)
                            RENBELIX_Status(RENBELIXNr).RENBELIX_ID = newid

                            W_Network.Set_ID(Get_RowNr_from_RENBELIXNr(RENBELIXNr))

                            W_Network.Create_Network_List_from_Scratch(False)
                            RC1.Output_StatusBar_ID_Model_Status_Name()


                        Else
                            ShowErrorEE()
                        End If

                    End If

                    RC1.T_Timer1_Send_Start()

                End If

            Else

                DWL_old("ID outside range [0-255]: " & newid)

            End If

        End If

        DE_FT()

        Return success
    End Function
    ''' <summary>
    ''' Sets a new name. Nothing and "-no name-" both mean an empty name. An unchanged name sends
    ''' nothing and returns True. Timer1 handling and the reply check match HID_Change_RENBELIX_ID.
    ''' </summary>
    Public Function HID_Change_RENBELIX_Name(ByVal RENBELIXNr As Integer,
                                        ByVal New_Name As String) As Boolean

        DS_FT("HID_Change_RENBELIX_Name")

        Dim success As Boolean = True

        ' Check Name-Change

        If IsNothing(New_Name) Then New_Name = ""
        If New_Name = "-no name-" Then New_Name = ""

        If RENBELIX_Status(RENBELIXNr).RENBELIX_Name <> New_Name Then

            RC1.Wait_Timer1_finished_and_Stop()

            HID_Clear_OutputReport_Buffer()
            MyOutputReportBuffer(5) = 1

            Write_RENBELIX_Name_To_OutBuf(New_Name)

            If RENBELIX_Status(RENBELIXNr).FW_Update_ongoing Then MyOutputReportBuffer(22) = &H55

            success = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetSetName, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

            If success Then

                If MyInputReportBuffer(1) = 0 Then

                    DWL_old("Name successfully set: " & New_Name)
                    RENBELIX_Status(RENBELIXNr).RENBELIX_Name = New_Name

                    W_Network.Set_Name2(Get_RowNr_from_RENBELIXNr(RENBELIXNr))

                    RC1.Output_StatusBar_ID_Model_Status_Name()

                Else
                    ShowErrorEE()
                End If

            End If

            RC1.T_Timer1_Send_Start()

        End If

        DE_FT()

        Return success

    End Function
#End Region

    Public Sub P_Init_RENBELIX_Ethernet(ByVal RENBELIXNr As Integer)

        Init_RENBELIX_Ethernet(RENBELIXNr)

    End Sub

    Private Sub Init_RENBELIX_Ethernet(ByVal RENBELIXNr As Integer)

        With RENBELIX_Status(RENBELIXNr).Ethernet

            .MAC_Address_Byte = New Byte(5) {}
            .IP_RENBELIX_Byte = New Byte(3) {}
            .SUBNETMASK = New Byte(3) {}
            .GATEWAY = New Byte(3) {}
            .DNS = New Byte(3) {}
            .IP_RC1_Byte = New Byte(3) {}

            .RC1_UDP_Server__LACK = False

            .MAC_Address_String = ""
            .IP_RENBELIX = Nothing
            .IP_RENBELIX_String = ""

            .IP_RC1 = Nothing
            .IP_RC1_String = ""
            .DHCP = False
            .RC1_TCP_Client_IsConnected = False
            .RC1_TCP_Server_IsListening = False

            .stream = Nothing
            .streamr_tcp_client = Nothing
            .streamw_tcp_client = Nothing
            .RC1_TCP_Client = Nothing
            .RC1_TCP_Client_IsConnected = False
            .RC1_TCP_Server_IsListening = False

            .RENBELIX_connected_to_other_RC1 = False
            .USB_is_Connected = False
            .LAN_is_Connected = False

            .DHCP = False
            .Group_Nr = 0
            .Dummy1 = 0
            .Dummy2 = 0
            .Group_Control = False

            .PORT_UDP_RC1_to_RENBELIX_Hunter = 13669
            .PORT_TCP_RC1_to_RENBELIX_1 = 13670
            .PORT_TCP_RENBELIX_to_RC1_2 = 13671
            .PORT_UDP_RENBELIX_to_RC1_3 = 13672

            .Link_Status = 0
            .Link_Status_changed = True

        End With

    End Sub
    ''' <summary>
    ''' Resets one slot to defaults. It requires the arrays from Init__ReDim_RENBELIX_Status_and_HID,
    ''' since Ch_Mute, the name lists and the welcome texts are written without allocation. The Bars
    ''' and Volume arrays are new, so they are no longer shared with a clone.
    ''' </summary>
    Public Sub Init_RENBELIX_Status(ByVal RENBELIXNr As Integer)

        Init_RENBELIX_Ethernet(RENBELIXNr)

        RENBELIX_Status(RENBELIXNr).Device_PathName = ""
        RENBELIX_Status(RENBELIXNr).Device_PathName_Short = ""

        With RENBELIX_Status(RENBELIXNr)

            .ErrorNr = 0
            .WizardType = 0
            .Password_Name = ""
            .Password_is_requested = Nothing
            .Password_is_unlocked = True

            '##### Dev_Info __________________________________________________

            .Manufacturer = Nothing
            .Product = Nothing
            .SerialNumberSB = Nothing
            .SerialNumber = ""
            .MaxMs = Nothing
            .Status = ""
            .Status_UP = Nothing
            .DevID = Nothing
            .RevID = Nothing
            .NrOfCh = Nothing
            .NrOfIn = Nothing
            .DeviceID = ""
            .RevisionID = ""
            .Application_Start_Address = Nothing

            .Application_Version_String = ""
            .Application_Version_double = Nothing

            .Application_Firmware_String = ""
            .Application_Firmware_Date = Nothing

            .Bootloader_Version_String = ""
            .Bootloader_Version_double = Nothing
            .Bootloader_Firmware_String = ""
            .Bootloader_Firmware_Date = Nothing
            .Reply_from_Bootloader = Nothing

            .RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
            .RENBELIX_Model_Name = ""
            .FactoryPresets_Anzahl = 0
            .JP2_Pot_Volume_Off = False

            .RENBELIX_Name_Available = False
            .RENBELIX_Name = ""
            .RENBELIX_ID = Nothing
            .RENBELIX_ID_Available = False
            .Remote_Control_On = Nothing
            .Group_Control_On = RC_OnOff_e._off
            .MasterMute = Nothing

            .Digital_Volume_available = Nothing

            For Entry As Integer = 1 To 8
                .Ch_Mute(Entry) = Nothing
                .Names_Channel(Entry - 1) = "Channel " & Chr(64 + Entry)
            Next

            For Entry As Integer = 1 To 8
                .RENBELIX_Pot_Volume_AD_Index(Entry) = -999
                .Names_Input(Entry - 1) = "Input " & Entry
            Next

            For i As Integer = 0 To 3
                .Welcome_Text_User(i) = ""
            Next

            For i As Integer = 0 To 3
                .Welcome_Text_Factory(i) = ""
            Next

            For i As Integer = 0 To 1
                .Welcome_Text_MME(i) = ""
            Next

            .Welcome_Text_F_U_LineCnt_Max = Nothing
            .Welcome_Text_F_U_LineLen = Nothing
            .Welcome_Text_User_allowed = Nothing
            .Factory_Flash__NOT_EMPTY = False
            .stored_in_Factory_Flash__Presets = Nothing
            .stored_in_Factory_Flash__Welcome_Text = Nothing
            .stored_in_Factory_Flash__Delays = Nothing
            .stored_in_Factory_Flash__Flags = Nothing
            .stored_in_Factory_Flash__Pin = Nothing
            .stored_in_Factory_Flash__Reference = Nothing
            .stored_in_Factory_Flash__Supplier_ID = Nothing
            .stored_in_Factory_Flash__Param_Limit = Nothing
            .Factory_Project_Reference = ""

            .USB_isAvailable = Nothing
            .LAN_isAvailable = Nothing
            .Connection_Lost = Nothing
            .Connection_Return = False
            .MAC_Short = ""

            .IsMaster = False
            .NewFound = Nothing

            .SerialNumber_Production = 0
            .RENBELIX_Model_Nr_from_OTP = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
            .RENBELIX_Model_from_OTP_cnt = 0

            ' PCB Hardware Nr
            .Hardware_PCB = Hardware_Nr_e.HW_410192
            .RENBELIX_and_RC1_Version = age_Version.not_compared
            .RENBELIX_and_RC1_Firmware = age_Firmware.not_compared
            .Preset_Access_User = Preset_Access_User_e.e_no_preset_access_while_password_protected
            .Preset_Access_Factory = Preset_Access_Factory_e.RB_Preset_Access_User_can_decide
            .Encoder_Volume_Permanent_On = False

            .Display_Type = LED_Display_types_e.e_LCD_Display
            .d_Bit_Input_Bargraph = Nothing
            .d_Bit_new_Link_Order = Nothing
            .d_Bit_Input_and_Channel_Names = Nothing
            .d_Bit_Zone_Mixer = Nothing
            .d_Bit_Detailed_Parameter = Nothing
            .d_Bit_Factory_Presets_on_all_DSCs = Nothing
            .d_Bit_LAN_is_available = Nothing
            .d_Bit_Slope = Slope_Index_e.e_48dB
            .d_Bit_Feature_available_Factory_Delays = Nothing
            .d_Bit_EQ_Single_Fc_Gain = Nothing
            .d_Bit_Factory_Flash_with_Model = Nothing
            .d_Bit_ProX_Version = Nothing
            .d_Bit_new_Volume_Scala = Nothing
            .d_bit_d_Preset_Access_User = Nothing
            .d_Bit_Feature_available_Factory_Flags_Pin_Reference = Nothing
            .d_Bit_Limiter_offset_5dB = Nothing
            .d_bit_Fast_Transfer = Nothing
            .d_bit_Generator = Nothing
            .d_bit_Group_Control = Nothing
            .d_bit_Encoder_Volume = Nothing
            .d_bit_Supplier_ID = Nothing
            .d_bit_Input_Source = Nothing

            ' Factory setup modell 
            .Factory_Flash_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
            .Supplier_ID = UInteger.MaxValue
            .Supplier_ID_String = ""
            .Factory_Flags_A = UInteger.MaxValue
            .Factory_Flags_B = UInteger.MaxValue
            .Factory_Flags_C = UInteger.MaxValue

            .RENBELIX_FW_is_older_than_RC1_Version = False
            .e_Factory_Delays_Status = A_Factory_Flash_Delays.FD_Status_e.e_no_status_available

            ReDim .Factory_Delay_In_ms(8)
            ReDim .Factory_Delay_Ch_ms(8)

            .Default_Delay_per_In_ms = Nothing
            .Default_Delay_per_Ch_ms = Nothing

            .FW_Update_is_no_more_possible = False
            .Status_fully_received = False
            .In_Group_Control_List = False

            ReDim .Bars_In_Pot_Volume_per_Index(8)

            ReDim .Volume_Used_dB(8)
            ReDim .Volume_Poti_dB(8)
            ReDim .Volume_Encoder_dB(8)
            ReDim .Volume_Encoder_Mute(8)
            ReDim .Volume_Encoder_Combine(8)
            ReDim .Bars_In_PeakFilter_Value(8)
            ReDim .Bars_Ch_PeakFilter_Value(8)

            ReDim .Bars_In_DropDown_Value(8)
            ReDim .Bars_Ch_DropDown_Value(8)
            ReDim .Bars_In_DropDown_Cnt(8)
            ReDim .Bars_Ch_DropDown_Cnt(8)
            ReDim .Bars_In_Clip_State(8)
            ReDim .Bars_Ch_Clip_State(8)
            ReDim .Bars_Ch_Limiter_Gain(8)
            ReDim .Bars_Ch_Limiter_OnOff(8)
            ReDim .Bars_Ch_Limiter_Threshold(8)
            ReDim .Bars_Ch_Clip_Flag(8)

            For i As Integer = 1 To 7
                .Bars_In_Pot_Volume_per_Index(i) = 0
                .Volume_Used_dB(i) = 0
                .Volume_Poti_dB(i) = 0
                .Volume_Encoder_dB(i) = 0
                .Volume_Encoder_Mute(i) = False
                .Volume_Encoder_Combine(i) = Combine_e.e_EncVol_Single
                .Bars_In_PeakFilter_Value(i) = 0
                .Bars_In_DropDown_Value(i) = 0
                .Bars_In_DropDown_Cnt(i) = 0
                .Bars_In_Clip_State(i) = False

            Next

            For i As Integer = 1 To 8
                .Bars_Ch_PeakFilter_Value(i) = 0
                .Bars_Ch_DropDown_Value(i) = 0
                .Bars_Ch_DropDown_Cnt(i) = 0
                .Bars_Ch_Clip_State(i) = False
                .Bars_Ch_Limiter_Gain(i) = 1.0
                .Bars_Ch_Limiter_OnOff(i) = False
                .Bars_Ch_Limiter_Threshold(i) = 0
                .Bars_Ch_Clip_Flag(i) = False
            Next

            .Volume_Encoder_OnOff = False

        End With

    End Sub

    Public Sub HID_Get_List_of_DevicePathNames()

        Dim DeviceList(127) As String
        Dim MyGuid As Guid
        Dim MyDeviceHandle As SafeFileHandle
        Dim DevicePosition As Integer
        Dim deviceDetails As String = ""

        Try

            ' create list of all hid devices in system
            Hid.HidD_GetHidGuid(MyGuid)
            DevicePosition = 0
            G_NrOfDevicePathNames = 0

            If MyDeviceManagement.FindDeviceFromGuid(MyGuid, DeviceList) Then

                Do

                    MyDeviceHandle = FileIO.CreateFile(DeviceList(DevicePosition), 0,
                                     FileIO.EFileShare.Read + FileIO.EFileShare.Write,
                                     IntPtr.Zero,
                                     FileIO.ECreationDisposition.OpenExisting,
                                     0, 0)

                    If Not MyDeviceHandle.IsInvalid Then

                        ' The returned handle is valid, so find out if this is the device we're looking for.
                        G_MyHid.DeviceAttributes.Size = Marshal.SizeOf(G_MyHid.DeviceAttributes)

                        ' Get the Vendor ID, Product ID, and Version Number.
                        If Hid.HidD_GetAttributes(MyDeviceHandle, G_MyHid.DeviceAttributes) Then

                            If G_MyHid.DeviceAttributes.VendorID = myVendorID And G_MyHid.DeviceAttributes.ProductID =
                                myProductID Then

                                List_of_DevicePathNames(G_NrOfDevicePathNames) = DeviceList(DevicePosition)
                                G_NrOfDevicePathNames += 1

                            End If

                        End If

                        ' Close this instance of MyDeviceHandle.
                        MyDeviceHandle.Close()

                    End If

                    DevicePosition += 1

                Loop Until (G_NrOfDevicePathNames = C_MaxNrOfDSCs Or DevicePosition = DeviceList.Length)

            End If

        Catch ex As TypeLoadException ' hid.dll or setupapi.dll missing (not Windows): no USB device
        Catch ex As Exception
            Hid.DisplayException(MethodBase.GetCurrentMethod().DeclaringType.Name, ex)

        End Try


    End Sub

    Public Sub HID_set_Scan_Flag()

        Try

            If myDialog_RENBELIX_FW_Update_v2.go_through_Reset_confirmed_F Then

                If myDialog_RENBELIX_FW_Update_v2.go_through_Reset_F Then

                    myDialog_RENBELIX_FW_Update_v2.go_through_Reset_F = False
                    Debug.Write("log off...")

                Else

                    Debug.WriteLine("log on...OK")
                    Close_HID_Stream_and_Handle(G_MasterRENBELIX)
                    Create_HID_Handle(RENBELIX_Status(G_MasterRENBELIX))
                    myDialog_RENBELIX_FW_Update_v2.go_through_Reset_confirmed_F = False

                End If

            Else
                HID_request_Scan_F = True
                Debug.WriteLine("Scan Flag set")

            End If

        Catch ex As Exception


        End Try

    End Sub

    Private Sub Scan_RENBELIX_List_if_USB_is_available()

        If G_NrOfConnectedDSCs < 1 Then Exit Sub

        Dim USB_Detected_before As Boolean

        For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1

            USB_Detected_before = RENBELIX_Status(RENBELIXNr).USB_isAvailable

            RENBELIX_Status(RENBELIXNr).USB_isAvailable = False
            RENBELIX_Status(RENBELIXNr).NewFound = False

            For PathNameNr As Integer = 0 To G_NrOfDevicePathNames - 1

                If RENBELIX_Status(RENBELIXNr).Device_PathName = List_of_DevicePathNames(PathNameNr) Then
                    RENBELIX_Status(RENBELIXNr).USB_isAvailable = True
                End If

            Next

            If USB_Detected_before <> RENBELIX_Status(RENBELIXNr).USB_isAvailable Then
                Debug.WriteLine(" -------------------------- RENBELIX Connection: " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & ": immer noch verbunden")
            End If

            If USB_Detected_before And Not RENBELIX_Status(RENBELIXNr).USB_isAvailable Then

                Close_RENBELIX(RENBELIXNr)

                RENBELIX_Status(RENBELIXNr).Device_PathName = ""
                RENBELIX_Status(RENBELIXNr).Device_PathName_Short = ""

                Debug.WriteLine(" -------------------------- RENBELIX Connection: " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & ": Stecker gezogen")

                RENBELIX_Status(RENBELIXNr).Connection_Lost = True

            End If

        Next

    End Sub

    Private Sub Scan_RENBELIX_List_and_merge_same_MAC()

        Dim RENBELIXNr As Integer = 0
        While RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String <> RENBELIX_Status(128).Ethernet.MAC_Address_String And RENBELIXNr < G_NrOfConnectedDSCs
            RENBELIXNr += 1
        End While

        If RENBELIX_Status(128).Ethernet.MAC_Address_String <> "" And RENBELIX_Status(128).Ethernet.MAC_Address_String = RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String Then

            Clone_RENBELIX(RENBELIX_Status(RENBELIXNr), RENBELIX_Status(128), False)

        Else

            Clone_RENBELIX(RENBELIX_Status(G_NrOfConnectedDSCs), RENBELIX_Status(128), True)
            G_NrOfConnectedDSCs += 1

        End If

    End Sub

    Private Sub Scan_for_new_DevicePathNames()

        Dim New_Device_Found As Boolean
        Dim Previous_NrOfConnectedDSCs As Integer = G_NrOfConnectedDSCs
        Dim MatchingKilledRENBELIX_Nr As Integer = -1

        If G_NrOfDevicePathNames > 0 Then

            For PathNameNr As Integer = 0 To G_NrOfDevicePathNames - 1
                New_Device_Found = True
                MatchingKilledRENBELIX_Nr = -1
                For RENBELIXNr As Integer = 0 To Previous_NrOfConnectedDSCs - 1
                    If RENBELIX_Status(RENBELIXNr).Device_PathName = List_of_DevicePathNames(PathNameNr) Then
                        If RENBELIX_Status(RENBELIXNr).FW_Update_ongoing Then

                            MatchingKilledRENBELIX_Nr = RENBELIXNr
                            Exit For

                        Else
                            New_Device_Found = False
                            Exit For

                        End If


                    End If

                Next

                If MatchingKilledRENBELIX_Nr <> -1 Then
                    Close_HID_Stream_and_Handle(MatchingKilledRENBELIX_Nr)
                    Create_HID_Handle(RENBELIX_Status(MatchingKilledRENBELIX_Nr))

                Else

                    If New_Device_Found Then

                        Init_RENBELIX_Status(128)

                        RENBELIX_Status(128).Device_PathName = List_of_DevicePathNames(PathNameNr)
                        RENBELIX_Status(128).Device_PathName_Short = Mid(List_of_DevicePathNames(PathNameNr), 29, 8)
                        RENBELIX_Status(128).NewFound = True
                        RENBELIX_Status(128).USB_isAvailable = True
                        RENBELIX_Status(128).Connection_Return = True

                        Debug.WriteLine(" -------------------------- RENBELIX Connection: " & RENBELIX_Status(128).RENBELIX_Name & ": Neue Verbindung")

                        Create_HID_Handle(RENBELIX_Status(128))

                        Dim Success As Boolean = HID_Get_Status_from_RENBELIX_and_Set(128)

                        If Success Then
                            Scan_RENBELIX_List_and_merge_same_MAC()
                        Else
                            Dim blBlag = 1
                        End If

                    Else


                        If Rescan_RENBELIX_Status Then
                            Dim Success As Boolean = HID_Get_Status_from_RENBELIX_and_Set(G_MasterRENBELIX)
                            RENBELIX_Status(G_MasterRENBELIX).Connection_Return = True
                        End If


                    End If

                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Copies the network fields. Arrays are copied element by element, so the destination arrays
    ''' need at least 6 and 4 elements. The client, stream, reader and writer become shared
    ''' references, not copies. DHCP, group and link fields are handled in Clone_RENBELIX.
    ''' </summary>
    Public Sub Clone_Ethernet(ByRef destination As Ethernet_ts,
                              ByRef Source As Ethernet_ts)

        destination.RC1_UDP_Server__LACK = Source.RC1_UDP_Server__LACK

        For i As Integer = 0 To 6 - 1
            destination.MAC_Address_Byte(i) = Source.MAC_Address_Byte(i)
        Next
        For i As Integer = 0 To 4 - 1
            destination.IP_RENBELIX_Byte(i) = Source.IP_RENBELIX_Byte(i)
            destination.SUBNETMASK(i) = Source.SUBNETMASK(i)
            destination.GATEWAY(i) = Source.GATEWAY(i)
            destination.DNS(i) = Source.DNS(i)
            destination.IP_RC1_Byte(i) = Source.IP_RC1_Byte(i)

        Next

        destination.MAC_Address_String = Source.MAC_Address_String
        destination.IP_RENBELIX = Source.IP_RENBELIX
        destination.IP_RENBELIX_String = Source.IP_RENBELIX_String

        destination.IP_RC1 = Source.IP_RC1
        destination.IP_RC1_String = Source.IP_RC1_String

        destination.RC1_TCP_Client = Source.RC1_TCP_Client
        destination.RC1_TCP_Client_IsConnected = Source.RC1_TCP_Client_IsConnected
        destination.RC1_TCP_Server_IsListening = Source.RC1_TCP_Server_IsListening
        destination.RENBELIX_connected_to_other_RC1 = Source.RENBELIX_connected_to_other_RC1
        destination.stream = Source.stream

        destination.streamr_tcp_client = Source.streamr_tcp_client
        destination.streamw_tcp_client = Source.streamw_tcp_client

        destination.USB_is_Connected = Source.USB_is_Connected
        destination.LAN_is_Connected = Source.LAN_is_Connected

        destination.Dummy1 = Source.Dummy1
        destination.Dummy2 = Source.Dummy2

        destination.PORT_UDP_RC1_to_RENBELIX_Hunter = Source.PORT_UDP_RC1_to_RENBELIX_Hunter
        destination.PORT_TCP_RC1_to_RENBELIX_1 = Source.PORT_TCP_RC1_to_RENBELIX_1
        destination.PORT_TCP_RENBELIX_to_RC1_2 = Source.PORT_TCP_RENBELIX_to_RC1_2
        destination.PORT_UDP_RENBELIX_to_RC1_3 = Source.PORT_UDP_RENBELIX_to_RC1_3

    End Sub
    Public Sub Clone_RENBELIX(ByRef destination As S_RENBELIX_Status,
                         ByRef Source As S_RENBELIX_Status,
                         Optional ByVal With_Ethernet As Boolean = True)

        destination.HID = Source.HID
        destination.fileStreamdevicedata = Source.fileStreamdevicedata
        destination.HID_Handle = Source.HID_Handle
        destination.Device_PathName = Source.Device_PathName
        destination.Device_PathName_Short = Source.Device_PathName_Short
        destination.Application_Start_Address = Source.Application_Start_Address
        destination.Reply_from_Application = Source.Reply_from_Application
        destination.Reply_from_Bootloader = Source.Reply_from_Bootloader

        destination.RevID = Source.RevID
        destination.DevID = Source.DevID
        destination.ErrorNr = Source.ErrorNr
        destination.NrOfIn = Source.NrOfIn
        destination.NrOfCh = Source.NrOfCh
        destination.WizardType = Source.WizardType

        destination.DeviceID = Source.DeviceID
        destination.RevisionID = Source.RevisionID
        destination.Application_Version_String = Source.Application_Version_String
        destination.Application_Version_double = Source.Application_Version_double
        destination.Application_Firmware_String = Source.Application_Firmware_String
        destination.Application_Firmware_Date = Source.Application_Firmware_Date
        destination.Bootloader_Version_String = Source.Bootloader_Version_String
        destination.Bootloader_Version_double = Source.Bootloader_Version_double
        destination.Bootloader_Firmware_String = Source.Bootloader_Firmware_String
        destination.Bootloader_Firmware_Date = Source.Bootloader_Firmware_Date


        destination.Password_Name = Source.Password_Name
        destination.Password_is_requested = Source.Password_is_requested
        destination.Password_is_unlocked = Source.Password_is_unlocked

        destination.Manufacturer = Source.Manufacturer
        destination.Product = Source.Product
        destination.SerialNumberSB = Source.SerialNumberSB
        destination.SerialNumber = Source.SerialNumber
        destination.RENBELIX_Model_Nr = Source.RENBELIX_Model_Nr
        destination.RENBELIX_Model_Name = Source.RENBELIX_Model_Name
        destination.MaxMs = Source.MaxMs
        destination.Status = Source.Status
        destination.Status_UP = Source.Status_UP
        destination.Remote_Control_On = Source.Remote_Control_On
        destination.Group_Control_On = Source.Group_Control_On
        destination.JP2_Pot_Volume_Off = Source.JP2_Pot_Volume_Off
        destination.stored_in_Factory_Flash__Presets = Source.stored_in_Factory_Flash__Presets
        destination.FactoryPresets_Anzahl = Source.FactoryPresets_Anzahl
        destination.RENBELIX_ID = Source.RENBELIX_ID
        destination.RENBELIX_ID_Available = Source.RENBELIX_ID_Available

        destination.RENBELIX_Name_Available = Source.RENBELIX_Name_Available
        destination.RENBELIX_Name = Source.RENBELIX_Name
        destination.Port_A = Source.Port_A
        destination.Port_B = Source.Port_B
        destination.Port_C = Source.Port_C
        destination.Port_D = Source.Port_D
        destination.Port_E = Source.Port_E

        destination.MasterMute = Source.MasterMute


        For iCh As Integer = 1 To destination.RENBELIX_Pot_Volume_AD_Index.Length - 1
            destination.RENBELIX_Pot_Volume_AD_Index(iCh) = Source.RENBELIX_Pot_Volume_AD_Index(iCh)
        Next

        For iCh As Integer = 1 To destination.Ch_Mute.Length - 1
            destination.Ch_Mute(iCh) = Source.Ch_Mute(iCh)
        Next

        destination.USB_isAvailable = Source.USB_isAvailable
        destination.Connection_Lost = Source.Connection_Lost
        destination.Connection_Return = Source.Connection_Return

        destination.Digital_Volume_available = Source.Digital_Volume_available


        destination.IsMaster = Source.IsMaster
        destination.NewFound = Source.NewFound

        If With_Ethernet Then

            Clone_Ethernet(destination.Ethernet, Source.Ethernet)

            destination.LAN_isAvailable = Source.LAN_isAvailable

        End If

        If Source.Ethernet.IP_RENBELIX_String <> "" Then
            destination.Ethernet.IP_RENBELIX = Source.Ethernet.IP_RENBELIX
            destination.Ethernet.IP_RENBELIX_Byte = Source.Ethernet.IP_RENBELIX_Byte
            destination.Ethernet.IP_RENBELIX_String = Source.Ethernet.IP_RENBELIX_String
        End If

        destination.Ethernet.Link_Status = Source.Ethernet.Link_Status
        destination.Ethernet.Link_Status_changed = Source.Ethernet.Link_Status_changed
        destination.Ethernet.DHCP = Source.Ethernet.DHCP
        destination.Ethernet.Group_Nr = Source.Ethernet.Group_Nr
        destination.Ethernet.Group_Control = Source.Ethernet.Group_Control


        destination.SerialNumber_Production = Source.SerialNumber_Production
        destination.RENBELIX_Model_Nr_from_OTP = Source.RENBELIX_Model_Nr_from_OTP
        destination.RENBELIX_Model_from_OTP_cnt = Source.RENBELIX_Model_from_OTP_cnt


        destination.FW_Update_ongoing = Source.FW_Update_ongoing

        ' PCB Hardware Nr
        destination.Hardware_PCB = Source.Hardware_PCB
        destination.MAC_Short = Source.MAC_Short
        destination.RENBELIX_and_RC1_Version = Source.RENBELIX_and_RC1_Version
        destination.RENBELIX_and_RC1_Firmware = Source.RENBELIX_and_RC1_Firmware
        destination.Preset_Access_User = Source.Preset_Access_User
        destination.Preset_Access_Factory = Source.Preset_Access_Factory
        destination.Encoder_Volume_Permanent_On = Source.Encoder_Volume_Permanent_On


        For Entry As Integer = 0 To 7

            destination.Names_Channel(Entry) = Source.Names_Channel(Entry)
            destination.Factory_Delay_Ch_ms(Entry) = Source.Factory_Delay_Ch_ms(Entry)

        Next

        For Entry As Integer = 0 To 7

            destination.Names_Input(Entry) = Source.Names_Input(Entry)
            destination.Factory_Delay_In_ms(Entry) = Source.Factory_Delay_In_ms(Entry)

        Next

        For i As Integer = 0 To 3
            destination.Welcome_Text_User(i) = Source.Welcome_Text_User(i)
        Next

        For i As Integer = 0 To 3
            destination.Welcome_Text_Factory(i) = Source.Welcome_Text_Factory(i)
        Next

        For i As Integer = 0 To 1
            destination.Welcome_Text_MME(i) = Source.Welcome_Text_MME(i)
        Next

        For i As Integer = 0 To 7
            destination.Jumper(i) = Source.Jumper(i)
        Next

        destination.Welcome_Text_F_U_LineCnt_Max = Source.Welcome_Text_F_U_LineCnt_Max
        destination.Welcome_Text_F_U_LineLen = Source.Welcome_Text_F_U_LineLen
        destination.Welcome_Text_User_allowed = Source.Welcome_Text_User_allowed
        destination.Factory_Flash__NOT_EMPTY = Source.Factory_Flash__NOT_EMPTY

        destination.stored_in_Factory_Flash__Delays = Source.stored_in_Factory_Flash__Delays
        destination.stored_in_Factory_Flash__Welcome_Text = Source.stored_in_Factory_Flash__Welcome_Text
        destination.stored_in_Factory_Flash__Flags = Source.stored_in_Factory_Flash__Flags
        destination.stored_in_Factory_Flash__Pin = Source.stored_in_Factory_Flash__Pin
        destination.stored_in_Factory_Flash__Reference = Source.stored_in_Factory_Flash__Reference
        destination.stored_in_Factory_Flash__Supplier_ID = Source.stored_in_Factory_Flash__Supplier_ID
        destination.stored_in_Factory_Flash__Param_Limit = Source.stored_in_Factory_Flash__Param_Limit

        destination.Factory_Project_Reference = Source.Factory_Project_Reference
        destination.Default_Delay_per_In_ms = Source.Default_Delay_per_In_ms
        destination.Default_Delay_per_Ch_ms = Source.Default_Delay_per_Ch_ms


        For i As Integer = 0 To 3
            destination.Names_SubGroup(i) = Source.Names_SubGroup(i)
        Next

        destination.Display_Type = Source.Display_Type
        destination.d_Bit_Input_Bargraph = Source.d_Bit_Input_Bargraph
        destination.d_Bit_new_Link_Order = Source.d_Bit_new_Link_Order
        destination.d_Bit_Input_and_Channel_Names = Source.d_Bit_Input_and_Channel_Names
        destination.d_Bit_Zone_Mixer = Source.d_Bit_Zone_Mixer
        destination.d_Bit_Detailed_Parameter = Source.d_Bit_Detailed_Parameter
        destination.d_Bit_Factory_Presets_on_all_DSCs = Source.d_Bit_Factory_Presets_on_all_DSCs
        destination.d_Bit_LAN_is_available = Source.d_Bit_LAN_is_available


        destination.d_Bit_Slope = Source.d_Bit_Slope
        destination.d_Bit_Feature_available_Factory_Welcome_Text_and_User = Source.d_Bit_Feature_available_Factory_Welcome_Text_and_User
        destination.d_Bit_Feature_available_Factory_Delays = Source.d_Bit_Feature_available_Factory_Delays
        destination.d_Bit_Feature_available_Factory_Flags_Pin_Reference = Source.d_Bit_Feature_available_Factory_Flags_Pin_Reference
        destination.d_Bit_Feature_available_Factory_Param_Limit = Source.d_Bit_Feature_available_Factory_Param_Limit

        destination.d_Bit_EQ_Single_Fc_Gain = Source.d_Bit_EQ_Single_Fc_Gain

        destination.d_Bit_Factory_Flash_with_Model = Source.d_Bit_Factory_Flash_with_Model
        destination.d_Bit_ProX_Version = Source.d_Bit_ProX_Version
        destination.d_Bit_new_Volume_Scala = Source.d_Bit_new_Volume_Scala
        destination.d_bit_d_Preset_Access_User = Source.d_bit_d_Preset_Access_User
        destination.d_Bit_Limiter_offset_5dB = Source.d_Bit_Limiter_offset_5dB
        destination.d_bit_Fast_Transfer = Source.d_bit_Fast_Transfer
        destination.d_bit_Generator = Source.d_bit_Generator
        destination.d_bit_Group_Control = Source.d_bit_Group_Control
        destination.d_bit_Encoder_Volume = Source.d_bit_Encoder_Volume
        destination.d_bit_Supplier_ID = Source.d_bit_Supplier_ID
        destination.d_bit_Input_Source = Source.d_bit_Input_Source

        ' Factory setup modell 
        destination.Factory_Flash_Model = Source.Factory_Flash_Model
        destination.Supplier_ID = Source.Supplier_ID
        destination.Supplier_ID_String = Source.Supplier_ID_String
        destination.Factory_Flags_A = Source.Factory_Flags_A
        destination.Factory_Flags_B = Source.Factory_Flags_B
        destination.Factory_Flags_C = Source.Factory_Flags_C

        destination.RENBELIX_FW_is_older_than_RC1_Version = Source.RENBELIX_FW_is_older_than_RC1_Version
        destination.e_Factory_Delays_Status = Source.e_Factory_Delays_Status

        destination.FW_Update_is_no_more_possible = Source.FW_Update_is_no_more_possible

        destination.Status_fully_received = Source.Status_fully_received

        destination.Bars_In_Pot_Volume_per_Index = Source.Bars_In_Pot_Volume_per_Index

        destination.Bars_In_PeakFilter_Value = Source.Bars_In_PeakFilter_Value
        destination.Bars_Ch_PeakFilter_Value = Source.Bars_Ch_PeakFilter_Value
        destination.Bars_In_DropDown_Value = Source.Bars_In_DropDown_Value
        destination.Bars_Ch_DropDown_Value = Source.Bars_Ch_DropDown_Value
        destination.Bars_In_DropDown_Cnt = Source.Bars_In_DropDown_Cnt
        destination.Bars_Ch_DropDown_Cnt = Source.Bars_Ch_DropDown_Cnt
        destination.Bars_In_Clip_State = Source.Bars_In_Clip_State
        destination.Bars_Ch_Clip_State = Source.Bars_Ch_Clip_State
        destination.Bars_Ch_Limiter_Gain = Source.Bars_Ch_Limiter_Gain
        destination.Bars_Ch_Limiter_OnOff = Source.Bars_Ch_Limiter_OnOff
        destination.Bars_Ch_Limiter_Threshold = Source.Bars_Ch_Limiter_Threshold
        destination.Bars_Ch_Clip_Flag = Source.Bars_Ch_Clip_Flag

        destination.Volume_Used_dB = Source.Volume_Used_dB
        destination.Volume_Poti_dB = Source.Volume_Poti_dB
        destination.Volume_Encoder_OnOff = Source.Volume_Encoder_OnOff
        destination.Volume_Encoder_dB = Source.Volume_Encoder_dB
        destination.Volume_Encoder_Mute = Source.Volume_Encoder_Mute
        destination.Volume_Encoder_Combine = Source.Volume_Encoder_Combine

        Try
            If Not IsNothing(destination.Param_Limit) Then
                For Ch As Integer = 0 To 49
                    For Input As Integer = 0 To 8
                        destination.Param_Limit(Ch, Input) = Source.Param_Limit(Ch, Input)
                    Next

                Next
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Renmove_RENBELIX_from_List(ByVal RENBELIX_kill_Nr As Integer)

        Close_RENBELIX(RENBELIX_kill_Nr)

        For i As Integer = RENBELIX_kill_Nr To G_NrOfConnectedDSCs - 1
            Clone_RENBELIX(RENBELIX_Status(i), RENBELIX_Status(i + 1))
        Next

        G_NrOfConnectedDSCs -= 1

    End Sub

    ''' <summary>
    ''' Rebuilds G_MasterRENBELIX from the IsMaster flags of units that still have a link, and removes
    ''' units without any link. Such a unit stays as an offline entry when it has an IP text, or a
    ''' MAC text that is neither empty nor all zeros; And binds tighter than Or here.
    ''' </summary>
    Private Sub Remove_not_existing_DSCs()

        G_MasterRENBELIX = -1

        Dim RENBELIXNr As Integer = 0
        While RENBELIXNr < G_NrOfConnectedDSCs

            If RENBELIX_Status(RENBELIXNr).USB_isAvailable Or RENBELIX_Status(RENBELIXNr).LAN_isAvailable Then

                If RENBELIX_Status(RENBELIXNr).IsMaster Then G_MasterRENBELIX = RENBELIXNr

            Else

                If RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String <> "" Or RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String <>
                    "00:00:00:00:00:00" And RENBELIX_Status(RENBELIXNr).Ethernet.MAC_Address_String <> "" Then

                    Set_Flag_IsMaster(False, RENBELIXNr)
                    Set_RENBELIX_Status(RENBELIXNr, "")

                Else
                    Renmove_RENBELIX_from_List(RENBELIXNr)
                    RENBELIXNr -= 1

                End If

            End If

            RENBELIXNr += 1

        End While

    End Sub

    Private Sub Find_new_Master_or_Handle_Reconnect()

        ' Nur wenn kein USB vorhanden, LAN anlegen
        If (G_MasterRENBELIX = -1) And (G_NrOfConnectedDSCs > 0) Then Find_new_Master()

        If RENBELIX_Reconnect_expected Then

            For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1

                If RENBELIX_Status(RENBELIXNr).Device_PathName = RENBELIX_Reconnect_DevicePathName Then

                    If G_MasterRENBELIX > -1 Then Set_Flag_IsMaster(False, G_MasterRENBELIX)

                    G_MasterRENBELIX = RENBELIXNr
                    Set_Flag_IsMaster(True, G_MasterRENBELIX)
                    RENBELIX_Reconnect_expected = False
                    RENBELIX_Reconnect_DevicePathName = ""

                    Exit For

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' The first unit with USB or LAN becomes master. When no unit has a link, G_MasterRENBELIX is not
    ''' changed.
    ''' </summary>
    Public Sub Find_new_Master()

        Dim RENBELIXNr As Integer = 0

        While Not (RENBELIX_Status(RENBELIXNr).USB_isAvailable Or RENBELIX_Status(RENBELIXNr).LAN_isAvailable) And RENBELIXNr < G_NrOfConnectedDSCs
            RENBELIXNr += 1
        End While

        If (RENBELIX_Status(RENBELIXNr).USB_isAvailable Or RENBELIX_Status(RENBELIXNr).LAN_isAvailable) Then
            G_MasterRENBELIX = RENBELIXNr
            ' Entweder USB oder LAN_RENBELIX_Verbindung.
            Set_Flag_IsMaster(True, G_MasterRENBELIX)

        End If

    End Sub

    ''' <summary>
    ''' Removes units without any link. Unlike Remove_not_existing_DSCs, it does not reset
    ''' G_MasterRENBELIX first.
    ''' </summary>
    Public Sub Remove_not_existing_LANs()

        Dim RENBELIXNr As Integer = 0
        While RENBELIXNr < G_NrOfConnectedDSCs

            If RENBELIX_Status(RENBELIXNr).IsMaster Then G_MasterRENBELIX = RENBELIXNr

            If Not (RENBELIX_Status(RENBELIXNr).USB_isAvailable Or RENBELIX_Status(RENBELIXNr).LAN_isAvailable) Then

                If RENBELIX_Status(RENBELIXNr).IsMaster Then G_MasterRENBELIX = -1
                Renmove_RENBELIX_from_List(RENBELIXNr)
                RENBELIXNr -= 1

            End If

            RENBELIXNr += 1

        End While

        G_NrOfConnectedDSCs = RENBELIXNr

    End Sub

#Region "Master gone"

    Private Sub RC_Off_when_Master_gone()

        If G_MasterRENBELIX = -1 Then

            RC1.RC_off__Flag_Checkbox_Volume(G_MasterRENBELIX)

            RaiseEvent MasterLost()

        Else

            If G_RemoteControlOn_F Then RENBELIX_Status(G_MasterRENBELIX).Remote_Control_On = RC_OnOff_e._on

        End If

    End Sub

#End Region

    Private Sub Check_RENBELIX_Status()

        For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1

            If Not Both_USB_and_LAN_isAvailable(RENBELIXNr) Then
                If RENBELIX_Status(RENBELIXNr).Ethernet.IP_RENBELIX_String = "" Then
                    Set_RENBELIX_Status(RENBELIXNr, "not available")
                End If
            End If

        Next

    End Sub

    Public Sub HID_rebuild_from_Scratch()

        If Not HID_request_Scan_F Then Exit Sub

        RC1.T_Timer1_Send.Stop()

        Try


            HID_rebuild_from_Scratch_call_cnt = 0


            HID_request_Scan_F = False

            HID_Get_List_of_DevicePathNames()

            Scan_RENBELIX_List_if_USB_is_available()
            Scan_for_new_DevicePathNames()

            Remove_not_existing_DSCs()
            Find_new_Master_or_Handle_Reconnect()

            Compare_RENBELIX_and_Project__Read_UandF_Presets()

            ChangeModel_Set_Input_Channel_Ms_Threshold("")

            RC_Off_when_Master_gone()

            RC1.Output_W_Main_all()

            W_Group_Control_Funktionen.Handler_DSCs_Changed()
            W_Group_Control_Funktionen.Handler_Group_Control_after_RENBELIX_Connection_Changed()

            W_Network.Create_Network_List_from_Scratch(False)

            Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)

            If RC1.Info_open Then RC1.Menu_RENBELIX_Info_show(True)

        Catch ex As Exception
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Function 'HID_rebuild_from_Scratch': " & ex.Message)
        End Try

        RC1.T_Timer1_Send.Start()

    End Sub

    Public Sub HID_rebuild_after_LAN_is_gone()

        Remove_not_existing_DSCs()

        Compare_RENBELIX_and_Project__Read_UandF_Presets()

        ChangeModel_Set_Input_Channel_Ms_Threshold("")

        RC_Off_when_Master_gone()

        RC1.Output_W_Main_all()

        W_Network.Create_Network_List_from_Scratch(False)

        Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)

    End Sub


    Public Function Both_USB_and_LAN_isAvailable(ByVal RENBELIXNr As Integer) As Boolean
        Return RENBELIX_Status(RENBELIXNr).LAN_isAvailable And RENBELIX_Status(RENBELIXNr).USB_isAvailable
    End Function

    Public Function Either_USB_or_LAN_isAvailable(ByVal RENBELIXNr As Integer) As Boolean

        Dim temp As Boolean = RENBELIX_Status(RENBELIXNr).LAN_isAvailable Or RENBELIX_Status(RENBELIXNr).USB_isAvailable
        Return temp

    End Function

    Public Function Only_LAN_isAvailable(ByVal RENBELIXNr As Integer) As Boolean
        Return RENBELIX_Status(RENBELIXNr).LAN_isAvailable And Not RENBELIX_Status(RENBELIXNr).USB_isAvailable
    End Function

    Public Function Only_USB_isAvailable(ByVal RENBELIXNr As Integer) As Boolean
        Return RENBELIX_Status(RENBELIXNr).USB_isAvailable And Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable
    End Function

    Public Function No_USB_and_LAN_isAvailable(ByVal RENBELIXNr As Integer) As Boolean
        Return Not RENBELIX_Status(RENBELIXNr).LAN_isAvailable And Not RENBELIX_Status(RENBELIXNr).USB_isAvailable
    End Function

    Public Sub HID_Find_the_HIDs_OLDcom(ByVal MyHandle As IntPtr)

        Dim readBuff() As Byte = Nothing
        Dim writeBuff() As Byte = Nothing

        Try

            For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1

                RENBELIX_Status(RENBELIXNr).HID_Handle = FileIO.CreateFile(RENBELIX_Status(RENBELIXNr).Device_PathName, FileIO.EFileAccess.GenericRead + FileIO.EFileAccess.GenericWrite,
                                                FileIO.EFileShare.Read + FileIO.EFileShare.Write,
                                                IntPtr.Zero,
                                                FileIO.ECreationDisposition.OpenExisting,
                                                0,
                                                0)

                RENBELIX_Status(RENBELIXNr).HID.Capabilities = RENBELIX_Status(RENBELIXNr).HID.GetDeviceCapabilities(RENBELIX_Status(RENBELIXNr).HID_Handle)
                RENBELIX_Status(RENBELIXNr).HID.DeviceAttributes.Size = Marshal.SizeOf(RENBELIX_Status(RENBELIXNr).HID.DeviceAttributes)

                Hid.HidD_GetAttributes(RENBELIX_Status(RENBELIXNr).HID_Handle, RENBELIX_Status(RENBELIXNr).HID.DeviceAttributes)

                Array.Resize(readBuff, CType(RENBELIX_Status(RENBELIXNr).HID.Capabilities.InputReportByteLength, Integer))
                Array.Resize(writeBuff, CType(RENBELIX_Status(RENBELIXNr).HID.Capabilities.OutputReportByteLength, Integer))

                RENBELIX_Status(RENBELIXNr).fileStreamdevicedata = New FileStream(RENBELIX_Status(RENBELIXNr).HID_Handle, FileAccess.ReadWrite, readBuff.Length, False)

                RENBELIX_Status(RENBELIXNr).HID.FlushQueue(RENBELIX_Status(RENBELIXNr).HID_Handle)

            Next

        Catch ex As Exception
            Hid.DisplayException(MethodBase.GetCurrentMethod().DeclaringType.Name, ex)
        End Try

    End Sub

#Region "GUI Clock"

#End Region

#End Region

End Module
