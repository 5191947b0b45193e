' Implements a group setup panel that holds one delay setting (on/off plus milliseconds) for
' either inputs or channels, and keeps a copy of it in numbered preset slots. Me_Load must run
' first, because it creates the Class_Delay model and the UserC_Delay editor that every later
' method uses. Execute_Controls_Command moves values between the live model and the preset arrays
' on store, load, clear and copy commands. Fill_Presete writes either the live values (preset 0)
' or a stored slot into the shared group preset structure for one IoC number.
Imports System.Windows.Forms
Public Class Group_Setup_Delay
    Inherits Group_Control_Base
    Private Const Vorgabe As String = "1234567890"
    Private P_UserC_Delay As UserC_Delay
    Private P_Class_Delay As Class_Delay

    Public Size_before_Load As Integer = 20
    ''' <summary>
    ''' Slots 1 to C_Max_Nr_of_Presets are used; Me_Load sets them to on, while slot 0 keeps False
    ''' because preset 0 is always read from the live model instead.
    ''' </summary>
    Public Preset__Delay_OnOff(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Boolean
    ''' <summary>
    ''' Milliseconds per preset slot, starting at 0 ms; a cleared slot is set back to 0.
    ''' </summary>
    Public Preset__Delay_ms(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single

    Public Sub New()
        InitializeComponent()

        Try
            Min_Width = 10
            Min_Height = 10
            BackColor = A_Colors.Dark_48_Button_Back_Enabled

            PB_Resize_Visible = False
        Catch ex As Exception
            Dim Dummy As Integer = 1
        End Try

    End Sub
    Public Overrides Sub Invalidate_CRCs()
        MyBase.Invalidate_CRCs()
    End Sub

    ''' <summary>
    ''' Preset 0 takes the live model values, while any other number reads the stored slot; for
    ''' example PNr = 3 copies Preset__Delay_OnOff(3) and Preset__Delay_ms(3) into the target.
    ''' </summary>
    Public Overrides Sub Fill_Presete(RENBELIX_List_Nr As Integer, PNr As Integer, IoCNr As A_Communication.IoC_Nr_te)
        With W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr)
            ' IIf evaluates both branches, so the array is indexed with PNr even when PNr is 0;
            ' PNr must stay within the array bounds.
            Dim Quelle_Delay_OnOff As Boolean = IIf(PNr = 0, P_Class_Delay.Delay_OnOff_with_sync, Preset__Delay_OnOff(PNr))
            Dim Quelle_Delay_ms As Single = IIf(PNr = 0, P_Class_Delay.Delay_ms, Preset__Delay_ms(PNr))
            Select Case P_Class_Delay.IoC
                Case A_Communication.IoC_te.e_In
                    If Convert.ToSingle(.In(IoCNr).Delay.ms_Value) <> Quelle_Delay_ms And .In(IoCNr).Delay.ms_Value > 0 And PNr <> 0 Then
                        Dim WWWWWWW = .In(IoCNr).Delay.ms_Value
                    End If
                    ' For inputs both values are written every time, whereas the channel branch
                    ' below writes each value only when it differs from the target.
                    .In(IoCNr).Delay.Delay_OnOff = Quelle_Delay_OnOff
                    .In(IoCNr).Delay.ms_Value = Quelle_Delay_ms
                Case A_Communication.IoC_te.e_Ch
                    If .Ch(IoCNr).Delay.Delay_OnOff <> Quelle_Delay_OnOff Then
                        .Ch(IoCNr).Delay.Delay_OnOff = Quelle_Delay_OnOff
                    End If
                    ' ms_Value is converted to Single so that it can be compared directly with the
                    ' Single source value.
                    If Convert.ToSingle(.Ch(IoCNr).Delay.ms_Value) <> Quelle_Delay_ms Then
                        .Ch(IoCNr).Delay.ms_Value = Quelle_Delay_ms
                    End If
            End Select
            If with_message Then
                debug_string += ", IoC Delay: Group: " & Group_Nr & ", " & RENBELIX_List_Name(RENBELIX_List_Nr) & ", IoC: " & IoCNr & ", Delay On/Off: " & Quelle_Delay_OnOff & ", ms: " & Quelle_Delay_ms & vbCrLf
            End If
            ' The flag is set even when with_message is False and no text was added.
            print_debug_string = True
        End With
    End Sub

    Public Overrides Sub Execute_Controls_Command()
        MyBase.Execute_Controls_Command()
            Select Case G_Controls_Command
                Case G_Controls_Command_e.e_fill_Preset_0
                    ' nicht mit Preset 0 füllen
                Case G_Controls_Command_e.e_Store_Preset
                    ' Stores the live state into the slot selected for group setup, then
                    ' Parameter_Changed reports the change.
                    Preset__Delay_OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Delay.Delay_OnOff_with_sync
                    Preset__Delay_ms(W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = Convert.ToSingle(P_Class_Delay.Delay_ms)
                    Parameter_Changed()
                Case G_Controls_Command_e.e_Load_Preset
                    ' Slot 0 is never loaded, so the live values stay as they are when preset 0 is
                    ' selected.
                    If W_Group_Control_Presets.G_Group_Setup_Preset_Nr > 0 Then
                        ' SetMaxDistance_Class runs before the stored values are assigned, and
                        ' Refresh_Elements afterwards updates the editor with them.
                        P_Class_Delay.SetMaxDistance_Class()
                        P_Class_Delay.Delay_OnOff_with_sync = Preset__Delay_OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                        P_Class_Delay.Delay_ms = Preset__Delay_ms(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                        P_UserC_Delay.Refresh_Elements()
                    End If
                Case G_Controls_Command_e.e_Group_Setup_Visible
                    Visible = True
                Case G_Controls_Command_e.e_Group_Setup_Konflikt
                Case G_Controls_Command_e.e_clear_Preset
                    ' A cleared slot goes back to the defaults, delay on and 0 ms; the live model
                    ' is reset too when that slot is the one currently selected.
                    Preset__Delay_OnOff(W_Group_Control_Presets.G_Clear_Preset_Nr) = True
                    Preset__Delay_ms(W_Group_Control_Presets.G_Clear_Preset_Nr) = 0
                    If W_Group_Control_Presets.G_Clear_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then
                        P_Class_Delay.Delay_OnOff_with_sync = True
                        P_Class_Delay.Delay_ms = 0
                        P_UserC_Delay.Refresh_Elements()
                    End If
                Case G_Controls_Command_e.e_copy_Preset
                    Preset__Delay_OnOff(W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Delay_OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Delay_ms(W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Delay_ms(W_Group_Control_Presets.G_Source_Preset_Nr)
                    ' The live model follows the copied values only when the target slot is the
                    ' one currently selected for setup.
                    If W_Group_Control_Presets.G_Target_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then
                        P_Class_Delay.Delay_OnOff_with_sync = Preset__Delay_OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Delay.Delay_ms = Preset__Delay_ms(W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_UserC_Delay.Refresh_Elements()
                    End If
            End Select

    End Sub
    Public Overrides Sub MyMouseWheel(Direction As Integer)
        P_UserC_Delay.MyMouseWheel(Direction)
    End Sub
    Public Overrides Sub GC_On_activated()
        MyBase.GC_On_activated()
    End Sub
    Public Overrides Sub Call_from_Timer()
        MyBase.Call_from_Timer()
    End Sub
    Public Overrides Sub Refresh_Group_Nr()
        MyBase.Refresh_Group_Nr()
    End Sub

    Public Overrides Sub Size_Changed(S As System.Drawing.Size)
        MyBase.Size_Changed(S)
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' Membership changes recalculate the model limits and refresh the editor.
    ''' </summary>
    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()
        P_Class_Delay.SetMaxDistance_Class()
        P_UserC_Delay.Refresh_Elements()
    End Sub

    ''' <summary>
    ''' The root height adds 1 pixel plus a 20 pixel header to the editor height, and G_Distance
    ''' more in the extended view; for example, Get_Y = 100 gives 121 in view 0 and 121 + G_Distance
    ''' otherwise.
    ''' </summary>
    Private Sub Change_Size()
        P_UserC_Delay.Set_Me_Size(Setup_View)
        If Setup_View <> 0 Then
            Set_Root_Size(New Size(A_Colors.Get_X(P_UserC_Delay) + 1, A_Colors.Get_Y(P_UserC_Delay) + 1 + 20 + A_Colors.G_Distance))
        Else
            Set_Root_Size(New Size(A_Colors.Get_X(P_UserC_Delay) + 1, A_Colors.Get_Y(P_UserC_Delay) + 1 + 20))
        End If
        Dim x = Size
        Postion_Symbols()
        Invalidate()
    End Sub

    Private Sub B_View_MouseClick(sender As Object, e As MouseEventArgs) Handles B_View.MouseClick
        ' Because of Xor 1, any other value would only swap its lowest bit, so 2 would become 3.
        Setup_View = Setup_View Xor 1 ' pro Klick abwechselnd Zustand 0 und 1 einstellen
        ' The editor is resized for the new view first, and the panel is then resized around it.
        Change_Size()
    End Sub

    Public Overrides Sub Me_Load()
        ' IoC kinds other than input and channel leave Setup_ID and the header unchanged.
        Select Case IoC
            Case A_Communication.IoC_te.e_In
                Setup_ID = Setup_ID_e.In_Del
                L_Header = "In. Delay"
            Case A_Communication.IoC_te.e_Ch
                Setup_ID = Setup_ID_e.Ch_Del
                L_Header = "Ch. Delay"
        End Select

        B_View_Visible = True
        ' The editor sits below the header at top 25, which matches the 20 pixel header allowance
        ' used in Change_Size.
        P_UserC_Delay = New UserC_Delay(IoC, True)
        P_UserC_Delay.IoC = IoC
        P_UserC_Delay.Left = 1
        P_UserC_Delay.Top = 25

        P_Class_Delay = New Class_Delay
        P_Class_Delay._Group_Control_Base = Me
        P_Class_Delay.Group_Nr = Group_Nr
        P_Class_Delay.Is_Group = True
        ' The group model is initialised for the first IoC number and starts with the delay on,
        ' matching the preset defaults set next.
        P_Class_Delay.InitMe(IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_1)
        P_Class_Delay.Delay_OnOff_with_sync = True
        For n = 1 To W_Group_Control_Funktionen.C_Max_Nr_of_Presets
            Preset__Delay_OnOff(n) = True
        Next n
        ' The model is opened in the editor before the editor is added to Controls and before the
        ' editor is refreshed.
        P_UserC_Delay.Open(P_Class_Delay)
        Controls.Add(P_UserC_Delay)

        P_Class_Delay.SetMaxDistance_Class()
        P_UserC_Delay.Refresh_Elements()
        P_UserC_Delay.Parent_Group_Setup_Delay = Me
        Get_DSCs()
        ' Sizing comes last, after the editor has been populated and Get_DSCs has run.
        Change_Size()
        L_Group_Nr.Visible = True
        Refresh_Group_Nr()
    End Sub

    Public Overrides Sub Me_Dispose()

    End Sub


End Class
