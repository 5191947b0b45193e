''' <summary>
''' Shows an input's delay settings in a small always-on-top window holding one UserC_Delay control
''' built for inputs. Open loads a Class_Delay, titles the window with the current input number,
''' refreshes the control and shows the window. Mouse-wheel input is forwarded to the control, and
''' mouse enter and leave are relayed to the RC1 overview for the matching input delay element.
''' </summary>
Public Class SW_In_Delay
    Inherits MyForm
    Public P_UserC_Delay As UserC_Delay
    Public Sub Refresh_Elements()
        If Not IsNothing(P_UserC_Delay) Then
            P_UserC_Delay.Refresh_Elements()
        End If
    End Sub
    Public Sub Open(ByVal _Class_Delay As Class_Delay)
        P_UserC_Delay.Open(_Class_Delay)

        ' Chr(n + 49 - 1) maps input 1..9 to the digits "1".."9", so input 2 gives "In. 2 -
        ' Delay".
        My_Form_Header_Text = "In. " & Chr(A_Communication.G_Main_InNr + 49 - 1) & " - " & "Delay"
        Refresh_Elements()

        Show(False)


    End Sub
    Public Overrides Sub MyMouseWheel(Direction As Integer)
        P_UserC_Delay.MyMouseWheel(Direction)
    End Sub
    Public Overrides Sub Mouse_left_me()
        If RC1.UC_Overview1.Element_Name_Full.Contains("In_Delay") Then
            RC1.UC_Overview1.ChangeLinkWindowState(False)
        End If
    End Sub
    Public Overrides Sub Mouse_entered_me()
        ' D2 pads the input number to two digits, so input 2 yields "In_Delay_02".
        RC1.UC_Overview1.Element_Mouse_Enter("In_Delay_" & A_Communication.G_Main_InNr.ToString("D2"), True)
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        A_Colors.Init_Small_Window_Single(Me, A_Colors.Color_Goldenrod)

        Me.IoC = A_Communication.IoC_te.e_In

        Me.P_UserC_Delay = New UserC_Delay(IoC, False)
        Me.P_UserC_Delay.Top = Me.My_Form_Header_Heigth + 1
        Me.P_UserC_Delay.Left = 1
        Me.Controls.Add(Me.P_UserC_Delay)

        ' The window is sized to the control's extent plus one pixel, and that size is then stored
        ' as MyForm_Size.
        Me.Width = A_Colors.Get_X(Me.P_UserC_Delay) + 1
        Me.Height = A_Colors.Get_Y(Me.P_UserC_Delay) + 1
        Me.MyForm_Size = Me.Size
        Me.My_Dock_Form = RC1
        Me.TopMost = True
    End Sub


End Class
