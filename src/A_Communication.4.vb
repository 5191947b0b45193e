' Packs and unpacks 32-bit parameter descriptors and sends queued parameter values to the
' connected devices as HID output reports. A descriptor uses bits 0-3 for input-or-channel, 4-7
' for its number, 8-14 for the parameter handler, bit 15 for the fast-transfer flag, 16-21 for the
' index, 22 and 23 for the visible and locked flags, and 24-31 for the detailed parameter. Other
' code stores pending values in Global_Values or Global_Values_Group and raises something_to_send
' or something_to_send_Group. The Timer1_Send_if_SendRequest functions then scan slots 1 to 48,
' send each slot whose Type is set, and reset the slot so it is not sent twice. The remaining
' functions write a whole preset for a mono path, an input or a channel as a fixed order of
' commands, read EQ bands back, and extract a 2-bit input source.
Option Explicit On
Option Infer Off

Imports System.IO.Ports

Partial Public Module A_Communication


    ''' <summary>
    ''' The fields are added rather than ORed, so each argument must fit its bit field or it carries
    ''' into the field above it. The sum is worked out in Double because of the ^ operator, and
    ''' CUInt throws OverflowException if the total goes past the UInt32 range.
    ''' </summary>
    Public Function Get_Detailed_Parameter_w_Visible_and_locked(ByVal IoC As IoC_te, ByVal IoC_Nr As IoC_Nr_te, ByVal Param_Handler As Param_Handler_te, ByVal Index As Index_e, ByVal IsVisible As IsLocked_e, ByVal IsLocked As IsVisible_e, ByVal Detailed_Parameter As Detailed_Parameter_te) As UInt32
        ' Example with IoC 1, IoC_Nr 2, Param_Handler 3, Index 4, IsVisible 0, IsLocked 1 and
        ' Detailed_Parameter 5: 1 + 32 + 768 + 262144 + 8388608 + 83886080 = 92537633.
        Get_Detailed_Parameter_w_Visible_and_locked = CUInt(CInt(IoC) +
                                   CInt(IoC_Nr) * 2 ^ 4 +
                                   CLng(Param_Handler) * 2 ^ 8 +
                                   CInt(Index) * 2 ^ 16 +
                                   CUInt(IsVisible) * 2 ^ 22 +
                                   CUInt(IsLocked) * 2 ^ 23 +
                                   CByte(Detailed_Parameter) * 2 ^ 24)

    End Function
    ''' <summary>
    ''' This is the inverse of the packing above for the five numeric fields. The fast-transfer bit
    ''' and the visible and locked bits are not returned. The input is UInt64, so a value coming
    ''' from a UInt32 widens without loss.
    ''' </summary>
    Public Sub Convert_Uint32_2_Detailed_Parameter(ByVal DP As UInt64, ByRef IoC As IoC_te, ByRef IoC_Nr As IoC_Nr_te, ByRef Param_Handler As Param_Handler_te, ByRef Index As Index_e, ByRef Detailed_Parameter As Detailed_Parameter_te)
        IoC = CType(DP And 15, IoC_te)
        IoC_Nr = CType((DP >> 4) And 15, IoC_Nr_te)
        Param_Handler = CType((DP >> 8) And 127, Param_Handler_te)
        ' Index gets a 6-bit mask (0-63) and Param_Handler a 7-bit mask (0-127). A packed value
        ' outside these ranges does not survive the round trip.
        Index = CType((DP >> xd_pos_Index_te) And 63, Index_e)
        Detailed_Parameter = CType((DP >> xd_pos_Detailed_Parameter_te) And 255, Detailed_Parameter_te)
    End Sub

    ''' <summary>
    ''' The descriptor's own detailed-parameter byte and IoC number select which Param_Limit element
    ''' is filled, so the array must reach at least index 255 in its first dimension and 15 in its
    ''' second. The detailed parameter is returned so the caller knows which row was written, and
    ''' the IoC number comes back through IoCNr.
    ''' </summary>
    Public Function Convert_Uint32_2_Param_Limit(ByVal DP As UInt64, ByRef Param_Limit(,) As Param_Limit_te, ByRef IoCNr As IoC_Nr_te) As Detailed_Parameter_te
        Dim DP_T As Detailed_Parameter_te
        DP_T = CType((DP >> xd_pos_Detailed_Parameter_te) And 255, Detailed_Parameter_te)
        IoCNr = CType((DP >> 4) And 15, IoC_Nr_te)


        ' All seven fields go into the same element. The IoC_Nr field repeats the second array
        ' index.
        Param_Limit(CByte(DP_T), CInt(IoCNr)).IoC = CType(DP And 15, IoC_te)
        Param_Limit(CByte(DP_T), CInt(IoCNr)).IoC_Nr = CType((DP >> 4) And 15, IoC_Nr_te)
        Param_Limit(CByte(DP_T), CInt(IoCNr)).Param_Handler = CType((DP >> 8) And 127, Param_Handler_te)
        Param_Limit(CByte(DP_T), CInt(IoCNr)).Index = CType((DP >> xd_pos_Index_te) And 63, Index_e)
        ' Each flag is one bit read at its own shift constant and turned into a Boolean. Any
        ' nonzero masked bit gives True.
        Param_Limit(CByte(DP_T), CInt(IoCNr)).InVisible = If(((DP >> xd_pos_InVisible) And 1) = 0, False, True)
        Param_Limit(CByte(DP_T), CInt(IoCNr)).IsLocked = If(((DP >> xd_pos_IsLocked) And 1) = 0, False, True)
        Param_Limit(CByte(DP_T), CInt(IoCNr)).Detailed_Parameter = CType((DP >> xd_pos_Detailed_Parameter_te) And 255, Detailed_Parameter_te)

        Return DP_T
    End Function

    ''' <summary>
    ''' Sends one queued slot of Global_Values, either to the addressed device or, under LAN group
    ''' control, to every connected device that has group control enabled. Returns False if any send
    ''' fails, but the remaining devices are still tried.
    ''' </summary>
    Private Function Timer1_Send_Detailed_Parameter__NEW(ByVal RENBELIXNr As Integer, ByVal Detailed_Parameter As Detailed_Parameter_te) As Boolean
        Dim d_Bit_Fast_Transfer As Byte
        Dim HID_send_success As Boolean = True

        If RC1.Debug_Write_FunctionNames Then Debug.WriteLine("FUNCTION: Timer1_Send_Detailed_Parameter")
        ' The calls with 0 and 1 mark the start and end of this send for timing slot 9.
        Delta_Time_Take(9, 0)

        ' The fast-transfer flag comes from the master device even when another RENBELIXNr is
        ' addressed. It sets bit 15 and also decides below whether a reply is awaited.
        d_Bit_Fast_Transfer = Convert.ToByte(RENBELIX_Status(G_MasterRENBELIX).d_bit_Fast_Transfer)

        ' The output report layout is: 5-8 descriptor, 9-24 four Singles, 25-28 integer payload,
        ' 29 flags, 30 type, 31-32 link action, 60-61 link bits.
        HID_Clear_OutputReport_Buffer()
        Dim InOrChannel_Nr As UInt32
        ' The descriptor is built from the shadow globals set by the caller, with the
        ' fast-transfer flag in bit 15. The visible and locked bits are left at 0 here.
        InOrChannel_Nr = CUInt(CInt(Global_1_InputOrChannel_Shadow) + CInt(Global_2_InputOrChannel_Nr_Shadow) * 2 ^ 4 + d_Bit_Fast_Transfer * 2 ^ 15 + CLng(Global_3_Param_Handler_Shadow) * 2 ^ 8 + CInt(Global_4_Index_Shadow) * 2 ^ 16 + CByte(Detailed_Parameter) * 2 ^ 24)


        ' The descriptor goes in low byte first. Byte 7 takes the index field and byte 8 the
        ' detailed-parameter byte.
        MyOutputReportBuffer(5) = CByte((InOrChannel_Nr >> 0) And &HFF)
        MyOutputReportBuffer(6) = CByte((InOrChannel_Nr >> 8) And &HFF)
        MyOutputReportBuffer(7) = CByte((InOrChannel_Nr >> xd_pos_Index_te) And &HFF)
        MyOutputReportBuffer(8) = CByte((InOrChannel_Nr >> xd_pos_Detailed_Parameter_te) And &HFF)

        ' The four Singles (value, F, G_S, Q) take 4 bytes each at offsets 9, 13, 17 and 21,
        ' whatever the slot's Type is.
        Convert_SingleToByteArray(Global_Values(CByte(Detailed_Parameter)).MySingle, 9, Nothing)
        Convert_SingleToByteArray(Global_Values(CByte(Detailed_Parameter)).MySingle_F, 13, Nothing)
        Convert_SingleToByteArray(Global_Values(CByte(Detailed_Parameter)).MySingle_G_S, 17, Nothing)
        Convert_SingleToByteArray(Global_Values(CByte(Detailed_Parameter)).MySingle_Q, 21, Nothing)


        ' Only integer types add a payload at 25-28, in low-byte-first order: Long uses four
        ' bytes, Short two, Char one. Single values travel only in bytes 9-24.
        Select Case Global_Values(CByte(Detailed_Parameter)).Type

            Case Global_Values_e.e_Single
                'OK

            Case Global_Values_e.e_Long
                MyOutputReportBuffer(25) = CByte((Global_Values(CByte(Detailed_Parameter)).MyLong >> 0) And &HFF)
                MyOutputReportBuffer(26) = CByte((Global_Values(CByte(Detailed_Parameter)).MyLong >> 8) And &HFF)
                MyOutputReportBuffer(27) = CByte((Global_Values(CByte(Detailed_Parameter)).MyLong >> xd_pos_Index_te) And &HFF)
                MyOutputReportBuffer(28) = CByte((Global_Values(CByte(Detailed_Parameter)).MyLong >> xd_pos_Detailed_Parameter_te) And &HFF)

            Case Global_Values_e.e_Short
                MyOutputReportBuffer(25) = CByte((Global_Values(CByte(Detailed_Parameter)).MyShort >> 0) And &HFF)
                MyOutputReportBuffer(26) = CByte((Global_Values(CByte(Detailed_Parameter)).MyShort >> 8) And &HFF)

            Case Global_Values_e.e_Char
                MyOutputReportBuffer(25) = CByte((Global_Values(CByte(Detailed_Parameter)).MyChar >> 0) And &HFF)
        End Select

        ' Bit 0 holds SoftUpdate_F and bit 1 holds Do_not_Show_Values_F. For example, both True
        ' gives 1 + 2 = 3.
        MyOutputReportBuffer(29) = CByte(Convert.ToByte(Global_Values(CByte(Detailed_Parameter)).SoftUpdate_F) +
                            2 * Convert.ToByte(Global_Values(CByte(Detailed_Parameter)).Do_not_Show_Values_F))

        ' The link bits are truncated to 16 bits and placed low byte first at 60-61.
        Dim LinkBits_Words As UInt16
        LinkBits_Words = CType(Global_7_LinkBits_Shadow, UInt16)
        MyOutputReportBuffer(60) = CByte((LinkBits_Words >> 0) And &HFF)
        MyOutputReportBuffer(61) = CByte((LinkBits_Words >> 8) And &HFF)

        MyOutputReportBuffer(30) = CByte(Global_Values(CByte(Detailed_Parameter)).Type)
        ' G_FxLink_new is sent as a 16-bit value, low byte at 31 and high byte at 32.
        MyOutputReportBuffer(31) = CByte(CUShort(G_FxLink_new) And &HFF)
        MyOutputReportBuffer(32) = CByte((CUShort(G_FxLink_new) >> 8) And &HFF)

        ' The link action is reset once it is in the report, so later parameter sends do not
        ' repeat it.
        G_FxLink_new = FxLink_te.eABCDnothing


        ' Under group control the RENBELIXNr argument is ignored, and every connected device with
        ' Group_Control set gets the same report. Success is ANDed, so one failed device makes the
        ' result False.
        If G_LAN_Group_Control Then
            For RENBELIX_Nr As Integer = 0 To G_NrOfConnectedDSCs - 1
                If RENBELIX_Status(RENBELIX_Nr).Ethernet.Group_Control Then
                    ' With fast transfer the command is sent without waiting for a reply.
                    ' Otherwise the call waits with a timeout and checks the input-or-channel in
                    ' the answer.
                    If d_Bit_Fast_Transfer Then
                        HID_send_success = HID_send_success And HID_Send_Command(Commands.e_CMD_Transfer_Parameter, RENBELIX_Nr, PWCheck_e.e_CheckPW)
                    Else
                        HID_send_success = HID_send_success And HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Transfer_Parameter, RENBELIX_Nr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                    End If
                End If
            Next
        Else
            If d_Bit_Fast_Transfer Then
                HID_send_success = HID_send_success And HID_Send_Command(Commands.e_CMD_Transfer_Parameter, RENBELIXNr, PWCheck_e.e_CheckPW)
            Else
                HID_send_success = HID_send_success And HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Transfer_Parameter, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
            End If
        End If


        ' The biquad comparison runs after sending and before the slot is cleared, because it
        ' reads the slot's Param_Handler_13.
        If EVAL_WINDOW.Compare_BiQuad_d Then
            EVAL_WINDOW.Compare_BiQuad_NEW(Global_Values(CByte(Detailed_Parameter)).Param_Handler_13)
        End If


        ' The slot is reset to e_no_type so the scan in Timer1_Send_if_SendRequest treats it as no
        ' longer pending. The values are zeroed so a later request starts clean.
        Global_Values(CByte(Detailed_Parameter)).Type = Global_Values_e.e_no_type
        Global_Values(CByte(Detailed_Parameter)).MySingle = 0
        Global_Values(CByte(Detailed_Parameter)).MySingle_F = 0
        Global_Values(CByte(Detailed_Parameter)).MySingle_G_S = 0
        Global_Values(CByte(Detailed_Parameter)).MySingle_Q = 0
        Global_Values(CByte(Detailed_Parameter)).MyLong = 0
        Global_Values(CByte(Detailed_Parameter)).MyShort = 0
        Global_Values(CByte(Detailed_Parameter)).MyChar = 0
        Global_Values(CByte(Detailed_Parameter)).Param_Handler_13 = CType(0, Param_Handler_te)
        Global_Values(CByte(Detailed_Parameter)).OLD_RENBELIX_Parameter_13 = OLD_RENBELIX_Parameter_13_te._eNothing
        Delta_Time_Take(9, 1)

        ' This reports only send success. The slot has already been cleared even if the send
        ' failed.
        Return HID_send_success
    End Function
    ''' <summary>
    ''' Sends one queued slot of Global_Values_Group to each device in the group list for
    ''' Global_0_Group_Nr. The payload is built once, and only the descriptor and link bits are
    ''' rewritten per device.
    ''' </summary>
    Private Function Timer1_Send_Detailed_Parameter__NEW_Group(ByVal RENBELIXNr As Integer, ByVal Detailed_Parameter As Detailed_Parameter_te) As Boolean
        Dim HID_send_success As Boolean = True
        Dim InOrChannel_Nr As UInt32
        Dim d_Bit_Fast_Transfer As Byte

        If RC1.Debug_Write_FunctionNames Then Debug.WriteLine("FUNCTION: Timer1_Send_Detailed_Parameter Group")

        ' Both report buffers are cleared once before the loop, not once per device, so the
        ' payload bytes stay the same for every member.
        HID_Clear_InputReport_Buffer()
        HID_Clear_OutputReport_Buffer()


        ' The Single and integer payload uses the same offsets and rules as the single-device
        ' send. Bytes 31-32 for the link action are not written here.
        Convert_SingleToByteArray(Global_Values_Group(CByte(Detailed_Parameter)).MySingle, 9, Nothing)
        Convert_SingleToByteArray(Global_Values_Group(CByte(Detailed_Parameter)).MySingle_F, 13, Nothing)
        Convert_SingleToByteArray(Global_Values_Group(CByte(Detailed_Parameter)).MySingle_G_S, 17, Nothing)
        Convert_SingleToByteArray(Global_Values_Group(CByte(Detailed_Parameter)).MySingle_Q, 21, Nothing)


        Select Case Global_Values_Group(CByte(Detailed_Parameter)).Type

            Case Global_Values_e.e_Single
                'OK

            Case Global_Values_e.e_Long
                MyOutputReportBuffer(25) = CByte((Global_Values_Group(CByte(Detailed_Parameter)).MyLong >> 0) And &HFF)
                MyOutputReportBuffer(26) = CByte((Global_Values_Group(CByte(Detailed_Parameter)).MyLong >> 8) And &HFF)
                MyOutputReportBuffer(27) = CByte((Global_Values_Group(CByte(Detailed_Parameter)).MyLong >> xd_pos_Index_te) And &HFF)
                MyOutputReportBuffer(28) = CByte((Global_Values_Group(CByte(Detailed_Parameter)).MyLong >> xd_pos_Detailed_Parameter_te) And &HFF)

            Case Global_Values_e.e_Short
                MyOutputReportBuffer(25) = CByte((Global_Values_Group(CByte(Detailed_Parameter)).MyShort >> 0) And &HFF)
                MyOutputReportBuffer(26) = CByte((Global_Values_Group(CByte(Detailed_Parameter)).MyShort >> 8) And &HFF)

            Case Global_Values_e.e_Char
                MyOutputReportBuffer(25) = CByte((Global_Values_Group(CByte(Detailed_Parameter)).MyChar >> 0) And &HFF)
        End Select

        MyOutputReportBuffer(29) = CByte(Convert.ToByte(Global_Values_Group(CByte(Detailed_Parameter)).SoftUpdate_F) + 2 * Convert.ToByte(Global_Values_Group(CByte(Detailed_Parameter)).Do_not_Show_Values_F))
        MyOutputReportBuffer(30) = CByte(Global_Values_Group(CByte(Detailed_Parameter)).Type)

        ' The group-list row position is reset so that the following loop walks the list for
        ' Global_0_Group_Nr from its first row.
        Reset_RowNr()

        Dim RENBELIXNr_temp As Integer
        Dim LinkBits_In_temp As UInt32
        Dim LinkBits_Ch_temp As UInt32
        Dim In_Nr_temp As Integer
        Dim Ch_Nr_temp As Integer
        Dim ret As Boolean

        ' The body runs once before ret is tested. Entries with ret False or RENBELIXNr_temp of -1 send
        ' nothing.
        Do
            ret = Get_RENBELIXNr_and_Link_from_Group_List(Global_0_Group_Nr, RENBELIXNr_temp, LinkBits_In_temp, LinkBits_Ch_temp, In_Nr_temp, Ch_Nr_temp)

            ' The flag is forced to 0 on every pass. As a result, bit 15 is always clear in group
            ' descriptors and each send takes the wait-for-reply branch.
            d_Bit_Fast_Transfer = 0

            If ret And RENBELIXNr_temp > -1 Then
                Dim Send_possible As Boolean = True
                ' The shadow IoC decides whether the input or the channel link bits and number of
                ' this group member are used.
                Select Case Global_1_InputOrChannel_Shadow

                    Case IoC_te.e_In
                        MyOutputReportBuffer(60) = CByte((LinkBits_In_temp >> 0) And &HFF)  'Low byte of In Link bits
                        MyOutputReportBuffer(61) = CByte((LinkBits_In_temp >> 8) And &HFF)

                        ' This overwrites the shared shadow with the member's own input number
                        ' before the descriptor is built, and the global keeps the last member's
                        ' value after the loop ends.
                        Global_2_InputOrChannel_Nr_Shadow = CType(In_Nr_temp, IoC_Nr_te)
                        Debug.WriteLine("RENBELIX Nr: " & CStr(RENBELIXNr_temp) & ", In Link Bits: " & CStr(LinkBits_In_temp))

                        ' A member whose link bits are 0 is skipped with a debug message, and no
                        ' report is sent to it.
                        If LinkBits_In_temp = 0 Then
                            Send_possible = False
                            Debug.WriteLine("ERROR: ' Timer1_Send_Detailed_Parameter__NEW_Group' Input LinkBits = 0")
                        End If

                    Case IoC_te.e_Ch
                        MyOutputReportBuffer(60) = CByte((LinkBits_Ch_temp >> 0) And &HFF)  'Low byte of In Link bits
                        MyOutputReportBuffer(61) = CByte((LinkBits_Ch_temp >> 8) And &HFF)

                        Global_2_InputOrChannel_Nr_Shadow = CType(Ch_Nr_temp, IoC_Nr_te)
                        Debug.WriteLine("RENBELIX Nr: " & CStr(RENBELIXNr_temp) & ", Ch Link Bits: " & CStr(LinkBits_Ch_temp))

                        If LinkBits_Ch_temp = 0 Then
                            Send_possible = False
                            Debug.WriteLine("ERROR: ' Timer1_Send_Detailed_Parameter__NEW_Group' Channel LinkBits = 0")
                        End If

                End Select

                If Send_possible Then

                    'For Fast_Tansfer d_bit should always be 0, else a flash error is created
                    MyOutputReportBuffer(62) = 1  'No_of_IO_Cards = 1

                    ' The descriptor is rebuilt per member because the IoC number in bits 4-7
                    ' comes from that member's group entry.
                    InOrChannel_Nr = CUInt(CInt(Global_1_InputOrChannel_Shadow) + CInt(Global_2_InputOrChannel_Nr_Shadow) * 2 ^ 4 + d_Bit_Fast_Transfer * 2 ^ 15 + CLng(Global_3_Param_Handler_Shadow) * 2 ^ 8 + CInt(Global_4_Index_Shadow) * 2 ^ 16 + CByte(Detailed_Parameter) * 2 ^ 24)


                    MyOutputReportBuffer(5) = CByte((InOrChannel_Nr >> 0) And &HFF)
                    MyOutputReportBuffer(6) = CByte((InOrChannel_Nr >> 8) And &HFF)
                    MyOutputReportBuffer(7) = CByte((InOrChannel_Nr >> xd_pos_Index_te) And &HFF)
                    MyOutputReportBuffer(8) = CByte((InOrChannel_Nr >> xd_pos_Detailed_Parameter_te) And &HFF)

                    If d_Bit_Fast_Transfer Then
                        HID_send_success = HID_send_success And HID_Send_Command(Commands.e_CMD_Transfer_Parameter, RENBELIXNr_temp, PWCheck_e.e_CheckPW)
                    Else
                        HID_send_success = HID_send_success And HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Transfer_Parameter, RENBELIXNr_temp, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                    End If

                End If

            End If
        Loop While ret

        ' Unlike the single-device send, this also clears the two flag fields. G_Show_Values is
        ' dropped after every group send.
        Global_Values_Group(CByte(Detailed_Parameter)).Type = Global_Values_e.e_no_type
        Global_Values_Group(CByte(Detailed_Parameter)).MySingle = 0
        Global_Values_Group(CByte(Detailed_Parameter)).MySingle_F = 0
        Global_Values_Group(CByte(Detailed_Parameter)).MySingle_G_S = 0
        Global_Values_Group(CByte(Detailed_Parameter)).MySingle_Q = 0
        Global_Values_Group(CByte(Detailed_Parameter)).MyLong = 0
        Global_Values_Group(CByte(Detailed_Parameter)).MyShort = 0
        Global_Values_Group(CByte(Detailed_Parameter)).MyChar = 0
        Global_Values_Group(CByte(Detailed_Parameter)).Param_Handler_13 = CType(0, Param_Handler_te)
        Global_Values_Group(CByte(Detailed_Parameter)).OLD_RENBELIX_Parameter_13 = OLD_RENBELIX_Parameter_13_te._eNothing
        Global_Values_Group(CByte(Detailed_Parameter)).SoftUpdate_F = False
        Global_Values_Group(CByte(Detailed_Parameter)).Do_not_Show_Values_F = False

        G_Show_Values = False

        Return HID_send_success
    End Function


    ''' <summary>
    ''' Runs from the timer. When a target device is set in Global_0_RENBELIX_Nr, it sends every
    ''' pending Global_Values slot to that device. Returns whether any slot was pending, not whether
    ''' the sends succeeded.
    ''' </summary>
    Public Function Timer1_Send_if_SendRequest() As Boolean
        Dim SomethingSents_F As Boolean = False
        Dim SentCnt As Integer

        Try

            ' A value of -1 means no device is targeted, and in that case nothing is sent and no
            ' state changes.
            If Global_0_RENBELIX_Nr > -1 Then

                ' While Sync1_ongoing_F is set, the pending slots stay queued, but the target is
                ' still cleared below. Nothing goes out until a target is set again.
                If something_to_send And Not Sync1_ongoing_F Then
                    'Array FOR WRITING

                    Dim Detailed_Parameter As Detailed_Parameter_te

                    ' Slots are scanned in enum order from e_In_Mono_12_OnOff up to value 48, so
                    ' several pending slots go out in one call, lowest first.
                    For Detailed_Parameter = Detailed_Parameter_te.e_In_Mono_12_OnOff To CType(48, Detailed_Parameter_te)
                        ' A slot counts as pending when its Type converts to True, that is, when
                        ' it is nonzero.
                        If Global_Values(CByte(Detailed_Parameter)).Type Then
                            SentCnt += 1
                            SomethingSents_F = True
                            ' The device's d_Bit_Detailed_Parameter flag selects the
                            ' descriptor-based protocol or the older element send for that device.
                            If RENBELIX_Status(Global_0_RENBELIX_Nr).d_Bit_Detailed_Parameter Then
                                Timer1_Send_Detailed_Parameter__NEW(Global_0_RENBELIX_Nr, Detailed_Parameter)
                            Else
                                Timer1_Send_Element__OLD(Global_0_RENBELIX_Nr, Detailed_Parameter)
                            End If
                        End If
                    Next Detailed_Parameter

                    ' The request flag is lowered only after the full scan. Slots that were sent
                    ' have already cleared themselves.
                    something_to_send = False
                End If
                ' If an exception is raised before this line, the target stays set and the next
                ' timer tick tries again.
                Global_0_RENBELIX_Nr = -1

            End If
        Catch ex As Exception
            ' Exceptions are only written to the debug output. The function then returns whatever
            ' SomethingSents_F held at that point.
            Debug.WriteLine("Try/Catch: Timer1_Send_if_SendRequest: " & ex.Message)
        End Try

        Return SomethingSents_F
    End Function

    ''' <summary>
    ''' This is the group counterpart of the scan above. It runs only when RC1.G_GROUP_Version is
    ''' set and does not depend on a target device or the sync flag.
    ''' </summary>
    Public Function Timer1_Send_if_SendRequest_Group() As Boolean
        Dim SomethingSents_F As Boolean = False
        Dim SentCnt As Integer

        If RC1.G_GROUP_Version Then
            Try
                If something_to_send_Group Then
                    'Array FOR WRITING

                    Dim Detailed_Parameter As Detailed_Parameter_te

                    For Detailed_Parameter = Detailed_Parameter_te.e_In_Mono_12_OnOff To CType(48, Detailed_Parameter_te)
                        If Global_Values_Group(CByte(Detailed_Parameter)).Type Then
                            SentCnt += 1
                            SomethingSents_F = True
                            ' The master number is passed through, but each group member is
                            ' addressed from the group list inside the called function.
                            Timer1_Send_Detailed_Parameter__NEW_Group(G_MasterRENBELIX, Detailed_Parameter)
                        End If
                    Next Detailed_Parameter

                    something_to_send_Group = False
                End If

            Catch ex As Exception
                Debug.WriteLine("Try/Catch: Timer1_Send_if_SendRequest Group: " & ex.Message)
            End Try
        End If

        Return SomethingSents_F
    End Function


    ''' <summary>
    ''' Both branches fill the same mono data. Only the transport differs: a reply with timeout for
    ''' devices that support detailed parameters, and the old command otherwise.
    ''' </summary>
    Private Function One_Mono_write(ByRef l_Preset As S_Preset, ByVal RENBELIXNr As Integer) As Boolean
        If RENBELIX_Status(RENBELIXNr).d_Bit_Detailed_Parameter Then 'TRUE
            Fill_Mono(l_Preset)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCMono, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If
        Else
            Fill_Mono(l_Preset)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCMono, RENBELIXNr) Then
                Return False
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' Writes one input of a preset as a fixed sequence: EQ on/off, three EQ coefficient blocks,
    ''' then delay. The first failed command returns False and skips the rest, so the device may be
    ''' left partly updated.
    ''' </summary>
    Private Function One_In_write_NEW(ByRef l_Preset As S_Preset, ByVal InNr As Integer, ByVal RENBELIXNr As Integer) As Boolean
        If RENBELIX_Status(RENBELIXNr).d_Bit_Detailed_Parameter Then
            Fill_In_EQ_OnOff(l_Preset, InNr)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_OnOff, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            ' The three coefficient sends differ only in the last two arguments, (3,1), (3,4) and
            ' (1,7). Each Fill call refills the output report before its own send.
            Fill_In_EQ(l_Preset, InNr, 3, 1)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_In_EQ(l_Preset, InNr, 3, 4)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_In_EQ(l_Preset, InNr, 1, 7)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_In_Delay(l_Preset, InNr)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCInDelay, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

        Else
            Fill_In_EQ_OnOff(l_Preset, InNr)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCNewEQ_OnOff, RENBELIXNr) Then
                Return False
            End If

            Fill_In_EQ(l_Preset, InNr, 3, 1)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr) Then
                Return False
            End If

            Fill_In_EQ(l_Preset, InNr, 3, 4)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr) Then
                Return False
            End If

            Fill_In_EQ(l_Preset, InNr, 1, 7)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr) Then
                Return False
            End If

            Fill_In_Delay(l_Preset, InNr)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCInDelay, RENBELIXNr) Then
                Return False
            End If

        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes one channel in the order filter, EQ on/off, coefficient blocks (3,1) and (2,4),
    ''' delay, then limiter. It stops at the first failure like the input write.
    ''' </summary>
    Private Function One_Ch_write_NEW(ByRef l_Preset As S_Preset, ByVal ChNr As Integer, ByVal RENBELIXNr As Integer) As Boolean

        If RENBELIX_Status(RENBELIXNr).d_Bit_Detailed_Parameter Then 'True

            Fill_Ch_Filter(l_Preset, ChNr)

            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCFilter, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_Ch_EQ_OnOff(l_Preset, ChNr)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_OnOff, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_Ch_EQ(l_Preset, ChNr, 3, 1)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_Ch_EQ(l_Preset, ChNr, 2, 4)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_Ch_Delay(l_Preset, ChNr)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCChDelay, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

            Fill_Ch_Limiter(l_Preset, ChNr)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCLimiter, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                Return False
            End If

        Else
            Fill_Ch_Filter(l_Preset, ChNr)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCFilter, RENBELIXNr) Then
                Return False
            End If

            Fill_Ch_EQ_OnOff(l_Preset, ChNr)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCNewEQ_OnOff, RENBELIXNr) Then
                Return False
            End If

            Fill_Ch_EQ(l_Preset, ChNr, 3, 1)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr) Then
                Return False
            End If

            Fill_Ch_EQ(l_Preset, ChNr, 2, 4)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCNewEQ_Coe, RENBELIXNr) Then
                Return False
            End If

            Fill_Ch_Delay(l_Preset, ChNr)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCChDelay, RENBELIXNr) Then
                Return False
            End If

            Fill_Ch_Limiter(l_Preset, ChNr)
            If Not HID_Send_Command_OLDcom(Commands.eCMD_SetDCLimiter, RENBELIXNr) Then
                Return False
            End If
        End If

        Return True
    End Function


    ''' <summary>
    ''' Reads AnzahlEQ bands starting at the 1-based StartEQ into CoeSet(StartEQ) onward. Returns
    ''' False if the request fails and True otherwise. Element writes reach the caller because the
    ''' array itself is shared even though it is passed ByVal.
    ''' </summary>
    Public Function ReadEQ(ByVal InOrCh As eLineType, ByVal CoeSet() As S_Filter_Set, ByVal StartEQ As Byte, ByVal AnzahlEQ As Byte, ByVal DCSNr As Byte)
        Dim Pic As Integer
        MyOutputReportBuffer(7) = CByte(InOrCh)
        MyOutputReportBuffer(8) = AnzahlEQ ' number of EqBands
        ' The device takes a zero-based start band. StartEQ 0 would make CByte(-1) throw
        ' OverflowException.
        MyOutputReportBuffer(9) = CByte(StartEQ - 1) ' EqBandNr
        ' The read skips the password check, and the reply must match the requested input or
        ' channel.
        If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCNewEQ_Coe, DCSNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) Then Return False

        ' Each band occupies 16 bytes of the reply starting at offset 1. For Pic 2 the type byte
        ' is at 17, Fc at 21, Q at 25 and Gain at 29. With AnzahlEQ 0 the request is still sent,
        ' but nothing is stored.
        For Pic = 1 To AnzahlEQ

            ' The same byte gives both flags: 0 means off with type Bell, and any other value
            ' means on, with that value as the type.
            CoeSet(StartEQ + Pic - 1).Filter_OnOff = CBool(MyInputReportBuffer(1 + (Pic - 1) * 16))
            CoeSet(StartEQ + Pic - 1).Type___Index = CByte(IIf(MyInputReportBuffer(1 + (Pic - 1) * 16) = 0, FilterType_Index_e.Bell, MyInputReportBuffer(1 + (Pic - 1) * 16)))

            ' Fc is checked against its limits right after it is read, before Q and Gain are
            ' filled. CDec throws OverflowException for a NaN or infinite Single.
            CoeSet(StartEQ + Pic - 1).Fc____Single = CDec(BitConverter.ToSingle(MyInputReportBuffer, 5 + (Pic - 1) * 16))
            Check_if_Fc_is_within_limits(CoeSet(StartEQ + Pic - 1))
            CoeSet(StartEQ + Pic - 1).Q_____Single = CDec(BitConverter.ToSingle(MyInputReportBuffer, 9 + (Pic - 1) * 16))

            CoeSet(StartEQ + Pic - 1).Gain__Single = CDec(BitConverter.ToSingle(MyInputReportBuffer, 13 + (Pic - 1) * 16))

        Next

        Return True

    End Function

    ''' <summary>
    ''' Source holds four 2-bit fields, one for each of inputs 1 to 4, with input 1 in the lowest
    ''' bits.
    ''' </summary>
    Public Function Get_Input_Source(ByVal InNr As Integer, ByVal Source As Byte) As Class_Source.Source_e
        ' Input InNr is shifted down by 2 × (InNr − 1) bits and masked to 2 bits. For example,
        ' with Source &H24, input 1 gives 0, input 2 gives 1 and input 3 gives 2.
        Get_Input_Source = CType(((Source >> ((InNr - 1) << 1)) And &H3), Class_Source.Source_e)
    End Function

End Module
