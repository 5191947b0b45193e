''' <summary>
''' A user control that shows eight check boxes, one for each bit of the routing byte held in a
''' Class_Routing object. Open stores that object and calls Refresh_Elements, which sets each box
''' from its bit, shows only as many boxes as the input limit allows and resizes the control to fit.
''' Clicking a box changes the byte, writes it back and sets refresh and sync flags. The constructor
''' fills the CB array from the designer boxes before the layout runs.
''' </summary>
Public Class UserC_Routing
    Public IoC As A_Communication.IoC_te
    Public IsGroup As Boolean
    Public P_Class_Routing As Class_Routing
    Public Parent_Group_Setup_Routing As Group_Setup_Routing
    Private CB(8) As MyCheckBox
    Public Sub Refresh_Elements()
        Dim Border As Integer = G_Distance - 1
        If Not IsNothing(P_Class_Routing) Then
            ' In a group the limit comes from the group's routing maximum, otherwise from the
            ' number of available inputs. It must be between 1 and 8 because CB(zzz) is indexed
            ' below.
            Dim zzz As Integer = IIf(IsGroup = True, G_Group_Max_Routing(P_Class_Routing.Group_Nr), G_NrOfAvailableInputs)
            Dim _Enabled = Not G_RENBELIX23
            CB(1).Enabled = _Enabled
            CB(2).Enabled = _Enabled
            CB(3).Enabled = _Enabled
            Dim CB_Int As Byte = P_Class_Routing.Routing
            For i = 1 To 8
                ' Bit i-1 maps to box i. For example, a routing of 5 (binary 101) checks boxes 1
                ' and 3.
                If (CB_Int And (1 << (i - 1))) <> 0 Then CB(i).Checked = True Else CB(i).Checked = False
            Next
            For i = 1 To 8
                CB(i).Visible = IIf(i <= zzz, True, False)
            Next
            ' The height ends at the bottom of the last visible box, so the hidden boxes fall
            ' outside the group box.
            GB_Routing.Size = New Size(CB_1.Width, Get_Y(CB(zzz)))
            Me.Width = Get_X(GB_Routing) + Border
            Me.Height = Get_Y(GB_Routing) + Border
        End If
    End Sub
    Public Sub Open(_Class_Routing As Class_Routing)
        P_Class_Routing = _Class_Routing
        Refresh_Elements()
    End Sub
    Private Sub CB_Click(sender As Object, e As EventArgs) Handles CB_1.Click, CB_2.Click, CB_3.Click, CB_4.Click, CB_5.Click, CB_6.Click, CB_7.Click, CB_8.Click
        Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Password Check für Routing und alle anderen Elemente für Group Control anders lösen !")
        If sender.My_Check_PW Then If Not Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) Then Return
        ' The box state is flipped here, after the password check, so a failed check returns with
        ' the box unchanged.
        sender.Checked = Not sender.Checked
        ' Nr is the text after the three-character name prefix, so "CB_4" gives 4, which is bit 3.
        Dim Nr As Integer = Strings.Right(sender.name, Len(sender.name) - 3) 'Always between 1..8
        Dim Routing As Byte
        Routing = P_Class_Routing.Routing
        If IsGroup = False Then RC1.UC_Overview1.OnDrawRouting = True
        If RC1.Menu_Utilities_MultipleInputRouting.Checked = True Or IsGroup = True Then
            ' XOR flips only the clicked bit. With a routing of 5, clicking box 2 gives 7.
            Routing = Routing Xor (1 << (Nr - 1))
        Else 'Only One Input can be active
            ' This replaces the whole byte. Clicking box 2 gives 2 and clears every other input.
            Routing = 1 << (Nr - 1)
        End If
        A_Communication._Sync1_once_ = True
        P_Class_Routing.Routing = Routing
        If IsGroup = False Then RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
        If Not IsNothing(Parent_Group_Setup_Routing) Then Parent_Group_Setup_Routing.Invalidate_CRCs()
    End Sub
    Private Sub Init_Color()
        Dim Border As Integer = G_Distance - 1
        Me.Width = Get_X(GB_Routing) + Border
        Me.Height = Get_Y(GB_Routing) + Border
        Me.BackColor = Dark_30
        For i = 1 To 8
            CB(i).My_Checked_BackColor = Color_OliveDrab
            CB(i).My_UnChecked_BackColor = Dark_70
            CB(i).FlatAppearance.BorderSize = 1
            CB(i).My_Checked_BorderColor = Dark_48_Button_Back_Enabled
            CB(i).My_UnChecked_BorderColor = Dark_48_Button_Back_Enabled
            CB(i).My_Disabled_Checked_BackColor = Get_Color_with_Factor_to_Gray_Bottom(0.5, Color_OliveDrab, Me.BackColor.R)
            CB(i).Use_Checked_for_Not_Cheched_BackColor = True
            CB(i).Use_Normal_Enabled = True
            CB(i).Set_Color()
            CB(i).Size = New Size(60, 25)
            ' The boxes stack 25 pixels apart, so box 8 starts at 175.
            CB(i).Location = New Point(0, (i - 1) * 25)
        Next
        GB_Routing.Size = New Size(Get_X(CB_8), Get_Y(CB_8))
        GB_Routing.Top = Border
        GB_Routing.Left = Border
        GB_Routing.Width = Get_X(CB_8)
        GB_Routing.Height = Get_Y(CB_8)
    End Sub
    Public Sub New(_IoC As A_Communication.IoC_te, _IsGroup As Boolean)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            IoC = _IoC
            IsGroup = _IsGroup
            ' Index 0 stays empty so that indices match the box numbers. Init_Color needs all
            ' eight entries to be set.
            CB(1) = CB_1
            CB(2) = CB_2
            CB(3) = CB_3
            CB(4) = CB_4
            CB(5) = CB_5
            CB(6) = CB_6
            CB(7) = CB_7
            CB(8) = CB_8
            Init_Color()
        Catch ex As Exception
        End Try
    End Sub
End Class
