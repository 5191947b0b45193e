''' <summary>
''' A small always-on-top window that hosts one UserC_Limiter for the current main channel. Open
''' binds a Class_Limiter, titles the window with the channel letter and refreshes it. The mouse
''' handlers tell RC1's overview which element is being pointed at.
''' </summary>
Public Class SW_Ch_Limiter
    Public P_UserC_Limiter As UserC_Limiter

    Public Sub Refresh_Elements()
        If IsNothing(P_UserC_Limiter) = False Then
            P_UserC_Limiter.Refresh_Elements()
        End If
    End Sub

    Public Sub Open(_Class_Limiter As Class_Limiter)
        P_UserC_Limiter.Open(_Class_Limiter)
        ' The channel number becomes a letter: G_Main_ChNr 1 gives Chr(65) = "A", and 3 gives "C".
        Me.My_Form_Header_Text = "Channel " & Chr(G_Main_ChNr + 65 - 1) & " - Limiter"
        Refresh_Elements()
        Me.Show(False)
    End Sub

    Public Overrides Sub Mouse_left_me()
        If RC1.UC_Overview1.Element_Name_Full.Contains("Ch_Limiter") Then RC1.UC_Overview1.ChangeLinkWindowState(False)
    End Sub

    Public Overrides Sub Mouse_entered_me()
        ' D2 pads the number to two digits, so channel 3 becomes "Ch_Limiter_03".
        RC1.UC_Overview1.Element_Mouse_Enter("Ch_Limiter_" & G_Main_ChNr.ToString("D2"), True)
    End Sub

#Region "NEW"
    Public Sub New()
        InitializeComponent()
        Init_Small_Window_Single(Me, Color_OliveDrab)

        'define Communication-Type
        Me.IoC = IoC_te.e_Ch
        P_UserC_Limiter = New UserC_Limiter(Me.IoC, False)

        Me.P_UserC_Limiter.Top = Me.My_Form_Header_Heigth + 1
        Me.P_UserC_Limiter.Left = 1
        Me.Controls.Add(Me.P_UserC_Limiter)

        Me.Width = Get_X(Me.P_UserC_Limiter) + 1
        Me.Height = Get_Y(Me.P_UserC_Limiter) + 1
        Me.MyForm_Size = Me.Size

        Me.My_Dock_Form = RC1
        Me.TopMost = True

    End Sub
#End Region

End Class
