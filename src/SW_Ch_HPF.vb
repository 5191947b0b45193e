Public Class SW_Ch_HPF
    Public P_UserC_Filter As UserC_Filter

    Public Sub Refresh_Elements()
        P_UserC_Filter.Refresh_Elements()
    End Sub


    Public Sub Open(_Class_Single_Filter As Class_Single_Filter)

        P_UserC_Filter.Open(_Class_Single_Filter)

        ' Chr(ChNr + 64) turns channel 1 into "A" and 2 into "B", so channel 3 shows "Channel C -
        ' HPF".
        My_Form_Header_Text = "Channel " & Chr(G_Main_ChNr + 65 - 1) & " - HPF"
        Initial_Opened = True
        Me.Show(False)

    End Sub

    Public Overrides Sub MyMouseWheel(Direction As Integer)
        Me.P_UserC_Filter.MyMouseWheel(Direction)
    End Sub


    Public Overrides Sub Mouse_left_me()
        A_MouseMove_Handler.Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_HPF, 0, A_MouseMove_Handler.Event_e.e_Leave, A_Communication.e_FPT.MeNothing)

    End Sub

    Public Overrides Sub Mouse_entered_me()


    End Sub


    Private Sub Me_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Init sets settings for the windwos
        Init_Small_Window_Single(Me, Color_OliveDrab)
        Me.IoC = A_Communication.IoC_te.e_Ch

        '' UControl NEW
        P_UserC_Filter = New UserC_Filter(A_Communication.IoC_te.e_Ch, False) ' CAll New also Inits shared Values new --> Create_Blocks
        ' Header height is 19 from the designer, so the control sits at x 1, y 20, just below the
        ' header.
        P_UserC_Filter.Top = My_Form_Header_Heigth + 1
        P_UserC_Filter.Left = 1
        Me.Controls.Add(P_UserC_Filter) ' Add new -User_Control to Window

        ' Adds a 1 px margin past the control's far edge, matching Left = 1.
        Me.Width = Get_X(P_UserC_Filter) + 1
        Me.Height = Get_Y(P_UserC_Filter) + 1

        ' Taken only after width and height are final.
        MyForm_Size = Me.Size

        Me.My_Dock_Form = RC1

        'Lets stay on TOP with the Window!
        Me.TopMost = True

    End Sub
End Class
