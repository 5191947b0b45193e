Option Strict Off
Option Explicit On
Imports System.Diagnostics.Debug
Imports LANREVIO.A_File
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.A_Communication.Commands
Imports LANREVIO.A_Debug_Funktionen
Imports LANREVIO.A_Seuerelemente
Imports LANREVIO.A_FilterRoutines
Imports LANREVIO.A_HID

Partial Module A_Communication

    '---------------------------------------------------------------------------------
    Public Function Load_All_User_or_Factory_PresetNames(ByVal RENBELIXNr As Integer, ByVal CheckPresets As Boolean, ByVal MyIsNothing As Boolean, ByVal UPorFP As A_Communication.PresetType) As Boolean
        ' Reads the name of each preset slot. Returns False on a communication error, an EE error,
        ' a factory preset for another model, or when CheckPresets is set and no preset was found.
        Dim PresetsFound As Boolean = False          'at least one preset found?
        'Clear Names
        If UPorFP = PresetType.UserPreset Then
            G_PresetNr_LastUsed_Preset = 0
            G_PresetNr_FP = False
        End If
        G_PresetNr_PowerOn_Preset = 0       'reset PowerOn Preset
        G_NrOf_UserPresets = 0

        Dim _Nr_Of_Presets_i As Integer
        ' Without the group-control bit the count stays 0, so no slot is read and the function
        ' returns True, or False when CheckPresets asks for found presets.
        _Nr_Of_Presets_i = IIf(RENBELIX_Status(RENBELIXNr).d_bit_Group_Control, C_MenuOffset_Preset1To20_RENBELIX, _Nr_Of_Presets_i)

        For PresetNr = 1 To _Nr_Of_Presets_i
            HID_Clear_OutputReport_Buffer()                             ' delete buffer
            MyOutputReportBuffer(5) = PresetNr
            MyOutputReportBuffer(6) = UPorFP                                    'READ user presets or factory presets
            MyOutputReportBuffer(7) = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr
            If HID_Send_Command_and_Receive_with_Timeout(eCMD_GetDCPreset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then                                         ' Kommunikationsfehler
                Load_All_User_or_Factory_PresetNames = False
                Exit Function
            End If

            ' Reply byte 1 is the status; 0 means a preset exists under this number.
            If MyInputReportBuffer(1) = 0 Then                  'is preset nr valid 
                MyOutputReportBuffer(5) = &H80                 'to which data in a preset
                ' The second request, with &H80 in byte 5, returns the preset data that holds the
                ' last-used number and the flag byte read below.
                If HID_Send_Command_and_Receive_with_Timeout(eCMD_GetDCPresetName, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then  ' Kommunikationsfehler
                    Load_All_User_or_Factory_PresetNames = False
                    Exit Function
                End If
                ' Every valid preset overwrites these, so after the loop they hold the values from
                ' the last valid preset read.
                G_PresetNr_LastUsed_Preset = MyInputReportBuffer(C_MenuOffset_Preset1To20_RENBELIX)          'last used preset on RENBELIX
                G_PresetNr_PowerOn_Preset = G_PresetNr_LastUsed_Preset   'PowerOn = LastUsed
                ' Bit 1 of the flag byte gives FP and bit 2 gives MF, e.g. &H06 sets both.
                G_PresetNr_FP = Convert.ToBoolean((MyInputReportBuffer(xd_pos_InVisible) And &H2) >> 1)
                G_PresetNr_MF = Convert.ToBoolean((MyInputReportBuffer(xd_pos_InVisible) And &H4) >> 2)
                Select Case UPorFP
                    Case PresetType.UserPreset
                        Preset_Names_from_RENBELIX(PresetNr) = GetPresetName_From_InBuff()
                        Preset_Protected_from_RENBELIX(PresetNr) = PresetNr_Protected
                        ' A user preset named "default" while a power-on preset is set clears the
                        ' power-on number and the name; it does not count as found but still
                        ' counts in G_NrOf_UserPresets.
                        If G_PresetNr_PowerOn_Preset <> 0 And (Preset_Names_from_RENBELIX(PresetNr) = "default") Then                'is powerOn = default protected
                            G_PresetNr_PowerOn_Preset = 0                   'yes Powerup_Preset=0
                            Preset_Names_from_RENBELIX(PresetNr) = Nothing
                        Else
                            PresetsFound = True
                        End If
                        G_NrOf_UserPresets += 1
                    Case PresetType.FactoryPreset
                        Preset_Names_from_FP(PresetNr) = GetPresetName_From_InBuff()
                End Select
            Else
                Select Case UPorFP
                    Case PresetType.UserPreset
                        Preset_Protected_from_RENBELIX(PresetNr) = False
                        ' Status 1 means no preset under this number; any other non-zero status is
                        ' an EE error and stops the whole read.
                        If MyInputReportBuffer(1) = 1 Then                      'is preset nr invalid 
                            If MyIsNothing Then
                                Preset_Names_from_RENBELIX(PresetNr) = Nothing
                            Else
                                ' Other code treats any name containing "-empty-" as a free slot.
                                Preset_Names_from_RENBELIX(PresetNr) = "-empty-"     'internal name for red 
                            End If
                        Else
                            ShowErrorEE()
                            Load_All_User_or_Factory_PresetNames = False
                            Exit Function
                        End If
                    Case PresetType.FactoryPreset
                        If MyInputReportBuffer(1) = 1 Then                      'is preset nr invalid 
                            Preset_Names_from_FP(PresetNr) = Nothing
                        Else
                            ' Status 2 is a model mismatch; reply byte 2 is passed on as the model
                            ' number.
                            If MyInputReportBuffer(1) = 2 Then
                                MsgBox("Error Factory Presets: Wrong Model: " + Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(MyInputReportBuffer(2), -1, False) + vbCrLf + "Please delete Factory Presets or replace them by correct ones", vbOKOnly)
                                Return False
                            Else
                                MsgBox("Error Factory Presets (12)", vbOKOnly)
                                Return False
                            End If
                        End If
                End Select
            End If
        Next PresetNr
        If CheckPresets Then                    'check if preset names exist
            If PresetsFound Then
                Return True                     'yes found
            Else
                G_StatusText = "No presets found on RENBELIX!"
                myDialog_Info.MyMsgBox(G_StatusText, MsgBoxStyle.OkOnly, "Read all Presets from RENBELIX", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
                Return False
            End If
        End If

        Return True         'OK
    End Function

    '##################################################################################
    '###   POWER ON PRESET NR.                                              ###
    '##################################################################################
    '##################################################################################

    Function JustSetPowerOnPresetNr(ByVal PresetNr As Integer, ByVal FP As Boolean, ByVal RENBELIXNr As Integer) As Boolean
        ' FP converts to 1 for True and 0 for False.
        MyOutputReportBuffer(5) = PresetNr                 'PowerOn=last used preset
        MyOutputReportBuffer(6) = Convert.ToByte(FP)       'set Flash-PowerUp-PresetNr
        JustSetPowerOnPresetNr = HID_Send_Command_and_Receive_with_Timeout(eCMD_SetDCPresetNr, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
        If JustSetPowerOnPresetNr = True Then
            ' The result becomes ShowErrorEE's value; the byte 7 reply only goes to the debug log.
            JustSetPowerOnPresetNr = ShowErrorEE()
            Select Case MyInputReportBuffer(7)
                Case &H55
                    Debug.WriteLine("  RENBELIXNr: " & RENBELIXNr & ": PowerOn Preset: gespeichert")
                Case &HAA
                Case Else
                    Debug.WriteLine("  RENBELIXNr: " & RENBELIXNr & ": PowerOn Preset: unerwartete Antwort, oder alte Firmware")
            End Select
        End If
    End Function

    ''' <summary>
    ''' Same request as JustSetPowerOnPresetNr but with eCMD_SetStartupPreset; fails on a
    ''' communication error or an EE error.
    ''' </summary>
    Function SetPowerOnPresetNr(ByVal PresetNr As Integer, ByVal FP As Boolean, ByVal RENBELIXNr As Integer) As Boolean
        MyOutputReportBuffer(5) = PresetNr                 'PowerOn=last used preset
        MyOutputReportBuffer(6) = Convert.ToByte(FP)       'set Flash-PowerUp-PresetNr
        If HID_Send_Command_and_Receive_with_Timeout(eCMD_SetStartupPreset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) = False Then Return False
        If ShowErrorEE() = False Then Return False 'EEValue ungleich 0?
        Return True
    End Function

    ''' <summary>
    ''' Kommando 1 sets the startup preset and sends without waiting for a reply; 2 waits for a
    ''' reply without the in/channel check. Any other value sends nothing and returns False.
    ''' </summary>
    Function SetAndLoadStartupPreset(ByVal PresetNr As Integer, ByVal RENBELIXNr As Integer, ByVal Kommando As Integer) As Boolean
        Dim l_Result As Boolean
        MyOutputReportBuffer(5) = Kommando
        Select Case Kommando
            Case 1, 2
                If Kommando = 1 Then MyOutputReportBuffer(6) = PresetNr                 'PowerOn=last used preset
                If Kommando = 1 Then l_Result = HID_Send_Command(eCMD_SetAndLoadStartupPreset, RENBELIXNr, PWCheck_e.e_CheckPW)
                If Kommando = 2 Then l_Result = HID_Send_Command_and_Receive_with_Timeout(eCMD_SetAndLoadStartupPreset, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
                SetAndLoadStartupPreset = l_Result
        End Select
        If SetAndLoadStartupPreset = False Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'SetAndLoadStartupPreset'")
    End Function
    Function Load_Preset(ByVal PresetNrFrom As Long, ByVal PresetNrTo As Integer, ByVal Style As Boolean, ByVal RENBELIXNr As Integer, UPorFP As A_Communication.PresetType) As Boolean
        'ParameterINBUF: 5=Presetnr; 6=User or Factory Presets; 7=RENBELIX-Model

        Try
            ' Timer1 sends data on its own, so it is stopped before these requests go out.
            RC1.Wait_Timer1_finished_and_Stop()                'wait until Timer1 finished and then stop it from measuring & to send data
            MyOutputReportBuffer(5) = PresetNrFrom                          'Presetnr
            MyOutputReportBuffer(6) = UPorFP                                'User or Factory Presets
            MyOutputReportBuffer(7) = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr        'RENBELIX_Model_Nr, not used, is looked inside RENBELIX via LocalChr from Cmd 45
            If HID_Send_Command_and_Receive_with_Timeout(eCMD_GetDCPreset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False                                         ' Kommunikationsfehler

            If MyInputReportBuffer(1) = 0 Then                  'is preset nr valid 
                G_PresetNr_LastUsed_Preset = PresetNrFrom 'last used preset 
                G_PresetNr_MF = False
                Select Case UPorFP
                    Case PresetType.UserPreset
                        G_PresetNr_FP = False
                    Case PresetType.FactoryPreset
                        G_PresetNr_FP = True
                End Select
                ' Input and channel counts come from the master RENBELIX, even when RENBELIXNr names another
                ' RENBELIX.
                Preset(PresetNrTo).NrofIn = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
                Preset(PresetNrTo).NrofCh = RENBELIX_Status(G_MasterRENBELIX).NrOfCh
                If Not All_Mono_read(Preset(PresetNrTo), DC_or_Preset.eLocal_Preset, RENBELIXNr) Then Return False
                If Not All_In_read__fix_to_Main_Graph(Preset(PresetNrTo), DC_or_Preset.eLocal_Preset, RENBELIXNr) Then Return False
                If Not All_Ch_read(Preset(PresetNrTo), DC_or_Preset.eLocal_Preset, RENBELIXNr, UPorFP) Then Return False
                If Style Then RC1.MenuItem_Project_Set_Name(PresetNrTo, PresetNrTo & ": " & Preset(PresetNrTo).Preset_Name, Preset(PresetNrTo).Description)
                ' Counts successful loads; ReadAllPresetsFromRENBELIX resets it to 0 first.
                G_NrOfPresetsOnRENBELIX += 1
                Load_Preset = True
            ElseIf MyInputReportBuffer(1) = &H10 Then
                If Style Then        ' only for Control, not for Graph 
                    RC1.MenuItem_Project_Set_Name(PresetNrTo, PresetNrTo & ": " & "-empty-", "")
                    Default_Preset(Preset(PresetNrTo), G_NrOfAvailableInputs, G_NrOfAvailableChannels) 'Set Default Values
                End If
                If (MyInputReportBuffer(1) = 1) = False Then ShowErrorEE()
                Load_Preset = True
            Else
                ' Status 1 returns True without touching the preset; any other status shows a
                ' message and leaves the result False.
                If MyInputReportBuffer(1) = 1 Then
                    Load_Preset = True
                Else
                    MsgBox("Load Preset - unexpected error")
                End If
            End If
        Catch ex As Exception
            ' An exception leaves the result False and still reaches the Timer1 restart below.
            Debug.WriteLine("Exception in 'Public Function Load_Preset': Timer1 wurde angehalten, aber wahrscheinlich nicht mehr gestartet")
        Finally
            RC1.T_Timer1_Send_Start()          'reenable Timer1, which sends data, and its own Timer5_In
        End Try
    End Function
    Function ReadAllPresetsFromRENBELIX(UPorFP As A_Communication.PresetType) As Boolean         'Read all presets from RENBELIX
        ReadAllPresetsFromRENBELIX = False
        ' -1 means no master RENBELIX; the result stays False.
        If G_MasterRENBELIX = -1 Then Exit Function
        G_NrOfPresetsOnRENBELIX = 0
        ' Slot n on the RENBELIX is loaded into Preset(n); the first failure stops the read.
        For l_PresetNr = 1 To 20   'read all presets from RENBELIX
            If Load_Preset(l_PresetNr, l_PresetNr, True, G_MasterRENBELIX, UPorFP) = False Then    'Load presets from RENBELIX with Style
                ReadAllPresetsFromRENBELIX = False
                Exit Function
            End If
            RC1.TSS_Global_Status.Text = "Read Preset " & l_PresetNr
            ' Lets the status bar repaint during the read.
            Application.DoEvents()                  'Progress update
        Next
        ReadAllPresetsFromRENBELIX = True
    End Function

    Function Get_RENBELIX_String(ByVal l_Preset As A_FilterRoutines.S_Preset, ByVal RENBELIXNr As Integer) As String
        ' The CRC is always 8 hex digits, e.g. &H1A2B gives 00001A2B.
        Return "Preset: " & l_Preset.Preset_Nr & ", " & "RENBELIX: " & RENBELIXNr & ": " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & ": " & l_Preset.MAC_Short & ", " & "CRC: " & l_Preset.CRC.ToString("X8") & ", "
    End Function
    Function Get_RENBELIX__ID_Name_MACshort__String(ByVal RENBELIXNr As Integer) As String
        Return "RENBELIX: " & RENBELIXNr & ": " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name & " (" & IIf(RENBELIX_Status(RENBELIXNr).Password_is_requested, RENBELIX_Status(RENBELIXNr).Password_Name, "") & ") " & RENBELIX_Status(RENBELIXNr).MAC_Short
    End Function
    Function Get_RENBELIX__ID_Name__String(ByVal RENBELIXNr As Integer) As String
        Return RENBELIXNr & ": " & RENBELIX_Status(RENBELIXNr).RENBELIX_Name
    End Function
    Function Verify_Preset(ByRef l_Preset As A_FilterRoutines.S_Preset, PresetNr As Integer, RENBELIXNr As Integer, fast As Boolean) As Boolean
        'Wird aufgerufen: 
        '- 1. Write Preset (bei write local Preset vollständig, sonst CRC=0 & PresetNr
        '- MA_Apply_to_not_Verify (immer nur ein CRC-Write
        'Return: alles OK, oder CRC stimmen überein
        Dim l_OK As Boolean = True         'OK/FALSE=Fehler'
        Try
            Dim l_RENBELIXStr As String = A_Communication.Get_RENBELIX_String(l_Preset, RENBELIXNr)
            ' CRC 0 means no stored CRC, so a fast check is impossible and the preset data is sent
            ' again in full. fast is ByVal, so the caller's value is unchanged.
            If l_Preset.CRC = 0 Then fast = False       'keine Preset.CRC vorhanden
            If Not fast Then                'Preset writen - für Verify werden Daten zum RENBELIX geschickt
                If l_OK Then l_OK = All_Mono_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
                If l_OK Then l_OK = All_In_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
                If l_OK Then l_OK = All_Ch_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
            End If
            If l_OK Then                                    'OK: set new CRC
                HID_Clear_OutputReport_Buffer()                 ' delete out-Buffer
                ' 1 asks for a CRC compare, 2 for a check against the data just written.
                MyOutputReportBuffer(5) = IIf(fast, 1, 2)
                MyOutputReportBuffer(6) = PresetNr
                If fast Then                            'Write/Store
                    ' The CRC goes to bytes 9..12 in machine byte order, little-endian on Windows;
                    ' the RENBELIX answers with its CRC at the same offsets.
                    Dim Myintarray As Byte() = System.BitConverter.GetBytes(l_Preset.CRC)
                    Array.Copy(Myintarray, 0, MyOutputReportBuffer, 9, 4)
                End If
                l_OK = HID_Send_Command_and_Receive_with_Timeout(eCMD_Verify_Preset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                If l_OK Then
                    Dim l_CRC_VerifyPreset As UInteger = System.BitConverter.ToUInt32(MyInputReportBuffer, 9)         'RENBELIX-CRC (l_CRC_RENBELIX from VerifyPreset
                    If fast Then '**** Fast Write Preset ****
                        If PresetNr > 0 Then                                    'Preset (and also Firmware) verify
                            ' The error word is byte 1 plus byte 2 times 256, e.g. 10 00 gives
                            ' &H0010, record not found. Any non-zero value converts to True below.
                            Dim l_Error As Integer = MyInputReportBuffer(1) + (MyInputReportBuffer(2) * 256)
                            Dim l_EEStatus As String = l_Error.ToString("X4")           'convert to Hex
                            If l_Error Then                                             'is EEError=0 OK
                                l_Preset.valid = False
                                l_Preset.CRC = 0
                                l_OK = False                                    'EE-Nicht Preset_Valid
                            Else
                                l_Preset.CRC = l_CRC_VerifyPreset
                            End If
                            Select Case l_Error
                                Case 0
                                Case &H10
                                    Debug.Write(l_RENBELIXStr & "-F- Verify: " & "EE Error: " & l_EEStatus & ": " & "Record Not Found")
                                Case &H50
                                    Debug.Write(l_RENBELIXStr & "-F- Verify: " & "EE Error: " & l_EEStatus & ": " & "Record not identically")
                                Case Else
                                    Debug.Write(l_RENBELIXStr & "-F- Verify: " & "EE Error unknown: " & l_EEStatus)
                            End Select
                        End If
                        ' For any preset number except xd_pos_Index_te, reply byte 3 tells whether
                        ' the CRCs match: &H55 is a mismatch, &HAA a match.
                        If Not PresetNr = xd_pos_Index_te Then                    '**** Verify fast - Preset ****
                            l_Preset.CRC = l_CRC_VerifyPreset
                            Select Case MyInputReportBuffer(3)                  'read Preset_CRC and Preset_CRC_Match from RENBELIX
                                Case &H55
                                    Debug.Write(l_RENBELIXStr & "-F- Verify: " & "CRC mismatch: Preset-CRC from RENBELIX: " & l_Preset.CRC.ToString("X8") & " -> Preset-CRC erased")
                                    l_Preset.CRC = 0                                 'Preset_CRC_Match
                                    l_OK = False         'CRC_MATCH_ERROR
                                Case &HAA
                                    Debug.Write(l_RENBELIXStr & "-F- Verify: " & "OK")
                                Case Else
                                    Debug.Write(l_RENBELIXStr & "-F- Verify: " & "unexpected CRC_match reply!")
                            End Select
                        End If
                    Else
                        Dim l_Error As Integer = MyInputReportBuffer(1) + (MyInputReportBuffer(2) * 256)
                        Dim l_EEStatus As String = l_Error.ToString("X4")           'convert to Hex
                        If l_Error Then                                             'is EEError=0 OK
                            l_Preset.valid = False
                            l_Preset.CRC = 0
                            ' fast is False in this branch, so an EE error fails the verify.
                            l_OK = fast                                    'EE-Nicht Preset_Valid
                        Else
                            l_Preset.CRC = l_CRC_VerifyPreset
                        End If
                        Select Case l_Error
                            Case 0
                                Debug.Write(l_RENBELIXStr & "-S- Verify: " & "OK")
                            Case &H10
                                Debug.Write(l_RENBELIXStr & "-S- Verify: " & "EE Error: " & l_EEStatus & ": " & "Record Not Found")
                            Case &H50
                                Debug.Write(l_RENBELIXStr & "-S- Verify: " & "EE Error: " & l_EEStatus & ": " & "Record not identically")
                            Case Else
                                Debug.Write(l_RENBELIXStr & "-S- Verify: " & "EE Error unknown: " & l_EEStatus)
                        End Select
                    End If
                End If
            Else
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Write Preset to RENBELIX local Preset (Shadow)")
            End If
        Catch ex As Exception
            Debug.WriteLine("Exception in 'Verify_Preset': " & ex.Message)
        End Try
        Verify_Preset = l_OK
    End Function
    Sub Store_Preset_Before()
        RC1.Wait_Timer1_finished_and_Stop()                'wait until Timer1 finished and then wait in "junks of 1 second" until all data has sent to RENBELIX
    End Sub
    Sub Store_Preset_after()
        RC1.T_Timer1_Send_Start()          'reenable Timer1, which sends data, and its own Timer5_In
    End Sub
    ''' <summary>
    ''' Writes the preset into the RENBELIX's local preset, then stores it under PresetNrTo. Timer1 is
    ''' not touched here; Store_Preset_Before and Store_Preset_after stop and restart it.
    ''' </summary>
    Function Store_Preset(ByRef l_Preset As A_FilterRoutines.S_Preset, PresetNrTo As Integer, ByVal RENBELIXNr As Integer, ByVal with_PresetNr As Boolean) As Boolean
        'return only true if you really want to save the preset, and not if you want to just "verify"= FALSE !!!
        Dim l_OK As Boolean = True
        Try
            If l_OK Then l_OK = All_Mono_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
            If l_OK Then l_OK = All_In_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
            If l_OK Then l_OK = All_Ch_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
            If l_OK Then
                HID_Clear_OutputReport_Buffer()                 ' Clear BUFFER
                ' Bit 7 marks a store request, e.g. preset 3 goes out as &H83.
                MyOutputReportBuffer(5) = PresetNrTo + &H80      'STORE Preset_No
                ' &H55 in byte 6 stores without the preset number.
                If Not with_PresetNr Then MyOutputReportBuffer(6) = &H55   'with or without presetNr
                l_OK = HID_Send_Command_and_Receive_with_Timeout(eCMD_SetDCPreset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                If l_OK Then
                    l_Preset.valid = True      ' EE Folge Adr good saved
                    ' The RENBELIX's CRC for the stored preset comes back in bytes 5..8.
                    l_Preset.CRC = System.BitConverter.ToUInt32(MyInputReportBuffer, 5)
                    ' A non-zero byte 1 shows the EE error (e.g. the preset is protected) and fails the store.
                    If MyInputReportBuffer(1) Then l_OK = ShowErrorEE()

                End If
            End If
        Catch ex As Exception
            Debug.WriteLine("Exception in 'Public Function Store_Preset': Timer1 wurde angehalten, aber wahrscheinlich nicht mehr gestartet")
        End Try
        Store_Preset = l_OK 'store preset - no verify
    End Function
    Function WriteFactoryPresetToFlashPage6_PresetName(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal PresetNr As Integer, ByVal NrOfFactoryPresets As Long, ByVal RENBELIXNr As Integer) As Boolean
        Dim l_OK As Boolean = True
        HID_Clear_OutputReport_Buffer()                 ' Clear BUFFER

        Write_Preset_Name_To_OutBuf(l_Preset.Preset_Name, False, 5)
        MyOutputReportBuffer(6) = PresetNr
        ' NrOfFactoryPresets is sent as a single byte.
        MyOutputReportBuffer(7) = NrOfFactoryPresets
        MyOutputReportBuffer(8) = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr        'RENBELIX_Model_Nr: not used, is looked inside RENBELIX via LocalChr from Cmd 45: 

        l_OK = HID_Send_Command_and_Receive_with_Timeout(eCMD_SaveDCPresetToFlashROM_PresetName, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False)
        If l_OK Then
            ' Only reply byte 1 = &H8 counts as success; anything else returns False.
            If MyInputReportBuffer(1) = &H8 Then Return l_OK
        End If
        Return False
    End Function
    Function WriteFactoryPresetToFlashPage6(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal PresetNr As Integer, ByVal NrOfFactoryPresets As Long, ByVal RENBELIXNr As Integer) As Boolean
        Dim l_OK As Boolean = True
        ' The preset is written to the RENBELIX's local preset before the flash command is sent; a
        ' failed write returns False without sending it.
        If l_OK Then l_OK = All_Mono_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
        If l_OK Then l_OK = All_In_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
        If l_OK Then l_OK = All_Ch_write(l_Preset, DC_or_Preset.eLocal_Preset, RENBELIXNr)
        If l_OK Then
            MyOutputReportBuffer(6) = PresetNr
            MyOutputReportBuffer(7) = NrOfFactoryPresets
            MyOutputReportBuffer(8) = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr        'RENBELIX_Model_Nr: not used, is looked inside RENBELIX via LocalChr from Cmd 45: 
            Threading.Thread.Sleep(10)
            l_OK = HID_Send_Command_and_Receive_with_Timeout(eCMD_SaveDCPresetToFlashROM, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False)
            If l_OK Then
                If MyInputReportBuffer(1) = &H8 Then Return l_OK
            End If
            Return False
        End If
        Return l_OK
    End Function
    Function Get_UsedBits() As Long
        Dim Used As Long
        For PresetNr As Integer = 1 To 20
            ' Contains returns a Boolean, and comparing it with 0 is true when the name lacks
            ' "-empty-". Bit PresetNr-1 is set for each used slot, e.g. slots 1 and 3 give 1 + 4 =
            ' 5.
            If RC1.MenuItem_RENBELIX_Get_Name(PresetNr).Contains("-empty-") = 0 Then Used += 2 ^ (PresetNr - 1)
        Next
        Return Used
    End Function
    Function Clear_Preset(ByVal RENBELIXNr As Integer, ByVal PNr As Integer)
        HID_Clear_OutputReport_Buffer()                 ' delete Buffer
        MyOutputReportBuffer(5) = PNr   '0...19
        Clear_Preset = HID_Send_Command_and_Receive_with_Timeout(eCMD_Clear_Preset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
    End Function
    Function Store_PresetNrUsed(ByVal RENBELIXNr As Integer, Used As Long, PresetNr As Integer) As Boolean      '29.X.2016
        HID_Clear_OutputReport_Buffer()                 ' delete Buffer

        ' Only the low three bytes of Used go out, covering bits 0..23 and so all 20 preset bits;
        ' e.g. Used = 5 sends 05 00 00.
        Dim Myintarray As Byte() = BitConverter.GetBytes(Used)
        MyOutputReportBuffer(5) = Myintarray(0)
        MyOutputReportBuffer(6) = Myintarray(1)
        MyOutputReportBuffer(7) = Myintarray(2)
        ' A number from 0 up adds the delete marker &H55 and that slot; -1 stores only the mask.
        If PresetNr > -1 Then         'Delete
            MyOutputReportBuffer(8) = &H55
            MyOutputReportBuffer(9) = PresetNr
        End If
        Store_PresetNrUsed = HID_Send_Command_and_Receive_with_Timeout(eCMD_Clear_Preset, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
        ' Bytes 1..2 of the reply form the error word; 0 is success.
        Dim dummy As UShort = BitConverter.ToUInt16(MyInputReportBuffer, 1)
        If Store_PresetNrUsed Then
            If dummy = 0 Then
                Debug_WriteLine_MESSAGE_WITH_FILTER("SUCCESS: 'Store_PresetNrUsed': RENBELIXNr: " & RENBELIXNr)
            Else
                ShowErrorEE()
                Store_PresetNrUsed = False
                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_PresetNrUsed': RENBELIXNr: " & RENBELIXNr & ", Error: " + dummy.ToString("X4"))
            End If
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_PresetNrUsed'")
        End If
    End Function
    Function StoreAllPresetsToRENBELIX() As Boolean
        Dim l_MasterRENBELIX As Integer = G_MasterRENBELIX
        Dim Used As Long
        Dim LastVersion As Integer = 0
        RC1.Wait_Timer1_finished_and_Stop()
        ' With no master RENBELIX nothing is sent and the result stays False.
        If l_MasterRENBELIX > -1 Then
            ' The first StoreAllPresets call goes without versions, False converting to 0; the
            ' second call after all presets sends 1 with LastVersion.
            MyOutputReportBuffer(6) = False 'No versions (fast)
            MyOutputReportBuffer(7) = LastVersion
            StoreAllPresetsToRENBELIX = HID_Send_Command_and_Receive_with_Timeout(eCMD_StoreAllPresets, l_MasterRENBELIX, CType(&HFF, Check_InCh), PWCheck_e.e_CheckPW, False)
            If StoreAllPresetsToRENBELIX Then
                For PresetNr As Integer = 1 To 20                   'check old name & rewrite
                    If InStr(Preset(PresetNr).Preset_Name, "-empty-") = 0 Then     'don't go to empty page
                        ' LastVersion counts the unbroken run of non-empty presets from 1, e.g.
                        ' presets 1, 2 and 4 in use give 2.
                        If PresetNr = LastVersion + 1 Then LastVersion += 1
                        StoreAllPresetsToRENBELIX = Store_Preset(Preset(PresetNr), PresetNr, l_MasterRENBELIX, False)
                        If StoreAllPresetsToRENBELIX = False Then
                            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'StoreAllPresetsToRENBELIX': 'Store_Preset' RENBELIXNr: " & l_MasterRENBELIX & ", PresetNr: " & PresetNr)
                            Exit For
                        End If
                        RC1.TSS_Global_Status.Text = "Store Preset " + CStr(PresetNr) + " done"
                        ' Bit PresetNr-1 marks the slot as used, e.g. presets 1 and 3 give 1 + 4 =
                        ' 5. Only presets stored before any failure are counted.
                        Used += (2 ^ (PresetNr - 1))
                    Else
                        ' Empty slots only get the "-empty-" name, with the 0-based slot index in
                        ' byte 17.
                        Write_Preset_Name_To_OutBuf("-empty-", Preset(PresetNr).PresetProtected, 0)
                        MyOutputReportBuffer(17) = PresetNr - 1  '0...19
                        StoreAllPresetsToRENBELIX = HID_Send_Command_and_Receive_with_Timeout(eCMD_SetPresetName, l_MasterRENBELIX, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                        If StoreAllPresetsToRENBELIX = False Then
                            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'StoreAllPresetsToRENBELIX' eCMD_SetPresetName: RENBELIXNr: " & l_MasterRENBELIX & ", PresetNr: " & PresetNr)
                            Exit For
                        End If
                    End If
                    Application.DoEvents()                  'Progress update
                Next PresetNr
                ' True converts to -1 under Option Strict Off, so PresetNr > -1 is false and no
                ' delete marker is sent; only the used mask is stored.
                If StoreAllPresetsToRENBELIX Then StoreAllPresetsToRENBELIX = Store_PresetNrUsed(G_MasterRENBELIX, Used, True)
                If StoreAllPresetsToRENBELIX Then
                    MyOutputReportBuffer(6) = 1 'with versions + adding crc_match for each preset (differnt to single preset verify, because of length limitation
                    MyOutputReportBuffer(7) = LastVersion
                    StoreAllPresetsToRENBELIX = HID_Send_Command_and_Receive_with_Timeout(eCMD_StoreAllPresets, l_MasterRENBELIX, CType(&HFF, Check_InCh), PWCheck_e.e_CheckPW, False)
                End If
            End If
        End If
        RC1.T_Timer1_Send_Start()          'reenable Timer1, which sends data, and its own Timer5_In
    End Function
    Function Send_ParameterChangeHandler_Broadcast(RENBELIXNr As Integer, with_crc As Boolean) As Boolean
        'Don't use anymore
        HID_Clear_OutputReport_Buffer()                 ' Clear BUFFER
        MyOutputReportBuffer(5) = 1
        MyOutputReportBuffer(6) = G_PresetNr_LastUsed_Preset         'LAstUsed Preset_No
        If with_crc Then MyOutputReportBuffer(7) = &HAA
        Send_ParameterChangeHandler_Broadcast = HID_Send_Command_and_Receive_with_Timeout(eCMD_ParameterChangeHandler, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
    End Function


End Module
