''' <summary>
''' Derives a 24-bit MAC value from a seed and programs it, together with the seed, into the
''' device's one-time-programmable (OTP) memory over HID reports. Generate_MAC fills the
''' module-level MAC and seed fields that Bootloader_Program_MAC later reads, so it must run first.
''' Each OTP command clears both report buffers and places its arguments from output byte 5 onward.
''' It then sends through HID_Send_Command_and_Receive_with_Timeout and formats the reply from the
''' input buffer. Bootloader_Program_MAC chains a lock read, a block read, an optional write and a
''' verification, and reports the outcome as a Boolean.
''' </summary>
Module A_OTP
    ''' <summary>
    ''' Block that Bootloader_Program_MAC works on; it also indexes the lock reply, where input byte
    ''' 1 + block holds that block's lock state.
    ''' </summary>
    Public G_BlockNr As Integer = 0
    ''' <summary>
    ''' Bootloader_Program_MAC copies these three bytes, index 0 as the lowest, as bytes 0–2 of the
    ''' value it writes.
    ''' </summary>
    Public MAC_Array(2) As Byte
    Public MAC_String As String
    Public MAC_String_with_Separator As String = ""
    Public MAC_RND_Origin As Integer
    ''' <summary>
    ''' Seed as at least six hex digits, set by Generate_MAC; Bootloader_Program_MAC slices it into
    ''' the last three bytes it writes.
    ''' </summary>
    Public MAC_RND_Origin_String As String
    ''' <summary>
    ''' Result code of the OTP functions for success; failures are -1, and -2 in Bootloader_Program_MAC.
    ''' </summary>
    Private Const ERROR_NO As Integer = 0

    ''' <summary>
    ''' Computes (InitialValue × 584736) mod 1048583 by subtracting the truncated quotient times the
    ''' modulus. Example: InitialValue 1 gives 584736 = &amp;H8EC20, ORed to &amp;HF8EC20, so
    ''' MAC_Array becomes {&amp;H20, &amp;HEC, &amp;HF8} and MAC_Str "F8:EC:20".
    ''' </summary>
    Function Generate_MAC(ByVal InitialValue As Integer, ByRef MAC As Integer, ByRef MAC_Str As String, ByRef MAC_Array() As Byte) As Integer
        MAC_RND_Origin = InitialValue
        MAC_RND_Origin_String = InitialValue.ToString("X6")
        Dim p1, p2, p1_x_p2 As Long
        Dim Num1, Num2 As Long
        p1 = 1048583L
        p2 = 584736L
        ' Multiplying by the Long p2 widens the product, so even the largest Integer seed does not
        ' overflow.
        p1_x_p2 = InitialValue * p2
        Num1 = Math.Truncate(p1_x_p2 / p1)
        Num2 = (Num1 * p1)
        ' For a non-negative seed the remainder is at most &H100006, so after the OR below the
        ' value lies in &HF00000–&HFFFFFF and fits three bytes.
        MAC = p1_x_p2 - Num2
        ' Set Bit 20, 21, 22, 23
        MAC = MAC Or &HF00000
        MAC_Array(0) = MAC And &HFF
        MAC_Array(1) = (MAC And &HFF00) >> 8
        MAC_Array(2) = (MAC And &HFF0000) >> 16
        ' MAC_Str gets colons for display; MAC_String holds the same six digits without them.
        MAC_Str = MAC_Array(2).ToString("X2") + ":" + MAC_Array(1).ToString("X2") + ":" + MAC_Array(0).ToString("X2")
        MAC_String = MAC_Array(2).ToString("X2") + MAC_Array(1).ToString("X2") + MAC_Array(0).ToString("X2")
        Return ERROR_NO
    End Function

    ''' <summary>
    ''' Formats reply bytes 1–32 as hex, 16 per line: after the 16th byte a line break replaces the
    ''' ", " separator, and the last byte gets none.
    ''' </summary>
    Private Function Convert_OTP_Block_to_String() As String
        Dim _string As String = ""
        For i = 0 To 31
            _string &= MyInputReportBuffer(i + 1).ToString("X2")
            If i = 15 Then
                _string &= vbCrLf
            ElseIf i < 31 Then
                _string &= ", "
            End If
        Next
        Return _string
    End Function


    ''' <summary>
    ''' Writes one character per block from 15 down to 0, "1" when byte 1 + block is &amp;HFF. The
    ''' test (15 − i) And 3 = 3 puts a dot after blocks 12, 8 and 4, so only block 0 locked gives
    ''' "1111.1111.1111.1110".
    ''' </summary>
    Private Function Convert_OTP_Lock_to_String() As String
        Dim _string As String = ""
        For i = 15 To 0 Step -1
            If MyInputReportBuffer(1 + i) = &HFF Then
                _string &= "1"
            Else
                _string &= "0"
            End If
            If i > 0 And ((15 - i) And 3) = 3 Then
                _string &= "."
            End If
        Next
        _string &= " (15-0 Blocks: 1 = writeable, 0 = write protected)"
        Return _string
    End Function

    ''' <summary>
    ''' The block number goes in output byte 5. On a reply the block contents are formatted into
    ''' _string and 0 is returned; otherwise the result is -1 and _string is left unchanged.
    ''' </summary>
    Public Function OTP_Read(ByVal RENBELIXNr As Integer, ByVal BlockNr As Integer, ByRef _string As String) As Integer
        ClearReportBuffer(MyInputReportBuffer)
        ClearReportBuffer(MyOutputReportBuffer)

        MyOutputReportBuffer(5) = BlockNr

        If (HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_OTP_Read, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)) Then
            _string = Convert_OTP_Block_to_String()
            Debug.WriteLine("SUCCESS: OTP Read: BlockNr: " & BlockNr)
            Debug.WriteLine(_string)
            Return ERROR_NO
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Writes one Value at ByteNr of block BlockNr, using output bytes 5–7. The result is 0 or -1
    ''' as in OTP_Read, and the reply is shown as a block dump.
    ''' </summary>
    Public Function OTP_Write(ByVal RENBELIXNr As Integer, ByVal BlockNr As Integer, ByVal ByteNr As Integer, ByVal Value As Integer, ByRef _string As String)

        ClearReportBuffer(MyInputReportBuffer)
        ClearReportBuffer(MyOutputReportBuffer)
        MyOutputReportBuffer(5) = BlockNr
        MyOutputReportBuffer(6) = ByteNr
        MyOutputReportBuffer(7) = Value

        If (HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_OTP_Write, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)) Then
            _string = Convert_OTP_Block_to_String()
            Debug.WriteLine("SUCCESS: OTP Write:")
            Debug.WriteLine(_string)
            Return ERROR_NO
        End If
        Return -1
    End Function

    Public Function OTP_Write_Block(ByVal RENBELIXNr As Integer, ByVal BlockNr As Integer, ByVal ByteNr As Integer, ByVal Values() As Integer, ByRef _string As String)
        ClearReportBuffer(MyInputReportBuffer)
        ClearReportBuffer(MyOutputReportBuffer)
        MyOutputReportBuffer(5) = BlockNr
        MyOutputReportBuffer(6) = ByteNr
        ' Byte 7 carries the count and the values follow from byte 8, so Values must fit into the
        ' output buffer after offset 8.
        MyOutputReportBuffer(7) = Values.Length
        For i = 0 To Values.Length - 1
            MyOutputReportBuffer(8 + i) = Values(i)
        Next
        If (HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_OTP_Write_Block, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)) Then
            _string = Convert_OTP_Block_to_String()
            Debug.WriteLine("SUCCESS: OTP Write Block:")
            Debug.WriteLine(_string)
            Return ERROR_NO
        End If
        Return -1
    End Function

    ''' <summary>
    ''' The reply holds one byte per block from input byte 1 on, which Convert_OTP_Lock_to_String
    ''' decodes.
    ''' </summary>
    Public Function OTP_Lock_Read(ByVal RENBELIXNr As Integer, ByRef _string As String) As Integer
        ClearReportBuffer(MyInputReportBuffer)
        ClearReportBuffer(MyOutputReportBuffer)

        If (HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_OTP_Lock_Read, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)) Then

            _string = Convert_OTP_Lock_to_String()
            Debug.WriteLine("SUCCESS: OTP Lock Read:")
            Debug.WriteLine(_string)

            Return ERROR_NO
        End If
        Return -1
    End Function


    ''' <summary>
    ''' Programs six bytes into block G_BlockNr (0): the three MAC bytes, then the three seed bytes,
    ''' each low byte first. Generate_MAC must have run before, because this reads MAC_Array and
    ''' MAC_RND_Origin_String.
    ''' </summary>
    Public Function Bootloader_Program_MAC(ByVal RENBELIXNr As Integer) As Boolean
        Dim Error_Code = ERROR_NO
        Dim _string = ""
        G_BlockNr = 0
        OTP_Lock_Read(RENBELIXNr, _string)
        Dim debug_String As String
        ' &HFF in the block's lock byte means writeable; any other value ends with the
        ' write-protected message.
        If MyInputReportBuffer(G_BlockNr + 1) = 255 Then
            Dim Program_MAC(5) As Integer
            Program_MAC(0) = MAC_Array(0)
            Program_MAC(1) = MAC_Array(1)
            Program_MAC(2) = MAC_Array(2)
            ' Mid is 1-based, so positions 5, 3 and 1 pick the low, middle and high bytes: seed
            ' "012345" gives 45, 23, 01.
            Program_MAC(3) = System.Convert.ToInt32(Mid(MAC_RND_Origin_String, 5, 2), 16)
            Program_MAC(4) = System.Convert.ToInt32(Mid(MAC_RND_Origin_String, 3, 2), 16)
            Program_MAC(5) = System.Convert.ToInt32(Mid(MAC_RND_Origin_String, 1, 2), 16)

            OTP_Read(RENBELIXNr, G_BlockNr, _string)

            ' Each of the first six stored bytes is checked, and &HFF counts as blank. A non-blank
            ' byte equal to the planned one sets -2, and a differing one sets -1 and stops. So 0
            ' means all blank, and -2 means every non-blank byte already matches.
            For i As Integer = 0 To 5
                If MyInputReportBuffer(i + 1) <> 255 Then
                    If MyInputReportBuffer(i + 1) <> Program_MAC(i) Then
                        Error_Code = -1
                        Exit For
                    Else
                        Error_Code = -2
                    End If
                End If
            Next

            If Error_Code = ERROR_NO Then
                Dim OTP_Command_res As Integer
                ' Mode 2 writes without asking, and mode 1 asks the user first; Cancel yields -1.
                If RC1.G_activate_Auto_Random_MAC = 2 Then
                    OTP_Command_res = OTP_Write_Block(RENBELIXNr, G_BlockNr, &H10, Program_MAC, _string)
                ElseIf RC1.G_activate_Auto_Random_MAC = 1 Then
                    Dim answer As DialogResult = MsgBox("Store MAC?" & vbCr & vbLf & MAC_String_with_Separator, MsgBoxStyle.OkCancel)
                    If answer = DialogResult.OK Then
                        OTP_Command_res = OTP_Write_Block(RENBELIXNr, G_BlockNr, &H10, Program_MAC, _string)
                    Else
                        OTP_Command_res = -1
                    End If
                Else

                End If
                ' After a write, reply bytes 1–6 are compared with Program_MAC to verify the
                ' stored value.
                If OTP_Command_res = ERROR_NO Then
                    For i As Integer = 0 To 5
                        If Program_MAC(i) <> MyInputReportBuffer(i + 1) Then
                            Error_Code = -1
                            Exit For
                        End If
                    Next
                    If Error_Code = ERROR_NO Then
                        debug_String &= "SUCCESS: Program OTP"
                    Else
                        debug_String &= "ERROR: Program OTP error"
                    End If
                ElseIf OTP_Command_res = -1 Then
                    If RC1.G_activate_Auto_Random_MAC = 2 Then
                        debug_String &= "ERROR: Program OTP error"
                    ElseIf RC1.G_activate_Auto_Random_MAC = 1 Then
                        debug_String &= "INFO: Program OTP skipped"
                    Else
                    End If
                End If
            ElseIf Error_Code = -2 Then
                ' A matching MAC that is already present counts as success, so the function
                ' returns True.
                debug_String &= "INFO: OTP already programmed...OK"
                Error_Code = ERROR_NO
            Else
                debug_String &= "ERROR: OTP not blank, Block Nr " & G_BlockNr
            End If
        Else
            debug_String &= "ERROR: OTP Block is write protected: " & G_BlockNr
        End If
        ' Both the outcome message and the last block or lock dump go to the debug output.
        Debug.WriteLine(debug_String)
        Debug.WriteLine(_string)
        If Error_Code = ERROR_NO Then
            Return True
        Else
            Return False
        End If
    End Function

End Module
