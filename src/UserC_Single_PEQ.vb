''' <summary>
''' A WinForms user control that shows and edits one parametric EQ filter held in a
''' Class_Single_Filter: an on/off toggle, a type button, and text boxes for frequency, gain and Q.
''' Init_SingleEQ binds the filter object, and Set_All copies its values into the controls; edits
''' from Enter or the mouse wheel are clamped, written back into that same object, and echoed to the
''' text box. Each write raises the shared _Sync1_once_ flag, and when the control sits in a group
''' setup filter bank it asks that parent to redraw its graph for this filter number. Mouse-enter
''' handlers tell the graph and the mouse-move handler which filter and parameter is under the
''' pointer.
''' </summary>
Public Class UserC_Single_PEQ

    Public Parent_MyForm As MyForm
    Public Parent_UC_EQ_Bank As UserC_PEQ_Bank
    Public IoC As A_Communication.IoC_te
    Public IoC_Nr As A_Communication.IoC_Nr_te
    Public isGroup As Boolean
    ''' <summary>
    ''' Characters accepted by the KeyPress handlers besides Backspace; both comma and dot are
    ''' allowed, so Single.TryParse reads the text with the current culture's separator.
    ''' </summary>
    Const Vorgabe = "0123456789,-."
    Public P_Class_Single_Filter As Class_Single_Filter
    Dim FormSize As New Size(96, 135)
    Dim FiNr As Integer
    ''' <summary>
    ''' When True, the on/off Click handler ignores the click; Init_SingleEQ raises it while it sets
    ''' up the controls.
    ''' </summary>
    Public DoNotFire

    ''' <summary>
    ''' Bounds and step used by the frequency stepping in
    ''' IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview; they are not
    ''' the filter's own Fc_Minimum and Fc_Maximum. TB_Q_MouseWheel reuses Increment as its Q step.
    ''' </summary>
    Dim Maximum As Decimal = 20000
    Dim Minimum As Decimal = 20
    Dim Increment As Decimal = 1

    ''' <summary>
    ''' Paired tables for frequency stepping: a value below Fw(i) moves by Inc(i), so the step grows
    ''' with frequency, for example 1 below 50, 20 between 500 and 2000, and 250 up to 24000.
    ''' </summary>
    Shared Fw As Decimal() = {0, 50, 200, 350, 500, 2000, 3500, 5000, 10000, 24000}
    Shared Inc As Decimal() = {0, 1, 2, 5, 10, 20, 50, 100, 200, 250}

    ''' <summary>
    ''' Wheel entry point for callers outside the control; it acts only while the filter is on and
    ''' always steps frequency, then redraws the group graph, because the stepping helper itself
    ''' does not.
    ''' </summary>
    Public Sub MyMouseWheel(ByVal Direction As Integer)
        If P_Class_Single_Filter.Filter_OnOff Then
            If Not Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then
                Exit Sub
            End If
            IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(Direction, P_Class_Single_Filter.Fc____Single, TB_Fc)
            If Not IsNothing(Parent_UC_EQ_Bank) Then
                If Not IsNothing(Parent_UC_EQ_Bank.Parent_Group_Setup_Filter) Then
                    Parent_UC_EQ_Bank.Parent_Group_Setup_Filter.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
                End If
            End If
            If Not TB_Fc.Focused Then
                TB_Fc.Focus()
            End If
        End If
    End Sub

    Private Sub B_Type_Click(sender As Object, e As EventArgs) Handles B_Type.Click
        Dim Form As Form
        If B_Type.My_Enabled Then
            ' The header color follows the side: goldenrod for inputs, olive drab otherwise,
            ' matching the on/off toggle.
            SW_EQ_Types.My_Form_Header_Color = IIf(IoC = IoC_te.e_In, Color_Goldenrod, Color_OliveDrab)
            If Not IsNothing(Parent_MyForm) Then
                Parent_MyForm.ChildIsOpen()
            End If
            SW_EQ_Types.MyParentForm = Parent_MyForm
            ' Set before Open so the types window can populate itself without reacting to its own
            ' changes.
            SW_EQ_Types.DoNotFire = True
            SW_EQ_Types.Open(P_Class_Single_Filter, FiNr, Me)
        End If
    End Sub

    Public Sub Set_SingleEQ_Color()
    End Sub
    ''' <summary>
    ''' Refreshes the three value boxes from the filter, rounded to each parameter's decimal places,
    ''' and puts TB_Q back at a fixed position.
    ''' </summary>
    Public Sub Set_TB_Fc_Text()
        TB_Fc.Text = Math.Round(P_Class_Single_Filter.Fc____Single, P_Class_Single_Filter.Fc_DecimalPlaces)
        TB_Gain.Text = Math.Round(P_Class_Single_Filter.Gain__Single, P_Class_Single_Filter.Gain_DecimalPlaces)
        TB_Q.Text = Math.Round(P_Class_Single_Filter.Q_____Single, P_Class_Single_Filter.Q_DecimalPlaces)
        Dim P = TB_Q.Location
        Dim S = TB_Q.Size
        Dim F = Me.Size
        TB_Q.Location = New Point(35, 103)

    End Sub

    Public Sub Set_SingleEQ_Text()
        ' Produces a label such as "E3: on" from the filter number and the toggle state.
        CB_EQ_OnOff.My_Text = "E" & FiNr & ": " & IIf(CB_EQ_OnOff.Checked, "on", "off")
        CB_EQ_OnOff.Invalidate()
        B_Type.My_Text = FilterEQ_Names(P_Class_Single_Filter.Type___Index)
        TB_Fc.Text = Math.Round(P_Class_Single_Filter.Fc____Single, P_Class_Single_Filter.Fc_DecimalPlaces)
        TB_Q.Text = Math.Round(P_Class_Single_Filter.Q_____Single, P_Class_Single_Filter.Q_DecimalPlaces)
        TB_Gain.Text = Math.Round(P_Class_Single_Filter.Gain__Single, P_Class_Single_Filter.Gain_DecimalPlaces)
        If IoC = IoC_te.e_In Then
        End If

    End Sub

    ''' <summary>
    ''' Controls are enabled only while the filter is on. Visibility is reset to shown first so that
    ''' switching type brings back fields an earlier type hid; the type text then hides fields:
    ''' "Shelv" hides Q, "Allpass" hides gain and Q, "VariQ" hides gain.
    ''' </summary>
    Public Sub Set_SingleEQ_OnOff_Visible()
        Dim On_Visible As Boolean = CB_EQ_OnOff.Checked
        B_Type.My_Enabled = On_Visible
        TB_Fc.Enabled = On_Visible
        TB_Q.Enabled = On_Visible
        TB_Gain.Enabled = On_Visible
        L_Fc.Enabled = On_Visible
        L_Q.Enabled = On_Visible
        L_Gain.Enabled = On_Visible
        TB_Gain.Visible = True
        L_Gain.Visible = True
        TB_Q.Visible = True
        L_Q.Visible = True

        If InStr(B_Type.My_Text, "Shelv") Then
            TB_Q.Visible = False
            L_Q.Visible = False
        End If
        If InStr(B_Type.My_Text, "Allpass") Then
            TB_Gain.Visible = False
            L_Gain.Visible = False
            TB_Q.Visible = False
            L_Q.Visible = False
        End If
        If InStr(B_Type.My_Text, "VariQ") Then
            TB_Gain.Visible = False
            L_Gain.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads every control from the bound filter and does nothing if no filter is bound yet; the
    ''' limit helper also calls it to undo a refused edit.
    ''' </summary>
    Public Sub Set_All()
        If Not IsNothing(P_Class_Single_Filter) Then
            CB_EQ_OnOff.Checked = P_Class_Single_Filter.Filter_OnOff
            Set_SingleEQ_Text()
            Set_SingleEQ_Color()
            Set_SingleEQ_OnOff_Visible()
        End If
    End Sub

    ''' <summary>
    ''' FiNr is assigned before Set_All because the toggle label is built from it; DoNotFire stays
    ''' True for the whole setup.
    ''' </summary>
    Public Sub Init_SingleEQ(P_SingleEQ As Class_Single_Filter, _IoC As IoC_te, _EQ_Nr As Byte)
        DoNotFire = True
        P_Class_Single_Filter = P_SingleEQ
        IoC = _IoC
        CB_EQ_OnOff.Checked = P_Class_Single_Filter.Filter_OnOff
        CB_EQ_OnOff.My_Checked_BackColor = IIf(IoC = IoC_te.e_In, Color_Goldenrod, Color_OliveDrab)
        CB_EQ_OnOff.Set_Color()
        FiNr = _EQ_Nr
        Set_All()
        DoNotFire = False
    End Sub

    Private Sub TB_MouseEnter(sender As Object, e As EventArgs) Handles TB_Fc.MouseEnter, TB_Gain.MouseEnter, TB_Q.MouseEnter

        Me.ParentForm.Refresh()

    End Sub
    ''' <summary>
    ''' Shared commit path for typed entries and gain and Q wheel steps. If the password check
    ''' fails, the controls are reloaded from the filter so the rejected text disappears. Otherwise
    ''' the value is clamped, for example Q 25 with Q_Maximum 20 becomes 20. The sync flag is
    ''' raised, the value goes into TargetValue (a member of P_Class_Single_Filter), and the rounded
    ''' value is shown. The group graph is redrawn and the box is selected again for the next entry.
    ''' </summary>
    Private Sub Limit_Set_Value_And_Show_SelectAll_Text_And_Refresh_Overview(Value As Decimal, ByRef TargetValue As Decimal, Maximum As Decimal, Minimum As Decimal, DecimalPlaces As Integer, TB As TextBox)
        If Not Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then
            Set_All()
            Exit Sub
        End If

        If Value < Minimum Then
            Value = Minimum
        ElseIf Value > Maximum Then
            Value = Maximum
        End If

        _Sync1_once_ = True
        TargetValue = Value
        TB.Text = Math.Round(Value, DecimalPlaces)

        If Not IsNothing(Parent_UC_EQ_Bank) Then
            If Not IsNothing(Parent_UC_EQ_Bank.Parent_Group_Setup_Filter) Then
                Parent_UC_EQ_Bank.Parent_Group_Setup_Filter.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
            End If
        End If

        TB.SelectAll()
        TB.Focus()

    End Sub


    Private Sub TB_Q_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_Q.KeyPress
        ' Enter (char 13) commits the typed text; text that does not parse is left in place and
        ' the filter keeps its value. Any other key outside Vorgabe and Backspace (char 8) is
        ' swallowed.
        If e.KeyChar = Convert.ToChar(13) Then
            Dim RetVal As Single
            If Single.TryParse(TB_Q.Text, RetVal) Then
                Limit_Set_Value_And_Show_SelectAll_Text_And_Refresh_Overview(New Decimal(RetVal), P_Class_Single_Filter.Q_____Single, P_Class_Single_Filter.Q_Maximum, P_Class_Single_Filter.Q_Minimum, P_Class_Single_Filter.Q_DecimalPlaces, TB_Q)
            End If
            TB_Fc.SelectAll()
            e.Handled = True
        ElseIf Not (Vorgabe.Contains(e.KeyChar) Or e.KeyChar = Convert.ToChar(8)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Steps Q by 0.1 per wheel notch. For VariQ types the direction is reversed, and below 1 the
    ''' step drops to 0.02 with two decimals. For example, Q 1.0 with the wheel forward gives sign
    ''' -1, step 0.02 and 0.98; wheel back from 0.98 gives 1.00; wheel back from 1.0 gives 1.1.
    ''' VariQ above 1 with sign -1 matches no branch, so the 0.1 step and the current decimal places
    ''' remain.
    ''' </summary>
    Private Sub TB_Q_MouseWheel(sender As Object, e As MouseEventArgs) Handles TB_Q.MouseWheel

        Dim sign As Integer = Math.Sign(e.Delta)
        Increment = 0.1D

        If P_Class_Single_Filter.Type____Name.Contains("VariQ") Then
            sign = sign * -1
            If P_Class_Single_Filter.Q_____Single <= 1 And sign = -1 Then
                P_Class_Single_Filter.Q_DecimalPlaces = 2
                Increment = 0.02D
            ElseIf P_Class_Single_Filter.Q_____Single < 1 And sign = 1 Then
                P_Class_Single_Filter.Q_DecimalPlaces = 2
                Increment = 0.02D
            ElseIf P_Class_Single_Filter.Q_____Single >= 1 And sign = 1 Then
                P_Class_Single_Filter.Q_DecimalPlaces = 1
                Increment = 0.1D
            End If

        End If

        ' Tells the main graph which parameter and filter are being changed before the value is
        ' committed.
        G_Winkel_Parameter = e_FPT.Q
        Main_Graph_AoA.Graph.G_FilterNr = P_Class_Single_Filter.FiNr
        Limit_Set_Value_And_Show_SelectAll_Text_And_Refresh_Overview(P_Class_Single_Filter.Q_____Single + Increment * sign, P_Class_Single_Filter.Q_____Single, P_Class_Single_Filter.Q_Maximum, P_Class_Single_Filter.Q_Minimum, P_Class_Single_Filter.Q_DecimalPlaces, TB_Q)
    End Sub
    Public Function Get_Single_from_Text(ByRef Value As Single, Text As String) As Boolean
    End Function
    Private Sub TB_Gain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_Gain.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            Dim RetVal As Single
            If Single.TryParse(TB_Gain.Text, RetVal) Then
                Limit_Set_Value_And_Show_SelectAll_Text_And_Refresh_Overview(New Decimal(RetVal), P_Class_Single_Filter.Gain__Single, P_Class_Single_Filter.Gain_Maximum, P_Class_Single_Filter.Gain_Minimum, P_Class_Single_Filter.Gain_DecimalPlaces, TB_Gain)
            End If
            TB_Fc.SelectAll()
            e.Handled = True
        ElseIf Not (Vorgabe.Contains(e.KeyChar) Or e.KeyChar = Convert.ToChar(8)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Steps gain by 0.1 per notch; G_Scroll_Direction can reverse the wheel direction.
    ''' </summary>
    Private Sub TB_Gain_MouseWheel(sender As Object, e As MouseEventArgs) Handles TB_Gain.MouseWheel
        Dim sign As Integer = Math.Sign(e.Delta) * G_Scroll_Direction
        G_Winkel_Parameter = e_FPT.Gain_EQ
        Main_Graph_AoA.Graph.G_FilterNr = P_Class_Single_Filter.FiNr
        Limit_Set_Value_And_Show_SelectAll_Text_And_Refresh_Overview(P_Class_Single_Filter.Gain__Single + 0.1 * sign, P_Class_Single_Filter.Gain__Single, P_Class_Single_Filter.Gain_Maximum, P_Class_Single_Filter.Gain_Minimum, P_Class_Single_Filter.Gain_DecimalPlaces, TB_Gain)
    End Sub
    Private Sub TB_Fc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_Fc.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            Dim RetVal As Single
            If Single.TryParse(TB_Fc.Text, RetVal) Then
                Limit_Set_Value_And_Show_SelectAll_Text_And_Refresh_Overview(New Decimal(RetVal), P_Class_Single_Filter.Fc____Single, P_Class_Single_Filter.Fc_Maximum, P_Class_Single_Filter.Fc_Minimum, P_Class_Single_Filter.Fc_DecimalPlaces, TB_Fc)
            End If
            TB_Fc.SelectAll()
            e.Handled = True
        ElseIf Not (Vorgabe.Contains(e.KeyChar) Or e.KeyChar = Convert.ToChar(8)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Frequency wheel steps are checked against the password here, because the stepping helper
    ''' does not check; the group graph is redrawn afterwards for the same reason.
    ''' </summary>
    Private Sub TB_Fc_MouseWheel(sender As Object, e As MouseEventArgs) Handles TB_Fc.MouseWheel
        If Not Handle_Password(e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then
            Exit Sub
        End If
        Dim sign = Math.Sign(e.Delta) * G_Scroll_Direction
        G_Winkel_Parameter = e_FPT.Fc
        Main_Graph_AoA.Graph.G_FilterNr = P_Class_Single_Filter.FiNr
        IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(sign, P_Class_Single_Filter.Fc____Single, TB_Fc)

        If Not IsNothing(Parent_UC_EQ_Bank) Then
            If Not IsNothing(Parent_UC_EQ_Bank.Parent_Group_Setup_Filter) Then
                Parent_UC_EQ_Bank.Parent_Group_Setup_Filter.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves Value one step along the Fw/Inc table without crossing a threshold. Tracing with Sign
    ''' +1: 1000 lies below Fw(5)=2000 and becomes 1020. 1990 would overshoot 2000, so it stops at
    ''' 2000. Exactly 2000 takes the next band's step and gives 2050. With Sign -1, 2000 gives 1980,
    ''' and 510 would fall below 500, so it stops at 500. Values above 24000 match no entry and stay
    ''' unchanged.
    ''' </summary>
    Public Shared Sub Get_New_Inc_And_Dec(ByRef Value As Decimal, ByVal Sign As Integer)
        'Error Value muss immer größer 0 sein, Minus kann nicht dekrementiert werden
        For i = 0 To UBound(Fw)
            If Value < Fw(i) Then
                If Sign > 0 And Value + Inc(i) * Sign > Fw(i) Then
                    Value = Fw(i)
                ElseIf Sign < 0 And Value + Inc(i) * Sign < Fw(i - 1) Then
                    Value = Fw(i - 1)
                Else
                    Value = Value + Inc(i) * Sign
                End If
                Exit For
            ElseIf Value = Fw(i) Then
                If Sign > 0 Then
                    Value = Value + Inc(i + 1)
                Else
                    Value = Value - Inc(i)
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works on a copy so the clamp to the class Minimum and Maximum (20 to 20000) happens before
    ''' the filter sees the value. For example, 20 stepped down gives 19, which is clamped back to
    ''' 20. The shown text is always rounded to whole numbers.
    ''' </summary>
    Private Sub IncDec_Set_Value_And_GetNewIncrement_And_Show_SelectAll_Text_And_Refr_Overview(sign As Integer, ByRef TargetValue As Decimal, TB As TextBox)

        Dim NewTargetValue As Decimal = TargetValue
        Get_New_Inc_And_Dec(NewTargetValue, sign)

        If NewTargetValue < Minimum Then
            NewTargetValue = Minimum
        ElseIf NewTargetValue > Maximum Then
            NewTargetValue = Maximum
        End If

        _Sync1_once_ = True
        TargetValue = NewTargetValue
        TB.Text = Math.Round(NewTargetValue, 0)

        TB.SelectAll()
        TB.Focus()

    End Sub

    ''' <summary>
    ''' Wired to Click rather than CheckedChanged. The handler flips Checked itself, and every later
    ''' step reads the flipped state. Outside a group, the main graph is told to show this filter,
    ''' or 0 when it is switched off, and the overview is refreshed. The filter's on/off state is
    ''' then stored, the sync flag is raised, and enabling, visibility and the label are updated.
    ''' </summary>
    Private Sub CB_OnOff_CheckedChanged(sender As Object, e As EventArgs) Handles CB_EQ_OnOff.Click

        Dim BS As MyButton = B_Type
        Enabled = True
        If Not DoNotFire Then
            sender.Checked = Not sender.Checked

            If Not isGroup Then
                RC1.UC_Graph1.SingleEQDemandsGraph(IIf(CB_EQ_OnOff.Checked, FiNr, 0), False, Global_1_InputOrChannel, e_FPT.MeNothing)
            End If

            If Not isGroup Then
                RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, True)
            End If

            _Sync1_once_ = True
            P_Class_Single_Filter.Filter_OnOff = CB_EQ_OnOff.Checked
            Set_SingleEQ_OnOff_Visible()
            Set_SingleEQ_Color()

            CB_EQ_OnOff.My_Text = "E" & FiNr & ": " & IIf(CB_EQ_OnOff.Checked, "on", "off")

            If Not IsNothing(Parent_UC_EQ_Bank) Then
                If Not IsNothing(Parent_UC_EQ_Bank.Parent_Group_Setup_Filter) Then
                    Parent_UC_EQ_Bank.Parent_Group_Setup_Filter.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reacts only when the parent form's title matches the currently selected side ("In" for
    ''' inputs, "Ch" for channels). It maps the control under the pointer to the parameter it edits;
    ''' the type is reported only while the filter is on. It then registers this filter number with
    ''' the mouse-move handler. Before Windows 10 the wheel goes to the focused control, so the text
    ''' boxes take focus on entry. In a group setup, the group graph is also pointed at this filter.
    ''' </summary>
    Private Sub UC_SingleEQ_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter, L_Gain.MouseEnter, L_Fc.MouseEnter, L_Q.MouseEnter, TB_Gain.MouseEnter, TB_Fc.MouseEnter, TB_Q.MouseEnter, B_Type.MouseEnter, CB_EQ_OnOff.MouseEnter
        Dim FPT As e_FPT = e_FPT.MeNothing
        If Not IsNothing(Parent_MyForm) Then
            If (Parent_MyForm.Text.Contains("In") And Global_1_InputOrChannel = IoC_te.e_In) Or (Parent_MyForm.Text.Contains("Ch") And Global_1_InputOrChannel = IoC_te.e_Ch) Then

                If sender Is TB_Fc Then
                    FPT = e_FPT.Fc
                    If G_Windows_Version < 10 Then sender.Focus()
                ElseIf sender Is TB_Gain Then
                    FPT = e_FPT.Gain_EQ
                    If G_Windows_Version < 10 Then sender.Focus()
                ElseIf sender Is TB_Q Then
                    FPT = e_FPT.Q
                    If G_Windows_Version < 10 Then sender.Focus()
                ElseIf (sender Is CB_EQ_OnOff Or sender Is B_Type) And CB_EQ_OnOff.Checked Then
                    FPT = e_FPT.Type
                End If

                A_MouseMove_Handler.Register_Window(Parent_MyForm, A_MouseMove_Handler.Win_Name_Nr_e.e_Win_Names_nothing, FiNr, A_MouseMove_Handler.Event_e.e_Enter, FPT)
            End If
        End If

        If Not IsNothing(Parent_UC_EQ_Bank) Then
            If Not IsNothing(Parent_UC_EQ_Bank.Parent_Group_Setup_Filter) Then
                Parent_UC_EQ_Bank.Parent_Group_Setup_Filter.P_UserC_Graph.Set_FilterEQ_Nr(FiNr)
                Parent_UC_EQ_Bank.Parent_Group_Setup_Filter.P_UserC_Graph.Set_EQ_Line_and_Lable_Attributes(-1, UserC_Graph.IsSelected_e.is_nothing)
                If G_Windows_Version < 10 Then sender.Focus()
            End If
        End If

    End Sub


    Private Sub UC_SingleEQ_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, L_Gain.MouseLeave, L_Fc.MouseLeave, L_Q.MouseLeave, TB_Gain.MouseLeave, TB_Fc.MouseLeave, TB_Q.MouseLeave, B_Type.MouseLeave, CB_EQ_OnOff.MouseLeave
        If Not IsNothing(Parent_MyForm) Then
            If (Parent_MyForm.Text.Contains("In") And Global_1_InputOrChannel = IoC_te.e_In) Or (Parent_MyForm.Text.Contains("Ch") And Global_1_InputOrChannel = IoC_te.e_Ch) Then
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the dark color scheme; the toggle's checked color follows IoC. The control's size is
    ''' derived from TB_Q, the lowest field.
    ''' </summary>
    Sub Init_Color()
        BackColor = Dark_48_Button_Back_Enabled
        Init_Color_Sceme_in_Controls_for_Labels(Me.Controls)
        CB_EQ_OnOff.My_Checked_BackColor = IIf(IoC = IoC_te.e_In, Color_Goldenrod, Color_OliveDrab)
        CB_EQ_OnOff.My_UnChecked_BackColor = Dark_70
        CB_EQ_OnOff.FlatAppearance.BorderSize = 0
        CB_EQ_OnOff.My_Checked_BorderColor = Dark_48_Button_Back_Enabled
        CB_EQ_OnOff.My_UnChecked_BorderColor = Dark_48_Button_Back_Enabled
        CB_EQ_OnOff.Use_Checked_for_Not_Cheched_BackColor = True
        CB_EQ_OnOff.Set_Color()

        B_Type.My_Disabled_BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
        B_Type.My_Disabled_ForeColor = Dark_150_Button_Fore_Disabled
        B_Type.FlatAppearance.BorderSize = 0
        B_Type.Use_Normal_Enabled = False
        B_Type.My_BackColor = Dark_150_Button_Fore_Disabled
        B_Type.My_ForeColor = Dark_220
        B_Type.Set_Color()

        Size = New Size(Get_X(TB_Q), TB_Q.Top + 16)

    End Sub

    Private Sub UC_SingleEQ_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub


    ''' <summary>
    ''' IoC and isGroup are set before Init_Color because the toggle color depends on IoC.
    ''' </summary>
    Sub New(_IoC As IoC_te, _IsGroup As Boolean)
        ' This call is required by the designer.  
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            IoC = _IoC
            isGroup = _IsGroup
            Init_Color()
        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
