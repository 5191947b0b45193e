''' <summary>
''' Hosts an on/off toggle and a row of single-filter editors bound to one bank of parametric EQ
''' filters. The constructor creates the editors in slots 1 to Nrof_EQs, leaving slot 0 empty, and
''' links each one back to this control before Init_Color lays them out. Refresh_Elements does
''' nothing until Open_EQ_Bank binds a bank, and the toggle's click handler writes to that bank, so
''' a bank should be bound before the user can click. Each toggle also redraws the parent group's
''' graph when one is set.
''' </summary>
Public Class UserC_PEQ_Bank
    Public IoC As A_Communication.IoC_te
    Public IsGroup As Boolean = True
    Public UC_Single_EQ() As UserC_Single_PEQ
    Public Parent_Group_Setup_Filter As Group_Setup_Filter
    Dim Nrof_EQs As Integer
    Dim L_Class_PEQ_Bank As Class_PEQ_Bank

    Private Sub Set__Text()
        CB_PEQ_Bank_OnOff.My_Text = If(CB_PEQ_Bank_OnOff.Checked, "On", "Off")
    End Sub

    Public Sub Refresh_Elements()
        If IsNothing(L_Class_PEQ_Bank) Then Return
        CB_PEQ_Bank_OnOff.Checked = L_Class_PEQ_Bank.EQ_Bank_OnOff
        Set__Text()
        ' Editor i is paired with the bank's filter i, and both are numbered from 1. Init_SingleEQ
        ' also receives that position.
        For i = 1 To Nrof_EQs
            UC_Single_EQ(i).P_Class_Single_Filter = L_Class_PEQ_Bank.P_Class_Single_Filter(i)
            UC_Single_EQ(i).Init_SingleEQ(L_Class_PEQ_Bank.P_Class_Single_Filter(i), IoC, i)
        Next

    End Sub

    Public Sub Open_EQ_Bank(_Class_PEQ_Bank As Class_PEQ_Bank)
        L_Class_PEQ_Bank = _Class_PEQ_Bank
        Refresh_Elements()
    End Sub

    Private Sub CB_OnOff_in_EQ_Click(sender As Object, e As EventArgs) Handles CB_PEQ_Bank_OnOff.Click
        ' The handler flips Checked itself and then copies the new state into the bound bank.
        sender.Checked = Not sender.Checked
        _Sync1_once_ = True
        L_Class_PEQ_Bank.EQ_Bank_OnOff = CB_PEQ_Bank_OnOff.Checked
        Set__Text()
        If Not IsNothing(Parent_Group_Setup_Filter) Then Parent_Group_Setup_Filter.Draw_Graph((Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph), 255)
    End Sub

    Public Sub Set_TB_Fc_Text(FiNr As Integer, with_focus As Boolean)
        Try
            ' An index outside the array throws, and the empty Catch ignores it.
            If IsNothing(UC_Single_EQ(FiNr)) Then Return
            UC_Single_EQ(FiNr).Set_TB_Fc_Text()

        Catch ex As Exception

        End Try

    End Sub

    Public Sub Init_Color()

        Dim w_s As Integer = UC_Single_EQ(1).B_Type.Width
        Dim w As Integer = UC_Single_EQ(1).Width
        ' In group mode the layout starts at the origin. Otherwise it is inset by G_Distance.
        Dim y_pos As Integer = If(IsGroup, 0, G_Distance)
        Dim x_pos As Integer = If(IsGroup, 0, G_Distance)

        CB_PEQ_Bank_OnOff.My_Checked_BackColor = IIf(IoC = A_Communication.IoC_te.e_In, Color_Goldenrod, Color_OliveDrab)
        CB_PEQ_Bank_OnOff.My_UnChecked_BackColor = Dark_70
        CB_PEQ_Bank_OnOff.FlatAppearance.BorderSize = 0
        CB_PEQ_Bank_OnOff.My_Checked_BorderColor = Dark_48_Button_Back_Enabled
        CB_PEQ_Bank_OnOff.My_UnChecked_BorderColor = Dark_48_Button_Back_Enabled

        CB_PEQ_Bank_OnOff.Use_Checked_for_Not_Cheched_BackColor = True
        CB_PEQ_Bank_OnOff.Set_Color()

        ' The toggle spans the whole editor row. For example, with w=60, G_Distance_S=4 and five
        ' editors, the width is 64*5-4=316, which leaves no gap after the last editor.
        CB_PEQ_Bank_OnOff.Size = New Size(((w) + G_Distance_S) * Nrof_EQs - G_Distance_S, 25)
        CB_PEQ_Bank_OnOff.Location = New Point(x_pos, y_pos)

        y_pos += (CB_PEQ_Bank_OnOff.Height + G_Distance)


        For i = 1 To Nrof_EQs
            UC_Single_EQ(i).Location = New Point(x_pos + (i - 1) * (w + G_Distance_S), y_pos)
        Next

        Me.Size = New Size(Get_X(UC_Single_EQ(Nrof_EQs)), Get_Y(UC_Single_EQ(Nrof_EQs)))

    End Sub


    Public Sub New(_IoC As A_Communication.IoC_te, _IsGroup As Boolean, _Nrof_EQs As Integer)
        InitializeComponent()

        Try
            IoC = _IoC
            IsGroup = _IsGroup
            Nrof_EQs = _Nrof_EQs
            ReDim UC_Single_EQ(Nrof_EQs)

            For i = 1 To Nrof_EQs
                UC_Single_EQ(i) = New UserC_Single_PEQ(_IoC, _IsGroup)
                Me.Controls.Add(UC_Single_EQ(i))
                UC_Single_EQ(i).Parent_UC_EQ_Bank = Me
                UC_Single_EQ(i).IoC = IoC
            Next

            Init_Color()
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
