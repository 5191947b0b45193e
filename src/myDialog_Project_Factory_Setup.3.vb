' A dialog for editing the factory setup of a project and writing it to the factory flash of the
' master RENBELIX. The constructor links the designer controls into indexable arrays. A one-shot
' Timer1 tick then calls Project_Factory_Setup, which sets the local input and channel counts,
' checks the factory PIN, runs the Handle_* routines with do_not_handle_Event raised, and copies
' the project fields into the mask. Store_Factory_Setup builds the setup bytes in MyStream and
' writes the stream, PIN, delays and presets in turn, stopping at the first failure. Closing the
' dialog copies the mask back into G_Project.
Partial Public Class myDialog_Project_Factory_Setup
    Inherits MyDialog

    Private TB_Welcome(3) As TextBox
    Private L_Welcome(3) As Label
    Private TB_In_Delay_meter(8) As TextBox
    Private TB_Ch_Delay_meter(8) As TextBox
    ''' <summary>
    ''' True only while Project_Factory_Setup runs the Handle_* routines, so a handler that reads it
    ''' can tell changes made by code from user input.
    ''' </summary>
    Private do_not_handle_Event As Boolean
    Private L_In_Delay(8) As Label
    Private L_Ch_Delay(8) As Label
    ''' <summary>
    ''' Local counts that bound the delay loops in Init_after_new_Project; Project_Factory_Setup
    ''' sets them.
    ''' </summary>
    Private NrOfAvailableInputs_l As Integer
    Private NrOfAvailableChannels_l As Integer
    ''' <summary>
    ''' Holds G_Modified_RC1_Project as it was just after the project fields were copied into the
    ''' mask.
    ''' </summary>
    Private Project_modified_F_backup As Boolean

    Private L_Factory_Pin_is_korrekt As Boolean
    Private Verify_Factory_Pin_Status As Boolean
    Private L_Project_Setup_ready_to_Store As Boolean
    Private L_Preset_Access_Factory As Preset_Access_Factory_e

    ' Whether the factory flash of the master offers a part and the project matches it (Handle_*).
    Private CB_Store_Delays_available, CB_Store_Welcome_Text_available, CB_Store_Preset_Access_available As Boolean
    Private CB_Store_Volume_Encoder_available, CB_Store_Project_Reference_available, CB_Store_Factory_Presets_available As Boolean

    ' Welcome text display of the master: jumper 7 = 4x20 LCD, jumper 4 = 4x16 LCD.
    Private Line_3_4_selected, Line_3_4_visible, JP7_4x20, JP4_4x16 As Boolean
    Private S_4x20_adder As String = ""

    Private Sum_Delay_ms As Single
    Private Dif_Delay_ms As Single
    Private Original_text As String

    ''' <summary>
    ''' The two number sets differ only in the decimal separator (comma for _de, period for _en);
    ''' the PIN set holds digits only.
    ''' </summary>
    Private Const Vorgabe_de As String = "0123456789,"
    Private Const Vorgabe_en As String = "0123456789."
    Private Const Vorgabe_pin As String = "0123456789"
    Private Const Vorgabe_Welcome_and_Reference As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ-=!$%&/_*+'#;:,.|@ 1234567890()[]{}\´`"""

    ''' <summary>
    ''' Per-channel HPF controls; the second index of CB_Ch_HPF_ena is 0 = type, 1 = Fc, 2 = slope,
    ''' and that of TB_Ch_HPF_Fc___from_to is 0 = from, 1 = to, matching the columns Locate_Controls
    ''' places them under.
    ''' </summary>
    Private CB_Ch_HPF_vis() As MyCheckBox_cross
    Private CB_Ch_HPF_ena(,) As MyCheckBox_cross
    Private TB_Ch_HPF_Fc___from_to(,) As TextBox
    Private TB_Ch_HPF_Type_range() As MyComboBox

    ''' <summary>
    ''' ms2feet equals ms2meter times meter2feet; for example 10 ms gives 3.43 m, which is about
    ''' 11.25 ft.
    ''' </summary>
    Private Const ms2feet As Decimal = 1.1253280839895D

    Private Const ms2meter As Decimal = 0.343D

    Private Const ms2sample As Decimal = 48D

    Private Const meter2feet As Decimal = 3.28083989501312D

    ''' <summary>
    ''' One-shot: the timer stops itself, and setup runs only when there is no master RENBELIX (index -1)
    ''' or the master still has an HID handle.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim DSCOK As Boolean = True
        ' The timer is stopped before the check, so it never fires again, even when setup is
        ' skipped.
        Timer1.Stop()
        If G_MasterRENBELIX > -1 Then
            DSCOK = Not IsNothing(RENBELIX_Status(G_MasterRENBELIX).HID_Handle)
        End If
        If DSCOK Then
            Project_Factory_Setup()
        End If

    End Sub

    ''' <summary>
    ''' Local input and channel counts change only when no project is loaded or the project matches
    ''' the RENBELIX; a loaded project that does not match keeps the earlier counts.
    ''' </summary>
    Public Sub Project_Factory_Setup()
        Dim Master_RENBELIX_Online_F As Boolean = True

        ' Colours and global flags are set before any counts or checkboxes are read.
        Init_Color_Sceme(Controls)
        Set_Global_Flags()

        If Not (G_Projectloaded_F) Then
            NrOfAvailableInputs_l = G_NrOfAvailableInputs
            ' A RENBELIX 2/3 always counts as 2 channels, whatever G_NrOfAvailableChannels holds.
            NrOfAvailableChannels_l = IIf(G_RENBELIX23, 2, G_NrOfAvailableChannels)

            ' With no project loaded, the defaults are set here, before the Handle_* routines and
            ' the field copying read G_Project.
            Init__Default_G_Project_Variables()
        ElseIf G_Project_and_RENBELIX_matches_F Then
            NrOfAvailableInputs_l = G_NrOfAvailableInputs
            NrOfAvailableChannels_l = IIf(G_RENBELIX23, 2, G_NrOfAvailableChannels)
        End If

        ' Runs before the load button's enabled state is derived from L_Factory_Pin_is_korrekt.
        Check_Factory_Pin()

        GB_Project_Documentation.Enabled = G_Project_and_RENBELIX_matches_F

        ' The flag is raised so that checkbox changes made by the Handle_* routines are marked as
        ' coming from code; it is cleared straight after them.
        do_not_handle_Event = True
        Handle_Welcome_Text()
        Handle_Preset_Access()
        Handle_Factory_Delays()
        Handle_Volume_Encoder()
        Handle_Factory_Presets()
        Handle_Project_Reference()
        do_not_handle_Event = False

        ' Project values are shown only when the project matches the RENBELIX or no master RENBELIX is
        ' selected.
        If G_Project_and_RENBELIX_matches_F Or G_MasterRENBELIX = -1 Then

            ' Only these two handling values select a radio button; any other value leaves both as
            ' they were.
            Select Case G_Project.Preset_Handling
                Case Preset_Handling_e.No_Storage
                    RB_Factory_Presets_no_Storage.Checked = True

                Case Preset_Handling_e.Store_All
                    RB_Factory_Presets_Store_all.Checked = True
            End Select

            TB_Project_Date.Text = G_Project.Datum
            TB_Project_Author.Text = G_Project.Author
            TB_Proiect_Memo.Text = G_Project.Memo

            If G_MasterRENBELIX > -1 Then
                L_Project_Setup.Text = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_ID & ": " & RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name
            Else
                L_Project_Setup.Text = "Project for " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Settings_RENBELIX_Model, -1, False)
            End If
            ' Taken after the fields are filled, so this holds the modified state the dialog
            ' started with.
            Project_modified_F_backup = G_Modified_RC1_Project
        End If

        ' Master_RENBELIX_Online_F is never changed from True here, so only the pin check decides this.
        B_Load_Setup_from_RENBELIX.My_Enabled = Master_RENBELIX_Online_F And L_Factory_Pin_is_korrekt

        B_Load_Setup_from_RENBELIX.My_Disabled_BackColor = Dark_70
        B_Load_Setup_from_RENBELIX.My_BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
        B_Load_Setup_from_RENBELIX.Set_Color()

        TB_Project_Date.BackColor = Dark_70 'disable flag can be masked with Back_Color to achive gray color

        ' Runs last, after the PIN check and the Handle_* routines have set the state it depends
        ' on.
        Handle_Store_and_Erase_Buttons()

        Status_Text()
    End Sub

    Public Sub Init_after_new_Project()
        Dim Ch As Integer
        Dim L As Integer

        ' Each store checkbox starts from the matching factory feature flag, except factory
        ' presets, which always starts checked.
        CB_permit_Welcome_Text_User.Checked = False
        CB_Store_Delays.Checked = G_Factory_Feature_available__Delays
        CB_Store_Welcome_Text.Checked = G_Factory_Feature_available__Welcome
        CB_Store_Preset_Access.Checked = G_Factory_Feature_available__Flags_Pin_Reference
        CB_Store_Volume_Encoder.Checked = G_Factory_Feature_available__Volume
        CB_Store_Factory_Presets.Checked = True
        CB_Store_Project_Reference.Checked = G_Factory_Feature_available__Flags_Pin_Reference

        TB_Project_Reference.Text = "(text for your own project reference. max. 60 charactes)"
        TB_Factory_Pin.Text = ""

        RB_Preset_Access_User_can_decide.Checked = True

        ' Bounded by the local counts, so boxes above the count keep their old text; assigning 0
        ' puts "0" in the box.
        For Ch = 0 To NrOfAvailableInputs_l - 1 'all 8 inputs
            TB_In_Delay_meter(Ch).Text = 0
        Next

        For ChNr = 0 To NrOfAvailableChannels_l - 1 'all 8 channels (2 are present on RENBELIX 2/3)
            TB_Ch_Delay_meter(ChNr).Text = 0
        Next

        For L = 0 To 3
            TB_Welcome(L).Text = ""
        Next
    End Sub

    Public Sub Load_Project_Factory_Setup()
        ' The designer controls are gathered here so the other methods can index them by line,
        ' input or channel. Only indexes 0 to 7 of the delay arrays are filled, and this must run
        ' before any of them is read.
        TB_Welcome(0) = TB_Welcome_Message_1
        TB_Welcome(1) = TB_Welcome_Message_2
        TB_Welcome(2) = TB_Welcome_Message_3
        TB_Welcome(3) = TB_Welcome_Message_4

        L_Welcome(0) = L_Welcome_Message_1
        L_Welcome(1) = L_Welcome_Message_2
        L_Welcome(2) = L_Welcome_Message_3
        L_Welcome(3) = L_Welcome_Message_4

        TB_In_Delay_meter(0) = TB_1
        TB_In_Delay_meter(1) = TB_2
        TB_In_Delay_meter(2) = TB_3
        TB_In_Delay_meter(3) = TB_4
        TB_In_Delay_meter(4) = TB_5
        TB_In_Delay_meter(5) = TB_6
        TB_In_Delay_meter(6) = TB_7
        TB_In_Delay_meter(7) = TB_8

        TB_Ch_Delay_meter(0) = TB_A
        TB_Ch_Delay_meter(1) = TB_B
        TB_Ch_Delay_meter(2) = TB_C
        TB_Ch_Delay_meter(3) = TB_D
        TB_Ch_Delay_meter(4) = TB_E
        TB_Ch_Delay_meter(5) = TB_F
        TB_Ch_Delay_meter(6) = TB_G
        TB_Ch_Delay_meter(7) = TB_H

        L_In_Delay(0) = L_1
        L_In_Delay(1) = L_2
        L_In_Delay(2) = L_3
        L_In_Delay(3) = L_4
        L_In_Delay(4) = L_5
        L_In_Delay(5) = L_6
        L_In_Delay(6) = L_7
        L_In_Delay(7) = L_8

        L_Ch_Delay(0) = L_A
        L_Ch_Delay(1) = L_B
        L_Ch_Delay(2) = L_C
        L_Ch_Delay(3) = L_D
        L_Ch_Delay(4) = L_E
        L_Ch_Delay(5) = L_F
        L_Ch_Delay(6) = L_G
        L_Ch_Delay(7) = L_H

        ' The dialog is sized to reach just past the factory presets group and the progress bar.
        Size = New Size(Get_X(GB_Factory_Presets) + G_Distance_L, Get_Y(PB_Project_Setup) + G_Distance)
        Refresh()

    End Sub

    Public Sub CB_Param_Limit_Click(sender As Object, e As EventArgs)

        Dim Ch As Integer
        Dim State As Boolean
        Dim owner_index As Integer
        Dim mask_state As Boolean

        Dim owner_name As String

        owner_name = sender.name
        owner_index = CInt(Microsoft.VisualBasic.Right(owner_name, 2) + 1)

        ' A channel at or above G_NrOfAvailableChannels has all its controls hidden. For other
        ' channels the enable boxes follow the visibility box, "from" is always shown, and "to"
        ' needs both the visibility box and the Fc enable box. For example, with 2 channels only
        ' rows 0 and 1 can show. This uses the global count, not NrOfAvailableChannels_l.
        For Ch = 0 To 7

            State = CB_Ch_HPF_vis(Ch).Checked

            CB_Ch_HPF_ena(Ch, 0).Visible = IIf(Ch < G_NrOfAvailableChannels, State, False)
            CB_Ch_HPF_ena(Ch, 1).Visible = IIf(Ch < G_NrOfAvailableChannels, State, False)

            mask_state = CB_Ch_HPF_ena(Ch, 1).Checked
            TB_Ch_HPF_Fc___from_to(Ch, 0).Visible = IIf(Ch < G_NrOfAvailableChannels, True, False)
            TB_Ch_HPF_Fc___from_to(Ch, 1).Visible = IIf(Ch < G_NrOfAvailableChannels, State And mask_state, False)

            CB_Ch_HPF_ena(Ch, 2).Visible = IIf(Ch < G_NrOfAvailableChannels, State, False)

        Next Ch

    End Sub

    Private Sub Locate_Controls()
        Dim N As Integer
        Dim Top As Integer
        Dim Ch As Integer


        ' Rows start 30 px below the header label and are 30 px apart, so channel 2 sits at
        ' LB_HPF_Visible.Top + 90. Checkboxes are offset 3 px down to line up with the text boxes.
        ' The four HPF arrays must already hold 8 entries.
        Top = LB_HPF_Visible.Top + 30
        Ch = 0
        While Ch < 8

            CB_Ch_HPF_vis(Ch).Size = New Size(20, 20)
            CB_Ch_HPF_vis(Ch).Location = New Point(LB_HPF_Visible.Left + 15, Top + 3)
            CB_Ch_HPF_vis(Ch).Visible = (Ch < G_NrOfAvailableChannels)

            CB_Ch_HPF_ena(Ch, 0).Size = New Size(20, 20)
            CB_Ch_HPF_ena(Ch, 0).Location = New Point(LB_HPF_Type_Ena.Left + 20, Top + 3)
            CB_Ch_HPF_ena(Ch, 0).Visible = (Ch < G_NrOfAvailableChannels)

            TB_Ch_HPF_Type_range(Ch).Size = New Size(LB_HPF_Type_from.Width, 15)
            TB_Ch_HPF_Type_range(Ch).Location = New Point(LB_HPF_Type_from.Left + 5, Top)
            TB_Ch_HPF_Type_range(Ch).Visible = (Ch < G_NrOfAvailableChannels)

            CB_Ch_HPF_ena(Ch, 1).Size = New Size(20, 20)
            CB_Ch_HPF_ena(Ch, 1).Location = New Point(LB_HPF_Fc_Ena.Left + 20, Top + 3)
            CB_Ch_HPF_ena(Ch, 1).Visible = (Ch < G_NrOfAvailableChannels)

            For N = 0 To 1
                TB_Ch_HPF_Fc___from_to(Ch, N).Size = New Size(45, 15)
                TB_Ch_HPF_Fc___from_to(Ch, N).Location = New Point(IIf(N = 0, LB_HPF_Fc_from.Left + 5, LB_HPF_Fc_to.Left + 5), Top)
                TB_Ch_HPF_Fc___from_to(Ch, N).Visible = (Ch < G_NrOfAvailableChannels)
            Next N

            CB_Ch_HPF_ena(Ch, 2).Size = New Size(20, 20)
            CB_Ch_HPF_ena(Ch, 2).Location = New Point(LB_HPF_Slope_Ena.Left + 20, Top + 3)
            CB_Ch_HPF_ena(Ch, 2).Visible = (Ch < G_NrOfAvailableChannels)

            Top = Top + 30
            Ch = Ch + 1
        End While

        ' The limit group is placed to the right of the factory presets group with the same top
        ' and height, and the dialog widens to include it.
        GB_Param_Limit.Size = New Size(Get_X(LB_HPF) + G_Distance, GB_Factory_Presets.Height)
        GB_Param_Limit.Location = New Point(Get_X(GB_Factory_Presets) + G_Distance_L, GB_Factory_Presets.Top)
        Size = New Size(Get_X(GB_Param_Limit) + G_Distance_L, Get_Y(PB_Project_Setup) + G_Distance)

        Refresh()

    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Must follow InitializeComponent, because the designer controls it gathers exist only
        ' after that.
        Load_Project_Factory_Setup()

        PB_Project_Setup.BackColor = IIf(Is_Dark_Mode, Dark_37_Background, Color.White)
        PB_Project_Setup.ForeColor = IIf(Is_Dark_Mode, Dark_37_Background, Color.White)
        ' Back and fore colours are both set before NewProgressBar is called.
        PB_Project_Setup.NewProgressBar()

        Dark_Button_State(B_Load_Setup_from_RENBELIX, True, Dark_59_Button_Back_Enabled_Mouse_Over, Dark_48_Button_Back_Enabled)

    End Sub

    ''' <summary>
    ''' Stores the selected parts of the factory setup in the empty factory flash of the master:
    ''' the setup stream (A_Factory_Flash), the PIN, the delays and the project presets as factory
    ''' presets 1..n. G_Project holds the mask's values (Transfer_Values_from_Input_Mask_to_Project).
    ''' info_string gets the error text; it stays "" when all parts were stored.
    ''' </summary>
    Private Sub Store_Factory_Setup(ByRef info_string As String)
        Dim Ok As Boolean
        Dim Nr_FP As Integer = 0
        ' Works on a copy, so forcing bits to erased does not change G_Project.Factory_Flags.
        Dim Flags_A As UInt32 = G_Project.Factory_Flags.Flags_A
        ' Parts not to be stored stay erased (bits set): preset access bits 0-2, encoder bits 3-4.
        If Not (CB_Store_Preset_Access.Checked And CB_Store_Preset_Access.Enabled) Then Flags_A = Flags_A Or 7UI
        If Not (CB_Store_Volume_Encoder.Checked And CB_Store_Volume_Encoder.Enabled) Then Flags_A = Flags_A Or &H18UI

        ' Erasing from C_Setup to the end with 255 means any part not written below reads as
        ' erased flash.
        For Pos As Integer = C_Setup To MyStream.Length - 1 : MyStream(Pos) = 255 : Next
        ' Setup layout from C_Setup: Flags_A, B and C at offsets 0, 4 and 8 (4 bytes each,
        ' platform byte order), supplier ID at 12 (4), the user-allowed byte at 16, four 20-byte
        ' welcome lines at 20, 40, 60 and 80, and the reference at 100 (60).
        BitConverter.GetBytes(Flags_A).CopyTo(MyStream, C_Setup)
        BitConverter.GetBytes(G_Project.Factory_Flags.Flags_B).CopyTo(MyStream, C_Setup + 4)
        BitConverter.GetBytes(G_Project.Factory_Flags.Flags_C).CopyTo(MyStream, C_Setup + 8)
        If TB_Factory_Supplier_ID.Text <> "" Then Set_Stream_Text(TB_Factory_Supplier_ID.Text, C_Setup + 12, 4)
        ' A part is written only when its checkbox is both checked and enabled; a disabled but
        ' checked box counts as not selected.
        If CB_Store_Welcome_Text.Checked And CB_Store_Welcome_Text.Enabled Then
            MyStream(C_Setup + 16) = IIf(G_Project.Welcome_Text_User_allowed, 1, 0)
            For Line As Integer = 0 To 3
                Set_Stream_Text(G_Project.Welcome_Text_Factory(Line), C_Setup + 20 + Line * 20, 20)
            Next
        End If
        If CB_Store_Project_Reference.Checked And CB_Store_Project_Reference.Enabled And Get_TB_Project_Reference_Text_Length() > 0 Then Set_Stream_Text(TB_Project_Reference.Text, C_Setup + 100, 60)
        ' An all-erased setup part is not written (no flags, welcome or reference feature needed then).
        Ok = MyStream.Skip(C_Setup).All(Function(B) B = 255) OrElse Factory_Stream(2, G_MasterRENBELIX, C_Setup \ 8, MyStream.Length \ 8 - 1)

        ' Each later step runs only if every earlier one succeeded, so the first failure stops the
        ' writes that follow.
        If Ok And TB_Factory_Pin.Text <> "" Then Ok = Factory_Pin_Command(G_MasterRENBELIX, 1, TB_Factory_Pin.Text)
        If Ok And CB_Store_Delays.Checked And CB_Store_Delays.Enabled Then Ok = Store_Factory_Delays_from_Project_to_Factory_Flash()
        ' Nr_FP counts only presets that are not "-empty-", so factory presets are numbered
        ' without gaps. If presets 1 and 3 hold data and 2 is empty, they are stored as factory
        ' presets 1 and 2. The name is written only after its preset succeeds.
        If CB_Store_Factory_Presets.Checked And Not RB_Factory_Presets_no_Storage.Checked Then
            For Idx As Integer = 1 To 20
                If Ok And InStr(Preset(Idx).Preset_Name, "-empty-") = 0 Then
                    Nr_FP += 1
                    Ok = WriteFactoryPresetToFlashPage6(Preset(Idx), Nr_FP, G_NrOfAvailableProjectPresets, G_MasterRENBELIX) AndAlso
                         WriteFactoryPresetToFlashPage6_PresetName(Preset(Idx), Nr_FP, G_NrOfAvailableProjectPresets, G_MasterRENBELIX)
                End If
            Next
        End If
        If Not Ok Then info_string = "Factory Memory could not be stored!"
    End Sub

    Private Sub myDialog_Project_Factory_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub myDialog_Project_Factory_Setup_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Runs on every close, whether or not anything was stored, so G_Project always takes the
        ' mask's values.
        Transfer_Values_from_Input_Mask_to_Project()

    End Sub

    Private Sub myDialog_Project_Factory_Setup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' The PIN box gets focus with its text selected, so typing replaces any PIN already there.
        TB_Factory_Pin.Focus()
        TB_Factory_Pin.SelectAll()

    End Sub

End Class
