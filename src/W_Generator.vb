''' <summary>
''' Controls a device's sine and noise generator from a small window. It holds the frequency and
''' amplitude the user sets, mirrors them into text boxes and scrollbars, and queues one command at
''' a time in A_Communication.Generator_Commands_from_Timer for a timer to send.
''' Open_Generator_Window runs Init on first show, which resets state and may request device
''' parameters through Refresh_Generator; Set_Generator_Values later copies values back into the
''' controls. Amplitude is a linear ratio with dB = 20·log10(Amplitude), shown in volts by
''' multiplying by 0.7746. Frequency is clamped to 20–16000 Hz and mapped logarithmically onto
''' scrollbar positions 0–1000.
''' </summary>
Public Class W_Generator


    ''' <summary>
    ''' Keys accepted by the KeyPress filter: minus, digits and the decimal separator of the current
    ''' culture, one set per separator.
    ''' </summary>
    Private Const Vorgabe_de As String = "-0123456789,"
    Private Const Vorgabe_en As String = "-0123456789."


    Public Me_Size As New System.Drawing.Size(124, 162)


    ''' <summary>
    ''' While True, CB_Click ignores checkbox clicks so Init can reset the checkboxes without
    ''' queuing toggle commands.
    ''' </summary>
    Dim Init_ongoing_F As Boolean


    ''' <summary>
    ''' The generator states the window assumes are active; CB_Click compares the checkboxes against
    ''' these to detect which generator still needs toggling.
    ''' </summary>
    Public Sinus_On_Off As Boolean
    Public Noise_On_Off As Boolean
    Public Frequency As Single
    ''' <summary>
    ''' Linear ratio where 1 means 0 dB; Amplitude_dB holds the same level in decibels.
    ''' </summary>
    Public Amplitude As Single
    Public Amplitude_dB As Single


    Public Sinus_On_Off_changed As Boolean
    Public Sinus_and_Noise_was_off As Boolean


    Public Generator_minus_15dB As Boolean   'reduces Generator Output from 120mVrms to 21 mVrms

    Public Sinus_Generator_On As Boolean
    Public Noise_Generator_On As Boolean

    ''' <summary>
    ''' Repositions only when a form with a different Name is passed, so repeated calls with the
    ''' current dock form leave the window where it is.
    ''' </summary>
    Public Sub Change_Dock_Form(F As Form)
        If My_Dock_Form.Name <> F.Name Then 'Change Dock Form
            My_Dock_Form = F
            Position_Window()
            Me.BringToFront()
        End If
    End Sub

    Public Sub Open_Generator_Window(F As Form)
        My_Dock_Form = F
        ' On first show, Init resets all state before Handle_Show positions the window; an already
        ' visible window only re-requests parameters.
        If Me.Visible = False Then 'Window is just opened !
            Init()
            Me.Handle_Show()
            Me.BringToFront()
        Else 'Window already open
            Refresh_Generator()
            Me.BringToFront()
        End If
    End Sub

    Public Sub Refresh_Generator()
        If A_HID.G_MasterRENBELIX > -1 Then
            ' Parameters are requested from the device only when its status reports the generator
            ' bit. Without a master RENBELIX, the whole window is disabled.
            If A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).d_bit_Generator Then A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Get_Generator_Parameter
            Me.Enabled = True
        Else
            Me.Enabled = False
        End If
        ' While hidden, the frequency box gets selection and focus so the first typed value
        ' replaces its text once shown.
        If Me.Visible = False Then
            TB_Frequency.SelectAll()
            TB_Frequency.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets to sinus and noise off with Amplitude 0.1, which is -20 dB. Init_ongoing_F brackets
    ''' the reset so the checkbox changes queue no commands.
    ''' </summary>
    Public Sub Init()
        Init_ongoing_F = True
        Amplitude = 0.1
        Sinus_On_Off = False
        Noise_On_Off = False

        CB_Sinus.Checked = False
        CB_Noise.Checked = False
        Timer1.Stop()
        Refresh_Generator()

        TB_Frequency.SelectAll()
        Init_ongoing_F = False
    End Sub

    Public Sub Open()

    End Sub


    ''' <summary>
    ''' Hovering selects the box's text so typing replaces it; sender is used late-bound as the
    ''' hovered text box.
    ''' </summary>
    Private Sub TB_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Amp_linear.MouseEnter, TB_Frequency.MouseEnter, TB_Amp_dB.MouseEnter
        sender.selectall()
        sender.Focus()
    End Sub


    Public Sub Set_Generator_Values()
        ' Skipped when Amplitude is zero or negative, because Log10 would give -Infinity or NaN.
        ' Example: Amplitude 0.5 gives about -6.02 dB and scrollbar value -60.
        If Amplitude > 0 Then
            Dim Sinus As Boolean = True
            Dim Amp_dB As Single = 20 * Math.Log10(Amplitude)
            Try
                CB_Noise.Checked = Noise_On_Off
                CB_Sinus.Checked = Sinus_On_Off
                Set_Frequency_to_Scrollbar()
                TB_Frequency.Text = Frequency
                Print_Amplitude_linear()
                TB_Amp_dB.Text = Amp_dB
                ' The scrollbar works in tenths of a dB; Math.Max keeps very low levels at the
                ' scrollbar minimum.
                SB_Amplitude.Value = Math.Max(SB_Amplitude.Minimum, CInt(Amp_dB * 10))

                ' Noise wins: with noise on, the frequency controls are disabled. With both off,
                ' Sinus keeps its True default so frequency stays editable.
                If Noise_On_Off Then
                    Sinus = False
                ElseIf Sinus_On_Off Then
                    Sinus = True
                Else 'both off
                End If
                TB_Frequency.Enabled = Sinus
                SB_Frequency.Enabled = Sinus

            Catch ex As Exception
                A_Debug_Funktionen.Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Catch: " & ex.Message)
            End Try
        End If
    End Sub


    Private Sub Toggle_Sinus()
        Sinus_On_Off = Not Sinus_On_Off
        CB_Sinus.Checked = Sinus_On_Off

        A_Colors.Dark_MyRadioButton(CB_Sinus)

        ' An unset or out-of-range frequency, such as 0, becomes 1000 Hz before the toggle command
        ' is queued.
        If Frequency < 20 Or Frequency > 16000 Then Frequency = 1000
        A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Toggle_Sinus
    End Sub

    Private Sub Toggle_Noise()
        Noise_On_Off = Not Noise_On_Off
        CB_Noise.Checked = Noise_On_Off

        A_Colors.Dark_MyRadioButton(CB_Noise)
        A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Toggle_Noise
    End Sub

    Private Sub CB_Click(sender As Object, e As EventArgs) Handles CB_Noise.Click, CB_Sinus.Click
        ' Never assigned, so every click stores False in Generator_minus_15dB.
        Dim Minus_15dB As Boolean
        If Init_ongoing_F = False Then
            If sender Is CB_Sinus Then
                ' Only one pending command fits in Generator_Commands_from_Timer. The opposite
                ' generator is toggled first, and this handler keeps pumping messages until the
                ' timer resets the slot to e_No_Generator_Command_pending. Only then is the second toggle
                ' written, so it does not overwrite the first.
                If CB_Noise.Checked <> Noise_On_Off Then
                    Toggle_Noise()
                    While A_Communication.Generator_Commands_from_Timer <> A_Communication.Generator_Commands_e.e_No_Generator_Command_pending
                        ' Application.DoEvents lets the timer tick run and clear the slot while
                        ' this handler waits.
                        Application.DoEvents()
                    End While
                End If
                Generator_minus_15dB = Minus_15dB
                Toggle_Sinus()
            ElseIf sender Is CB_Noise Then
                If CB_Sinus.Checked <> Sinus_On_Off Then
                    Toggle_Sinus()
                    While A_Communication.Generator_Commands_from_Timer <> A_Communication.Generator_Commands_e.e_No_Generator_Command_pending
                        Application.DoEvents()
                    End While
                End If
                Generator_minus_15dB = Minus_15dB
                Toggle_Noise()
            End If
        End If
    End Sub

    Private Sub TB_Delay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_Amp_linear.KeyPress, TB_Frequency.KeyPress, TB_Amp_dB.KeyPress
        ' Setting e.Handled discards the key; with any other separator no keys are filtered.
        Select Case G_MyNumberDecimalSeparator
            Case "."
                If Vorgabe_en.Contains(e.KeyChar) = False And e.KeyChar <> Microsoft.VisualBasic.vbBack Then
                    e.Handled = True
                End If
            Case ","
                If Vorgabe_de.Contains(e.KeyChar) = False And e.KeyChar <> Microsoft.VisualBasic.vbBack Then
                    e.Handled = True
                End If
            Case Else
        End Select

        ' Enter commits the box's value; the password check can stop the commit before anything
        ' changes.
        If e.KeyChar = Convert.ToChar(13) Then
            If Handle_Password(A_Communication.e_Password.Verify_if_RC_on, G_MasterRENBELIX, True) = False Then Exit Sub
            If IsNumeric(sender.Text) Then
                If sender Is TB_Frequency Then
                    Dim Temp As Single = TB_Frequency.Text
                    ' The sign is dropped and the value clamped, so "-50000" becomes 50000 and
                    ' then 16000.
                    If Temp < 0 Then Temp = -Temp
                    Frequency = Convert.ToSingle(Temp)

                    If Frequency < 20 Then Frequency = 20
                    If Frequency > 16000 Then Frequency = 16000

                    TB_Frequency.Text = Frequency
                    Set_Frequency_to_Scrollbar()
                    ' Frequency changes are sent only while the sinus is on; amplitude changes are
                    ' sent when either generator is on.
                    If CB_Sinus.Checked Then A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Change_Frequency_and_Amplitude
                    TB_Frequency.SelectAll()
                End If
                If sender Is TB_Amp_dB Then
                    Amplitude_dB = Convert.ToSingle(TB_Amp_dB.Text)
                    If Amplitude_dB < -100 Then Amplitude_dB = -100
                    If Amplitude_dB > 15 Then Amplitude_dB = 15
                    ' Example: "6" dB gives 10^(6/20) ≈ 1.995; inputs outside -100…15 dB are
                    ' clamped first.
                    Amplitude = 10 ^ (Amplitude_dB / 20)
                    Print_Amplitude_linear()
                    TB_Amp_dB.Text = Math.Round(Amplitude_dB, 5)
                    SB_Amplitude.Value = Math.Max(SB_Amplitude.Minimum, CInt(Amplitude_dB * 10))
                    If CB_Sinus.Checked Or CB_Noise.Checked Then A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Change_Frequency_and_Amplitude
                    TB_Amp_dB.SelectAll()
                End If
                If sender Is TB_Amp_linear Then
                    ' The box shows volts; dividing by 0.7746 gives the ratio, so 0.7746 V is 0
                    ' dB. An input of 0 yields Log10(0) = -Infinity, which the clamp turns into
                    ' -100 dB.
                    Dim Temp As Single = TB_Amp_linear.Text / 0.7746
                    If Temp < 0 Then Temp = -Temp

                    Amplitude_dB = 20 * Math.Log10(Convert.ToSingle(Temp))
                    If Amplitude_dB < -100 Then Amplitude_dB = -100
                    If Amplitude_dB > 15 Then Amplitude_dB = 15
                    Amplitude = 10 ^ (Amplitude_dB / 20)
                    Print_Amplitude_linear()
                    TB_Amp_dB.Text = Math.Round(Amplitude_dB, 5)
                    SB_Amplitude.Value = Math.Max(SB_Amplitude.Minimum, CInt(Amplitude_dB * 10))
                    If CB_Sinus.Checked Or CB_Noise.Checked Then A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Change_Frequency_and_Amplitude
                    TB_Amp_linear.SelectAll()
                End If
            Else
                ' Non-numeric input is not applied; the text is selected for retyping.
                sender.selectall()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the level in volts with more decimals for smaller values: 0.0775 V rounds to 4 places,
    ''' 0.00077 V to 6 places.
    ''' </summary>
    Private Sub Print_Amplitude_linear()
        Dim PlaCo As Integer
        Dim Amplitude_linear As Single = Amplitude * 0.7746

        If Amplitude_linear < 0.001 Then
            PlaCo = 6
        ElseIf Amplitude_linear < 0.01 Then
            PlaCo = 5
        ElseIf Amplitude_linear < 0.1 Then
            PlaCo = 4
        ElseIf Amplitude_linear < 1 Then
            PlaCo = 3
        Else
            PlaCo = 2
        End If
        Dim Temp As Single = Math.Round(Amplitude_linear, PlaCo)
        TB_Amp_linear.Text = Temp
    End Sub

    Private Sub Handle_SB_Amplitude()
        ' Example: position -200 gives -20 dB, Amplitude 0.1 and 0.0775 V shown.
        Amplitude_dB = SB_Amplitude.Value / 10
        Amplitude = 10 ^ (Amplitude_dB / 20)
        TB_Amp_dB.Text = Amplitude_dB
        Print_Amplitude_linear()
        If CB_Sinus.Checked Or CB_Noise.Checked Then A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Change_Frequency_and_Amplitude
    End Sub

    Private Sub SB_Amplitude_Scroll(sender As Object, e As EventArgs) Handles SB_Amplitude.Scroll
        Handle_SB_Amplitude()
    End Sub

    Private Sub SB_Amplitude_MeValueChanged_new(sender As Object) Handles SB_Amplitude.MeValueChanged_new
        Handle_SB_Amplitude()
    End Sub

    Private Function Get_Frequency_from_Scrollbar() As Single
        ' Position v maps to 20·800^(v/1000): 0 gives 20 Hz, 500 gives about 566 Hz, and 1000
        ' gives 16000 Hz.
        Dim DeltaLogRange As Single = Math.Log10(16000) - Math.Log10(20)
        Dim DeltaLogDelay_Step As Single = DeltaLogRange / 1000
        Dim Temp_Delay As Single = 10 ^ (SB_Frequency.Value * DeltaLogDelay_Step + Math.Log10(20))

        Return Math.Round(Temp_Delay, 0)
    End Function

    Private Sub Set_Frequency_to_Scrollbar()
        Try
            ' Inverse of Get_Frequency_from_Scrollbar: 1000 Hz gives log10(50)/log10(800)·1000 ≈
            ' 585.
            Dim Temp_big_small As Single = (Math.Log10(16000) - Math.Log10(20)) / 1000
            Dim Temp_Value As Single = (Math.Log10(Frequency) - Math.Log10(20)) / Temp_big_small
            SB_Frequency.Value = Temp_Value
        Catch ex As Exception
            A_Debug_Funktionen.Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Frequency wrong: " & Frequency)
        End Try
    End Sub

    Private Sub Handle_SB_Frequency()
        Frequency = Get_Frequency_from_Scrollbar()
        TB_Frequency.Text = Frequency
        If CB_Sinus.Checked Then A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Change_Frequency_and_Amplitude
    End Sub

    Private Sub SB_Frequency_Scroll(sender As Object, e As EventArgs) Handles SB_Frequency.Scroll
        Handle_SB_Frequency()
    End Sub

    Private Sub SB_Frequency_MeValueChanged_new(sender As Object) Handles SB_Frequency.MeValueChanged_new
        Handle_SB_Frequency()
    End Sub

    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        ' Acts only under remote or group control: it switches off whichever generator is checked
        ' and queues a single Generator_Off command.
        If G_RemoteControlOn_F Or G_Group_Control_OnOff Then
            If CB_Sinus.Checked Then
                Sinus_On_Off = Not Sinus_On_Off
                CB_Sinus.Checked = Sinus_On_Off
                A_Colors.Dark_MyRadioButton(CB_Sinus)
            End If
            If CB_Noise.Checked Then
                Noise_On_Off = Not Noise_On_Off
                CB_Noise.Checked = Noise_On_Off
                A_Colors.Dark_MyRadioButton(CB_Noise)
            End If
            A_Communication.Generator_Commands_from_Timer = A_Communication.Generator_Commands_e.Generator_Off
        End If
    End Sub

    Private Sub Sender_Click(sender As Object, ByVal e As EventArgs) Handles TB_Amp_linear.Click, TB_Frequency.Click, TB_Amp_dB.Click
        ' Focus is set and the text selected. If focus did not take, both are retried in the
        ' opposite order.
        sender.Focus()
        sender.SelectAll()
        If Not sender.Focused Then
            sender.SelectAll()
            sender.Focus()
        End If
    End Sub


    Public Sub Check_Generator_Enable()
        Dim L_Password_unlocked_F As Boolean
        ' Without a master RENBELIX the password counts as locked, which disables both checkboxes.
        If G_MasterRENBELIX > -1 Then L_Password_unlocked_F = RENBELIX_Status(G_MasterRENBELIX).Password_is_unlocked

        CB_Sinus.Enabled = (G_RemoteControlOn_F Or G_Group_Control_OnOff) And L_Password_unlocked_F
        CB_Noise.Enabled = (G_RemoteControlOn_F Or G_Group_Control_OnOff) And L_Password_unlocked_F
        ' The checkboxes are cleared whenever remote control is off or group control is on.
        If (Not G_RemoteControlOn_F) Or G_Group_Control_OnOff Then
            CB_Sinus.Checked = False
            CB_Noise.Checked = False
        End If

        Dim nic As Boolean = (G_RemoteControlOn_F Or G_Group_Control_OnOff)
        ' The info label is visible only when neither remote nor group control is on.
        L_Generator_Info.Visible = IIf(nic, False, True)
    End Sub

    Public Overrides Sub Handle_Show()
        If Me.Visible = False Then
            ' When docking, the window is placed against the dock form and the location recorded
            ' in MyForm_Location before the base show. Otherwise it is docked top-left.
            If L_Dock Then
                Position_Window()
                Me.Location = New System.Drawing.Point(Me.Location.X, Me.Location.Y)
                MyForm_Location = New System.Drawing.Point(Me.Location.X, Me.Location.Y)
            Else
                Dock_Top_Left()
            End If
        End If
        MyBase.Handle_Show()
    End Sub


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        A_Colors.Dark_MyForm(Me)
        A_Colors.Init_Color_Sceme(Me.Controls)

        ' Records the designer size and sets the header color used for the close and topmost
        ' buttons.
        MyForm_Size = Me.Size

        My_Form_Header_Color = A_Colors.Dark_Header_Color_DarkBlue

        My_Button_Close_is_Visible = True

        A_Colors.Dark_Window_Button(B_Close, My_Form_Header_Color)
        A_Colors.Dark_Window_Button(B_TopMost, My_Form_Header_Color)

        ' Gives My_Dock_Form a starting form so Change_Dock_Form can read its Name before any dock
        ' form is passed in.
        My_Dock_Form = My.Forms.RC1
    End Sub
End Class
