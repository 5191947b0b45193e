''' <summary>
''' Shows a channel's five-band parametric EQ bank in a small always-on-top window around a
''' UserC_PEQ_Bank control. Open_Ch_EQ stores and loads the Class_PEQ_Bank, titles the window and
''' shows it. A toggle button switches an enhanced view that grows the window by 52 pixels per
''' available channel. OnPaint then writes each channel's Fc, Gain and Q values under the control's
''' columns, and Draw_Frames outlines the linked channel rows. Mouse leave is registered with
''' A_MouseMove_Handler, and enter and leave update the RC1 overview.
''' </summary>
Public Class SW_Ch_EQ_Bank
    Inherits MyForm
    Public P_UserC_PEQ_Bank As UserC_PEQ_Bank
    Public P_Class_PEQ_Bank As Class_PEQ_Bank
    ''' <summary>
    ''' Collapsed window size recorded in the constructor; the enhanced height and all painted row
    ''' positions are measured from it.
    ''' </summary>
    Private MeSize As Size
    Public Sub Refresh_Elements()
        P_UserC_PEQ_Bank.Refresh_Elements()
    End Sub
    Public Sub Open_Ch_EQ(ByVal _Class_PEQ_Bank As Class_PEQ_Bank)

        P_Class_PEQ_Bank = _Class_PEQ_Bank

        P_UserC_PEQ_Bank.Open_EQ_Bank(P_Class_PEQ_Bank)

        ' Chr(n + 65 - 1) maps channel 1 to "A", so channel 3 gives "Channel C - EQ".
        My_Form_Header_Text = "Channel " & Chr(A_Communication.G_Main_ChNr + 65 - 1) & " - " & "EQ"

        Show(False)

    End Sub
    Public Overrides Sub Mouse_left_me()

        ' The leave event is registered with the mouse-move handler before the overview link state
        ' is checked.
        A_MouseMove_Handler.Register_Window(Me, A_MouseMove_Handler.Win_Name_Nr_e.e_Ch_EQ, 0, A_MouseMove_Handler.Event_e.e_Leave, A_Communication.e_FPT.MeNothing)

        If RC1.UC_Overview1.Element_Name_Full.Contains("Ch_EQ") Then
            RC1.UC_Overview1.ChangeLinkWindowState(False)
        End If

    End Sub
    Public Overrides Sub Mouse_entered_me()
        RC1.UC_Overview1.Element_Mouse_Enter("Ch_EQ_" & A_Communication.G_Main_ChNr.ToString("D2"), True)
    End Sub
    Private Sub ReDraw_enhanced_View()
        ' Size is a value type, so TEMP is a copy and MeSize keeps the collapsed size.
        Dim TEMP As Size = MeSize
        ' Each channel adds 52 pixels, which matches one painted block of three 14-pixel rows plus
        ' a 10-pixel gap; with 4 channels the window grows by 208 pixels.
        TEMP.Height += 52 * A_Filterkurven.G_NrOfAvailableChannels

        Me.Size = IIf(W_RC1_Funktionen.G_enhanced_View_F, TEMP, MeSize)
        Me.Refresh()
    End Sub
    Private Sub Draw_Frames(e As PaintEventArgs)
        Dim SS_Nr As Integer = A_Communication.G_Main_ChNr
        Dim D_UC_PEQ_Bank As Integer

        'Delta X
        D_UC_PEQ_Bank = Me.P_UserC_PEQ_Bank.UC_Single_EQ(2).Location.X - Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).Location.X

        Dim TB_Fc_Width As Integer = Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).TB_Fc.Size.Width

        Dim Linknr As Byte = A_Communication.Global_7_LinkBits
        If RC1.UC_Overview1.G_XOVER_is_active_F = False Then
            Dim Rec_Size As Rectangle

            ' The frame sits in the column of the selected filter, one column step per filter
            ' number, starting 37 pixels in.
            Rec_Size.X = 37 + (Main_Graph_AoA.Graph.G_FilterNr - 1) * D_UC_PEQ_Bank
            ' Rows start at the collapsed height, so with linked channels 2 to 3 the frame begins
            ' at MeSize.Height + 49.
            Rec_Size.Y = Me.MeSize.Height + (Global_Ch_LinkNr_from - 1) * 52 - 3
            Rec_Size.Width = TB_Fc_Width - 4
            ' The height covers every linked channel block; for channels 2 to 3 it is 2 * 52 - 3 =
            ' 101 pixels.
            Rec_Size.Height = (Global_Ch_LinkNr_to - Global_Ch_LinkNr_from + 1) * 52 - 3
            ' The pen is created per paint and freed by Using once the rectangle is drawn.
            Using Pen_Link As New Pen(CType(Color_Link_128, Color), 4)
                e.Graphics.DrawRectangle(Pen_Link, Rec_Size)
            End Using

        End If
    End Sub

    ''' <summary>
    ''' In the enhanced view the extra rows are drawn here; only the collapsed view passes painting
    ''' on to the base class.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim RowHeight As Integer = 14
        Dim org_Point As Point
        Dim Col As Color

        Dim str As String
        Dim Font_s As Font = New System.Drawing.Font("Segoe UI", 12, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim Font_b As Font = New System.Drawing.Font("Segoe UI", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim tmp_Point As Point
        Dim Font As Font
        Dim str_XAch As Integer
        Dim D_UC_PEQ_Bank As Integer
        Dim TB_Fc_Width As Integer
        If W_RC1_Funktionen.G_enhanced_View_F Then
            ' The start is one row above the collapsed height, because each row first advances Y
            ' by RowHeight and so the first row lands exactly at MeSize.Height.
            org_Point.Y = Me.MeSize.Height - RowHeight


            'Delta X
            D_UC_PEQ_Bank = Me.P_UserC_PEQ_Bank.UC_Single_EQ(2).Location.X - Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).Location.X

            TB_Fc_Width = Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).TB_Fc.Size.Width


            Draw_Frames(e)

            For Ch_Nr = 1 To A_Filterkurven.G_NrOfAvailableChannels

                org_Point.X = 15
                org_Point.Y = org_Point.Y + RowHeight
                str = "Fc"
                Col = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).EQ_Bank_OnOff, Color.Black, Color.Gray)
                TextRenderer.DrawText(e.Graphics, str, Me.Font, org_Point, Col)

                ' Values are aligned to the Fc text box of the first EQ control and then stepped
                ' across the five bands.
                org_Point.X = Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).Location.X + Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).TB_Fc.Location.X
                For Fc_Nr = 1 To 5
                    ' A value is green only when both its filter and the channel's EQ bank are on;
                    ' enabled filters are also drawn in bold.
                    Col = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Filter_OnOff And A_Filterkurven.Preset(0).Ch(Ch_Nr).EQ_Bank_OnOff, Color.Green, Color.Gray)
                    Font = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Filter_OnOff, Font_b, Font_s)
                    str = A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Fc____Single.ToString("0")
                    str_XAch = TextRenderer.MeasureText(str, Font).Width
                    tmp_Point = org_Point
                    ' Each value is centred in the text box width; with a 40-pixel box and
                    ' 20-pixel text it starts 11 pixels in.
                    tmp_Point.X += CInt((TB_Fc_Width - str_XAch) / 2 + 1)
                    TextRenderer.DrawText(e.Graphics, str, Font, tmp_Point, Col)
                    org_Point.X += D_UC_PEQ_Bank

                Next

                ' The differing label X positions (15, 6, 20) offset the "Fc", "Gain" and "Q"
                ' labels by their lengths.
                org_Point.X = 6

                org_Point.Y = org_Point.Y + RowHeight
                str = "Gain"
                Col = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).EQ_Bank_OnOff, Color.Black, Color.Gray)
                TextRenderer.DrawText(e.Graphics, str, Me.Font, org_Point, Col)

                org_Point.X = Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).Location.X + Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).TB_Fc.Location.X
                For Fc_Nr = 1 To 5
                    Col = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Filter_OnOff And A_Filterkurven.Preset(0).Ch(Ch_Nr).EQ_Bank_OnOff, Color.Green, Color.Gray)
                    Font = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Filter_OnOff, Font_b, Font_s)
                    str = A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Gain__Single.ToString("0.0")
                    str_XAch = TextRenderer.MeasureText(str, Font).Width
                    tmp_Point = org_Point
                    tmp_Point.X += CInt((TB_Fc_Width - str_XAch) / 2 + 1)
                    TextRenderer.DrawText(e.Graphics, str, Font, tmp_Point, Col)
                    org_Point.X += D_UC_PEQ_Bank

                Next

                org_Point.X = 20

                org_Point.Y = org_Point.Y + RowHeight
                str = "Q"
                Col = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).EQ_Bank_OnOff, Color.Black, Color.Gray)
                TextRenderer.DrawText(e.Graphics, str, Me.Font, org_Point, Col)

                org_Point.X = Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).Location.X + Me.P_UserC_PEQ_Bank.UC_Single_EQ(1).TB_Fc.Location.X
                For Fc_Nr = 1 To 5
                    Col = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Filter_OnOff And A_Filterkurven.Preset(0).Ch(Ch_Nr).EQ_Bank_OnOff, Color.Green, Color.Gray)
                    Font = IIf(A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Filter_OnOff, Font_b, Font_s)
                    str = A_Filterkurven.Preset(0).Ch(Ch_Nr).Filter_Set(Fc_Nr).Q_____Single.ToString("0.0")
                    str_XAch = TextRenderer.MeasureText(str, Font).Width
                    tmp_Point = org_Point
                    tmp_Point.X += CInt((TB_Fc_Width - str_XAch) / 2 + 1)
                    TextRenderer.DrawText(e.Graphics, str, Font, tmp_Point, Col)
                    org_Point.X += D_UC_PEQ_Bank

                Next

                ' This 10-pixel gap completes the 52-pixel block per channel that
                ' ReDraw_enhanced_View and Draw_Frames rely on.
                org_Point.Y = org_Point.Y + 10

            Next

        Else

            MyBase.OnPaint(e)
        End If
        ' Both fonts are built on every paint and freed here on both branches.
        Font_s.Dispose()
        Font_b.Dispose()

    End Sub

    Private Sub PB_enhanced_View_Click(sender As Object, e As EventArgs) Handles PB_enhanced_View.Click
        ' Xor True inverts the flag, and the arrow image then shows the new state before the
        ' window is resized.
        G_enhanced_View_F = G_enhanced_View_F Xor True
        PB_enhanced_View.Image = IIf(W_RC1_Funktionen.G_enhanced_View_F, My.Resources.Arrow_Up, My.Resources.Arrow_Down)
        ReDraw_enhanced_View()

    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        A_Colors.Init_Small_Window_Single(Me, A_Colors.Color_OliveDrab)
        Me.IoC = A_Communication.IoC_te.e_Ch

        Me.P_UserC_PEQ_Bank = New UserC_PEQ_Bank(A_Communication.IoC_te.e_Ch, False, 5)
        Me.P_UserC_PEQ_Bank.IoC = Me.IoC
        Me.P_UserC_PEQ_Bank.Top = Me.My_Form_Header_Heigth + 1
        Me.P_UserC_PEQ_Bank.Left = 1
        Me.Controls.Add(Me.P_UserC_PEQ_Bank)

        ' P_Class_PEQ_Bank has not been assigned yet at this point; Open_Ch_EQ loads the real bank
        ' later.
        Me.P_UserC_PEQ_Bank.Open_EQ_Bank(P_Class_PEQ_Bank)
        Me.Width = A_Colors.Get_X(Me.P_UserC_PEQ_Bank) + A_Colors.G_Distance
        Me.Height = A_Colors.Get_Y(Me.P_UserC_PEQ_Bank) + A_Colors.G_Distance


        Me.MyForm_Size = Me.Size
        ' The window size is taken after fitting it to the EQ control and stored as the collapsed
        ' size.
        Me.MeSize = Me.Size
        Me.My_Dock_Form = RC1
        Me.TopMost = True
    End Sub


End Class
