' Builds and runs a floating window of up to eight vertical volume faders, each with a dB readout,
' a mute button and a column of combine-mode radio buttons, and keeps it in step with
' RENBELIX_Status of the master unit G_MasterRENBELIX. The constructor calls PU_In_Volume_Init
' once to create every control. Resize_UC_Volume then lays the controls out for the input count,
' and Handle_PU_In_Volume copies status values into them. User actions flow the other way: the
' fader, mute and combine handlers take the input number from the two-digit suffix of the control
' name, store it in G_VolNr and pass it on through Sync1. The handlers and refresh paths skip
' their status work while G_MasterRENBELIX is -1.
Imports LANREVIO.A_Communication

Public Class W_Volume
    Inherits MyForm


    ''' <summary>
    ''' Layout sizes in pixels; PU_In_Volume_Init sets first values, and each Resize_UC_Volume call
    ''' overwrites them with the sizes actually used.
    ''' </summary>
    Public L_Enc_Poti_Width As Integer
    Public L_End_Poti_Heigth As Integer


    Public TB_Width As Integer
    Public TB_Heigth As Integer
    Public Element_Distance As Integer
    Public TB_Top As Integer
    Public Rand As Integer
    Public Left_Margin_to_SB As Integer
    Public CB_Width As Integer
    Public CB_Heigth As Integer

    Public RB_Width As Integer
    Public RB_Heigth As Integer

    Public GB_Width As Integer
    Public GB_Heigth As Integer

    Public C_Width As Integer
    Public C_Heigth As Integer
    Public L_Comb_Heigth As Integer
    Public Me_Size As New System.Drawing.Size(65, 162)
    ''' <summary>
    ''' Row captions for the combine radio buttons: entry k labels row k, and row k selects
    ''' Combine_e value k in RB_Comb_Click.
    ''' </summary>
    Dim Combine_Name() As String = {"single", "locked", "comb 1", "comb 2"}

    Const C_Max_Nr_Of_Combines As Integer = 4
    Dim Nr_Of_Combines As Integer
    ''' <summary>
    ''' Indexed by input number 1 to 8; element 0 is never filled.
    ''' </summary>
    Public L_Volume(8) As Label

    Public CB_Mute(8) As MyCheckBox
    Public TB_Volume(8) As MyTrackBar
    Public GB_Comb(8) As GroupBox
    ''' <summary>
    ''' Sized to (8, C_Max_Nr_Of_Combines - 1) by PU_In_Volume_Init; first index is the input,
    ''' second the combine row.
    ''' </summary>
    Public RB_Comb(,) As MyRadioButton_cross

    ''' <summary>
    ''' Input number of the last fader, mute or combine action, written just before each Sync1 call.
    ''' </summary>
    Public G_VolNr As Integer
    ''' <summary>
    ''' New combine value for the input in G_VolNr, stored before Sync1 sends the combine change.
    ''' </summary>
    Public Combine_Index As Integer

    Const C_NrOf_Labels As Integer = 11
    ''' <summary>
    ''' Elements 1 to C_NrOf_Labels are used; label i shows A_Levels.dB_Values(i - 1) beside the
    ''' faders.
    ''' </summary>
    Dim L_dB(C_NrOf_Labels) As Label
    Dim L_Enc_Poti As Label
    Dim L_Mute As Label

    Dim L_Comb(C_Max_Nr_Of_Combines - 1) As Label


    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below attach once PU_In_Volume_Init assigns
    ''' the array elements to these fields.
    ''' </summary>
    Dim WithEvents L_Volume_1 As Label
    Dim WithEvents L_Volume_2 As Label
    Dim WithEvents L_Volume_3 As Label
    Dim WithEvents L_Volume_4 As Label
    Dim WithEvents L_Volume_5 As Label
    Dim WithEvents L_Volume_6 As Label
    Dim WithEvents L_Volume_7 As Label
    Dim WithEvents L_Volume_8 As Label

    Dim WithEvents CB_Mute_1 As MyCheckBox
    Dim WithEvents CB_Mute_2 As MyCheckBox
    Dim WithEvents CB_Mute_3 As MyCheckBox
    Dim WithEvents CB_Mute_4 As MyCheckBox
    Dim WithEvents CB_Mute_5 As MyCheckBox
    Dim WithEvents CB_Mute_6 As MyCheckBox
    Dim WithEvents CB_Mute_7 As MyCheckBox
    Dim WithEvents CB_Mute_8 As MyCheckBox

    Dim WithEvents TB_Volume_1 As MyTrackBar
    Dim WithEvents TB_Volume_2 As MyTrackBar
    Dim WithEvents TB_Volume_3 As MyTrackBar
    Dim WithEvents TB_Volume_4 As MyTrackBar
    Dim WithEvents TB_Volume_5 As MyTrackBar
    Dim WithEvents TB_Volume_6 As MyTrackBar
    Dim WithEvents TB_Volume_7 As MyTrackBar
    Dim WithEvents TB_Volume_8 As MyTrackBar

    Public Overrides Sub Handle_Show()
        ' Runs only while hidden, and shows the window only when the master's Volume_Encoder_OnOff
        ' is set; otherwise it stays hidden and only the RC1 on/off box is updated.
        If Not Visible Then
            If G_MasterRENBELIX > -1 Then
                RC1.CB_std_RV_OnOff.Checked = RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff
                If RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff Then

                    Resize_UC_Volume()
                    ' Docked windows are placed by Position_Window, and the resulting location is
                    ' also stored in MyForm_Location; undocked ones go to the top right by
                    ' Dock_Right_Top.
                    If L_Dock Then
                        Position_Window()
                        Location = New Point(Location.X, Location.Y)
                        MyForm_Location = New Point(Location.X, Location.Y)
                    Else
                        Dock_Right_Top()
                    End If
                    MyBase.Handle_Show()
                End If
            End If
        End If
    End Sub

    Public Sub Refresh_Elements()
        If G_MasterRENBELIX > -1 Then

            ' The full refresh runs only when the encoder-volume bit is set; visibility also needs
            ' G_RemoteControlOn_F, so a set bit alone still hides the window.
            If RENBELIX_Status(G_MasterRENBELIX).d_bit_Encoder_Volume = True Then
                Resize_UC_Volume()
                Handle_PU_In_Volume(G_MasterRENBELIX, -1)
            End If
            If RENBELIX_Status(G_MasterRENBELIX).d_bit_Encoder_Volume And G_RemoteControlOn_F Then
                Me.Show(False)
                Me.BringToFront()
            Else
                Me.Hide()
            End If
        End If

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Same show/hide rule as Refresh_Elements, but the layout is rebuilt and every input is
    ''' reloaded without first checking the encoder-volume bit.
    ''' </summary>
    Public Sub Open()

        Resize_UC_Volume()
        If G_MasterRENBELIX > -1 Then
            Handle_PU_In_Volume(G_MasterRENBELIX, -1)
            If RENBELIX_Status(G_MasterRENBELIX).d_bit_Encoder_Volume And G_RemoteControlOn_F Then
                Me.Show(False)
                Me.BringToFront()
            Else
                Me.Hide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picks the format by range: -100 or below gives "off", above -100 up to -10 gives whole
    ''' numbers (-23.4 gives "-23"), and above -10 gives one decimal (-3 gives "-3.0").
    ''' </summary>
    Public Function FormatGain(ByVal Value As Double) As String
        Return CType(IIf(Value <= -100, "off", IIf(Value <= -10, Value.ToString("0"), Value.ToString("0.0"))), String)
    End Function
    Private Sub Set_Volume_Text(RENBELIXNr As Integer, InNr As Integer)

        ' Input numbers start at 1; for 0 or -1 the label is left unchanged.
        If InNr > 0 Then

            L_Volume(InNr).Text = FormatGain(RENBELIX_Status(RENBELIXNr).Volume_Encoder_dB(InNr))
        Else
            Dim t As Integer = 1
        End If

    End Sub
    Public Sub Sync_Volume(l_VolNr As Integer)
        If G_MasterRENBELIX > -1 Then
            G_VolNr = l_VolNr
            Dim MyCombine As Combine_e = RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Combine(G_VolNr)
            ' For comb 1 or comb 2, every available input in the same group, the moved one
            ' included, is set to the moved fader's dB, so the grouped faders move together.
            If MyCombine = Combine_e.e_EncVol_Comb_1 Or MyCombine = Combine_e.e_EncVol_Comb_2 Then
                For i As Integer = 1 To G_NrOfAvailableInputs
                    If RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Combine(i) = MyCombine Then
                        RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Volume_changed(G_VolNr) = True
                        TB_Volume(i).My_dB = TB_Volume(G_VolNr).My_dB
                    End If
                Next
            End If
            ' The readout, the network window and the device parameter are updated only after the
            ' group faders have been set.
            Set_Volume_Text(G_MasterRENBELIX, G_VolNr)

            My.Forms.W_Network.Set_Volumes(G_MasterRENBELIX, False)

            ' The flag is set immediately before each Sync1 call, as in every handler here.
            _Sync1_once_ = True
            Sync1(Param_Handler_te.e_In_Volume, IoC_te.e_In, G_VolNr, OLD_RENBELIX_Parameter_13_te.eParamInVolume, 0, Detailed_Parameter_te.e_In_EncVol_Volume)

        End If

    End Sub
    Private Sub faf(sender As Object)
        Dim t As Integer = 1
    End Sub
    Private Sub TB_Volume_MeValueChanged_new(sender As Object) Handles TB_Volume_1.MeValueChanged_new, TB_Volume_2.MeValueChanged_new, TB_Volume_3.MeValueChanged_new, TB_Volume_4.MeValueChanged_new, TB_Volume_5.MeValueChanged_new, TB_Volume_6.MeValueChanged_new, TB_Volume_7.MeValueChanged_new, TB_Volume_8.MeValueChanged_new

        ' The input number comes from the name suffix, e.g. "TB_Volume_03" gives 3.
        Sync_Volume(CInt(Strings.Right(sender.name, 2)))


    End Sub
    Private Sub Set_Mute_Text(Mute As MyCheckBox)
        ' The text follows the box's current Checked state.
        Mute.My_Text = IIf(Mute.Checked, "on", "off")
    End Sub
    Private Sub CB_Mute_Click(sender As Object, e As System.EventArgs) Handles CB_Mute_1.Click, CB_Mute_2.Click, CB_Mute_3.Click, CB_Mute_4.Click, CB_Mute_5.Click, CB_Mute_6.Click, CB_Mute_7.Click, CB_Mute_8.Click

        Dim MyCheck As MyCheckBox = CB_Mute_3
        If G_MasterRENBELIX > -1 Then
            Dim NAme As String
            MyCheck = CType(sender, MyCheckBox)
            NAme = MyCheck.Name
            ' Name suffix gives the input, e.g. "CB_Mute_05" gives 5.
            G_VolNr = CInt(Strings.Right(MyCheck.Name, 2))
            ' AutoCheck is off, so the click does not toggle the box; the requested state is the
            ' inverse of the stored mute, and the box is set from RENBELIX_Status again in
            ' Handle_PU_In_Volume.
            G_Mute_Checked = Not RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Mute(G_VolNr)

            Set_Mute_Text(MyCheck)


            ' Keeps the caption centred after Set_Mute_Text changes it.
            MyCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

            _Sync1_once_ = True
            Sync1(Param_Handler_te.e_In_Volume, IoC_te.e_In, G_VolNr, OLD_RENBELIX_Parameter_13_te.eParamInVolume, 0, Detailed_Parameter_te.e_In_EncVol_Mute)

        End If

    End Sub
    Private Sub RB_Comb_Click(sender As Object, e As System.EventArgs)

        If G_MasterRENBELIX > -1 Then


            Dim MyCheck As MyRadioButton_cross = CType(sender, MyRadioButton_cross)
            Dim NAme As String = MyCheck.Name

            Invalidate_Volume_Mute_changed(G_MasterRENBELIX)

            ' Names have the form "RB_Comb_ii_kk": characters 9 and 10 hold the input and the last
            ' two the combine row, e.g. "RB_Comb_03_02" gives input 3 and combine 2.
            G_VolNr = CInt(Mid(NAme, 9, 2))
            Dim NewCombine As Combine_e = CInt(Strings.Right(NAme, 2))
            ' Clicking the row that is already selected sends nothing.
            If Not RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Combine(G_VolNr) = NewCombine Then

                Combine_Index = NewCombine
                _Sync1_once_ = True
                Sync1(Param_Handler_te.e_In_Volume, IoC_te.e_In, G_VolNr, OLD_RENBELIX_Parameter_13_te.eParamInVolume, 0, Detailed_Parameter_te.e_In_EncVol_Combine)
                ' Status is updated after Sync1, so Sync1 still sees the old combine value in
                ' RENBELIX_Status.
                RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_Combine(G_VolNr) = NewCombine ' kept, as the on/off of UserC_Volume
            End If
        End If
    End Sub
    Private Sub CB_Volume_OnOff_Click(sender As Object, e As System.EventArgs)


        ' Sends the on/off change tagged with input 1, then reloads all inputs, which also shows
        ' or hides the window through Handle_Show.
        If G_MasterRENBELIX > -1 Then
            _Sync1_once_ = True
            Dim VolNr As Integer = 1
            Sync1(Param_Handler_te.e_In_Volume, IoC_te.e_In, VolNr, OLD_RENBELIX_Parameter_13_te.eParamInVolume, 0, Detailed_Parameter_te.e_In_EncVol_OnOff)
            Handle_PU_In_Volume(G_MasterRENBELIX, -1)
            Invalidate_Volume_Mute_changed(G_MasterRENBELIX)
        End If
    End Sub

    ''' <summary>
    ''' Wheel input has no effect on this window.
    ''' </summary>
    Public Overrides Sub MyMouseWheel(Direction As Integer)

    End Sub

    ''' <summary>
    ''' l_InNr -1 reloads inputs 1 to NrOfIn; any other value reloads only that input.
    ''' </summary>
    Public Sub Handle_PU_In_Volume(RENBELIXNr As Integer, l_InNr As Integer)
        Dim i1 As Integer = l_InNr
        Dim i2 As Integer = l_InNr

        ' The RC1 volume control is updated first, and Handle_Show may open this window, so the
        ' Visible test below sees the result.
        RC1.UC_Volume1.Handle_B_Volume_Control(RENBELIXNr)


        Handle_Show()

        If RENBELIXNr > -1 And Visible Then

            RC1.CB_std_MasterMute_Volume.Visible = G_RemoteControlOn_F
            Enabled = RENBELIX_Status(RENBELIXNr).d_bit_Encoder_Volume
            L_Enc_Poti.Text = "dB"

            If l_InNr = -1 Then
                i1 = 1
                i2 = RENBELIX_Status(RENBELIXNr).NrOfIn
            End If
            Dim MyLocked As Boolean
            For i = i1 To i2
                ' A locked input keeps showing its values, but its fader and mute button are
                ' disabled.
                MyLocked = RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(i) = Combine_e.e_EncVol_locked
                Set_Volume_Text(RENBELIXNr, i)
                TB_Volume(i).My_dB = RENBELIX_Status(RENBELIXNr).Volume_Encoder_dB(i)
                TB_Volume(i).Enabled = Not (MyLocked)
                TB_Volume(i).ForeColor = Color.Red
                CB_Mute(i).Checked = RENBELIX_Status(RENBELIXNr).Volume_Encoder_Mute(i)
                CB_Mute(i).Enabled = Not (MyLocked)
                Set_Mute_Text(CB_Mute(i))
                ' Status combine values index the radio row directly, so row k stands for
                ' Combine_e value k.
                RB_Comb(i, RENBELIX_Status(RENBELIXNr).Volume_Encoder_Combine(i)).Checked = True
            Next

        End If


    End Sub

    Public Overrides Sub Mouse_left_me()

        ' Collapses the overview link only when the current element is a channel-gain element.
        If My.Forms.RC1.UC_Overview1.Element_Name_Full.Contains("Ch_Gain") Then
            My.Forms.RC1.UC_Overview1.ChangeLinkWindowState(False)
        End If

    End Sub
    Public Overrides Sub Mouse_entered_me()

        ' The overview element name uses the two-digit main channel number, e.g. channel 3 gives
        ' "Ch_Gain_03".
        My.Forms.RC1.UC_Overview1.Element_Mouse_Enter("Ch_Gain_" + G_Main_ChNr.ToString("D2"), True)

    End Sub
    Public Sub Resize_UC_Volume()
        Dim RBNr(C_Max_Nr_Of_Combines - 1) As Integer
        Dim MyNr_Of_Combines As Integer


        RBNr(0) = 0
        RBNr(1) = 2
        RBNr(2) = 3
        RBNr(3) = 1
        If G_MasterRENBELIX > -1 Then
            ' No layout is done while the unit is answering from its bootloader.
            If RENBELIX_Status(G_MasterRENBELIX).Reply_from_Bootloader = False Then
                Dim MyNr_Of_Input As Integer = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
                Dim MyShift As Single = CSng(TB_Volume(1).Minimum / 2)

                My_Form_Header_Text = "Volume [dB]"

                ' Combine rows depend on the input count: 1 input gives 2 rows, 2 give 3, 4 give
                ' 4. Any other count shows a message and leaves MyNr_Of_Combines at 0, so group
                ' boxes and radio buttons are not placed.
                Select Case MyNr_Of_Input
                    Case 1
                        MyNr_Of_Combines = 2
                    Case 2
                        MyNr_Of_Combines = 3
                    Case 4
                        MyNr_Of_Combines = 4
                    Case Else
                        MsgBox("Encoder Volume unknown Nr of Inputs: " & MyNr_Of_Input)
                End Select

                Rand = 4
                TB_Width = 50
                TB_Heigth = 200

                L_Enc_Poti_Width = 1 * TB_Width
                L_End_Poti_Heigth = 35

                CB_Width = 45
                CB_Heigth = 30
                C_Width = 35
                C_Heigth = 20

                Element_Distance = 10
                TB_Top = 30

                Left_Margin_to_SB = 60

                RB_Width = 16
                RB_Heigth = 16

                GB_Width = 1 * 15
                GB_Heigth = (RB_Heigth) * MyNr_Of_Combines

                L_Comb_Heigth = 15


                ' Controls past G_NrOfAvailableInputs are hidden but are still positioned below.
                For j = 1 To 8

                    TB_Volume(j).Visible = CBool(j <= G_NrOfAvailableInputs)
                    L_Volume(j).Visible = CBool(j <= G_NrOfAvailableInputs)
                    CB_Mute(j).Visible = CBool(j <= G_NrOfAvailableInputs)
                    GB_Comb(j).Visible = CBool(j <= G_NrOfAvailableInputs)
                    TB_Volume(j).Visible = CBool(j <= G_NrOfAvailableInputs)

                    For k = 0 To C_Max_Nr_Of_Combines - 1
                        RB_Comb(j, k).Visible = CBool(j <= G_NrOfAvailableInputs)
                    Next

                Next
                Dim X2 As Integer
                Dim Y2 As Integer
                Dim TB_CB_Middle As Integer
                ' Column i starts at 60 + (i - 1) * 60; its label sits 15 px left of that and its
                ' fader 10 px right. For column 2 the label is at x 105 and the fader at x 130.
                For i = 1 To 8


                    ' Y2 stacks each column from the top: label at 30, fader at 75, mute at 285
                    ' and group box at 325. With 4 combine rows the group is 64 high, which ends
                    ' Y2 at 399, the form height.
                    Y2 = TB_Top
                    L_Volume(i).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    L_Volume(i).Size = New System.Drawing.Size(L_Enc_Poti_Width + 20, L_End_Poti_Heigth)
                    L_Volume(i).Location = New System.Drawing.Point(Left_Margin_to_SB + (i - 1) * (TB_Width + Element_Distance) - 15, Y2)
                    Y2 = Y2 + (L_End_Poti_Heigth + Element_Distance)




                    TB_Volume(i).Size = New System.Drawing.Size(TB_Width, TB_Heigth)
                    TB_Volume(i).Location = New System.Drawing.Point(Left_Margin_to_SB + (i - 1) * (TB_Width + Element_Distance) + 10, Y2)
                    TB_Volume(i).TickStyle = TickStyle.Both
                    TB_Volume(i).TickFrequency = 0

                    Y2 = Y2 + (TB_Heigth + Element_Distance)

                    ' Centre point shared by mute and group box. For column 2 it is 130 + 25 - 10
                    ' = 145, so the 45 px mute button starts at CInt(122.5) = 122.
                    TB_CB_Middle = CInt(TB_Volume(i).Location.X + TB_Width / 2 - 10)
                    CB_Mute(i).Size = New System.Drawing.Size(CB_Width, CB_Heigth)
                    CB_Mute(i).Location = New System.Drawing.Point(CInt(TB_CB_Middle - CB_Width / 2), Y2)
                    Y2 = Y2 + (CB_Heigth + Element_Distance)

                    If MyNr_Of_Combines > 0 Then

                        GB_Comb(i).Size = New System.Drawing.Size(GB_Width, GB_Heigth)
                        GB_Comb(i).Location = New System.Drawing.Point(CInt(TB_CB_Middle - GB_Width / 2), Y2)

                        Y2 = Y2 + (GB_Heigth + Element_Distance)

                        For k = 0 To MyNr_Of_Combines - 1


                            RB_Comb(i, k).Size = New System.Drawing.Size(RB_Width, RB_Heigth)
                            ' Radio buttons are placed inside the group box, one row of 16 px per
                            ' combine value.
                            RB_Comb(i, k).Location = New System.Drawing.Point(0, k * RB_Heigth)

                        Next
                    End If
                Next
                ' Form width follows the right edge of the label of the last input. With 4 inputs
                ' that is 225 + 70 = 295, plus 20 margin at the end gives 315.
                X2 = L_Volume(MyNr_Of_Input).Location.X + L_Volume(MyNr_Of_Input).Size.Width
                L_Enc_Poti.Size = New System.Drawing.Size(Left_Margin_to_SB - Element_Distance, L_End_Poti_Heigth)
                L_Enc_Poti.Location = New System.Drawing.Point(Element_Distance, L_Volume(1).Location.Y + 5)

                L_Mute.Size = New System.Drawing.Size(Left_Margin_to_SB - Element_Distance, L_End_Poti_Heigth)
                L_Mute.Location = New System.Drawing.Point(Element_Distance, CB_Mute(1).Location.Y - 2)

                Dim TopOffset As Integer
                Dim HeigthDif As Integer
                Dim TB_ValueATZeroDB As Single
                Dim YValue As Integer

                ' Each scale label is placed by its fader position as a fraction f of the lookup
                ' length, at y = 80 + 172 * (1 - f) for the fader at y 75 and 200 high. f = 1
                ' gives 80, and f = 0.5 gives 166.
                TopOffset = CInt(TB_Volume(1).Size.Height - 28)

                HeigthDif = TB_Volume(1).Location.Y + 5


                For i = 1 To C_NrOf_Labels
                    L_dB(i).Size = New System.Drawing.Size(25, 17)
                    TB_ValueATZeroDB = TB_Volume(1).Get_Index_from_dB(A_Levels.dB_Values(i - 1))
                    TB_ValueATZeroDB /= A_Levels.In_Volume_dB_Lookup.Length
                    YValue = CInt(TopOffset * (1 - CSng(TB_ValueATZeroDB)))
                    L_dB(i).Location = New System.Drawing.Point(Element_Distance, HeigthDif + YValue)
                Next

                For i = 0 To C_Max_Nr_Of_Combines - 1
                    If i < MyNr_Of_Combines Then
                        L_Comb(i).Visible = True
                        L_Comb(i).Size = New System.Drawing.Size(Left_Margin_to_SB - Element_Distance, L_Comb_Heigth)
                        ' Captions line up with the radio rows of input 1's group box; rows beyond
                        ' the current combine count are hidden.
                        L_Comb(i).Location = New System.Drawing.Point(Element_Distance, GB_Comb(1).Location.Y + i * RB_Heigth)
                    Else
                        L_Comb(i).Visible = False
                    End If
                Next
                ' With G_RENBELIX23, fader 3 is always shown and runs from -12 to 12; otherwise it gets
                ' back the 0 to 59 range set at init.
                If G_RENBELIX23 Then
                    X2 = X2 + 50
                    L_Volume(3).Visible = True
                    TB_Volume(3).Visible = True
                    TB_Volume(3).Maximum = 12
                    TB_Volume(3).Minimum = -12
                    RB_Comb(3, 0).Checked = True

                Else
                    TB_Volume(3).Maximum = 59
                    TB_Volume(3).Minimum = 0
                End If

                X2 = X2 + 2 * Element_Distance
                Me.Size = New System.Drawing.Size(X2, Y2)
                ' The size is also stored in MyForm_Size for the base form.
                MyForm_Size = Me.Size

                Me.Invalidate()
            End If

        End If

    End Sub
    Public Sub PU_In_Volume_Init()

        If G_MasterRENBELIX > -1 Then
            ' Holds the master's input count, or the full 4 when no master is selected.
            Nr_Of_Combines = RENBELIX_Status(G_MasterRENBELIX).NrOfIn
        Else
            Nr_Of_Combines = C_Max_Nr_Of_Combines
        End If

        L_Enc_Poti_Width = 1 * 20
        L_End_Poti_Heigth = 35


        TB_Width = 20
        TB_Heigth = 150

        Element_Distance = 5

        ' The arrays are redimensioned here, before any control is created in them.
        ReDim RB_Comb(8, C_Max_Nr_Of_Combines - 1)
        ReDim L_Comb(C_Max_Nr_Of_Combines - 1)

        For i = 1 To 8
            TB_Volume(i) = New MyTrackBar
            TB_Volume(i).AutoSize = False

            TB_Volume(i).LargeChange = 1
            TB_Volume(i).SmallChange = 1
            ' Maximum is raised before Value is set, so 59 lies inside the range when it is
            ' assigned.
            TB_Volume(i).Maximum = 59
            TB_Volume(i).Value = 59
            TB_Volume(i).Minimum = 0

            TB_Volume(i).TickStyle = TickStyle.None
            ' The two-digit suffix is needed: the handlers read the input number from the last two
            ' characters of the name.
            TB_Volume(i).Name = "TB_Volume_" + i.ToString("D2")
            TB_Volume(i).Orientation = Orientation.Vertical
            TB_Volume(i).TabIndex = i
            Me.Controls.Add(TB_Volume(i))

            L_Volume(i) = New Label
            L_Volume(i).Name = "L_Volume_" + i.ToString("D2")
            L_Volume(i).Text = "-- dB"
            L_Volume(i).Font = A_Colors.Font_20
            L_Volume(i).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            Me.Controls.Add(L_Volume(i))
            A_Colors.Dark_Label(L_Volume(i))

            CB_Mute(i) = New MyCheckBox
            CB_Mute(i).Name = "CB_Mute_" + i.ToString("D2")
            CB_Mute(i).My_Text = "Mute"
            CB_Mute(i).Appearance = Appearance.Button
            CB_Mute(i).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            ' With AutoCheck off a click does not toggle the box; the checked state comes only
            ' from Handle_PU_In_Volume.
            CB_Mute(i).AutoCheck = False
            CB_Mute(i).FlatStyle = FlatStyle.Flat
            CB_Mute(i).Use_Normal_Enabled = True
            CB_Mute(i).My_Enabled = True
            Me.Controls.Add(CB_Mute(i))

            GB_Comb(i) = New GroupBox
            GB_Comb(i).Name = "GB_Comb_" + i.ToString("D2")
            GB_Comb(i).ForeColor = A_Colors.Dark_220
            Me.Controls.Add(GB_Comb(i))


            For k = 0 To C_Max_Nr_Of_Combines - 1
                RB_Comb(i, k) = New MyRadioButton_cross
                RB_Comb(i, k).Name = "RB_Comb_" + i.ToString("D2") + "_" + k.ToString("D2")
                ' Radio buttons have no WithEvents fields, so their Click handler is attached
                ' here.
                AddHandler RB_Comb(i, k).Click, AddressOf RB_Comb_Click
                GB_Comb(i).Controls.Add(RB_Comb(i, k))
            Next


        Next

        For i = 1 To C_NrOf_Labels
            L_dB(i) = New Label
            L_dB(i).Name = "L_Volume_" + i.ToString("D2")

            ' Values of -100 or below are shown as "off", the same limit as FormatGain.
            L_dB(i).Text = CStr(IIf(CDbl(A_Levels.dB_Values(i - 1)) <= -100, "off", A_Levels.dB_Values(i - 1)))
            L_dB(i).TextAlign = System.Drawing.ContentAlignment.MiddleRight

            Me.Controls.Add(L_dB(i))
            A_Colors.Dark_Label(L_dB(i))
        Next
        L_Enc_Poti = New Label
        L_Enc_Poti.Name = "L_Enc_Poti"
        L_Enc_Poti.Text = "Enc"
        L_Enc_Poti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(L_Enc_Poti)
        A_Colors.Dark_Label(L_Enc_Poti)

        L_Mute = New Label
        L_Mute.Name = "L_Mute"
        L_Mute.Text = "Mute"
        L_Mute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(L_Mute)
        A_Colors.Dark_Label(L_Mute)


        For i = 0 To C_Max_Nr_Of_Combines - 1

            L_Comb(i) = New Label
            L_Comb(i).Name = "L_Combine_" + i.ToString("D2")
            L_Comb(i).Text = Combine_Name(i)
            L_Comb(i).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.Controls.Add(L_Comb(i))
            A_Colors.Dark_Label(L_Comb(i))
        Next


        ' Assigning the WithEvents fields attaches the Handles clauses, so fader, mute and label
        ' events reach this form only after these lines.
        TB_Volume_1 = TB_Volume(1)
        TB_Volume_2 = TB_Volume(2)
        TB_Volume_3 = TB_Volume(3)
        TB_Volume_4 = TB_Volume(4)
        TB_Volume_5 = TB_Volume(5)
        TB_Volume_6 = TB_Volume(6)
        TB_Volume_7 = TB_Volume(7)
        TB_Volume_8 = TB_Volume(8)

        L_Volume_1 = L_Volume(1)
        L_Volume_2 = L_Volume(2)
        L_Volume_3 = L_Volume(3)
        L_Volume_4 = L_Volume(4)
        L_Volume_5 = L_Volume(5)
        L_Volume_6 = L_Volume(6)
        L_Volume_7 = L_Volume(7)
        L_Volume_8 = L_Volume(8)


        CB_Mute_1 = CB_Mute(1)
        CB_Mute_2 = CB_Mute(2)
        CB_Mute_3 = CB_Mute(3)
        CB_Mute_4 = CB_Mute(4)
        CB_Mute_5 = CB_Mute(5)
        CB_Mute_6 = CB_Mute(6)
        CB_Mute_7 = CB_Mute(7)
        CB_Mute_8 = CB_Mute(8)

        For i = 1 To 8
            CB_Mute(i).FlatAppearance.BorderSize = 0
            CB_Mute(i).My_UnChecked_BackColor = A_Colors.Dark_80
            CB_Mute(i).My_Checked_BackColor = A_Colors.Color_Mute
            CB_Mute(i).My_Disabled_Unchecked_BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
            CB_Mute(i).My_Disabled_Checked_BackColor = A_Colors.Dark_70
            ' Sets the colours for all four checked/enabled states and applies them at once with
            ' Set_Color.
            CB_Mute(i).Use_Checked_for_Not_Cheched_BackColor = True
            CB_Mute(i).Set_Color()
        Next

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        A_Colors.Dark_MyForm(Me)


        IoC = IoC_te.e_In
        ' Header colour depends on whether dark mode is active.
        My_Form_Header_Color = CType(IIf(A_Colors.Is_Dark_Mode, A_Colors.Dark_Header_Color_Orange, A_Colors.NotDark_Brown), System.Drawing.Color)

        ' The window docks against RC1, shows the top-most button and hides the close button.
        My_Dock_Form = My.Forms.RC1
        My_Button_TopMost_is_Visible = True
        My_Button_Close_is_Visible = False

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        PU_In_Volume_Init()


    End Sub
End Class
