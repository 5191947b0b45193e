Option Explicit On

Imports LANREVIO.A_Communication
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.A_HID

''' <summary>
''' Main window (RC1) functions and the global flags that several parts of the program share.
''' </summary>
Partial Public Module W_RC1_Funktionen

#Region "Variables"
    ''' <summary>Data of the main graph; RC1.Init__RC1 fills it (Set_All_Arrays_New) from Preset(0).</summary>
    Public Main_Graph_AoA As New Array_of_Arrays_C

    Public Const MyTrue As Boolean = True
    Public Const MyFalse As Boolean = False

    Public G_Projectloaded_F As Boolean
    ''' <summary>Project changed since it was opened or saved; Set_Project_modified_F sets it, Clear_ProjectModified_F clears it.</summary>
    Public G_Modified_RC1_Project As Boolean
    ''' <summary>The next Init__Default_Preset resets the project presets 1 to 20 as well as Preset(0).</summary>
    Public Request_Default_Preset_0_All As Boolean
    Public G_UserAction_ongoing_F As Boolean
    Public G_Refresh_Overview_F As Boolean
    ''' <summary>Requested encoder mute, staged by Sync2 (e_In_EncVol_Mute).</summary>
    Public G_Mute_Checked As Boolean
    Public G_enhanced_View_F As Boolean
    ''' <summary>Set once the main window is up: dialogs are centred (Klassen_Dialog) and RC1 lays itself out on resize.</summary>
    Public G_Main_Running As Boolean
    Public Enable_Resize As Boolean
    ''' <summary>1, or -1 for inverted mouse-wheel scrolling.</summary>
    Public G_Scroll_Direction As Integer = 1
    Public G_Windows_Version As Integer = Environment.OSVersion.Version.Major
    Public G_Supplier_ID As Byte
    Public G_Supplier_ID_String As String = ""

    '# Set by Set_Global_Flags from the master RENBELIX and the model (all False without a master)
    Public G_RENBELIX23 As Boolean
    Public G_RENBELIX11 As Boolean
    Public G_RENBELIX23_or_single_Input As Boolean
    Public G_single_Channel As Boolean
    Public G_7_Seg_Version As Boolean
    Public G_7_Seg_Version_with_Delay As Boolean
    Public G_7_Seg_Version_or_single_Input As Boolean
    Public G_Input_Source As Boolean
    Public G_Encoder_Volume As Boolean
    Public G_Limiter_offset_5dB As Boolean
    Public G_Generator As Boolean
    Public G_HID_Handle_valid As Boolean
    Public G_RENBELIX_in_Bootloader_Mode As Boolean
    Public G_Factory_Flash_Empty As Boolean
    Public G_Factory_stored_in_Flash_Presets_F As Boolean
    Public G_Factory_stored_in_Flash_Delays_F As Boolean
    Public G_Factory_Feature_available__Delays As Boolean
    Public G_Factory_Feature_available__Welcome As Boolean
    Public G_Factory_Feature_available__Flags_Pin_Reference As Boolean
    Public G_Factory_Feature_available__Volume As Boolean
    '# Set while the status is read (A_HID.2)
    Public G_JP4_is_available As Boolean
    Public G_Factory_Flash_with_Model_matches As Boolean

    Private Project_Name As String = ""

    ''' <summary>True while at least one listed RENBELIX is reachable over USB or LAN.</summary>
    Public ReadOnly Property G_NrOfConnectedDSCs_F As Boolean
        Get
            For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1
                If Either_USB_or_LAN_isAvailable(RENBELIXNr) Then Return True
            Next
            Return False
        End Get
    End Property

    Public ReadOnly Property G_Cursor_XOVER As Cursor
        Get
            Static C As New Cursor(New IO.MemoryStream(My.Resources.XOVER_BW))
            Return C
        End Get
    End Property

    Public ReadOnly Property G_Cursor_Q As Cursor
        Get
            Static C As New Cursor(New IO.MemoryStream(My.Resources.Q1_Cursor))
            Return C
        End Get
    End Property
