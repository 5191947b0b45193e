' Shows a vertical channel-gain fader with an eleven-step dB scale and a clickable readout above
' it. Fader moves and readout clicks both go through Transmit_Parameter, which stores the value
' and passes it to Sync_Group as this group's channel gain. After that, the readout is refreshed
' and Call_Control_Group_Link is called. Size_Changed lays everything out from the control height.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports LANREVIO.A_Communication
Imports LANREVIO.A_Volumina

Public Class Group_Control_Ch_Gain
    Inherits Group_Control_Base

    Private _Ch_Gain_Value As Integer

    Private L_Gain As Label
    Private L_dB(10) As Label
    Private dB_Text As String() = {"-15", "-12", "-9", "-6", "-3", "0", "3", "6", "9", "12", "15"}

    ' Transmit Ch Gain Value and Datatype
    Private Sub Transmit_Parameter(ByVal Value As Single)

        ' Storing into the Integer field rounds a fractional Single before Sync_Group receives it.
        _Ch_Gain_Value = Value

        Sync_Group(Group_Nr, Param_Handler_te.e_Ch_Gain, IoC_te.e_Ch, IoC_Nr_te.e_IoC_Nr_nothing,
                                         OLD_RENBELIX_Parameter_13_te.eParamChGaindB, CType(0, Index_e), Detailed_Parameter_te.e_Ch_Gain, _Ch_Gain_Value, Nothing)

    End Sub

    Overrides Sub GC_On_activated()
    End Sub

    ''' <summary>
    ''' The three format sections handle positive, negative and zero, so 3.5 gives "+3.5 dB", -2
    ''' gives "-2.0 dB" and 0 gives "0.0 dB".
    ''' </summary>
    Function FormatGain(ByVal Value As Double) As String
        Return Value.ToString("+0.0;-0.0;0.0") & " dB"
    End Function

    Private Sub Set_GainText()
        ' The fader works in tenths of a dB, so a value of 35 shows as "+3.5 dB".
        L_Gain.Text = FormatGain(TB_Gain.Value / 10)
    End Sub

    Private Sub TB_Gain_MeValueChanged_new(sender As Object) Handles TB_Gain.MeValueChanged_new
        Transmit_Parameter(TB_Gain.Value)
        Set_GainText()
        Call_Control_Group_Link()
    End Sub

    Private Sub L_Gain_Click(sender As Object, e As EventArgs)
        ' Clicking the readout resets the gain to 0 dB and sends it the same way as a fader move.
        TB_Gain.Value = 0
        Transmit_Parameter(TB_Gain.Value)
        Set_GainText()
        Call_Control_Group_Link()

    End Sub


    Overrides Sub Size_Changed(ByVal S As Size)
        Dim range As Integer
        range = Me.Height * 0.8 - 30


        ' The fader fills the height minus 80, so a 280-pixel control gives a 200-pixel fader
        ' starting at y 50.
        TB_Gain.Size = New Size(TB_Gain.Size.Width, Me.Height - 80)
        TB_Gain.Location = New Point(30, 50)

        Dim TB_Gain_Control_Height_X As Integer = TB_Gain.Location.X + TB_Gain.Size.Width

        Dim TB_Gain_Control_Height_Y As Integer = TB_Gain.Location.Y + 5

        Dim VSpacer As Integer = (TB_Gain.Size.Height - 25) / 10
        For i As Integer = 0 To 10
            ' Index 10-i puts "15" at the top and "-15" at the bottom; with a 200-pixel fader the
            ' step is 173/10, about 17 pixels.
            L_dB(10 - i).Location = New Point(5, TB_Gain_Control_Height_Y + i * (TB_Gain.Size.Height - 27) / 10)
            ' Odd steps (12, 6, 0, -6, -12) are hidden below a fader height of 180, leaving every
            ' second label.
            If i And 1 Then
                L_dB(10 - i).Visible = IIf(TB_Gain.Size.Height < 180, False, True)
            End If
        Next

        TB_Gain.Visible = True

        Me.Size = S
        MyBase.Size_Changed(S)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        Dim Cr As Rectangle = e.ClipRectangle
    End Sub

    Overrides Sub Members_Changed()
        MyBase.Members_Changed()

        Refresh_Group_Nr()
    End Sub


    Overrides Sub Me_Load()

    End Sub

    Public Sub New()

        InitializeComponent()

        Try

            Volumina_ID = Volumina_ID_e.TB_Ch_Gain

            Min_Height = 200

            For i As Integer = 0 To 10
                L_dB(i) = New Label
                L_dB(i).Text = dB_Text(i)
                L_dB(i).Width = 25
                L_dB(i).ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)
                L_dB(i).TextAlign = ContentAlignment.MiddleRight
                L_dB(i).BackColor = Color.Transparent
                Me.Controls.Add(L_dB(i))
            Next

            'Gain-Label Ch
            L_Gain = New Label
            L_Gain.Text = "0 dB"
            L_Gain.Width = 57
            L_Gain.Height = 23
            L_Gain.TextAlign = ContentAlignment.MiddleCenter
            L_Gain.Location = New Point(12, 27)
            L_Gain.ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)
            Me.Controls.Add(L_Gain)
            AddHandler L_Gain.Click, AddressOf L_Gain_Click

            ' The group number is refreshed before layout, and Size_Changed needs all eleven
            ' labels created above.
            Members_Changed()

            L_Gain.ForeColor = IIf(Is_Dark_Mode, Dark_220_Button_Fore_Enabled, Color.Black)
            Me.BackColor = IIf(Is_Dark_Mode, Dark_48_Button_Back_Enabled, Color.Gray)

            Size_Changed(Me.Size)

        Catch ex As Exception


        End Try

    End Sub

End Class
