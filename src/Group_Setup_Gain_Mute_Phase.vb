''' <summary>
''' Holds one group's channel on/off, gain and phase settings in two forms: live values in a
''' Class_Gain_Mute_Phase model, and per-preset copies in three parallel arrays. The live model is
''' edited through a UserC_Gain_Mute_Phase control. Execute_Controls_Command reacts to the global
''' command in W_Group_Control_Funktionen by storing, loading, clearing or copying values between
''' the arrays and the live model, and it refreshes the control when the selected preset is
''' affected. Fill_Presete writes either the live values (preset 0) or a stored preset into the
''' shared group preset table. Me_Load creates the model and the control that the other members
''' dereference, so it has to run before them.
''' </summary>
Public Class Group_Setup_Gain_Mute_Phase
    Inherits LANREVIO.Group_Control_Base

    Const Vorgabe As String = "1234567890"
    Private P_UserC_Gain_Mute_Phase As LANREVIO.UserC_Gain_Mute_Phase

    Dim P_Class_Gain_Mute_Phase As Class_Gain_Mute_Phase

    Public Size_before_Load As Integer = 20

    ''' <summary>
    ''' Each array has C_Max_Nr_of_Presets + 1 elements, because VB takes the given number as the
    ''' upper bound. Slot 0 is never written here; preset 0 stands for the live model instead.
    ''' </summary>
    Public Preset__Channel_OnOff(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Boolean
    Public Preset__Gain_______dB(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single
    Public Preset__Phase___OnOff(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Boolean

    Public Overrides Sub Invalidate_CRCs()
        MyBase.Invalidate_CRCs()
    End Sub
    Public Overrides Sub Fill_Presete(ByVal RENBELIX_List_Nr As Integer, ByVal PNr As Integer, ByVal IoCNr As A_Communication.IoC_Nr_te)
        With W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr)
            ' IIf evaluates both branches, so the live value and the array element are both read
            ' whatever PNr is. When PNr is 0, the live model's values are used rather than stored
            ' ones.
            Dim new__Channel_OnOff As Boolean = IIf(PNr = 0, P_Class_Gain_Mute_Phase.Channel_OnOff, Preset__Channel_OnOff(PNr))
            ' The division applies to whichever value IIf returns. Presets store the model's
            ' Gain_10____dB value unchanged, so a stored 35 becomes 3.5 here.
            Dim new__Gain_______dB As Single = IIf(PNr = 0, P_Class_Gain_Mute_Phase.Gain_10____dB, Preset__Gain_______dB(PNr)) / 10
            Dim new__Phase___OnOff As Boolean = IIf(PNr = 0, P_Class_Gain_Mute_Phase.Phase___OnOff, Preset__Phase___OnOff(PNr))

            ' Each field is assigned only when it differs, so fields that already match are left
            ' untouched.
            If .Ch(IoCNr).Channel_OnOff <> new__Channel_OnOff Then
                .Ch(IoCNr).Channel_OnOff = new__Channel_OnOff
            End If
            If .Ch(IoCNr).Channel__Gain <> new__Gain_______dB Then
                .Ch(IoCNr).Channel__Gain = new__Gain_______dB
            End If
            If .Ch(IoCNr).Channel_Phase <> new__Phase___OnOff Then
                .Ch(IoCNr).Channel_Phase = new__Phase___OnOff
            End If


            ' Text is appended only when with_message is set. print_debug_string is set on every
            ' call either way.
            If with_message Then
                debug_string += ", IoC Gain: Group: " & Group_Nr & ", " & W_Group_Setup_Funktionen.RENBELIX_List_Name(RENBELIX_List_Nr) & ", IoC: " & IoCNr & ", Channel On/Off: " & new__Channel_OnOff _
          & ", Gain: " & new__Gain_______dB _
           & ", Phase: " & new__Phase___OnOff & vbCrLf
            End If
            print_debug_string = True
        End With
    End Sub

    Public Overrides Sub Execute_Controls_Command()

        MyBase.Execute_Controls_Command()
        ' The base class handles the command first. e_fill_Preset_0 and e_Group_Setup_Konflikt
        ' need no further action here.
        Select Case W_Group_Control_Funktionen.G_Controls_Command
            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_fill_Preset_0

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Store_Preset

                ' Copies the live values into the selected slot, keeping gain in the model's
                ' units.
                Preset__Channel_OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Gain_Mute_Phase.Channel_OnOff
                Preset__Gain_______dB(W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Gain_Mute_Phase.Gain_10____dB
                Preset__Phase___OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Gain_Mute_Phase.Phase___OnOff

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Load_Preset
                ' Slot 0 is skipped because it has no stored copy; it represents the live state
                ' itself.
                If W_Group_Control_Presets.G_Group_Setup_Preset_Nr > 0 Then
                    P_Class_Gain_Mute_Phase.Channel_OnOff = Preset__Channel_OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                    P_Class_Gain_Mute_Phase.Gain_10____dB = Preset__Gain_______dB(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                    P_Class_Gain_Mute_Phase.Phase___OnOff = Preset__Phase___OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)

                    P_UserC_Gain_Mute_Phase.Refresh_Elements()
                End If

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Group_Setup_Visible
                Me.Visible = True
            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Group_Setup_Konflikt


        Case W_Group_Control_Funktionen.G_Controls_Command_e.e_clear_Preset
                ' A cleared slot means: channel on, gain 0, phase off.
                Preset__Channel_OnOff(W_Group_Control_Presets.G_Clear_Preset_Nr) = True
                Preset__Gain_______dB(W_Group_Control_Presets.G_Clear_Preset_Nr) = 0
                Preset__Phase___OnOff(W_Group_Control_Presets.G_Clear_Preset_Nr) = False
                ' If the cleared slot is the one currently selected, the live model and the
                ' control are reset to the same defaults, so the display matches the slot.
                If W_Group_Control_Presets.G_Clear_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then
                    P_Class_Gain_Mute_Phase.Channel_OnOff = True
                    P_Class_Gain_Mute_Phase.Gain_10____dB = 0
                    P_Class_Gain_Mute_Phase.Phase___OnOff = False
                    P_UserC_Gain_Mute_Phase.Refresh_Elements()
                End If


            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_copy_Preset

                Preset__Channel_OnOff(W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Channel_OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)
                Preset__Gain_______dB(W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Gain_______dB(W_Group_Control_Presets.G_Source_Preset_Nr)
                Preset__Phase___OnOff(W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Phase___OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)

                ' If the target is the selected preset, the live model takes the copied values
                ' (read from the source, which now equals the target) and the control is redrawn.
                If W_Group_Control_Presets.G_Target_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then

                    P_Class_Gain_Mute_Phase.Channel_OnOff = Preset__Channel_OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)
                    P_Class_Gain_Mute_Phase.Gain_10____dB = Preset__Gain_______dB(W_Group_Control_Presets.G_Source_Preset_Nr)
                    P_Class_Gain_Mute_Phase.Phase___OnOff = Preset__Phase___OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)

                    P_UserC_Gain_Mute_Phase.Refresh_Elements()


                End If


        End Select


    End Sub
    ''' <summary>
    ''' Wheel input is passed straight to the embedded control.
    ''' </summary>
    Public Overrides Sub MyMouseWheel(ByVal Direction As Integer)
        P_UserC_Gain_Mute_Phase.MyMouseWheel(Direction)
    End Sub
    Public Overrides Sub GC_On_activated()
        MyBase.GC_On_activated()
    End Sub
    Public Overrides Sub Call_from_Timer()
        MyBase.Call_from_Timer()
    End Sub
    Public Overrides Sub Refresh_Group_Nr() ' wird von Group_Controls_Base ausgeführt
        MyBase.Refresh_Group_Nr()
    End Sub
    Public Overrides Sub Size_Changed(ByVal S As Size)
        MyBase.Size_Changed(S)
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub
    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()
    End Sub
    ''' <summary>
    ''' Recomputes this control's size from the embedded control's size, so it needs
    ''' P_UserC_Gain_Mute_Phase to exist already.
    ''' </summary>
    Private Sub Change_Size()

        P_UserC_Gain_Mute_Phase.Set_Me_Size(Setup_View)

        If Setup_View Then ' opend

            ' The height adds 1 plus 20 for the header row, and G_Distance only when the view is
            ' open. For example, a child of 200x150 with G_Distance 5 gives 201x176 when open and
            ' 201x171 when closed.
            Set_Root_Size(New Size(A_Colors.Get_X(P_UserC_Gain_Mute_Phase) + 1, A_Colors.Get_Y(P_UserC_Gain_Mute_Phase) + 1 + 20 + A_Colors.G_Distance))

        Else   ' close 

            Set_Root_Size(New Size(A_Colors.Get_X(P_UserC_Gain_Mute_Phase) + 1, A_Colors.Get_Y(P_UserC_Gain_Mute_Phase) + 1 + 20))

            End If

        Postion_Symbols()
        Me.Invalidate()

    End Sub
    Private Sub B_View_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_View.MouseClick

        ' Toggles between the opened and closed view, then applies the matching size.
        Setup_View = Setup_View Xor 1

        Change_Size()
    End Sub
    Public Overrides Sub Me_Load()
        Setup_ID = Setup_ID_e.Ch_GMP
        L_Header = "Ch. Gain"
        B_View_Visible = True

        ' The control is created before the model but only bound to it by Open further down.
        P_UserC_Gain_Mute_Phase = New LANREVIO.UserC_Gain_Mute_Phase(IoC, True)

        P_UserC_Gain_Mute_Phase.IoC = IoC
        P_UserC_Gain_Mute_Phase.Left = 1
        P_UserC_Gain_Mute_Phase.Top = 25


        P_Class_Gain_Mute_Phase = New Class_Gain_Mute_Phase


        ' Links the model back to this group and marks it as a group instance before InitMe runs.
        P_Class_Gain_Mute_Phase._Group_Control_Base = Me
        P_Class_Gain_Mute_Phase.Group_Nr = Group_Nr
        P_Class_Gain_Mute_Phase.Is_Group = True
        P_Class_Gain_Mute_Phase.InitMe(IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_1)
        ' After initialisation the live channel starts switched off.
        P_Class_Gain_Mute_Phase.Channel_OnOff = False


        P_UserC_Gain_Mute_Phase.Open(P_Class_Gain_Mute_Phase)
        Me.Controls.Add(P_UserC_Gain_Mute_Phase)


        P_UserC_Gain_Mute_Phase.Refresh_Elements()
        P_UserC_Gain_Mute_Phase.Parent_Group_Setup_Gain_Mute_Phase = Me

        ' The sizing and group-number refresh come last, because they rely on the embedded control
        ' having been added and refreshed.
        Get_DSCs()
        Change_Size()
        Refresh_Group_Nr()
    End Sub
    Public Overrides Sub Me_Dispose()


    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The minimum size, colour and resize-handle settings sit in a Try block; any exception
        ' raised while applying them is caught and ignored.
        Try


            Min_Width = 10
            Min_Height = 10
            Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled

            PB_Resize_Visible = False


        Catch ex As Exception

        End Try


    End Sub


End Class