#End Region

#Region "Model"
    ''' <summary>
    ''' Inputs and channels of a model, as named in myDialog_SelectRENBELIX ("RENBELIX2.3PRO: 2 Input / 3
    ''' Channel"); an undefined model counts as 8 / 8. Param1 to Param3 are read by no caller and stay unchanged.
    ''' </summary>
    Public Sub Get_NrOf_IaC_from_RENBELIX_Model_Nr(ByVal Model As RENBELIX_Model_Nr_e, ByRef NrofIn As Integer, ByRef NrofCh As Integer,
                                                   ByRef Param1 As Single, ByRef Param2 As Single, ByRef Param3 As Single)
        Select Case Model
            Case RENBELIX_Model_Nr_e.RENBELIX_1_1_STD, RENBELIX_Model_Nr_e.RENBELIX_1_1_PRO : NrofIn = 1 : NrofCh = 1
            Case RENBELIX_Model_Nr_e.RENBELIX_1_2_STD, RENBELIX_Model_Nr_e.RENBELIX_1_2_PRO : NrofIn = 1 : NrofCh = 2
            Case RENBELIX_Model_Nr_e.RENBELIX_1_3_STD : NrofIn = 1 : NrofCh = 3
            Case RENBELIX_Model_Nr_e.RENBELIX_1_4_PRO : NrofIn = 1 : NrofCh = 4
            Case RENBELIX_Model_Nr_e.RENBELIX_2_2_STD, RENBELIX_Model_Nr_e.RENBELIX_2_2_PRO, RENBELIX_Model_Nr_e.RENBELIX_22e : NrofIn = 2 : NrofCh = 2
            Case RENBELIX_Model_Nr_e.RENBELIX_2_3_STD, RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO : NrofIn = 2 : NrofCh = 3
            Case RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO : NrofIn = 2 : NrofCh = 4
            Case RENBELIX_Model_Nr_e.RENBELIX_303 : NrofIn = 3 : NrofCh = 3
            Case RENBELIX_Model_Nr_e.RENBELIX_306 : NrofIn = 3 : NrofCh = 6
            Case RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO, RENBELIX_Model_Nr_e.RENBELIX_404_old, RENBELIX_Model_Nr_e.RENBELIX_404 : NrofIn = 4 : NrofCh = 4
            Case RENBELIX_Model_Nr_e.RENBELIX_408 : NrofIn = 4 : NrofCh = 8
            Case RENBELIX_Model_Nr_e.RENBELIX_606 : NrofIn = 6 : NrofCh = 6
            Case Else : NrofIn = 8 : NrofCh = 8
        End Select
    End Sub

    ''' <summary>
    ''' Called after every master or project change: the model is the master's, else the project's, else the
    ''' settings'. Compares a master with the project's model; sets the input and channel counts, the global flags,
    ''' the delay and limiter ranges and the overview. No caller passes a Text.
    ''' </summary>
    Public Sub ChangeModel_Set_Input_Channel_Ms_Threshold(ByVal Text As String)
        Dim NrofIn, NrofCh As Integer

        ' A master in bootloader mode may not know its model yet; the ini cannot store an undefined one.
        If G_MasterRENBELIX > -1 AndAlso RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Nr <> RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined Then
            Settings_RENBELIX_Model = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Nr
        ElseIf G_Projectloaded_F Then
            Settings_RENBELIX_Model = Project_RENBELIX_Model
        End If
        HID_Compare_ConnectedRENBELIX_to_ProjectRENBELIX(G_MasterRENBELIX) ' a new master against the open project
        Get_NrofIaC_from_RENBELIXNr(G_MasterRENBELIX, Settings_RENBELIX_Model, NrofIn, NrofCh)
        G_NrOfAvailableInputs = NrofIn
        G_NrOfAvailableChannels = NrofCh

        Set_Global_Flags()
        Main_Change_Model_Steuerelemente_set_Max_Delay()
        Main_Change_Model_Steuerelemente_Set_Max_Limiter()
        RC1.UC_Overview1.Overview_ChangeModel()
        RC1.Check_Resize()
    End Sub

    Public Sub Set_Global_Flags()
        Dim Model As RENBELIX_Model_Nr_e = Settings_RENBELIX_Model
        Dim M As S_RENBELIX_Status ' stays empty without a master: every device flag False

        If G_MasterRENBELIX > -1 Then
            M = RENBELIX_Status(G_MasterRENBELIX)
            Model = M.RENBELIX_Model_Nr
            ' Filter slopes are capped at 24 dB/Oct when the master reports e_24dB (Class_Single_Filter).
            Settings_RENBELIX_Max_Slope = (CInt(M.d_Bit_Slope) + 1) * 6
        End If

        G_RENBELIX23 = Model = RENBELIX_Model_Nr_e.RENBELIX_2_3_STD Or Model = RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO
        G_RENBELIX11 = Model = RENBELIX_Model_Nr_e.RENBELIX_1_1_STD Or Model = RENBELIX_Model_Nr_e.RENBELIX_1_1_PRO
        G_RENBELIX23_or_single_Input = G_RENBELIX23 Or G_NrOfAvailableInputs = 1
        G_single_Channel = G_NrOfAvailableChannels = 1

        G_7_Seg_Version = M.Display_Type <> LED_Display_types_e.e_LCD_Display
        G_7_Seg_Version_with_Delay = M.Display_Type = LED_Display_types_e.e_7_Segments_Delay Or M.Display_Type = LED_Display_types_e.e_7_Segments_Preset_Delay
        G_7_Seg_Version_or_single_Input = G_7_Seg_Version Or G_NrOfAvailableInputs = 1

        G_Input_Source = M.d_bit_Input_Source
        G_Encoder_Volume = M.d_bit_Encoder_Volume
        G_Limiter_offset_5dB = M.d_Bit_Limiter_offset_5dB
        G_Generator = M.d_bit_Generator
        G_EQ_Single_Fc_Gain = M.d_Bit_EQ_Single_Fc_Gain
        G_HID_Handle_valid = G_MasterRENBELIX > -1 AndAlso Either_USB_or_LAN_isAvailable(G_MasterRENBELIX)
        G_RENBELIX_in_Bootloader_Mode = M.Reply_from_Bootloader

        G_Factory_Flash_Empty = Not M.Factory_Flash__NOT_EMPTY
        G_Factory_stored_in_Flash_Presets_F = M.stored_in_Factory_Flash__Presets
        G_Factory_stored_in_Flash_Delays_F = M.stored_in_Factory_Flash__Delays
        G_Factory_Feature_available__Delays = M.d_Bit_Feature_available_Factory_Delays
        G_Factory_Feature_available__Welcome = M.d_Bit_Feature_available_Factory_Welcome_Text_and_User
        G_Factory_Feature_available__Flags_Pin_Reference = M.d_Bit_Feature_available_Factory_Flags_Pin_Reference
        ' The encoder settings are bits of the factory flags (Factory_Flags_A 8 and 16).
        G_Factory_Feature_available__Volume = M.d_bit_Encoder_Volume And M.d_Bit_Feature_available_Factory_Flags_Pin_Reference
    End Sub
#End Region

#Region "Presets and Project"
    ''' <summary>
    ''' Defaults Preset(0) for the current input and channel counts; with Request_Default_Preset_0_All also the
    ''' project presets 1 to 20 (new project, start without remembered settings).
    ''' </summary>
    Public Sub Init__Default_Preset()
        Default_Preset(Preset(0), G_NrOfAvailableInputs, G_NrOfAvailableChannels)
        If Request_Default_Preset_0_All Then
            Request_Default_Preset_0_All = False
            Init__Default_Preset_1_to_20()
        End If
    End Sub

    ''' <summary>
    ''' Empty factory setup of a new project. The flags start as erased factory flash (all bits set): preset
    ''' access "user decides", volume encoder neither disabled nor permanently on.
    ''' </summary>
    Public Sub Init__Default_G_Project_Variables()
        With A_Factory_Flash.G_Project
            ReDim .Delay_Max_In_ms(7)
            ReDim .Delay_Max_Ch_ms(7)
            .Welcome_Text_Factory = New String() {"", "", "", ""}
            .Welcome_Text_User_allowed = False
            .Preset_Handling = Preset_Handling_e.Store_All
            .Datum = Date.Today.ToShortDateString()
            .Author = ""
            .Memo = ""
            .Factory_Flags.Flags_A = UInt32.MaxValue
            .Factory_Flags.Flags_B = UInt32.MaxValue
            .Factory_Flags.Flags_C = UInt32.MaxValue
        End With
    End Sub

    ''' <summary>Text is the part of a preset menu item before the colon: "3: Name" and "3:Preset" give 3.</summary>
    Public Function GetPresetNr(ByVal Text As String) As Byte
        Return CByte(Strings.Left(Text, InStr(Text, ":") - 1))
    End Function

    Public Sub Set_Project_modified_F()
        G_Modified_RC1_Project = True
        If G_Projectloaded_F Then Set_Project_Name_Text(e_Project_Name_Status.e_Project_open, Project_Name)
    End Sub

    ''' <summary>Shows "Project: name", with " *" while modified, and enables the project menu items.</summary>
    Public Sub Set_Project_Name_Text(ByVal Status As e_Project_Name_Status, ByVal Name As String)
        Dim Open As Boolean = Status = e_Project_Name_Status.e_Project_open
        Project_Name = Name
        RC1.MenuItems_forProject(Open)
        Set_Project_Name_Text_with_Resize(IIf(Open, "Project: " & Name & IIf(G_Modified_RC1_Project, " *", ""), ""))
    End Sub

    ''' <summary>The settings (Preset(0)) equal what was loaded or stored last; Sync2 sets the flag on a change.</summary>
    Public Sub Clear_SettingsModified_F()
        WorkingPresetModified_F = False
    End Sub

    ''' <summary>OK when the settings are unchanged or the user agrees to lose the changes.</summary>
    Public Function CurrentSetupModified_FlagHandle() As DialogResult
        If Not WorkingPresetModified_F Then Return DialogResult.OK
        Return myDialog_Info.MyMsgBox("The current Settings are modified and will be lost! Continue?", MsgBoxStyle.OkCancel, "Settings modified", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
    End Function

    ''' <summary>
    ''' With remote control on, Preset(0) is written to the master and the parameter change handler is called;
    ''' e_Set_PowerOn marks the settings as the unchanged last used preset (CRC flag).
    ''' </summary>
    Public Sub If_RCon_SendPreset0toDSCandCallPCH(ByVal Text As String, ByVal PowerOn As e_SetPowerOnPreset)
        If G_RemoteControlOn_F And G_MasterRENBELIX > -1 Then
            If Text <> "" Then RC1.TSS_Global_Status.Text = Text : Application.DoEvents()
            Preset(0).NrofIn = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
            Preset(0).NrofCh = RENBELIX_Status(G_MasterRENBELIX).NrOfCh
            If ReadOrWriteAllInputsAndChannels(Preset(0), G_MasterRENBELIX, 1, System_e.RC) Then
                Send_ParameterChangeHandler_Broadcast(G_MasterRENBELIX, PowerOn = e_SetPowerOnPreset.e_Set_PowerOn)
            End If
        End If
    End Sub
#End Region

#Region "Volume and Mute"
    ''' <summary>The master mute shows checked when every channel of the settings is muted.</summary>
    Public Sub CheckMute()
        Dim All_Muted As Boolean = G_NrOfAvailableChannels > 0
        For ChNr As Integer = 1 To G_NrOfAvailableChannels
            All_Muted = All_Muted And Preset(0).Ch(ChNr).Channel_OnOff
        Next
        RC1.CB_std_MasterMute.Checked = All_Muted
        RC1.Set_MuteButton_Font_and_Color()
    End Sub

    ''' <summary>
    ''' Encoder volume command, byte 6 = mode: 2 and 3 write mute and volume (W_Group_Control_Funktionen),
    ''' 1 reads the volumes and 0 the mutes in the same layout: Single per input at 9 + (InNr-1)*4, mute byte
    ''' per input at 47 + (InNr-1).
    ''' </summary>
    Private Function Read_Encoder_Volume(ByVal RENBELIXNr As Integer, ByVal Mode As Byte) As Boolean
        If Not RENBELIX_Status(RENBELIXNr).d_bit_Encoder_Volume Then Return False
        HID_Clear_OutputReport_Buffer()
        MyOutputReportBuffer(6) = Mode
        Return HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Encoder_Volume, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
    End Function

    Public Sub Get_Digital_Volume(ByVal RENBELIXNr As Integer)
        If Read_Encoder_Volume(RENBELIXNr, 1) Then
            With RENBELIX_Status(RENBELIXNr)
                For InNr As Integer = 1 To .NrOfIn
                    Dim dB As Single = BitConverter.ToSingle(MyInputReportBuffer, 9 + (InNr - 1) * 4)
                    If dB <> .Volume_Encoder_dB(InNr) Then .Volume_Encoder_dB(InNr) = dB : Refresh_W_Volume(RENBELIXNr, InNr)
                    .RENBELIX_Volume_changed(InNr) = True
                Next
            End With
        End If
    End Sub

    Public Sub Get_Mute(ByVal RENBELIXNr As Integer)
        If Read_Encoder_Volume(RENBELIXNr, 0) Then
            With RENBELIX_Status(RENBELIXNr)
                For InNr As Integer = 1 To .NrOfIn
                    Dim Mute As Boolean = MyInputReportBuffer(47 + InNr - 1) <> 0
                    If Mute <> .Volume_Encoder_Mute(InNr) Then .Volume_Encoder_Mute(InNr) = Mute : Refresh_W_Volume(RENBELIXNr, InNr)
                    .RENBELIX_Mute_changed(InNr) = True
                Next
            End With
        End If
    End Sub

    ''' <summary>The open volume window shows what the master reports for the input (its boxes do not check themselves).</summary>
    Private Sub Refresh_W_Volume(ByVal RENBELIXNr As Integer, ByVal InNr As Integer)
        If RENBELIXNr = G_MasterRENBELIX And W_Volume.Visible Then W_Volume.Handle_PU_In_Volume(RENBELIXNr, InNr)
    End Sub

    ''' <summary>Marks every volume and mute of the RENBELIX as changed, so the network list redraws them.</summary>
    Public Sub Invalidate_Volume_Mute_changed(ByVal RENBELIXNr As Integer)
        For Nr As Integer = 1 To 8
            RENBELIX_Status(RENBELIXNr).RENBELIX_Volume_changed(Nr) = True
            RENBELIX_Status(RENBELIXNr).RENBELIX_Mute_changed(Nr) = True
        Next
    End Sub
#End Region

#Region "Windows"
    ''' <summary>The docked small windows follow the main window.</summary>
    Public Sub Main_Location_changed()
        RC1.Position_Small_Windows()
    End Sub

    Public Sub Print_Object_Parameter(ByVal Obj As Control)
        Debug.WriteLine("Object: " & Obj.Name & ", Location: " & Obj.Location.ToString() & ", Size: " & Obj.Size.ToString())
    End Sub
#End Region

End Module
