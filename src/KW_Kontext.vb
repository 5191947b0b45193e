''' <summary>
''' Context popup with up to eight clear and eight copy check boxes and a set of action buttons.
''' Open colours the header and calls Kontext_Prepare_Open, which shows only the first IoCNr boxes,
''' labels them 1 to 8 for inputs or A to H otherwise, and sets the width. Ticking a box enables the
''' buttons of its group. An action button hides the form, packs the ticked boxes into BitsClear and
''' BitsCopy, and passes the matching eKontextEvent to RC1.UC_Overview1.Kontext_Event.
''' </summary>
Public Class KW_Kontext
    Inherits MyForm
    ' #####################################################################################################
    Public IoCNr As A_Communication.IoC_Nr_te
    ''' <summary>
    ''' Index 0 stays empty. Init_PU_Kontext fills slots 1 to 8 in New, before the overview, Open or
    ''' OnPaint use them.
    ''' </summary>
    Public CB_Clear(8) As MyCheckBox
    Public CB_Copy(8) As MyCheckBox

    Public Event E_Clear_All_Settings()
    Public BitsClear As Byte
    Public BitsCopy As Byte

    Private Sub Kontext_Prepare_Open()
        Dim Has_Selected As Boolean
        ' Chr(48 + I) gives the digits 1 to 8 and Chr(64 + I) gives the letters A to H, so box 3
        ' reads "3" for inputs and "C" otherwise.
        For I As Integer = 1 To IIf(IoC = A_Communication.IoC_te.e_In, 8, 8)
            CB_Copy(I).Visible = IIf(I <= IoCNr, True, False)
            CB_Clear(I).Visible = IIf(I <= IoCNr, True, False)
            CB_Copy(I).My_Text = IIf(IoC = A_Communication.IoC_te.e_In, Chr(48 + I), Chr(64 + I))
            CB_Clear(I).My_Text = IIf(IoC = A_Communication.IoC_te.e_In, Chr(48 + I), Chr(64 + I))
        Next
        ' The first copy box is hidden when there is only one unit or fewer.
        CB_Copy(1).Visible = IoCNr > 1

        ' Ticks persist between openings, so the copy buttons start enabled if any of the eight
        ' copy boxes, hidden ones included, is still ticked.
        For I As Integer = 1 To IIf(IoC = A_Communication.IoC_te.e_In, 8, 8)
            If CB_Copy(I).Checked Then Has_Selected = True
        Next
        B_Copy_Unit.Enabled = Has_Selected
        B_Copy_IoC.Enabled = Has_Selected
        ' The nothing value is replaced by 1 so that the width below can index a real box.
        IoCNr = IIf(IoCNr = A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, 1, IoCNr)
        ' The width is the x value A_Colors.Get_X returns for the last visible clear box, plus 10
        ' pixels.
        MyForm_Size = New Size(A_Colors.Get_X(CB_Clear(IoCNr)) + 10, Me.Height)

    End Sub
    Public Sub Open()
        ' DoNotFire stays set while the boxes are prepared and the form is shown, and is cleared
        ' only afterwards.
        DoNotFire = True
        My_Form_Header_Color = IIf(IoC = A_Communication.IoC_te.e_In, A_Colors.Color_Goldenrod, A_Colors.Color_OliveDrab)
        Kontext_Prepare_Open()
        Me.Show(True)
        DoNotFire = False

    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled
        ' Gray separators run 2 pixels above the copy-unit row and the clear-all row, inset 2 to 4
        ' pixels from the sides.
        e.Graphics.DrawLine(Pens.Gray, 2, B_Copy_Unit.Location.Y - 2, Me.Width - 4, B_Copy_Unit.Location.Y - 2)
        e.Graphics.DrawLine(Pens.Gray, 2, B_Clear_All_Settings.Location.Y - 2, Me.Width - 4, B_Clear_All_Settings.Location.Y - 2)
        Debug.WriteLine("C1" & CB_Copy(1).Enabled)
        Debug.WriteLine("C2" & CB_Copy(2).Enabled)
        Debug.WriteLine("C1" & CB_Clear(1).Enabled)
        Debug.WriteLine("C2" & CB_Clear(2).Enabled)

    End Sub

    ''' <summary>
    ''' One handler serves all sixteen boxes. A sender whose name contains "Copy" updates the copy
    ''' buttons and any other updates the clear buttons. Only the first IoCNr boxes count.
    ''' </summary>
    Private Sub CB_Copy_Click(sender As Object, e As EventArgs) Handles CB_Copy_E.Click, CB_Copy_D.Click, CB_Copy_C.Click, CB_Copy_B.Click, CB_Copy_A.Click, CB_Copy_H.Click, CB_Copy_G.Click, CB_Copy_F.Click, CB_Clear_A.Click, CB_Clear_B.Click, CB_Clear_C.Click, CB_Clear_D.Click, CB_Clear_E.Click, CB_Clear_F.Click, CB_Clear_G.Click, CB_Clear_H.Click
        Dim Has_Selected As Boolean
        If InStr(sender.name, "Copy") Then
            For I = 1 To IoCNr
                If CB_Copy(I).Checked Then Has_Selected = True
            Next
            B_Copy_Unit.Enabled = Has_Selected
            B_Copy_IoC.Enabled = Has_Selected
        Else
            For I = 1 To IoCNr
                If CB_Clear(I).Checked Then Has_Selected = True
            Next
            B_Clear_Unit.Enabled = Has_Selected
            B_Clear_Channel.Enabled = Has_Selected
        End If
    End Sub


    ''' <summary>
    ''' These values tell Kontext_Event which button was pressed.
    ''' </summary>
    Public Enum eKontextEvent As Byte
        eClear_Unit = 0
        eClear_InputOrChannel = 1
        eCopy_Unit = 2
        eCopy_InputOrChannel = 3
        eClear_All_Settings = 4
    End Enum


    ''' <summary>
    ''' The form is hidden first. The masks are rebuilt from zero and filled before Kontext_Event is
    ''' called, so they hold this press's selection.
    ''' </summary>
    Private Sub B_Clear_Unit_Click(sender As Object, e As EventArgs) Handles B_Clear_Unit.Click, B_Copy_Unit.Click, B_Copy_IoC.Click, B_Clear_Channel.Click, B_Clear_All_Settings.Click
        Me.Hide()
        BitsClear = 0
        BitsCopy = 0
        For I = 1 To IoCNr
            ' With IoCNr 3 and clear boxes 1 and 3 ticked, BitsClear becomes 1 Or 4, which is 5.
            ' Boxes above IoCNr are ignored.
            If CB_Clear(I).Checked Then BitsClear = BitsClear Or (1 << (I - 1))
            If CB_Copy(I).Checked Then BitsCopy = BitsCopy Or (1 << (I - 1))
        Next

        If sender Is B_Clear_Unit Then
            RC1.UC_Overview1.Kontext_Event(KW_Kontext.eKontextEvent.eClear_Unit)
        ElseIf sender Is B_Copy_Unit Then
            RC1.UC_Overview1.Kontext_Event(KW_Kontext.eKontextEvent.eCopy_Unit)
        ElseIf sender Is B_Copy_IoC Then
            RC1.UC_Overview1.Kontext_Event(KW_Kontext.eKontextEvent.eCopy_InputOrChannel)
        ElseIf sender Is B_Clear_Channel Then
            RC1.UC_Overview1.Kontext_Event(KW_Kontext.eKontextEvent.eClear_InputOrChannel)
        ElseIf sender Is B_Clear_All_Settings Then
            RC1.UC_Overview1.Kontext_Event(KW_Kontext.eKontextEvent.eClear_All_Settings)
        End If
    End Sub

    ''' <summary>
    ''' The A to H order fixes each box's slot, and with it the box's label and its bit in the
    ''' masks.
    ''' </summary>
    Public Sub Init_PU_Kontext()
        CB_Clear(1) = CB_Clear_A
        CB_Clear(2) = CB_Clear_B
        CB_Clear(3) = CB_Clear_C
        CB_Clear(4) = CB_Clear_D
        CB_Clear(5) = CB_Clear_E
        CB_Clear(6) = CB_Clear_F
        CB_Clear(7) = CB_Clear_G
        CB_Clear(8) = CB_Clear_H
        CB_Copy(1) = CB_Copy_A
        CB_Copy(2) = CB_Copy_B
        CB_Copy(3) = CB_Copy_C
        CB_Copy(4) = CB_Copy_D
        CB_Copy(5) = CB_Copy_E
        CB_Copy(6) = CB_Copy_F
        CB_Copy(7) = CB_Copy_G
        CB_Copy(8) = CB_Copy_H

    End Sub
    ''' <summary>
    ''' The overview fills and colours the boxes before the first Open shows the window, so they are
    ''' set up when the window is made, not on Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled
        A_Colors.Init_Color_Sceme_in_Controls_for_Labels(Me.Controls)
        Init_PU_Kontext()
        My_Button_TopMost_is_Visible = False
        ' All eight boxes get the disabled-look settings here, because which boxes are visible is
        ' decided only when Open runs.
        For N = 1 To 8
            CB_Clear(N).FlatAppearance.BorderSize = 0
            CB_Clear(N).Use_Normal_Enabled = True
            CB_Clear(N).My_Disabled_Unchecked_BackColor = A_Colors.Dark_37_Background
            CB_Clear(N).My_Disabled_Unchecked_ForeColor = A_Colors.Dark_150_Button_Fore_Disabled
            CB_Copy(N).FlatAppearance.BorderSize = 0
            CB_Copy(N).Use_Normal_Enabled = True
            CB_Copy(N).My_Disabled_Unchecked_BackColor = A_Colors.Dark_37_Background
            CB_Copy(N).My_Disabled_Unchecked_ForeColor = A_Colors.Dark_150_Button_Fore_Disabled
        Next
    End Sub
End Class
