''' <summary>
''' A small always-on-top window that hosts one UserC_Routing for the current main channel, built
''' like the limiter window. Open binds a Class_Routing and sets the header, for example "Ch.B" for
''' channel 2. It then shows or hides the window.
''' </summary>
Public Class SW_Ch_Routing

    Public P_UserC_Routing As UserC_Routing

    Public Sub Open(_Class_Routing As Class_Routing)
        P_UserC_Routing.Open(_Class_Routing)
        Me.My_Form_Header_Text = "Ch." & Chr(G_Main_ChNr + 65 - 1)
        Refresh_Elements()

        ' When this global flag is set, the window stays hidden. The mouse handlers below then do
        ' nothing, because they check Visible.
        If G_RENBELIX23_or_single_Input Then
            Hide()
        Else
            Me.Show(False)
        End If

    End Sub


    ''' <summary>
    ''' The form is resized after the control refreshes, so it follows the control's current extent
    ''' plus one pixel. MyForm_Size is updated to match.
    ''' </summary>
    Public Sub Refresh_Elements()
        If IsNothing(P_UserC_Routing) = False Then
            P_UserC_Routing.Refresh_Elements()
            Me.Width = Get_X(Me.P_UserC_Routing) + 1
            Me.Height = Get_Y(Me.P_UserC_Routing) + 1
            Me.MyForm_Size = Me.Size
        End If
    End Sub

    Public Overrides Sub Mouse_left_me()
        If Me.Visible Then
            If RC1.UC_Overview1.Element_Name_Full.Contains("Ch_Routing") Then RC1.UC_Overview1.ChangeLinkWindowState(False)
        End If
    End Sub

    Public Overrides Sub Mouse_entered_me()
        If Me.Visible Then
            RC1.UC_Overview1.Element_Mouse_Enter("Ch_Routing_" & G_Main_ChNr.ToString("D2"), True)
        End If
    End Sub

#Region "NEW"
    Public Sub New()
        InitializeComponent()
        Init_Small_Window_Single(Me, Color_OliveDrab)

        'define Communication-Type
        Me.IoC = IoC_te.e_Ch
        P_UserC_Routing = New UserC_Routing(Me.IoC, False)

        Me.P_UserC_Routing.Top = Me.My_Form_Header_Heigth + 1
        Me.P_UserC_Routing.Left = 1
        Me.Controls.Add(Me.P_UserC_Routing)

        Me.Width = Get_X(Me.P_UserC_Routing) + 1
        Me.Height = Get_Y(Me.P_UserC_Routing) + 1
        Me.MyForm_Size = Me.Size

        Me.My_Form_Header_Text_Align = ContentAlignment.MiddleLeft
        Me.My_Dock_Form = RC1
        Me.TopMost = True

    End Sub
#End Region

End Class
