''' <summary>
''' Factory presets, factory PIN and erasing of the factory flash. The PIN goes with e_CMD_Factory_Pin:
''' byte 5 = 0 verify / 1 set / 2 erase the whole factory flash, bytes 6..9 the PIN (zero padded);
''' reply byte 1 = 0 means correct / done. Verifying "" succeeds only while no PIN is stored.
''' </summary>
Public Module A_Factory_Setup

    Friend Function Factory_Pin_Command(ByVal RENBELIXNr As Integer, ByVal Sub_Function As Byte, ByVal Pin As String) As Boolean
        HID_Clear_OutputReport_Buffer() : HID_Clear_InputReport_Buffer()
        MyOutputReportBuffer(5) = Sub_Function
        System.Text.Encoding.ASCII.GetBytes(Pin, 0, Math.Min(Pin.Length, 4), MyOutputReportBuffer, 6)
        Return HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Factory_Pin, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False) AndAlso MyInputReportBuffer(1) = 0
    End Function

    ''' <summary>
    ''' True when Pin opens the factory flash of RENBELIXNr; with Pin = "" True means no PIN is set.
    ''' Without a RENBELIX there is nothing protected.
    ''' </summary>
    Public Function Verify_Factory_Pin(ByVal RENBELIXNr As Integer, ByVal Pin As String) As Boolean
        If RENBELIXNr < 0 Then Return True
        Return Factory_Pin_Command(RENBELIXNr, 0, Pin)
    End Function

    ''' <summary>
    ''' Asks first; on OK the master erases its whole factory flash (setup, PIN, delays, presets).
    ''' ppl_to_erase tells whether the erase was done.
    ''' </summary>
    Public Function Erase_all_Factory_Flash_with_MsgBox(ByVal Pin As String, ByRef ppl_to_erase As Boolean) As DialogResult
        Dim Result As DialogResult = myDialog_Info.MyMsgBox("Erase all Factory Memory?", MsgBoxStyle.OkCancel, "Erase Factory Memory", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        If Result = DialogResult.OK Then
            ppl_to_erase = Factory_Pin_Command(G_MasterRENBELIX, 2, Pin)
            If Not ppl_to_erase Then myDialog_Info.MyMsgBox("Factory Memory could not be erased!", MsgBoxStyle.OkOnly, "Erase Factory Memory", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Counts the factory presets (eCMD_GetDCPreset, byte 6 = factory, reply byte 1 = 0 valid); they
    ''' are numbered 1 to FactoryPresets_Anzahl. Runs between two reads of the GetLevels reply
    ''' (A_HID.2.vb), so that reply is put back afterwards.
    ''' </summary>
    Public Sub Load_Factory_Presets_from_Factory_Flash_to_RENBELIX_Status(ByVal RENBELIXNr As Integer)
        Dim Levels_Reply As Byte() = MyInputReportBuffer.Clone()
        Dim Count As Integer = 0
        Do While Count < 20
            HID_Clear_OutputReport_Buffer()
            MyOutputReportBuffer(5) = Count + 1
            MyOutputReportBuffer(6) = PresetType.FactoryPreset
            MyOutputReportBuffer(7) = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCPreset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) OrElse MyInputReportBuffer(1) <> 0 Then Exit Do
            Count += 1
        Loop
        Levels_Reply.CopyTo(MyInputReportBuffer, 0)
        With RENBELIX_Status(RENBELIXNr)
            .FactoryPresets_Anzahl = Count
            .stored_in_Factory_Flash__Presets = Count > 0
            .Factory_Flash__NOT_EMPTY = .Factory_Flash__NOT_EMPTY Or Count > 0
        End With
    End Sub

End Module
