Imports System.Math
''' <summary>
''' Level meters of the master RENBELIX in RC1: one bar per input (goldenrod) and channel (olive drab)
''' on the +15 … -70 dB scale of Group_Control_InCh_Levels, with peak hold, limiter threshold and
''' gain, the encoder volume of the inputs and one clip label per side. The timer polls the levels
''' into RENBELIX_Status, where the group control elements read them too.
''' </summary>
Public Class UserC_Volume : Inherits UserControl

    ''' <summary>
    ''' Levels are polled and drawn only while this is set (remote control on, no preset transfer).
    ''' </summary>
    Public ReleaseBargraph As Boolean
    Public ReleaseBargraph_Backup_F As Boolean
    Public L_In_Clip As New Label With {.Text = "Clip", .TextAlign = ContentAlignment.MiddleCenter, .ForeColor = Dark_220}
    Public L_Ch_Clip As New Label With {.Text = "Clip", .TextAlign = ContentAlignment.MiddleCenter, .ForeColor = Dark_220}

    Private L_NrOfIn As Integer
    Private L_NrOfCh As Integer
    Private Bar_Rect(15) As Rectangle

    Public Sub Call_from_Timer__Get_Level()
        If ReleaseBargraph And G_RemoteControlOn_F And G_MasterRENBELIX > -1 Then
            If Get_Levels(G_MasterRENBELIX) Then Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' In group control the levels of every member are read; Group_Control_InCh_Levels and
    ''' Group_Control_In_Volume draw them from RENBELIX_Status.
    ''' </summary>
    Public Sub Call_from_Timer__Get_Level_for_Group_Control()
        For RENBELIXNr As Integer = 0 To G_NrOfConnectedDSCs - 1
            If RENBELIX_Status(RENBELIXNr).In_Group_Control_List And RENBELIX_Status(RENBELIXNr).Status_fully_received And Either_USB_or_LAN_isAvailable(RENBELIXNr) Then
                Get_Levels(RENBELIXNr)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replies of eCMD_GetLevels_Input and eCMD_GetLevels_Channel hold 8 bytes per input or channel n
    ''' from byte k = 1 + 8 * (n - 1): k..k+3 peak UInt32 (2^31 = 0 dBFS), k+4..k+5 limiter gain Int16
    ''' in 0.01 dB, k+6 limiter threshold SByte in dB, k+7 flags (bit 0 clip, bit 1 limiter on).
    ''' </summary>
    Private Function Get_Levels(RENBELIXNr As Integer) As Boolean
        With RENBELIX_Status(RENBELIXNr)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetLevels_Input, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) Then Return False
            For n As Integer = 1 To .NrOfIn
                Dim k As Integer = 1 + 8 * (n - 1)
                .Bars_In_PeakFilter_Value(n) = BitConverter.ToUInt32(MyInputReportBuffer, k)
                Hold_Peak(.Bars_In_PeakFilter_Value(n), .Bars_In_DropDown_Value(n), .Bars_In_DropDown_Cnt(n))
                .Bars_In_Clip_State(n) = (MyInputReportBuffer(k + 7) And 1) <> 0
            Next
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetLevels_Channel, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) Then Return False
            For n As Integer = 1 To .NrOfCh
                Dim k As Integer = 1 + 8 * (n - 1)
                .Bars_Ch_PeakFilter_Value(n) = BitConverter.ToUInt32(MyInputReportBuffer, k)
                Hold_Peak(.Bars_Ch_PeakFilter_Value(n), .Bars_Ch_DropDown_Value(n), .Bars_Ch_DropDown_Cnt(n))
                .Bars_Ch_Limiter_Gain(n) = 10 ^ (BitConverter.ToInt16(MyInputReportBuffer, k + 4) / 2000)
                .Bars_Ch_Limiter_Threshold(n) = (MyInputReportBuffer(k + 6) Xor 128) - 128
                .Bars_Ch_Clip_State(n) = (MyInputReportBuffer(k + 7) And 1) <> 0
                .Bars_Ch_Limiter_OnOff(n) = (MyInputReportBuffer(k + 7) And 2) <> 0
            Next
        End With
        Return True
    End Function

    ''' <summary>
    ''' The drop value holds a new peak for 10 polls (1 s at 100 ms), then falls by about 1 dB per poll.
    ''' </summary>
    Private Sub Hold_Peak(Peak As Single, ByRef Drop As Single, ByRef Cnt As Integer)
        If Peak >= Drop Then
            Drop = Peak
            Cnt = 10
        ElseIf Cnt > 0 Then
            Cnt -= 1
        Else
            Drop = Max(Peak, Drop * 0.89F)
        End If
    End Sub

    ''' <summary>
    ''' Y of a level in dB on the +15 … -70 dB scale; levels below -70 dB (and raw 0) sit on the bottom.
    ''' </summary>
    Private Function Level_Y(R As Rectangle, dB As Double) As Integer
        Return R.Top + R.Height * Min(1, Max(0, (15 - dB) / 85))
    End Function

    Private Function Raw_dB(Raw As Single) As Double
        Return 20 * Log10(Raw * 0.000000000465661287308F)
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Not ReleaseBargraph Or G_MasterRENBELIX < 0 Then Exit Sub
        Dim In_Clip, Ch_Clip As Boolean
        With RENBELIX_Status(G_MasterRENBELIX)
            For i As Integer = 0 To L_NrOfIn + L_NrOfCh - 1
                Dim is_In As Boolean = i < L_NrOfIn
                Dim n As Integer = IIf(is_In, i + 1, i - L_NrOfIn + 1)
                Dim R As Rectangle = Bar_Rect(i)
                Dim Col As New SolidBrush(IIf(is_In, Color_Goldenrod, Color_OliveDrab))
                e.Graphics.FillRectangle(New SolidBrush(Dark_59_Button_Back_Enabled_Mouse_Over), R)
                e.Graphics.DrawLine(Pens.Gray, R.Left, Level_Y(R, 0), R.Right, Level_Y(R, 0))
                Dim Y As Integer = Level_Y(R, Raw_dB(IIf(is_In, .Bars_In_PeakFilter_Value(n), .Bars_Ch_PeakFilter_Value(n))))
                e.Graphics.FillRectangle(Col, R.Left, Y, R.Width, R.Bottom - Y)
                e.Graphics.FillRectangle(Col, R.Left, Level_Y(R, Raw_dB(IIf(is_In, .Bars_In_DropDown_Value(n), .Bars_Ch_DropDown_Value(n)))) - 3, R.Width, 3)
                If is_In Then
                    In_Clip = In_Clip Or .Bars_In_Clip_State(n)
                    If .Volume_Encoder_OnOff Then
                        e.Graphics.FillRectangle(New SolidBrush(IIf(.Volume_Encoder_Mute(n), Color_Mute, Color_Volume_Enc)), R.Left, Level_Y(R, .Volume_Encoder_dB(n)) - 1, R.Width, 3)
                    End If
                Else
                    Ch_Clip = Ch_Clip Or .Bars_Ch_Clip_State(n)
                    If .Bars_Ch_Limiter_OnOff(n) Then
                        e.Graphics.FillRectangle(New SolidBrush(Color_Bars_Limiter_Thresh), R.Left, Level_Y(R, .Bars_Ch_Limiter_Threshold(n)) - 1, R.Width, 3)
                        ' The gain reduction hangs from the top: 8.5 dB is a tenth of the height.
                        e.Graphics.FillRectangle(New SolidBrush(Color_Bars_Limiter_Gain), R.Left + R.Width \ 3, R.Top, R.Width \ 3, CInt(R.Height * -20 * Log10(.Bars_Ch_Limiter_Gain(n)) / 85))
                    End If
                End If
                TextRenderer.DrawText(e.Graphics, IIf(is_In, CStr(n), Chr(n + 64)), Font, New Rectangle(R.Left - 5, R.Bottom, R.Width + 10, 16), Dark_220, TextFormatFlags.HorizontalCenter)
            Next
        End With
        L_In_Clip.BackColor = IIf(In_Clip, Color_Mute, Dark_70)
        L_Ch_Clip.BackColor = IIf(Ch_Clip, Color_Mute, Dark_70)
    End Sub

    ''' <summary>
    ''' Bars share the width with one empty slot between inputs and channels; the bar numbers and the
    ''' clip labels take the bottom.
    ''' </summary>
    Public Sub Resize_Me()
        Dim m As Integer = G_Distance
        Dim Slot As Integer = (Width - 2 * m) \ Max(1, L_NrOfIn + L_NrOfCh + 1)
        For i As Integer = 0 To L_NrOfIn + L_NrOfCh - 1
            Bar_Rect(i) = New Rectangle(m + (i + IIf(i < L_NrOfIn, 0, 1)) * Slot + Slot \ 6, m, Slot * 2 \ 3, Height - 2 * m - 40)
        Next
        L_In_Clip.Bounds = New Rectangle(m, Height - m - 18, L_NrOfIn * Slot, 18)
        L_Ch_Clip.Bounds = New Rectangle(m + (L_NrOfIn + 1) * Slot, Height - m - 18, L_NrOfCh * Slot, 18)
        Invalidate()
    End Sub

    Public Sub Model_has_changed()
        L_NrOfIn = G_NrOfAvailableInputs
        L_NrOfCh = G_NrOfAvailableChannels
        Resize_Me()
    End Sub

    ''' <summary>
    ''' Refreshes the encoder-volume button and the volume marks of the inputs.
    ''' </summary>
    Public Sub With_Volume()
        Handle_B_Volume_Control(G_MasterRENBELIX)
    End Sub

    ''' <summary>
    ''' RC1's encoder-volume button is shown for a RENBELIX with encoder volume while remote control is on.
    ''' </summary>
    Public Sub Handle_B_Volume_Control(RENBELIXNr As Integer)
        If RENBELIXNr > -1 Then
            RC1.CB_std_RV_OnOff.Visible = G_RemoteControlOn_F And RENBELIX_Status(RENBELIXNr).d_bit_Encoder_Volume
            RC1.CB_std_RV_OnOff.Checked = RENBELIX_Status(RENBELIXNr).Volume_Encoder_OnOff
        End If
        Invalidate()
    End Sub

    ''' <summary>
    ''' Called by a click on RC1's encoder-volume button: flips the master's encoder volume, sends it
    ''' like W_Volume does and sets the button to match.
    ''' </summary>
    Public Sub Swith_Volume_Encoder_OnOff()
        If G_MasterRENBELIX > -1 Then
            RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff = Not RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff
            RC1.CB_std_RV_OnOff.Checked = RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff
            _Sync1_once_ = True
            Sync1(Param_Handler_te.e_In_Volume, IoC_te.e_In, 1, OLD_RENBELIX_Parameter_13_te.eParamInVolume, 0, Detailed_Parameter_te.e_In_EncVol_OnOff)
            Invalidate()
        End If
    End Sub

    Public Sub ToggleLevelIndikator(state As Boolean)
        ReleaseBargraph = state
        Invalidate()
    End Sub

    Public Sub New()
        DoubleBuffered = True
        BackColor = Dark_48_Button_Back_Enabled
        Size = New Size(180, 300)
        Controls.AddRange({L_In_Clip, L_Ch_Clip})
    End Sub

End Class
