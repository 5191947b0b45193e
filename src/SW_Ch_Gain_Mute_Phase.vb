Public Class SW_Ch_Gain_Mute_Phase
    Public P_UserC_Gain_Mute_Phase As UserC_Gain_Mute_Phase

    ''' <summary>
    ''' Channel 2 gives the title "Ch.B- Gain", with the letter taken from Chr(ChNr + 64).
    ''' </summary>
    Public Sub Open(_Class_Gain_Mute_Phase As Class_Gain_Mute_Phase)

        ' call by RC1 on App-Open, NO Updates after... Use Updates for Real Element
        P_UserC_Gain_Mute_Phase.Open(_Class_Gain_Mute_Phase) ' Just Open the Source...

        ' adapt title
        My_Form_Header_Text = "Ch." & Chr(G_Main_ChNr + 65 - 1) & "- Gain"

        ' for me i need always a refresh...!
        Me.Refresh_Elements()


        ' Show Window!
        Me.Show(False)
    End Sub

    Public Sub Refresh_Elements()
        ' Skips the refresh while the control is Nothing. Open calls this on every open.
        If Not (IsNothing(P_UserC_Gain_Mute_Phase)) Then
            P_UserC_Gain_Mute_Phase.Refresh_Elements()
        End If

    End Sub

    Public Overrides Sub MyMouseWheel(Direction As Integer)
        P_UserC_Gain_Mute_Phase.MyMouseWheel(Direction)
    End Sub


    Public Overrides Sub Mouse_left_me()
        ' Link state is cleared only when the overview's current element is a gain element.
        ' Leaving this window then leaves other element types alone.
        If RC1.UC_Overview1.Element_Name_Full.Contains("Ch_Gain") Then

            RC1.UC_Overview1.ChangeLinkWindowState(False)

        End If
    End Sub

    Public Overrides Sub Mouse_entered_me()
        ' D2 pads the channel to two digits, so channel 3 highlights "Ch_Gain_03".
        RC1.UC_Overview1.Element_Mouse_Enter("Ch_Gain_" & G_Main_ChNr.ToString("D2"), True)
    End Sub


    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Init sets settings for the windwos
        Init_Small_Window_Single(Me, Color_OliveDrab)
        IoC = A_Communication.IoC_te.e_Ch

        '' UControl NEW
        P_UserC_Gain_Mute_Phase = New UserC_Gain_Mute_Phase(Me.IoC, False) ' CAll New also Inits shared Values new --> Create_Blocks
        ' The 19 px header puts the control at x 1, y 20.
        P_UserC_Gain_Mute_Phase.Top = My_Form_Header_Heigth + 1
        P_UserC_Gain_Mute_Phase.Left = 1
        Me.Controls.Add(P_UserC_Gain_Mute_Phase) ' Add new -User_Control to Window

        Me.Width = Get_X(P_UserC_Gain_Mute_Phase) + 1
        Me.Height = Get_Y(P_UserC_Gain_Mute_Phase) + 1

        MyForm_Size = Me.Size

        Me.My_Dock_Form = RC1

        'Lets stay on TOP with the Window!
        Me.TopMost = True
    End Sub
End Class
