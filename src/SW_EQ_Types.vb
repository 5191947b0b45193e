''' <summary>
''' A popup form for choosing the filter type of one EQ band through ten radio-style buttons. Open
''' stores the shared filter object, the EQ number and the owning single-EQ control, checks the
''' button for the current type, sizes, colors and shows the form, while DoNotFire keeps the click
''' handler from running. A click first passes a password check, then writes the chosen type into
''' that shared filter object, refreshes the owning control, asks the filter group to redraw its
''' graph for this EQ number, and closes. HideMe tells the parent form, when one is set, that this
''' child has closed.
''' </summary>
Public Class SW_EQ_Types

  Public MyParentForm As MyForm


  ''' <summary>
  ''' These three fields are filled only by Open; the click handler reads them, so Open must run
  ''' before any button click.
  ''' </summary>
  Private L_UC_SingleEQ                   As UserC_Single_PEQ
  Private L_Class_InCh_Filter             As Class_Single_Filter
  Private L_EQNr                          As Byte

  ''' <summary>
  ''' If Type___Index matches none of the ten cases, this routine checks no button.
  ''' </summary>
  Private Sub Handle_FilterType()

    Select Case L_Class_InCh_Filter.Type___Index

      Case A_FilterRoutines.FilterType_Index_e.Bell
        CB_B.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.ShelvLo_6dB
        CB_SL6.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.ShelvLo_12dB
        CB_SL12.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.ShelvHi_6dB
        CB_SH6.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.ShelvHi_12dB
        CB_SH12.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.Notch
        CB_N.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.Allpass_180
        CB_All_180.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.Allpass_360
        CB_All_360.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.VariQ_Lo
        CB_VariQ_Lo.Checked = True

      Case A_FilterRoutines.FilterType_Index_e.VariQ_Hi
        CB_VariQ_Hi.Checked = True

    End Select

  End Sub

  Public Sub Open(P_Object As Class_Single_Filter, EQNr As Byte, EQ As UserC_Single_PEQ)

    Initial_Opened = True
    ' L_VariQ is always True here, so the two allpass and two VariQ buttons are always shown.
    Dim L_VariQ As Boolean
    L_VariQ = True

    ' Setting Checked below must not be treated as a user click; the flag is cleared only after
    ' Show.
    DoNotFire = True

    L_Class_InCh_Filter = P_Object
    L_EQNr = EQNr
    L_UC_SingleEQ = EQ

    Handle_FilterType()


    ' The group box takes the X and Y that A_Colors gives for CB_VariQ_Hi, and the form is 14
    ' larger in each direction, e.g. 200 by 150 gives a 214 by 164 form.
    GB_Type.Size = New Size(A_Colors.Get_X(CB_VariQ_Hi), A_Colors.Get_Y(CB_VariQ_Hi))
    Me.Size = New Size(A_Colors.Get_X(CB_VariQ_Hi) + 14, A_Colors.Get_Y(CB_VariQ_Hi) + 14)
    MyForm_Size = Me.Size


    Init_Color()

    CB_All_180.Visible = L_VariQ
    CB_All_360.Visible = L_VariQ
    CB_VariQ_Lo.Visible = L_VariQ
    CB_VariQ_Hi.Visible = L_VariQ

    Me.Show(True)
    DoNotFire = False

  End Sub

  Private Sub CB_CheckedChanged(sender As Object, e As EventArgs) Handles CB_B.Click, CB_SL6.Click, CB_SL12.Click, CB_SH6.Click, CB_SH12.Click, CB_N.Click, CB_All_180.Click, CB_All_360.Click, CB_VariQ_Lo.Click, CB_VariQ_Hi.Click

    If DoNotFire Then Exit Sub

    ' If the check fails, the form closes and the filter type stays unchanged.
    If A_Password.Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then
      CloseForm()
      Exit Sub
    End If


    ' The type and _Sync1_once_ are written only when the clicked button ends up checked; the
    ' refresh, redraw and close below run either way.
    If sender.checked = True Then
      _Sync1_once_ = True

      If sender Is CB_B Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.Bell
      ElseIf sender Is CB_SL6 Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.ShelvLo_6dB
      ElseIf sender Is CB_SL12 Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.ShelvLo_12dB
      ElseIf sender Is CB_SH6 Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.ShelvHi_6dB
      ElseIf sender Is CB_SH12 Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.ShelvHi_12dB
      ElseIf sender Is CB_N Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.Notch
      ElseIf sender Is CB_All_180 Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.Allpass_180
      ElseIf sender Is CB_All_360 Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.Allpass_360
      ElseIf sender Is CB_VariQ_Lo Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.VariQ_Lo
      ElseIf sender Is CB_VariQ_Hi Then
        L_Class_InCh_Filter.Type___Index = FilterType_Index_e.VariQ_Hi
      End If

    End If

    ' Updates the owning control so its text and on/off visibility match the new type.
    L_UC_SingleEQ.Set_SingleEQ_Text()
    L_UC_SingleEQ.Set_SingleEQ_OnOff_Visible()

    ' The graph redraw is skipped when the control has no bank or the bank has no filter group.
    If Not IsNothing(L_UC_SingleEQ.Parent_UC_EQ_Bank) Then
      If Not IsNothing(L_UC_SingleEQ.Parent_UC_EQ_Bank.Parent_Group_Setup_Filter) Then
        L_UC_SingleEQ.Parent_UC_EQ_Bank.Parent_Group_Setup_Filter.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, L_EQNr)
      End If
    End If

    CloseForm()

  End Sub

  Public Overrides Sub HideMe()
    If Not IsNothing(MyParentForm) Then
      MyParentForm.ChildIsClosed()
    End If
    MyBase.HideMe()
  End Sub

  ''' <summary>
  ''' Slots 1 to 10 are used and slot 0 stays empty.
  ''' </summary>
  Private RB(10) As MyRadioButton

  ''' <summary>
  ''' Runs from both MeLoad and Open; each run refills RB and restyles every button.
  ''' </summary>
  Private Sub Init_Color()


    GB_Type.My_Border_Size = 0

    GB_Type.My_Border_Size = 0

    RB(1) = CB_B
    RB(2) = CB_SL6
    RB(3) = CB_SL12
    RB(4) = CB_SH6
    RB(5) = CB_SH12
    RB(6) = CB_N

    RB(7) = CB_All_180
    RB(8) = CB_All_360
    RB(9) = CB_VariQ_Lo
    RB(10) = CB_VariQ_Hi


    For Channel_Nr As Integer = 1 To 10
      RB(Channel_Nr).BackColor = A_Colors.Dark_70
      RB(Channel_Nr).FlatAppearance.CheckedBackColor = A_Colors.Dark_150_Button_Fore_Disabled
      RB(Channel_Nr).FlatAppearance.BorderSize = 0
      RB(Channel_Nr).FlatAppearance.BorderColor = A_Colors.Dark_48_Button_Back_Enabled
      RB(Channel_Nr).Set_Color()
    Next


    Me.B_TopMost.Visible = False

  End Sub

  Private Sub MeLoad(sender As Object, e As EventArgs) Handles Me.Load

    ' Sets the base-class IoC field to the e_Ch value.
    IoC = A_Communication.IoC_te.e_Ch

    Do_not_Hang_on_Main_WindowState = True
    Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled

    Init_Color()
    ' Docks the form to the RC1 form and keeps it above other windows.
    Me.My_Dock_Form = My.Forms.RC1
    Me.TopMost = True  ' In General False (Housekeeping)

  End Sub

  Public Sub New()
    ' This call is required by the designer.
    InitializeComponent()
    ' Add any initialization after the InitializeComponent() call.

  End Sub

End Class
