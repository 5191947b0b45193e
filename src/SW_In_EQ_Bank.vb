Public Class SW_In_EQ_Bank
    Public P_UserC_PEQ_Bank As UserC_PEQ_Bank
    Public P_Class_PEQ_Bank As Class_PEQ_Bank

    Public Sub Refresh_Elements()
        P_UserC_PEQ_Bank.Refresh_Elements()

    End Sub

    ''' <summary>
    ''' Chr(InNr + 48) maps input 1 to "1", so input 4 shows "Input 4 - EQ".
    ''' </summary>
    Public Sub Open(_Class_PEQ_Bank As Class_PEQ_Bank)
        '  just open and attach the differen between xtern/internal  windows 
        P_Class_PEQ_Bank = _Class_PEQ_Bank
        ' The bank is kept in P_Class_PEQ_Bank before it is passed on to the control.
        P_UserC_PEQ_Bank.Open_EQ_Bank(P_Class_PEQ_Bank)


        ' show Popup
        My_Form_Header_Text = "Input " & Chr(G_Main_InNr + 49 - 1) & " - EQ"
        Me.Show(False)

    End Sub
    Public Overrides Sub Mouse_left_me()
        ' The leave event is registered first. Link state is cleared only when the overview's
        ' current element is an EQ input.
        A_MouseMove_Handler.Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_In_EQ, 0, A_MouseMove_Handler.Event_e.e_Leave, A_Communication.e_FPT.MeNothing)

        If RC1.UC_Overview1.Element_Name_Full.Contains("In_EQ") Then

            RC1.UC_Overview1.ChangeLinkWindowState(False)

        End If
    End Sub

    Public Overrides Sub Mouse_entered_me()
        ' D2 padding means input 5 highlights "In_EQ_05".
        RC1.UC_Overview1.Element_Mouse_Enter("In_EQ_" & G_Main_InNr.ToString("D2"), True)
    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Init sets settings for the windwos
        Init_Small_Window_Single(Me, Color_Goldenrod)
        IoC = IoC_te.e_In

        '' UControl NEW
        P_UserC_PEQ_Bank = New UserC_PEQ_Bank(A_Communication.IoC_te.e_In, False, 7) ' CAll New also Inits shared Values new --> Create_Blocks
        ' IoC is passed to the constructor and assigned again here. Both are e_In.
        P_UserC_PEQ_Bank.IoC = IoC

        P_UserC_PEQ_Bank.Top = My_Form_Header_Heigth + 1
        P_UserC_PEQ_Bank.Left = 1
        Me.Controls.Add(P_UserC_PEQ_Bank) ' Add new - User_Control to Window

        P_UserC_PEQ_Bank.Open_EQ_Bank(P_Class_PEQ_Bank) ' Refresh  Values;

        ' The margin here is G_Distance, not the 1 px used by the channel windows.
        Me.Width = Get_X(P_UserC_PEQ_Bank) + G_Distance
        Me.Height = Get_Y(P_UserC_PEQ_Bank) + G_Distance
        MyForm_Size = Me.Size
        ' need to set if or whats the dock Form
        Me.My_Dock_Form = RC1

        'Lets stay on TOP with the Window!
        Me.TopMost = True

    End Sub
End Class
