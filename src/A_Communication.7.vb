' Carries out signal generator requests queued by a timer and password set or erase requests, each
' as one HID exchange with a RENBELIX device, and declares the command codes and parameter enums
' those exchanges use. Each exchange fills the shared MyOutputReportBuffer and calls
' HID_Send_Command_and_Receive_with_Timeout. Fields of the shared MyInputReportBuffer are read
' only when that call returns True. Generator replies are copied into W_Generator and shown
' through its Set_Generator_Values, and password replies go into RENBELIX_Status. Because both
' buffers are shared module state, a reply has to be read before another exchange reuses them.
Partial Public Module A_Communication

#Region "GENERATOR"

    ''' <summary>
    ''' Serves at most one queued request per call. The command in Generator_Commands_from_Timer is
    ''' acted on and then reset to e_No_Generator_Command_pending, so a caller sets that field and
    ''' leaves the sending to the timer.
    ''' </summary>
    Public Sub Call_from_Timer__Generator()
        Dim Error_Com_F As Boolean

        ' Nothing happens while no command is queued; the reset at the end also sits inside this
        ' block.
        If Generator_Commands_from_Timer <> Generator_Commands_e.e_No_Generator_Command_pending Then

            ' -1 means no master device is chosen. Every case sends to the master except
            ' Generator_Off, which addresses each listed device.
            If G_MasterRENBELIX > -1 Then
                ' Only a master whose status has the generator bit set is contacted. Otherwise the
                ' queued command is still cleared below, so it is dropped without being sent.
                If RENBELIX_Status(G_MasterRENBELIX).d_bit_Generator Then

                    HID_Clear_InputReport_Buffer()
                    HID_Clear_OutputReport_Buffer()

                    ' Byte 6 carries the Generator_Commands_e value (1 to 5), which is how one
                    ' command code serves every generator action.
                    MyOutputReportBuffer(6) = CByte(Generator_Commands_from_Timer)

                    Dim My_Factor As Single                 '2004-01-15
                    Dim My_Factor_dB As Single
                    Dim tempavg0_Gen As Single

                    ' Frequency goes to &H11 and the scaled amplitude to &H15 before the Select,
                    ' so each case sends the current W_Generator settings. The amplitude is
                    ' lowered by 15 dB first: 0.01 gives 20*log10(0.01) = -40 dB, minus 15 is -55
                    ' dB, and 10^(-55/20) ≈ 0.00178 is the factor converted at &H15.
                    Convert_SingleToByteArray(W_Generator.Frequency, &H11, Nothing)

                    ' A pending -15 dB flag is used up here: the amplitude is forced to 0.01 and
                    ' the flag cleared, so it affects one send only.
                    If W_Generator.Generator_minus_15dB Then
                        ' bei Gerät neu einstellen von -15dB auf 0.1 ... -15dB auf  0.01
                        W_Generator.Generator_minus_15dB = False
                        W_Generator.Amplitude = 0.01 '  20*LOG(0.01)= -40dB ==> upon set_generator_value = -15dB

                    End If
                    tempavg0_Gen = W_Generator.Amplitude

                    'now correct -15dB 
                    My_Factor_dB = 20 * Math.Log10(W_Generator.Amplitude) - 15

                    'Calculate Gain from dB value
                    My_Factor = 10 ^ (My_Factor_dB / 20)

                    'Convert to bytes
                    Convert_SingleToByteArray(My_Factor, &H15, Nothing)

                    ' The result flag left by the chosen case decides the error message after End
                    ' Select. Case Else sends nothing, so the flag stays False.
                    Select Case Generator_Commands_from_Timer

                        Case Generator_Commands_e.Generator_Off

                            ' Each grid row is mapped to a device number and rows mapping to -1
                            ' are skipped. A failure on one device is logged but does not stop the
                            ' loop.
                            For Each mycol As DataGridViewRow In W_Network.DGV_Network_List.Rows
                                Dim IDX_RENBELIX As Integer
                                Dim IDX_Mydatagrid As Integer
                                IDX_Mydatagrid = mycol.Index
                                IDX_RENBELIX = Get_RENBELIXNr_from_RowNr(IDX_Mydatagrid)
                                If IDX_RENBELIX > -1 Then
                                    ' Error_Com_F is overwritten for each device, so after the
                                    ' loop it holds only the result of the last send.
                                    Error_Com_F = HID_Send_Command_and_Receive_with_Timeout(&H11111114, IDX_RENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
                                    If Not Error_Com_F Then Debug.WriteLine("Error switch Off Generator! RENBELIXNr: " & IDX_RENBELIX)
                                End If
                            Next


                        Case Generator_Commands_e.Get_Generator_Parameter

                            ' Byte 7 is set to 1 only in this case.
                            MyOutputReportBuffer(7) = 1
                            Error_Com_F = HID_Send_Command_and_Receive_with_Timeout(&H11111114, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

                            ' Reply layout used here: a Single at byte 1 for frequency, a Single
                            ' at byte 5 for amplitude, and bytes 63 and 64 for noise and sine,
                            ' where any nonzero byte reads as True.
                            If Error_Com_F Then

                                W_Generator.Sinus_On_Off = Convert.ToBoolean(MyInputReportBuffer(64))
                                W_Generator.Noise_On_Off = Convert.ToBoolean(MyInputReportBuffer(63))
                                W_Generator.Frequency = BitConverter.ToSingle(MyInputReportBuffer, 1)

                                ' The raw value is divided by 2147483648 and raised by 15 dB,
                                ' undoing the -15 dB of the send path. A raw value of 0.00178 *
                                ' 2147483648 gives 0.00178, then -55 + 15 = -40 dB, and so an
                                ' amplitude of 0.01 again.
                                My_Factor = BitConverter.ToSingle(MyInputReportBuffer, 5) / 2147483648.0
                                My_Factor_dB = 20 * Math.Log10(My_Factor) + 15
                                My_Factor = 10 ^ (My_Factor_dB / 20)
                                W_Generator.Amplitude = My_Factor
                                ' Runs only after a successful read, so the window shows the
                                ' values the device returned.
                                W_Generator.Set_Generator_Values()
                            End If


                        Case Generator_Commands_e.Toggle_Sinus


                            Error_Com_F = HID_Send_Command_and_Receive_with_Timeout(&H11111114, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
                            If Error_Com_F Then

                                ' The device's sine state in byte 64 is compared with what the
                                ' window expects. On a mismatch a message is logged and the window
                                ' takes the device's value.
                                If MyInputReportBuffer(64) <> Convert.ToByte(W_Generator.Sinus_On_Off) Then
                                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Sinus On/Off nicht wie erwartet!")
                                    W_Generator.Sinus_On_Off = Convert.ToBoolean(MyInputReportBuffer(64))
                                End If

                                Dim My_Receive_Frequency As Single = BitConverter.ToSingle(MyInputReportBuffer, 1)
                                Dim My_Receive_Factor As Single = BitConverter.ToSingle(MyInputReportBuffer, 5) / 2147483648.0
                                Dim My_Receive_Factor_dB As Single = 20 * Math.Log10(My_Receive_Factor)

                                ' Set_Generator_Values runs on every successful reply, also when
                                ' the states matched.
                                W_Generator.Set_Generator_Values()

                            End If


                        Case Generator_Commands_e.Change_Frequency_and_Amplitude
                            ' Only the send result is used in this case; the reply content is not
                            ' read back.
                            Error_Com_F = HID_Send_Command_and_Receive_with_Timeout(&H11111114, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
                            If Error_Com_F Then
                            End If
                        Case Generator_Commands_e.Toggle_Noise
                            ' The factor is derived again from the current amplitude with the same
                            ' -15 dB step as above and written at &H15 before the send.
                            My_Factor_dB = 20 * Math.Log10(W_Generator.Amplitude) - 15
                            'Calculate Gain from dB value
                            My_Factor = 10 ^ (My_Factor_dB / 20)
                            'Convert to bytes
                            Convert_SingleToByteArray(My_Factor, &H15, Nothing)

                            Error_Com_F = HID_Send_Command_and_Receive_with_Timeout(&H11111114, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)
                            If Error_Com_F Then
                                ' Same check as in Toggle_Sinus, but on byte 63, the noise state.
                                If MyInputReportBuffer(63) <> Convert.ToByte(W_Generator.Noise_On_Off) Then
                                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Noise On/Off nicht wie erwartet!")
                                    W_Generator.Noise_On_Off = Convert.ToBoolean(MyInputReportBuffer(63))
                                End If
                                W_Generator.Set_Generator_Values()

                            End If

                        Case Else
                    End Select

                    ' The flag is False in three situations: when the chosen case's send failed,
                    ' when Case Else sent nothing, and, for Generator_Off, when the last send
                    ' failed or no row mapped to a device.
                    If Not Error_Com_F Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Send Command in 'Set_Sinus_from_Timer' 'HID_Send_Command_and_Receive_with_Timeout(&H11111114)'")
                    ' Blocks the calling thread for at least 1 ms after the exchange.
                    System.Threading.Thread.Sleep(1)
                End If
            End If

            ' Cleared whether or not a master existed or the generator bit was set, so the next
            ' timer tick never retries the same command.
            Generator_Commands_from_Timer = Generator_Commands_e.e_No_Generator_Command_pending
        End If

    End Sub
#End Region

#Region "PASSWORD"

    ''' <summary>
    ''' Sends a new password, or an erase request, to one device. The Boolean result only says the
    ''' exchange succeeded, while the device's own status comes back through ByRef Value, with 0
    ''' meaning success.
    ''' </summary>
    Public Function Set_Password_Group(ByVal RENBELIXNr As Integer,
                                      ByVal Set_Erase As ePW,
                                      ByRef Value As Integer,
                                      ByVal New_PW As String) As Boolean

        Dim Error_Com_F As Boolean
        Dim Bb(4) As Byte
        Dim MyIndex_old As Integer

        If Set_Erase = ePW.ErasePW And Not RENBELIX_Status(RENBELIXNr).Password_is_requested Then
            MyIndex_old = 0
        End If

        ' The password text becomes bytes, and only the first four go out, in bytes 6 to 9.
        ' TextStringToByteArray must return at least four bytes, or the loop throws
        ' IndexOutOfRangeException.
        Bb = TextStringToByteArray(New_PW)

        HID_Clear_OutputReport_Buffer()

        ' A Set_Erase of 0 gives &H10 and 1 gives &H20. The product is stored in a Byte, so a
        ' Set_Erase of 15 or more (16 * 16 = 256) would overflow it.
        MyOutputReportBuffer(5) = (Set_Erase + 1) * &H10      ' neu = ($10 schreiben) oder Passwort löschen = ($20) ... siehe RENBELIX.h  149 ff'

        For MyIndex As Integer = 0 To 3
            MyOutputReportBuffer(6 + MyIndex) = Bb(MyIndex)
        Next

        ' Byte 10 is 1 when a password is set and 0 for any other request.
        MyOutputReportBuffer(6 + 4) = IIf(Set_Erase = ePW.SetPW, 1, 0)

        MyOutputReportBuffer(13) = &H0     '' 0 = Password Werte beziehen, Änderung möglich, 1 =
        ' Sent with e_SkipPWCheck, unlike the generator commands, which use e_CheckPW.
        Error_Com_F = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetPassword, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

        If Error_Com_F Then

            ' Value is written on every successful exchange, including non-zero device statuses,
            ' so callers need to test both the return value and Value.
            Value = MyInputReportBuffer(1)
            If Value = 0 Then  ' Success
                ' Local status changes only on device status 0. The new name is stored,
                ' Password_is_requested becomes True only for SetPW, and the device is marked
                ' unlocked for either request.
                RENBELIX_Status(RENBELIXNr).Password_Name = New_PW
                RENBELIX_Status(RENBELIXNr).Password_is_requested = IIf(Set_Erase = ePW.SetPW, True, False)
                RENBELIX_Status(RENBELIXNr).Password_is_unlocked = True
            End If
        End If

        Return Error_Com_F

    End Function

    ''' <summary>
    ''' Resends the password already held in RENBELIX_Status for a device. The request type is taken
    ''' from myDialog_Password_Set_Change_Erase.Request, so that field has to be set before the
    ''' call.
    ''' </summary>
    Public Function Set_Password(ByVal RENBELIXNr As Integer,
                                 Optional ByRef Value As Integer = 0) As Boolean


        Dim Error_Com_F As Boolean
        Dim Bb(4) As Byte

        ' An empty stored password is replaced by "0000" and kept in RENBELIX_Status before it is sent.
        If RENBELIX_Status(RENBELIXNr).Password_Name = "" Then
            RENBELIX_Status(RENBELIXNr).Password_Name = "0000"
        End If


        ' Same four-byte layout as in Set_Password_Group, going into bytes 6 to 9.
        Bb = TextStringToByteArray(RENBELIX_Status(RENBELIXNr).Password_Name)


        MyOutputReportBuffer(5) = (myDialog_Password_Set_Change_Erase.Request + 1) * &H10      ' neu = ($10 schreiben) oder Passwort löschen = ($20) ... siehe RENBELIX.h  149 ff'

        For MyIndex As Integer = 0 To 3
            MyOutputReportBuffer(6 + MyIndex) = Bb(MyIndex)
        Next

        ' Byte 10 mirrors Password_is_requested: 1 when True, 0 when False.
        MyOutputReportBuffer(6 + 4) = Convert.ToByte(RENBELIX_Status(RENBELIXNr).Password_is_requested)

        MyOutputReportBuffer(C_MenuOffset_Preset1To20_Project) = &H0    ' DC
        MyOutputReportBuffer(12) = &H0
        MyOutputReportBuffer(13) = &H0     '' 0 = Password Werte beziehen, Änderung möglich, 1 =
        Error_Com_F = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetPassword, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

        If Error_Com_F Then

            ' Value gets the device status byte after a successful exchange, while the return
            ' value reports only the exchange itself.
            Value = MyInputReportBuffer(1)
            If MyInputReportBuffer(1) = 0 Then

            End If
        End If

        Return Error_Com_F

    End Function


#End Region

#Region "TYPES"

    ''' <summary>
    ''' Each member is a command code handed to HID_Send_Command_and_Receive_with_Timeout, as
    ''' eCMD_SetPassword is above. It is sent as its Integer value, so changing a value changes what
    ''' the device receives.
    ''' </summary>
    Public Enum Commands As Integer
        eCMD_Get_Memory_Version = 509588586
        eCMD_GetStatus = -1253068841
        eCMD_EraseFlashNr = 1951559176
        eCMD_ProgramACE = -1707106324
        eCMD_ReadMemory = -482792056
        ''' <summary>
        ''' eCMD_GotoBootloader further down has this same value. Both names send the same code, and
        ''' ToString on that value may return either name.
        ''' </summary>
        eCMD_GotToBootloader = 1183046506
        eCMD_MakeReset = -1724666366
        eCMD_GetDCFilter = 1297684233
        eCMD_GetDCPEQ = 1297684234
        eCMD_SetDCFilter = 1297684235
        eCMD_SetDCPEQ = 1297684236
        eCMD_GetDCPresetName = 1297684237
        eCMD_SetDCPresetName = 1297684238
        eCMD_SetDCFilterConfirm = 1297684239
        eCMD_SetDCPEQConfirm = 1297684240
        eCMD_GetDCPreset = 1297684241
        eCMD_SetDCPreset = 1297684242
        eCMD_SetDCPresetNr = 1297684243
        eCMD_Clear_Preset = 1297684352
        eCMD_ParameterChangeHandler = 1297684244
        eCMD_SetDCInputRoutingConfirm = 1297684245
        eCMD_SetStartupPreset = 1297684246
        eCMD_GetDCChDelay = 1297684247
        eCMD_SetDCChDelay = 1297684248
        eCMD_SetDCChDelayConfirm = 1297684249
        eCMD_GetDCLimiter = 1297684250
        eCMD_SetDCLimiter = 1297684251
        eCMD_SetDCLimiterConfirm = 1297684252
        eCMD_FactoryDefault = 1297684254
        eCMD_ConfirmKeyShortPress = 1297684255
        eCMD_SetPassword = 1297684256
        eCMD_GetLevels = 1297684257
        eCMD_GetLevels_Input = 1297688353
        eCMD_GetLevels_Channel = 1297692449
        eCMD_RampMe = 1297684258
        eCMD_GetDCInputPEQ = 1297684259
        eCMD_SetDCInputPEQ = 1297684260
        eCMD_SetDCInputPEQConfirm = 1297684261
        eCMD_GetDCInDelay = 1297684262
        eCMD_SetDCInDelay = 1297684263
        eCMD_SetDCInDelayConfirm = 1297684264
        eCMD_SyncFc = 1297684265
        eCMD_SaveDCPresetToFlashROM = 1297684266
        eCMD_Erase_FactoryPresets = 1297684267
        eCMD_SaveDCPresetToFlashROM_PresetName = 1297684320
        eCMD_SetAndLoadStartupPreset = 1297684321
        eCMD_GetDCNewEQ_OnOff = 1297684268
        eCMD_SetDCNewEQ_OnOff = 1297684269
        eCMD_GetDCNewEQ_Coe = 1297684284
        eCMD_SetDCNewEQ_Coe = 1297684285
        eCMD_SetDCNewEQ_OnOffConfirm = 1297684270
        eCMD_SetDCNewEQ_SingleCoeConfirm = 1297684287
        eCMD_GetTimeStamp = 1297684288
        eCMD_SetPresetName = 1297684289
        eCMD_JustSetStartupPreset = 1297684290
        eCMD_GetDCMono = 1297684291
        eCMD_SetDCMono = 1297684292
        eCMD_SetDCMonoConfirm = 1297684293
        eCMD_RCon = 1297684294
        eCMD_GotoBootloader = 1183046506
        eCMD_ProgramACEbyFeature = -1707106323
        eCMD_GetSetID = 1297684295
        eCMD_GetSetName = 1297684296
        eCMD_SetMenuNrStatus = 1297684297
        eCMD_ReadJumper = 1297684304
        eCMD_DoMute = 1297684305
        eCMD_Get_Netinfo = 1297684306
        eCMD_Get_Set_RC1_IP = 1297684307
        eCMD_Read_MAC_application = 2040944177
        eCMD_Read_MAC = 1297684309
        e_CMD_F_SendBiQuadCOEtoPC = 2055586536
        e_CMD_F_ChangeScaling = 2100179379
        e_CMD_F_MiniFloat = 1937966445
        e_CMD_F_Change_Amplitude = 1996570850
        e_CMD_User_Delay = 1969697548
        e_CMD_Load_Store_User_Flash = 1969697549
        e_CMD_Factory_Delays = 2067939651
        e_CMD_Transfer_Parameter = 2025907359
        e_CMD_Stream_in_Factory_Flash = 1934749340
        e_CMD_Factory_Pin = 2106750129
        e_CMD_Encoder_Volume = 2138235133
        eCMD_Verify_Preset = 2071998915
        ''' <summary>StoreAllPresetsToRENBELIX; no caller or reply fixes the code, so it is the next free one after eCMD_SetAndLoadStartupPreset (0x4D591762).</summary>
        eCMD_StoreAllPresets = 1297684322
        e_CMD_Get_Set_PHY = 268435457
        e_CMD_WIZ5500 = 268435458
        e_CMD_Get_Socket_Info = 268435459
        eCMD_OTP_Read = -1711552797
        eCMD_OTP_Write = -1793576830
        eCMD_OTP_Write_Block = -1854868915
        eCMD_OTP_Lock_Read = -1612191003
        eCMD_OTP_Lock_Write = -1706098160
        eCMD_OTP_Read_limited_4_7 = 38282521
        eCMD_OTP_Read_limited_8_11 = -1505822389
        eCMD_OTP_Read_limited_12_15 = -1344372963
        eCMD_OTP_Write_limited_4_7 = 1407084742
        eCMD_OTP_Write_limited_8_11 = -1954536695
        eCMD_OTP_Write_limited_12_15 = -1979406805
        eCMD_Set_RAM_BL_Address = -832170588
        eCMD_WriteMemory = 1885341622
        ''' <summary>
        ''' Same value as eCMD_OTP_Write_limited_12_15, so the two names cannot be told apart at run
        ''' time.
        ''' </summary>
        eCMD_Flash_Bootloader = -1979406805
        e_CMD_Data_Flash = 1911551253
    End Enum

    ''' <summary>
    ''' eDC is 0 and eLocal_Preset is 128, the top bit of a byte.
    ''' </summary>
    Public Enum DC_or_Preset As Integer
        eDC = 0
        eLocal_Preset = 128
    End Enum

    ''' <summary>
    ''' Numbers 7, 8 and 17 have no member, so model numbers are not a contiguous range.
    ''' Enum.IsDefined tells whether a given byte names a model.
    ''' </summary>
    Public Enum RENBELIX_Model_Nr_e As Byte
        RENBELIX_Not_Yet_Defined = 0
        RENBELIX_2_2_STD = 1
        RENBELIX_2_2_PRO = 2
        RENBELIX_2_4_PRO = 3
        RENBELIX_4_4_PRO = 4
        RENBELIX_22e = 5
        RENBELIX_404_old = 6
        RENBELIX_1_1_STD = 9
        RENBELIX_1_1_PRO = 10
        RENBELIX_1_2_STD = 11
        RENBELIX_1_3_STD = 12
        RENBELIX_1_2_PRO = 13
        RENBELIX_1_4_PRO = 14
        RENBELIX_2_3_STD = 15
        RENBELIX_2_3_PRO = 16
        RENBELIX_303 = 18
        RENBELIX_306 = 19
        RENBELIX_606 = 20
        RENBELIX_404 = 21
        RENBELIX_408 = 22
        RENBELIX_808 = 23
    End Enum

    ''' <summary>
    ''' Members run from 0 to 48 without gaps, and max_Detailed_Parameter (49) equals the number of
    ''' members before it.
    ''' </summary>
    Public Enum Detailed_Parameter_te As Byte
        e_Detailed_Param_Nothing = 0
        e_In_Mono_12_OnOff = 1
        e_In_Mono_34_OnOff = 2
        e_In_Mono_56_OnOff = 3
        e_In_Mono_78_OnOff = 4
        e_In_Delay_OnOff = 5
        e_In_Delay_ms = 6
        e_In_EQ_OnOff = 7
        e_In_EQ_Type = 8
        e_In_EQ_Fc = 9
        e_In_EQ_Gain = 10
        e_In_EQ_Q = 11
        e_Ch_Routing = 12
        e_Ch_Mute_OnOff = 13
        e_Ch_Gain = 14
        e_Ch_Phase = 15
        e_Ch_HPF_Type = 16
        e_Ch_HPF_Slope = 17
        e_Ch_HPF_Fc = 18
        e_Ch_LPF_Type = 19
        e_Ch_LPF_Slope = 20
        e_Ch_LPF_Fc = 21
        e_Ch_EQ_OnOff = 22
        e_Ch_EQ_Type = 23
        e_Ch_EQ_Fc = 24
        e_Ch_EQ_Gain = 25
        e_Ch_EQ_Q = 26
        e_Ch_Limiter_OnOff = 27
        e_Ch_Limiter_Threshold = 28
        e_Ch_Limiter_Attack = 29
        e_Ch_Limiter_Release = 30
        e_Ch_Limiter_Fc = 31
        e_Ch_Delay_OnOff = 32
        e_Ch_Delay_ms = 33
        e_In_Flex_Delay_ms = 34
        e_Ch_Flex_Delay_ms = 35
        e_In_Factory_Delay = 36
        e_In_EQ_Fc_Gain = 37
        e_Ch_EQ_Fc_Gain = 38
        e_In_EncVol_OnOff = 39
        e_In_EncVol_Volume = 40
        e_In_EncVol_Mute = 41
        e_In_EncVol_Combine = 42
        e_In_EncVol_toggle_MasterMute = 43
        e_In_EncVol_Volume_with_Link = 44
        e_In_EncVol_Mute_with_Link = 45
        e_In_Source = 46
        e_Ch_HPF_OnOff = 47
        e_Ch_LPF_OnOff = 48
        max_Detailed_Parameter = 49
    End Enum

    Public Enum Fast_Transfer_e As Integer
        e_with_feedback = 0
        e_without_feedback = 1
    End Enum

    ''' <summary>
    ''' Values combine by bitwise Or: eAHBLCHDL (102) is eAHBL (6) Or eCHDL (96).
    ''' </summary>
    Public Enum FxLink_te As UShort
        eABCDnothing = 0
        eBHCLDL = 88
        eAHBL = 6
        eBHCL = 24
        eCHDL = 96
        eDHEL = 384
        eEHFL = 1536
        eFHGL = 6144
        eGHHL = 24576
        eAHBLCHDL = 102
        eAHBHCLDL = 90
        eAHCL = 18
        eBHDL = 72
    End Enum

    ''' <summary>
    ''' 0 is the idle state that Call_from_Timer__Generator resets to, and 1 to 5 are written
    ''' unchanged into output byte 6.
    ''' </summary>
    Public Enum Generator_Commands_e As Integer
        e_No_Generator_Command_pending = 0
        Get_Generator_Parameter = 1
        Toggle_Sinus = 2
        Toggle_Noise = 3
        Change_Frequency_and_Amplitude = 4
        Generator_Off = 5
    End Enum

    Public Structure Global_Value_ts
        Public Type As Global_Values_e
        Public MySingle As Single
        Public MySingle_F As Single
        Public MySingle_G_S As Single
        Public MySingle_Q As Single
        Public MyLong As UInteger
        Public MyShort As UShort
        Public MyChar As Byte
        Public Param_Handler_13 As Param_Handler_te
        Public OLD_RENBELIX_Parameter_13 As OLD_RENBELIX_Parameter_13_te
        Public SoftUpdate_F As Boolean
        Public Do_not_Show_Values_F As Boolean
    End Structure

    Public Enum Global_Values_e As Integer
        e_no_type = 0
        e_Single = 1
        e_Long = 2
        e_Short = 3
        e_Char = 4
    End Enum


    ''' <summary>
    ''' No member has the value 0, so an uninitialized field of this type holds a value without a
    ''' name. IoC_te below does have 0 for none.
    ''' </summary>
    Public Enum Input_Or_Channel_e As Byte
        e_Input = 1
        e_Channel = 2
    End Enum

    Public Enum IoC_Nr_te As Integer
        e_IoC_Nr_nothing = 0
        e_IoC_Nr_1 = 1
        e_IoC_Nr_2 = 2
        e_IoC_Nr_3 = 3
        e_IoC_Nr_4 = 4
        e_IoC_Nr_5 = 5
        e_IoC_Nr_6 = 6
        e_IoC_Nr_7 = 7
        e_IoC_Nr_8 = 8
        e_IoC_Nr_9 = 9
        e_IoC_Nr_10 = 10
        e_IoC_Nr_11 = 11
        e_IoC_Nr_12 = 12
        e_IoC_Nr_13 = 13
        e_IoC_Nr_14 = 14
        e_IoC_Nr_15 = 15
    End Enum

    Public Enum IoC_te As Integer
        e_no_In_or_Ch = 0
        e_In = 1
        e_Ch = 2
    End Enum

    ''' <summary>
    ''' eMAX (30) lies one past the last parameter (29).
    ''' </summary>
    Public Enum OLD_RENBELIX_Parameter_13_te As Byte
        _eNothing = 0
        eParamFilterTypeHP = 1
        eParamFilterTypeTP = 2
        eParamFilterOrderHP = 3
        eParamFilterOrderTP = 4
        eParamFilterHP_Fc = 5
        eParamFilterTP_Fc = 6
        eParamEQGaindB = 7
        eParamEQGaindBNotch = 8
        eParamEQQ = 9
        eParamEQOnOff = 10
        eParamEQType = 11
        eParamEQ_Fc = 12
        eParamLimiterOnOff = 13
        eParamLimiterThreshold = 14
        eParamLimiterAttack = 15
        eParamLimiterRelease = 16
        eParamLimiterFc = 17
        eParamDelayOnOff = 18
        eParamDelay = 19
        eParamChMuteOnOff = 20
        eParamChRouting = 21
        eParamChGaindB = 22
        eParamChPhase = 23
        eParamIn12MonoOnOff = 24
        eParamIn34MonoOnOff = 25
        eParamIn56MonoOnOff = 26
        eParamIn78MonoOnOff = 27
        eParamInVolume = 28
        eParamInSource = 29
        eMAX = 30
    End Enum

    ''' <summary>
    ''' Stored as Long. There is no 0 member, so the PP_Param_Handler of a default
    ''' Preset_Parameter_ts has no name.
    ''' </summary>
    Public Enum Param_Handler_te As Long
        e_In_Mono_Source = 1
        e_In_Delay = 2
        e_In_EQ = 3
        e_Ch_Routing = 4
        e_Ch_Mute = 5
        e_Ch_Gain = 6
        e_Ch_Phase = 7
        e_Ch_HPF = 8
        e_Ch_LPF = 9
        e_Ch_XOver = 10
        e_Ch_EQ = 11
        e_Ch_Limiter = 12
        e_Ch_Delay = 13
        e_Ch_Mute_Gain_Phase = 14
        e_Ch_EQ_On_Off = 15
        e_In_EQ_On_Off = 16
        e_In_Volume = 17
        ''' <summary>Link handlers of Timer1_Send_Element__OLD; values are the next free ones (no caller or reply fixes them).</summary>
        e_ChLinkAC = 18
        e_ChLinkAF = 19
        e_ChLinkFc = 20
        e_InLinkAF = 21
        e_InLinkBC = 22
        e_InLinkBF = 23
        e_InLinkCF = 24
    End Enum

    Public Enum Param_te As Integer
        t_On_Off = 1
        t_Q = 2
        t_Gain = 3
        t_Type = 4
        t_FC = 5
        t_Slope = 6
        t_Style = 7
        t_FilterTypeIndex = 8
    End Enum

    Public Enum PresetType As Byte
        UserPreset = 0
        FactoryPreset = 1
    End Enum

    Public Structure Preset_Parameter_ts
        Public PP_Input_or_Channel As IoC_te
        Public PP_InCh_Nr As Index_e
        Public PP_Param_Handler As Param_Handler_te
        Public PP_Fi_Nr As Index_e
        Public Detailed_Paramter As Detailed_Parameter_te
    End Structure

    ''' <summary>
    ''' Each letter position marks one bit, with A lowest. eChLinkBit____DCBA is 1 Or 2 Or 4 Or 8 =
    ''' 15, and eChLinkBitHGFEDCBA sets all eight bits.
    ''' </summary>
    Public Enum eChLinkBits As Byte
        eChLinkBit_______A = 1
        eChLinkBit______B_ = 2
        eChLinkBit_____C__ = 4
        eChLinkBit____D___ = 8
        eChLinkBit___E____ = 16
        eChLinkBit__F_____ = 32
        eChLinkBit_G______ = 64
        eChLinkBitH_______ = 128
        eChLinkBit____DCBA = 15
        eChLinkBit______BA = 3
        eChLinkBit____DC__ = 12
        eChLinkBit________ = 0
        eChLinkBitHGFE____ = 240
        eChLinkBit__FE____ = 48
        eChLinkBitHG______ = 192
        eChLinkBitHGFEDCBA = 255
        eChLinkBit__FEDCBA = 63
        eChLinkBit_____CBA = 7
        eChLinkBit__FED___ = 56
        eChLinkBit_____CB_ = 6
    End Enum

    ''' <summary>
    ''' Here and in eChLinkNr_new_n, 0 means no link.
    ''' </summary>
    Public Enum eChLinkNr_new_6 As Byte
        eChLinkNrNothing = 0
        eChLinkNrAtoB = 1
        eChLinkNrAtoC = 2
        eChLinkNrCtoD = 3
        eChLinkNrDtoF = 4
        eChLinkNrEtoF = 5
        eChLinkNrAtoF = 6
    End Enum

    Public Enum eChLinkNr_new_n As Byte
        eChLinkNrNothing = 0
        eChLinkNrAtoB = 1
        eChLinkNrAtoD = 2
        eChLinkNrCtoD = 3
        eChLinkNrAtoH = 4
        eChLinkNrEtoF = 5
        eChLinkNrEtoH = 6
        eChLinkNrGtoH = 7
    End Enum

    ''' <summary>
    ''' In this numbering 0 means A to D and Nothing is 3, so a zeroed byte reads differently
    ''' depending on which of the three link enums it is cast to.
    ''' </summary>
    Public Enum eChLinkNr_old As Byte
        eChLinkNrAtoD = 0
        eChLinkNrAtoB = 1
        eChLinkNrCtoD = 2
        eChLinkNrNothing = 3
    End Enum

    ''' <summary>
    ''' Same scheme for inputs with digit 1 lowest: eInLinkBit______21 is 1 Or 2 = 3.
    ''' </summary>
    Public Enum eInLinkBits As Byte
        eInLinkBit_______1 = 1
        eInLinkBit______2_ = 2
        eInLinkBit_____3__ = 4
        eInLinkBit____4___ = 8
        eInLinkBit___5____ = 16
        eInLinkBit__6_____ = 32
        eInLinkBit_7______ = 64
        eInLinkBit8_______ = 128
        eInLinkBit____4321 = 15
        eInLinkBit______21 = 3
        eInLinkBit____43__ = 12
        eInLinkBit________ = 0
        eInLinkBit8765____ = 240
        eInLinkBit__65____ = 48
        eInLinkBit87______ = 192
        eInLinkBit87654321 = 255
    End Enum

    Public Enum eLineType As Byte
        eInput = 0
        eChannel = 1
    End Enum

    Public Enum eParam As Byte
        eParamNothing = 0
        eParamFilterHPType = 1
        eParamFilterTPType = 2
        eParamFilterHPOrder = 3
        eParamFilterTPOrder = 4
        eParamFilterHPFc = 5
        eParamFilterTPFc = 6
    End Enum

    Public Enum eUSB As Byte
        eReadAllInputsAndChannels = 0
        eWriteAllInputsAndChannels = 1
    End Enum

    ''' <summary>
    ''' Every member is a distinct power of two, so several errors can be held in one value, such as
    ''' eError_Load_Preset Or eError_Save_Preset = 6. With no Flags attribute, ToString of such a
    ''' combination gives the number rather than names.
    ''' </summary>
    Public Enum e_ErrorNr As ULong
        eError_EE_Init_EETest = 1
        eError_Load_Preset = 2
        eError_Save_Preset = 4
        eError_Load_DC = 8
        eError_Save_DC = 16
        eError_Load_Password = 32
        eError_Save_Password = 64
        eError_EE_Erase_Factory_Default = 128
        xeError_EE_Init = 256
        eError_Verify_Presets = 512
        eError_Verify_P_empty = 1024
        eError_EE_Init_Format = 2048
        eError_EE_Init_OtherError = 4096
        eError_Save_SS = 8192
        eError_Load_SS = 16384
        eError_Load_ID = 32768
        eError_Save_ID = 65536
        eError_Preset_Menu = 131072
    End Enum

    Public Enum e_FPT As Integer
        MeNothing = 0
        Fc = 1
        Gain_EQ = 2
        Q = 3
        Type = 4
        Gain_Channel = 5
        FC_and_Gain = 6
    End Enum

    Public Enum e_Password As Integer
        Verify = 0
        Change = 1
        Verify_if_RC_on = 2
    End Enum

#End Region

End Module
