''' <summary>
''' Edits a group's channel limiter settings and keeps them in numbered presets. A Class_Limiter
''' holds the live values and the UserC_Limiter shows and edits them, and five parallel arrays keep
''' one stored copy per preset slot. Execute_Controls_Command acts on the global G_Controls_Command:
''' store copies live values into a slot, load copies a slot back, and clear or copy rewrite slots,
''' with the live values and editor following when the selected slot is affected. Fill_Presete
''' writes either the live values (preset 0) or a stored slot into a channel of G_Group_Preset.
''' Me_Load creates both P_ objects, so members that use them need it to have run first.
''' </summary>
Public Class Group_Setup_Limiter
    Inherits Group_Control_Base

    Const Vorgabe As String = "1234567890"

    Private P_UserC_Limiter As UserC_Limiter
    Private P_Class_Limiter As Class_Limiter
    Public Size_before_Load As Integer = 20

    ''' <summary>
    ''' Each array has C_Max_Nr_of_Presets + 1 elements, indices 0 to the maximum, all at the same
    ''' index for one slot. Me_Load fills only 1 to the maximum, so index 0 keeps False and 0
    ''' because preset 0 reads the live values instead.
    ''' </summary>
    Public Preset__Limiter_OnOff(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Boolean
    Public Preset__Threshold__dB(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single
    Public Preset__Attack_____dB(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single
    Public Preset__Release____dB(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single
    Public Preset__CutOff_____Hz(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single

    Public Overrides Sub Invalidate_CRCs()
        MyBase.Invalidate_CRCs()

    End Sub

    ''' <summary>
    ''' With PNr = 3 the channel gets Preset__Threshold__dB(3) and its siblings, while with PNr = 0
    ''' it gets the current P_Class_Limiter values.
    ''' </summary>
    Public Overrides Sub Fill_Presete(ByVal RENBELIX_List_Nr As Integer, ByVal PNr As Integer, ByVal IoCNr As IoC_Nr_te)

        Dim V1 As Boolean
        Dim V2 As Single
        Dim V3 As Single
        Dim V4 As Single
        Dim V5 As Single

        With G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr)

            ' IIf evaluates both branches, so P_Class_Limiter must exist and PNr must be a valid
            ' array index even when only one branch is used.
            V1 = CBool(IIf(PNr = 0, P_Class_Limiter.Limiter_OnOff, Preset__Limiter_OnOff(PNr)))
            V2 = CSng(IIf(PNr = 0, P_Class_Limiter.Threshold__dB, Preset__Threshold__dB(PNr)))
            V3 = CSng(IIf(PNr = 0, P_Class_Limiter.Attack_____ms, Preset__Attack_____dB(PNr)))
            V4 = CSng(IIf(PNr = 0, P_Class_Limiter.Release____ms, Preset__Release____dB(PNr)))
            V5 = CSng(IIf(PNr = 0, P_Class_Limiter.CutOff_____Hz, Preset__CutOff_____Hz(PNr)))


            ' The empty Then branch means the channel property is assigned only when it differs,
            ' so an unchanged value never reaches its setter. Single values are compared exactly.
            If .Ch(IoCNr).Limiter.Limiter_OnOff = V1 Then : Else : .Ch(IoCNr).Limiter.Limiter_OnOff = V1 : End If

            If .Ch(IoCNr).Limiter.Threshold__dB = V2 Then : Else : .Ch(IoCNr).Limiter.Threshold__dB = V2 : End If
            If .Ch(IoCNr).Limiter.Attack_____ms = V3 Then : Else : .Ch(IoCNr).Limiter.Attack_____ms = V3 : End If
            If .Ch(IoCNr).Limiter.Release____ms = V4 Then : Else : .Ch(IoCNr).Limiter.Release____ms = V4 : End If
            If .Ch(IoCNr).Limiter.CutOff_____Hz = V5 Then : Else : .Ch(IoCNr).Limiter.CutOff_____Hz = V5 : End If

            ' The text is appended only when with_message is set, but print_debug_string is raised
            ' on every call.
            If with_message Then
                debug_string &= ", IoC Gain: Group: " & Group_Nr & ", " & RENBELIX_List_Name(RENBELIX_List_Nr) & ", IoC: " & IoCNr & ", Channel On/Off: " & V1 & ", Thres: " & V2 & ", Attack: " & V3 & vbNewLine

            End If
            print_debug_string = True
        End With
    End Sub

    Public Overrides Sub Execute_Controls_Command()
        MyBase.Execute_Controls_Command()

        Select Case G_Controls_Command

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_fill_Preset_0

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Store_Preset

                ' Store snapshots the live values into slot G_Group_Setup_Preset_Nr. No refresh is
                ' needed because the editor already shows these values.
                Preset__Limiter_OnOff(G_Group_Setup_Preset_Nr) = P_Class_Limiter.Limiter_OnOff

                Preset__Threshold__dB(G_Group_Setup_Preset_Nr) = P_Class_Limiter.Threshold__dB
                Preset__Attack_____dB(G_Group_Setup_Preset_Nr) = P_Class_Limiter.Attack_____ms
                Preset__Release____dB(G_Group_Setup_Preset_Nr) = P_Class_Limiter.Release____ms
                Preset__CutOff_____Hz(G_Group_Setup_Preset_Nr) = P_Class_Limiter.CutOff_____Hz


            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Load_Preset
                ' Slot 0 is skipped because preset 0 stands for the live values. After the copy,
                ' Refresh_Elements makes the editor show the loaded values.
                If G_Group_Setup_Preset_Nr > 0 Then
                    P_Class_Limiter.Limiter_OnOff = CBool(Preset__Limiter_OnOff(G_Group_Setup_Preset_Nr))

                    P_Class_Limiter.Threshold__dB = CSng(Preset__Threshold__dB(G_Group_Setup_Preset_Nr))
                    P_Class_Limiter.Attack_____ms = CSng(Preset__Attack_____dB(G_Group_Setup_Preset_Nr))
                    P_Class_Limiter.Release____ms = CSng(Preset__Release____dB(G_Group_Setup_Preset_Nr))
                    P_Class_Limiter.CutOff_____Hz = CSng(Preset__CutOff_____Hz(G_Group_Setup_Preset_Nr))

                    P_UserC_Limiter.Refresh_Elements()
                End If

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Group_Setup_Visible
                Me.Visible = True

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Group_Setup_Konflikt

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_clear_Preset

                ' A cleared slot holds on, 0 dB, 5 ms attack, 20 ms release and 0 Hz.
                Preset__Limiter_OnOff(G_Clear_Preset_Nr) = True
                Preset__Threshold__dB(G_Clear_Preset_Nr) = 0
                Preset__Attack_____dB(G_Clear_Preset_Nr) = 5
                Preset__Release____dB(G_Clear_Preset_Nr) = 20
                Preset__CutOff_____Hz(G_Clear_Preset_Nr) = 0

                ' If the cleared slot is the selected one, the live values and editor are reset to
                ' the same defaults so they stay in step with the slot.
                If G_Clear_Preset_Nr = G_Group_Setup_Preset_Nr Then
                    P_Class_Limiter.Limiter_OnOff = True
                    P_Class_Limiter.Threshold__dB = 0
                    P_Class_Limiter.Attack_____ms = 5
                    P_Class_Limiter.Release____ms = 20
                    P_Class_Limiter.CutOff_____Hz = 0
                    P_UserC_Limiter.Refresh_Elements()
                End If

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_copy_Preset

                ' The target slot is written first, and the live values are then taken from the
                ' source only when the target is the selected slot. With source equal to target
                ' nothing changes.
                Preset__Limiter_OnOff(G_Target_Preset_Nr) = Preset__Limiter_OnOff(G_Source_Preset_Nr)
                Preset__Threshold__dB(G_Target_Preset_Nr) = Preset__Threshold__dB(G_Source_Preset_Nr)
                Preset__Attack_____dB(G_Target_Preset_Nr) = Preset__Attack_____dB(G_Source_Preset_Nr)
                Preset__Release____dB(G_Target_Preset_Nr) = Preset__Release____dB(G_Source_Preset_Nr)
                Preset__CutOff_____Hz(G_Target_Preset_Nr) = Preset__CutOff_____Hz(G_Source_Preset_Nr)

                If G_Target_Preset_Nr = G_Group_Setup_Preset_Nr Then
                    P_Class_Limiter.Limiter_OnOff = Preset__Limiter_OnOff(G_Source_Preset_Nr)
                    P_Class_Limiter.Threshold__dB = Preset__Threshold__dB(G_Source_Preset_Nr)
                    P_Class_Limiter.Attack_____ms = Preset__Attack_____dB(G_Source_Preset_Nr)
                    P_Class_Limiter.Release____ms = Preset__Release____dB(G_Source_Preset_Nr)
                    P_Class_Limiter.CutOff_____Hz = Preset__CutOff_____Hz(G_Source_Preset_Nr)
                    P_UserC_Limiter.Refresh_Elements()
                End If

        End Select

    End Sub

    Public Overrides Sub MyMouseWheel(ByVal Direction As Integer)
        ' Wheel input goes straight to the editor.
        P_UserC_Limiter.MyMouseWheel(Direction)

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

    Public Overrides Sub Size_Changed(ByVal S As Size)
        MyBase.Size_Changed(S)

    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

    End Sub

    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()

    End Sub

    ''' <summary>
    ''' The editor is resized for the current view first because the root size is derived from its
    ''' extents. For example, with Get_X 300 and Get_Y 200 the root becomes 301 by 221, plus
    ''' G_Distance in height when Setup_View is set.
    ''' </summary>
    Private Sub Change_Size()
        P_UserC_Limiter.Set_Me_Size(Setup_View)
        If Setup_View Then
            Set_Root_Size(New Size(Get_X(P_UserC_Limiter) + 1, Get_Y(P_UserC_Limiter) + 1 + 20 + G_Distance))
        Else
            Set_Root_Size(New Size(Get_X(P_UserC_Limiter) + 1, Get_Y(P_UserC_Limiter) + 1 + 20))
        End If
        Postion_Symbols()

        Me.Invalidate()
    End Sub


    Private Sub B_View_MouseClick(sender As Object, e As MouseEventArgs) Handles B_View.MouseClick

        ' Change_Size must follow so that the editor and the root size match the new Setup_View.
        Setup_View = Setup_View Xor 1
        Change_Size()

    End Sub

    ''' <summary>
    ''' P_UserC_Limiter is created first, and then the model, which is linked back to this control
    ''' with the group number and Is_Group set. The model starts with the same values a cleared slot
    ''' gets.
    ''' </summary>
    Public Overrides Sub Me_Load()

        Stop_Global_MouseWheel = True
        Setup_ID = Setup_ID_e.Ch_Lim

        L_Header = "Channel Limiter"
        B_View_Visible = True
        P_UserC_Limiter = New UserC_Limiter(IoC, True)
        P_UserC_Limiter.IoC = IoC
        P_UserC_Limiter.Left = 1
        P_UserC_Limiter.Top = 25

        P_Class_Limiter = New Class_Limiter
        P_Class_Limiter._Group_Control_Base = Me
        P_Class_Limiter.Group_Nr = Group_Nr
        P_Class_Limiter.Is_Group = True
        P_Class_Limiter.InitMe(IoC, IoC_Nr_te.e_IoC_Nr_1)
        P_Class_Limiter.Limiter_OnOff = True
        P_Class_Limiter.Threshold__dB = 0
        P_Class_Limiter.Attack_____ms = 5
        P_Class_Limiter.Release____ms = 20
        P_Class_Limiter.CutOff_____Hz = 0
        ' Slots 1 to the maximum start identical to a cleared slot, so loading an unused slot
        ' gives the defaults.
        For i1 = 1 To W_Group_Control_Funktionen.C_Max_Nr_of_Presets
            Preset__Limiter_OnOff(i1) = True
            Preset__Threshold__dB(i1) = 0
            Preset__Attack_____dB(i1) = 5
            Preset__Release____dB(i1) = 20
            Preset__CutOff_____Hz(i1) = 0
        Next
        ' Open binds the model before Refresh_Elements reads it, and Change_Size runs only after
        ' the editor exists because it measures it.
        P_UserC_Limiter.Open(P_Class_Limiter)
        Me.Controls.Add(P_UserC_Limiter)

        P_UserC_Limiter.Refresh_Elements()
        P_UserC_Limiter.Parent_Group_Setup_Limiter = Me

        Get_DSCs()
        Change_Size()
        Refresh_Group_Nr()

    End Sub


    Public Overrides Sub Me_Dispose()
    End Sub

    Public Sub New()

        InitializeComponent()


        ' Any exception while these base properties are set is caught and discarded, so
        ' construction always finishes.
        Try
            Min_Width = 10
            Min_Height = 10
            Me.BackColor = Dark_48_Button_Back_Enabled
            PB_Resize_Visible = False

        Catch ex As Exception
            Dim ok = 1
        End Try
    End Sub

End Class
