''' <summary>
''' Reads and writes a RENBELIX device's user flash over HID reports: input and channel names,
''' welcome text lines and a preset access value, plus factory delays read through a separate delay
''' command. Every exchange fills the shared MyOutputReportBuffer from HID_Report_Header_Offset on,
''' sends it with HID_Send_Command_and_Receive_with_Timeout and reads the reply from
''' MyInputReportBuffer, so two exchanges must not overlap. Loads copy replies into RENBELIX_Status
''' and pass one Result flag from section to section, so a failed exchange skips all later sections.
''' Stores send one report per item, then a final report with a different first byte, and succeed
''' only when reply bytes 1 and 2 are both zero.
''' </summary>
Module A_User_Flash

    ''' <summary>
    ''' Sent in the length byte of every name report, whatever the real text length.
    ''' </summary>
    Private Const d_Name_Lenght As Integer = 16
    ''' <summary>
    ''' Report ID and the 4 command bytes come first (WriteCommandtoOutBuffer); the parameters start at byte 5.
    ''' </summary>
    Private Const HID_Report_Header_Offset As Integer = 5
    ''' <summary>
    ''' Byte +1 of each request selects the section (1 inputs, 2 channels, 4 welcome text, 5 preset
    ''' access), matching the store functions; byte +2 carries the item index.
    ''' </summary>
    Public Sub Load_User_Flash_during_Get_Status_from_RENBELIX(ByVal RENBELIXNr As Integer)
        Dim Result As Boolean = True

        'Input+Channel Names
        Dim NameLen As Integer


        ' The output buffer is cleared only here, so each later section overwrites just the bytes
        ' it needs and keeps the &H2 first byte set below.
        HID_Clear_OutputReport_Buffer()
        MyOutputReportBuffer(0 + HID_Report_Header_Offset) = &H2


        If RENBELIX_Status(RENBELIXNr).d_Bit_Input_and_Channel_Names = True Then
            Try
                'GET Input Length and Data
                If Result = True Then
                    ' Loops run only while the matching d_Bit flag is set; with NrOfIn = 0 no
                    ' request is sent and Result stays True.
                    MyOutputReportBuffer(HID_Report_Header_Offset + 1) = 1
                    For I = 0 To RENBELIX_Status(RENBELIXNr).NrOfIn - 1
                        ' The input buffer is cleared before each request so bytes from the
                        ' previous reply can't be read as part of this one.
                        HID_Clear_InputReport_Buffer()
                        MyOutputReportBuffer(HID_Report_Header_Offset + 2) = I
                        Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                        If Result = True Then
                            ' Reply byte 1 holds the text length and the text starts at byte 2;
                            ' with NameLen = 5, bytes 2 to 6 are decoded and embedded null
                            ' characters are dropped.
                            NameLen = MyInputReportBuffer(1)
                            If NameLen > 0 Then
                                RENBELIX_Status(RENBELIXNr).Names_Input(I) = System.Text.Encoding.Default.GetString(MyInputReportBuffer, 2, NameLen).Replace(vbNullChar, "")
                            Else
                                ' An empty name falls back to a 1-based label, so I = 0 becomes
                                ' "Input 1".
                                RENBELIX_Status(RENBELIXNr).Names_Input(I) = "Input " & I + 1
                            End If
                        Else
                            ' A failed exchange stops the loop with Result False; that skips the
                            ' channel section and every later section, leaving earlier names in
                            ' place.
                            Exit For
                        End If
                    Next
                End If

                If Result = False Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Read Input Names")

                'GET Channel Length and Data
                If Result = True Then
                    MyOutputReportBuffer(HID_Report_Header_Offset + 1) = 2
                    For I = 0 To RENBELIX_Status(RENBELIXNr).NrOfCh - 1
                        HID_Clear_InputReport_Buffer()
                        MyOutputReportBuffer(HID_Report_Header_Offset + 2) = I
                        Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                        If Result = True Then
                            NameLen = MyInputReportBuffer(1)
                            If NameLen > 0 Then
                                RENBELIX_Status(RENBELIXNr).Names_Channel(I) = System.Text.Encoding.Default.GetString(MyInputReportBuffer, 2, NameLen).Replace(vbNullChar, "")
                            Else
                                ' Chr(64 + I + 1) turns the index into a letter: I = 0 gives
                                ' "Channel A", I = 2 gives "Channel C".
                                RENBELIX_Status(RENBELIXNr).Names_Channel(I) = "Channel " & Chr(64 + I + 1)
                            End If
                        Else
                            Exit For
                        End If
                    Next
                    If Result = False Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Read Channel Names")
                End If

                If Result = True Then
                    If RENBELIX_Status(RENBELIXNr).d_Bit_Zone_Mixer = True Then MsgBox("! Sub Groups in eigenes Struct speichern, da es ansonsten nach FW update Kompatibilitätsprobleme gibt !")
                End If

                If Result = True Then
                    Debug.WriteLine("SUCCESS: User Flash: Load Input & Channel Names")
                End If
            Catch ex As Exception
                ' An exception does not change Result, so the welcome text and preset access
                ' sections can still run after it.
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: User Flash: Load Input & Channel Names")
            End Try
        End If

        'Welcome Text
        Dim i1 As Integer = 0
        If Result = True Then
            Try
                If RENBELIX_Status(RENBELIXNr).d_Bit_Feature_available_Factory_Welcome_Text_and_User = True Then
                    ' Each reply overwrites this default with reply byte 64, and the loop end is
                    ' tested against the new value.
                    RENBELIX_Status(RENBELIXNr).Welcome_Text_F_U_LineCnt_Max = 2 'Default for older FW, will be share the real value from RENBELIX if value in FW is available
                    MyOutputReportBuffer(1 + HID_Report_Header_Offset) = &H4
                    Do
                        HID_Clear_InputReport_Buffer()
                        ' Byte +2 is the line index; byte +3 picks the text kind, 1 for
                        ' Welcome_Text_User here and 2 for Welcome_Text_MME below.
                        MyOutputReportBuffer(2 + HID_Report_Header_Offset) = i1
                        MyOutputReportBuffer(3 + HID_Report_Header_Offset) = 1
                        If Result = True Then
                            Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                        End If
                        If Result = True Then
                            NameLen = MyInputReportBuffer(1)
                            ' Both values are rewritten on every line, so the last reply read
                            ' decides what stays in RENBELIX_Status.
                            RENBELIX_Status(RENBELIXNr).Welcome_Text_F_U_LineLen = NameLen
                            RENBELIX_Status(RENBELIXNr).Welcome_Text_F_U_LineCnt_Max = MyInputReportBuffer(64)
                            If NameLen > 0 Then
                                RENBELIX_Status(RENBELIXNr).Welcome_Text_User(i1) = System.Text.Encoding.Default.GetString(MyInputReportBuffer, 2, NameLen).Replace(vbNullChar, "")
                            Else
                                RENBELIX_Status(RENBELIXNr).Welcome_Text_User(i1) = ""
                            End If
                        End If
                        If i1 < 2 Then
                            HID_Clear_InputReport_Buffer()
                            MyOutputReportBuffer(2 + HID_Report_Header_Offset) = i1
                            MyOutputReportBuffer(3 + HID_Report_Header_Offset) = 2
                            If Result = True Then
                                Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                            End If
                            If Result = True Then
                                NameLen = MyInputReportBuffer(1)
                                ' Unlike the user line, there is no length check here; a length of
                                ' 0 decodes to an empty string.
                                RENBELIX_Status(RENBELIXNr).Welcome_Text_MME(i1) = System.Text.Encoding.Default.GetString(MyInputReportBuffer, 2, NameLen).Replace(vbNullChar, "")

                            End If
                        End If
                        i1 += 1
                    Loop Until i1 = RENBELIX_Status(RENBELIXNr).Welcome_Text_F_U_LineCnt_Max Or Result = False
                End If
                If Result = True Then
                    Debug.WriteLine("SUCCESS: User Flash: Load Welcome Text")
                End If
            Catch ex As Exception
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: User Flash: Load Welcome Text")
            End Try
        End If


        'Preset Access
        If Result = True Then
            Try
                If RENBELIX_Status(RENBELIXNr).d_bit_d_Preset_Access_User = True Then

                    'Get Preset Access
                    HID_Clear_InputReport_Buffer()
                    ' Byte +2 still holds the last welcome text line index and byte +3 the last
                    ' text kind, because the output buffer is not cleared before this request.
                    MyOutputReportBuffer(1 + HID_Report_Header_Offset) = &H5
                    If Result = True Then
                        Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                    End If
                    If Result = True Then
                        ' This value is read from reply byte 9 (4 + offset), not from byte 1 like
                        ' the names, matching the byte +4 position that
                        ' User_Flash_Store_Preset_Access writes.
                        RENBELIX_Status(RENBELIXNr).Preset_Access_User = MyInputReportBuffer(4 + HID_Report_Header_Offset)
                    End If

                End If
                If Result = True Then
                    Debug.WriteLine("SUCCESS: User Flash: Load Preset Access")
                End If
            Catch ex As Exception
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: User Flash: Load Preset Access")
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Each name is sent in its own report; only after every report succeeds does a final &amp;H55
    ''' report go out, and its reply decides the returned value.
    ''' </summary>
    Public Function User_Flash_Store_Input_and_Channel_Names(ByVal RENBELIXNr As Integer) As Boolean
        Dim NrOfIn As Integer = RENBELIX_Status(RENBELIXNr).NrOfIn
        Dim NrOfCh As Integer = RENBELIX_Status(RENBELIXNr).NrOfCh
        Dim Result As Boolean = True

        'Set Input Data
        For i1 = 0 To NrOfIn - 1
            If Result = True Then
                HID_Clear_InputReport_Buffer()
                ' Both buffers are cleared per item, so a name shorter than the previous one
                ' leaves zero bytes behind it, not old text.
                HID_Clear_OutputReport_Buffer()
                MyOutputReportBuffer(0 + HID_Report_Header_Offset) = &H1
                MyOutputReportBuffer(1 + HID_Report_Header_Offset) = 1
                MyOutputReportBuffer(2 + HID_Report_Header_Offset) = i1
                MyOutputReportBuffer(3 + HID_Report_Header_Offset) = d_Name_Lenght
                ' The text is encoded with the system ANSI code page, as the loader decodes it,
                ' starting at byte 4, directly after the length field.
                System.Text.Encoding.Default.GetBytes(RENBELIX_Status(RENBELIXNr).Names_Input(i1), 0, RENBELIX_Status(RENBELIXNr).Names_Input(i1).Length, MyOutputReportBuffer, 4 + HID_Report_Header_Offset)
                ' Stores send PWCheck_e.e_CheckPW, while the loads skip the password check.
                Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
                ' This is logged whether or not the send succeeded; once Result is False, later
                ' items are skipped.
                Debug.WriteLine("Store In Name " & i1 + 1 & ": " & RENBELIX_Status(RENBELIXNr).Names_Input(i1))
            End If
        Next
        'Set Channel Data
        For i1 = 0 To NrOfCh - 1
            If Result = True Then
                HID_Clear_InputReport_Buffer()
                HID_Clear_OutputReport_Buffer()
                MyOutputReportBuffer(0 + HID_Report_Header_Offset) = &H1
                MyOutputReportBuffer(1 + HID_Report_Header_Offset) = 2
                MyOutputReportBuffer(2 + HID_Report_Header_Offset) = i1
                MyOutputReportBuffer(3 + HID_Report_Header_Offset) = d_Name_Lenght
                System.Text.Encoding.Default.GetBytes(RENBELIX_Status(RENBELIXNr).Names_Channel(i1), 0, RENBELIX_Status(RENBELIXNr).Names_Channel(i1).Length, MyOutputReportBuffer, 4 + HID_Report_Header_Offset)
                Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
                Debug.WriteLine("Store Ch Name " & i1 + 1 & ": " & RENBELIX_Status(RENBELIXNr).Names_Channel(i1))
            End If
        Next

        ' The message box is shown whenever the zone mixer bit is set, before the success check
        ' and whether or not the name reports succeeded.
        If RENBELIX_Status(RENBELIXNr).d_Bit_Zone_Mixer = True Then MsgBox("! Sub Groups in eigenes Struct speichern, da es ansonsten nach FW update Kompatibilitätsprobleme gibt !")
        'Store Input+Channel Names
        If Result = True Then
            ' Only the first byte is replaced; the rest of the last channel report stays in the
            ' buffer and goes out with this report.
            MyOutputReportBuffer(HID_Report_Header_Offset) = &H55
            Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

            ' Success needs a True send and zero in both reply bytes 1 and 2; a True send with
            ' nonzero bytes logs the ShowErrorEE text and still returns False.
            If MyInputReportBuffer(1) = 0 And MyInputReportBuffer(2) = 0 And Result = True Then
                Debug.WriteLine("SUCCESS: User Flash: Store Input and Channel Names")
            Else
                If Result = True Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: User Flash: Store Input and Channel Names: " & ShowErrorEE())
                Result = False
            End If
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Always targets G_MasterRENBELIX. The line count comes from the last load, so the welcome text
    ''' must be loaded before it is stored.
    ''' </summary>
    Public Function User_Flash_Store_User_Welcome_Text() As Boolean
        Dim Result As Boolean = True

        'Set Input Data
        For i1 = 0 To RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_F_U_LineCnt_Max - 1
            If Result = True Then
                HID_Clear_InputReport_Buffer()
                HID_Clear_OutputReport_Buffer()
                MyOutputReportBuffer(0 + HID_Report_Header_Offset) = &H1
                MyOutputReportBuffer(1 + HID_Report_Header_Offset) = 4
                MyOutputReportBuffer(2 + HID_Report_Header_Offset) = i1
                ' Unlike the name reports, byte +3 is not set and stays zero from the buffer
                ' clear; the text still starts at byte +4.
                System.Text.Encoding.Default.GetBytes(RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User(i1), 0, RENBELIX_Status(G_MasterRENBELIX).Welcome_Text_User(i1).Length, MyOutputReportBuffer, 4 + HID_Report_Header_Offset)
                Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
            End If
        Next

        If Result = True Then
            ' &HAA is sent only after every line report succeeded, and the reply bytes 1 and 2
            ' decide the result.
            MyOutputReportBuffer(HID_Report_Header_Offset) = &HAA
            Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

            If MyInputReportBuffer(1) = 0 And MyInputReportBuffer(2) = 0 And Result = True Then
                Debug.WriteLine("SUCCESS: User Flash: Store Welcome Text")
            Else
                If Result = True Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: User Flash: Store Welcome Text: " & ShowErrorEE())
                Result = False
            End If
        End If

        Return Result
    End Function

    ''' <summary>
    ''' The value comes from RENBELIX_Status(G_MasterRENBELIX).Preset_Access_User, so that field has
    ''' to be set or loaded before the call.
    ''' </summary>
    Public Function User_Flash_Store_Preset_Access() As Boolean
        Dim Result As Boolean = True

        'Set Preset Access Data
        If Result = True Then
            HID_Clear_InputReport_Buffer()
            HID_Clear_OutputReport_Buffer()
            MyOutputReportBuffer(0 + HID_Report_Header_Offset) = &H1
            MyOutputReportBuffer(1 + HID_Report_Header_Offset) = 5
            ' Written at byte +4, the same position the loader reads the value back from.
            MyOutputReportBuffer(4 + HID_Report_Header_Offset) = RENBELIX_Status(G_MasterRENBELIX).Preset_Access_User
            Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
        End If

        If Result = True Then
            ' &H88 is the final report for this section; its reply is checked the same way as the
            ' name and welcome text stores.
            MyOutputReportBuffer(HID_Report_Header_Offset) = &H88
            Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Load_Store_User_Flash, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

            If MyInputReportBuffer(1) = 0 And MyInputReportBuffer(2) = 0 And Result = True Then
                Debug.WriteLine("SUCCESS: User Flash: Store Preset Access")
            Else
                If Result = True Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: User Flash: Store Preset Access: " & ShowErrorEE())
                Result = False
            End If
        End If

        Return Result
    End Function


    ''' <summary>
    ''' A failed exchange leaves the delay arrays unchanged, and nothing is returned to the caller.
    ''' </summary>
    Public Sub Load_User_Delays_from_User_Flash_to_RENBELIX_Status(ByVal RENBELIXNr As Integer)

        Dim Result As Boolean = True

        'Input Delays
        If RENBELIX_Status(RENBELIXNr).d_Bit_Feature_available_Factory_Delays = True Then

            HID_Clear_OutputReport_Buffer()
            'GET Input Data
            If Result = True Then
                MyOutputReportBuffer(HID_Report_Header_Offset) = &H2
                ' The request goes to G_MasterRENBELIX, while the parsed values are stored under
                ' RENBELIXNr.
                Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_User_Delay, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
            End If
            If Result = True Then
                For I = 0 To RENBELIX_Status(RENBELIXNr).NrOfIn - 1
                    ' Each delay is a 4-byte Single in the machine's byte order, starting at reply
                    ' byte 9; I = 0 reads bytes 9 to 12, I = 1 reads bytes 13 to 16.
                    RENBELIX_Status(RENBELIXNr).Factory_Delay_In_ms(I) = BitConverter.ToSingle(MyInputReportBuffer, 8 + I * 4 + 1)
                Next

            End If

            'GET Channel Data
            If Result = True Then
                ' Only the first byte changes between the input and channel requests; the rest of
                ' the buffer stays cleared from the start of the method.
                MyOutputReportBuffer(HID_Report_Header_Offset) = &H3
                Result = HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_User_Delay, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
            End If
            If Result = True Then
                For I = 0 To RENBELIX_Status(RENBELIXNr).NrOfCh - 1
                    RENBELIX_Status(RENBELIXNr).Factory_Delay_Ch_ms(I) = BitConverter.ToSingle(MyInputReportBuffer, 8 + I * 4 + 1)
                Next

            End If

        End If 'd_Bit_Feature_available_Factory_Delays

    End Sub

End Module
