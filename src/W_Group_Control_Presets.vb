''' <summary>
''' Manages the group's numbered presets: per-device setup presets held in G_Group_Preset, plus name
''' lists for setups and volumina. The store, verify and power-on functions walk a slot's device
''' entries and map each entry's MAC_Short to a device row. They pass each reachable device to
''' A_Communication, and a failed device makes the result False without stopping the loop. Device
''' traffic sits between RC1.Wait_Timer1_finished_and_Stop and RC1.T_Timer1_Send_Start. The
''' dialog-driven subs set shared globals (target, clear and current preset numbers, names) before
''' issuing commands through the Handler_Execute_* routines, then refresh the modified markers and
''' status text. Slot 0 mirrors the names, and after a store the CRCs, of the setup last loaded or
''' stored.
''' </summary>
Module W_Group_Control_Presets
    'SK group control presets
    Public G_Group_Preset(20) As S_Group_Preset
    ''' <summary>
    ''' Number of device rows; the power-on and clear loops use it as the count of entries in a
    ''' preset's RENBELIX_Preset array.
    ''' </summary>
    Public G_RENBELIX_List_Rows_Count As Integer
    Public G_fill_Preset_Nr_from As Integer
    Public G_fill_Preset_Nr_to As Integer
    ''' <summary>
    ''' Volumina names indexed by preset number; Init_Presets resizes this and G_Group_Setup_Name
    ''' and clears them.
    ''' </summary>
    Public G_Group_Volumina_Name(20) As String
    ''' <summary>
    ''' Currently loaded volumina number; 0 makes the label show no numbered name.
    ''' </summary>
    Public G_Group_Volumina_Nr As Integer
    ''' <summary>
    ''' Set just before a clear command is issued, so the command acts on this number.
    ''' </summary>
    Public G_Clear_Preset_Nr As Integer
    Public G_Group_Setup_Name(20) As String
    ''' <summary>
    ''' Current setup preset; Load_Group_Preset and B_Store_Preset_Click set it, and the label and
    ''' slot-0 mirroring read it.
    ''' </summary>
    Public G_Group_Setup_Preset_Nr As Integer
    ''' <summary>
    ''' This flag and G_Modified_Group_Setup add the " *" marker to the label and the container
    ''' buttons.
    ''' </summary>
    Public G_Modified_Group_Volumina As Boolean
    Public G_Modified_Group_Setup As Boolean
    ''' <summary>
    ''' Copy source and target numbers; the copy subs prefill the dialog from the source and set the
    ''' target before issuing the copy command.
    ''' </summary>
    Public G_Source_Preset_Nr As Integer
    Public G_Target_Preset_Nr As Integer
    Sub Me_Load_M_Group_Control_Presets()
    End Sub
    ''' <summary>
    ''' One slot per preset number. RENBELIX_Preset holds one entry per device and stays Nothing until
    ''' presets have been collected.
    ''' </summary>
    Public Structure S_Group_Preset
        ''' <summary>
        ''' Copied from G_Group_Setup_Name before each verify or store; Store_Group_Presets__from_to
        ''' skips slots whose name is empty.
        ''' </summary>
        Dim Group_Setup_Name As String
        Dim RENBELIX_Preset() As A_FilterRoutines.S_Preset
    End Structure
#Region "Preset on G_Group_Preset(PNr).RENBELIX_Preset[RENBELIXNr]"

    ''' <summary>
    ''' Sets preset PNr as the power-on preset on each device listed in that slot. A device that
    ''' fails the password step is skipped without affecting the result. A device whose MAC has no
    ''' row, or whose call fails or throws, makes the result False.
    ''' </summary>
    Function Set_Power_On_Preset(PNr As Integer, Optional ByVal skip_handle_password As Boolean = False) As Boolean
        Dim ret As Boolean = True
        Dim Return_Value As Boolean = True
        Dim RENBELIXNr As Integer
        ' Entries are walked by device row count, not by UBound, so the slot's array must hold at
        ' least G_RENBELIX_List_Rows_Count entries.
        Dim Zielindex As Integer = G_RENBELIX_List_Rows_Count - 1

        RC1.Wait_Timer1_finished_and_Stop()

        ' A slot that was never collected sends nothing; the timer is still restarted and True is
        ' returned.
        If Not IsNothing(G_Group_Preset(PNr).RENBELIX_Preset) Then

            Dim MAC As String
            For i = 0 To Zielindex
                MAC = G_Group_Preset(PNr).RENBELIX_Preset(i).MAC_Short
                W_Group_Setup_Funktionen.Get_RENBELIX_List_Nr_from_MAC_Short(MAC, RENBELIXNr)
                If RENBELIXNr > -1 Then
                    ' With skip_handle_password the cached unlocked status is used instead of a
                    ' Verify exchange with the device.
                    If skip_handle_password Then
                        ret = RENBELIX_Status(RENBELIXNr).Password_is_unlocked
                    Else
                        ret = A_Password.Handle_Password(A_Communication.e_Password.Verify, RENBELIXNr, False)
                    End If
                    If ret Then
                        ' An exception here counts as failure, and the remaining devices are still
                        ' processed.
                        Try
                            ret = JustSetPowerOnPresetNr(PNr, False, RENBELIXNr)
                            If ret = False Then
                                Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_Group_Presets': JustSetPowerOnPresetNr: " &
                                       "RENBELIXNr: " & RENBELIXNr)
                            End If
                            If ret = False Then Return_Value = False
                        Catch ex As Exception
                            Return_Value = False
                        End Try
                    Else
                        Debug.WriteLine("  Power On skipped: " & Get_RENBELIX__ID_Name__String(RENBELIXNr))
                    End If
                Else
                    ' A negative row number means the MAC was not found in the device list; this
                    ' counts as a failure.
                    Debug.WriteLine("ERROR: dürfte nicht passieren!")
                    Return_Value = False
                End If
            Next
        End If
        RC1.T_Timer1_Send_Start()
        Return Return_Value
    End Function
    ''' <summary>
    ''' Collects presets 1 to C_Max_Nr_of_Presets with verification, then verifies every device
    ''' entry of every allocated slot, starting at slot 0. The first failing verify ends both loops.
    ''' If no slot is allocated, the collect result is returned.
    ''' </summary>
    Function Verify_all_Presets() As Boolean
        Dim ret As Boolean
        ret = Collect_Group_Presets(1, W_Group_Control_Funktionen.C_Max_Nr_of_Presets, True)

        Dim i As Integer
        Dim Zielindex As Integer

        Dim RENBELIXNr As Integer
        Dim MAC As String
        Dim CRC_String As String
        Dim RENBELIX_String As String

        For i = 0 To W_Group_Control_Funktionen.C_Max_Nr_of_Presets

            If Not IsNothing(G_Group_Preset(i).RENBELIX_Preset) Then
                Zielindex = UBound(G_Group_Preset(i).RENBELIX_Preset)

                For j = 0 To Zielindex
                    MAC = G_Group_Preset(i).RENBELIX_Preset(j).MAC_Short

                    W_Group_Setup_Funktionen.Get_RENBELIX_List_Nr_from_MAC_Short(MAC, RENBELIXNr)

                    CRC_String = G_Group_Preset(i).RENBELIX_Preset(j).CRC
                    RENBELIX_String = A_Communication.Get_RENBELIX_String(G_Group_Preset(i).RENBELIX_Preset(j), RENBELIXNr)
                    If RENBELIXNr > -1 Then
                        ' A device that fails the password check is passed over, and ret keeps its
                        ' previous value.
                        If A_Password.Handle_Password(A_Communication.e_Password.Verify, RENBELIXNr, False) Then
                            G_Group_Preset(i).Group_Setup_Name = G_Group_Setup_Name(i)
                            ' A nonzero stored CRC selects the True variant of Verify_Preset's
                            ' last argument; a zero CRC selects False.
                            If G_Group_Preset(i).RENBELIX_Preset(j).CRC <> 0 Then
                                ret = A_Communication.Verify_Preset(G_Group_Preset(i).RENBELIX_Preset(j), i, RENBELIXNr,
                                                                     True)
                            Else
                                ret = A_Communication.Verify_Preset(G_Group_Preset(i).RENBELIX_Preset(j), i, RENBELIXNr, False)
                            End If

                            If ret Then
                                Debug.WriteLine(" -> no store neccessary")
                            End If
                            If ret = False Then
                                ' Leaves the device loop; the check after it also leaves the
                                ' preset loop, so the result is the first failure.
                                Exit For
                            End If
                        End If
                    Else
                        Debug.WriteLine("ERROR: dürfte nicht passieren!")
                        ret = False
                    End If
                Next

            End If
            If ret = False Then Exit For
        Next
        i = 0

        Return ret
    End Function
    ''' <summary>
    ''' Stores one preset to every device it lists, verifying first when asked, so unchanged devices
    ''' are not rewritten. It returns False if any device fails or is missing. UBound requires
    ''' RENBELIX_Preset to be allocated, and the callers check this.
    ''' </summary>
    Function Store_Group_Preset_Single(ByVal PNr As Integer, ByVal with_PowerOn As Boolean,
                                         ByVal with_Verify As Boolean) As Boolean
        Dim ret As Boolean
        Dim Return_Value As Boolean = True

        Dim RENBELIXNr As Integer

        Dim Zielindex As Integer

        Dim CRC_String As String
        Dim RENBELIX_String As String

        ' UBound gives the last entry index; for example, three entries give 2 and the loop runs
        ' over 0, 1 and 2.
        Zielindex = UBound(G_Group_Preset(PNr).RENBELIX_Preset)

        Dim MAC As String
        For i = 0 To Zielindex
            MAC = G_Group_Preset(PNr).RENBELIX_Preset(i).MAC_Short
            Get_RENBELIX_List_Nr_from_MAC_Short(MAC, RENBELIXNr)
            CRC_String = G_Group_Preset(PNr).RENBELIX_Preset(i).CRC
            RENBELIX_String = Get_RENBELIX_String(G_Group_Preset(PNr).RENBELIX_Preset(i), RENBELIXNr)
            If RENBELIXNr > -1 Then
                If A_Password.Handle_Password(A_Communication.e_Password.Verify, RENBELIXNr, False) Then
                    G_Group_Preset(PNr).Group_Setup_Name = G_Group_Setup_Name(PNr)
                    ' Starting at False means that when with_Verify is off, the store below always
                    ' runs.
                    ret = False
                    If with_Verify Then
                        If G_Group_Preset(PNr).RENBELIX_Preset(i).CRC <> 0 Then
                            ret = A_Communication.Verify_Preset(G_Group_Preset(PNr).RENBELIX_Preset(i), PNr, RENBELIXNr, True)
                        Else
                            ret = A_Communication.Verify_Preset(G_Group_Preset(PNr).RENBELIX_Preset(i), PNr, RENBELIXNr, False)
                        End If
                        If ret Then
                            Debug.WriteLine(" -> no store neccessary")
                        End If
                    Else
                        Debug.Write(RENBELIX_String & "    Verify skipped")
                    End If

                    If ret = False Then
                        ret = A_Communication.Store_Preset(G_Group_Preset(PNr).RENBELIX_Preset(i), PNr, RENBELIXNr, False)
                        ' Mirrors this entry's name and CRC into slot 0 at the same entry index,
                        ' whether or not the store succeeded.
                        Set_Preset_0_Name_and_CRC_2(PNr, i)
                        If ret = False Then
                            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_Group_Presets': Store Group Preset: " &
                                   RENBELIXNr)
                        End If
                        If ret = False Then Return_Value = False
                        If ret Then
                            Debug.WriteLine(", Store: OK")
                        End If
                    End If
                    ' Power-on is set only after a passed verify or a successful store. For
                    ' example, with_Verify True and a passing verify skip the store but still set
                    ' power-on. A failed store skips power-on.
                    If ret And with_PowerOn Then
                        ret = JustSetPowerOnPresetNr(PNr, False, RENBELIXNr)
                        If ret = False Then
                            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_Group_Presets': JustSetPowerOnPresetNr: " &
                                   "RENBELIXNr: " & RENBELIXNr)
                        End If
                        If ret = False Then Return_Value = False
                    End If
                End If
            Else
                Debug.WriteLine("ERROR: dürfte nicht passieren!")
                Return_Value = False
            End If
        Next
        Return Return_Value
    End Function
    ''' <summary>
    ''' Collects presets PNr_from..PNr_to without verification, then stores each allocated, named
    ''' slot through Store_Group_Preset_Single, with the timer stopped for the whole range. Any slot
    ''' failure makes the result False.
    ''' </summary>
    Function Store_Group_Presets__from_to(ByVal PNr_from As Integer, ByVal PNr_to As Integer, ByVal with_PowerOn As Boolean,
                                ByVal with_Verify As Boolean) As Boolean
        Dim ret As Boolean
        Dim Return_Value As Boolean = True

        Debug.WriteLine("FUNCTION: 'Store_Group_Presets__from_to': " & PNr_from & " - " & PNr_to)
        ' If collecting fails, nothing is stored and the timer is neither stopped nor restarted;
        ' only an error is logged.
        ret = Collect_Group_Presets(PNr_from, PNr_to, False)
        If ret Then
            RC1.Wait_Timer1_finished_and_Stop()
            Dim Preset_Name As String

            For PNr = PNr_from To PNr_to
                If Not IsNothing(G_Group_Preset(PNr).RENBELIX_Preset) Then
                    Preset_Name = G_Group_Preset(PNr).Group_Setup_Name
                    ' Slots with an empty setup name are not written to the devices.
                    If Preset_Name <> "" Then
                        ret = Store_Group_Preset_Single(PNr, with_PowerOn, with_Verify)
                    End If
                    If ret = False Then Return_Value = False
                End If
            Next

            RC1.T_Timer1_Send_Start()
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_Group_Presets': Collect_Group_Presets")
        End If

        Return Return_Value
    End Function
    ''' <summary>
    ''' Verifies every device entry of slot PNr, passing fast straight to Verify_Preset. Unlike the
    ''' store path, no password check is made. An entry whose MAC has no device row is logged with
    ''' its MAC and makes the result False; the rest are still checked.
    ''' </summary>
    Function Verify_Group_Preset_Single(ByVal PNr As Integer, fast As Boolean) As Boolean
        Dim Zielindex As Integer

        Zielindex = UBound(G_Group_Preset(PNr).RENBELIX_Preset)

        Dim RENBELIXNr As Integer
        Dim ret As Boolean
        Dim Return_Value As Boolean = True

        Dim MAC As String
        Dim Preset_Name As String
        For i = 0 To Zielindex
            MAC = G_Group_Preset(PNr).RENBELIX_Preset(i).MAC_Short
            Get_RENBELIX_List_Nr_from_MAC_Short(MAC, RENBELIXNr)
            Preset_Name = G_Group_Preset(PNr).Group_Setup_Name
            If RENBELIXNr > -1 Then
                ret = A_Communication.Verify_Preset(G_Group_Preset(PNr).RENBELIX_Preset(i), PNr, RENBELIXNr, fast)
                If ret = False Then Return_Value = False
            Else
                Return_Value = False

                Debug.WriteLine("Preset: " & PNr & ", RENBELIX nicht vorhanden, MAC: " &
                           G_Group_Preset(PNr).RENBELIX_Preset(i).MAC_Short)

            End If
        Next
        Return Return_Value
    End Function
    Function Verify_Group_Presets(ByVal PNr_from As Integer, ByVal PNr_to As Integer, ByVal fast As Boolean) As Boolean
        Dim ret As Boolean
        Dim Return_Value As Boolean = True

        Dim with_Verify As Boolean

        ' fast means collecting without verification, so with_Verify is its inverse.
        If fast Then
            with_Verify = False
        Else
            with_Verify = True
        End If

        ' The collect result is not checked; slots left unallocated are skipped in the loop below.
        Collect_Group_Presets(PNr_from, PNr_to, with_Verify)

        RC1.Wait_Timer1_finished_and_Stop()

        ' An exception ends the loop; the result gathered so far is returned, and the timer is
        ' still restarted after the Catch.
        Try
            For PNr = PNr_from To PNr_to
                If IsNothing(G_Group_Preset(PNr).RENBELIX_Preset) Then Continue For
                ret = Verify_Group_Preset_Single(PNr, fast)
                Debug.WriteLine("")
                If ret = False Then Return_Value = False

            Next
        Catch ex As Exception

        End Try

        RC1.T_Timer1_Send_Start()

        Return Return_Value
    End Function

#End Region

    ''' <summary>
    ''' Copies the source setup (G_Source_Preset_Nr) to setup Nr. The dialog is prefilled with the
    ''' source name; on OK the target number and the edited name are stored before the copy command
    ''' runs. The setup is then marked unmodified and the group file modified.
    ''' </summary>
    Sub Preset_Copy_Setup(Nr As Integer)

        myDialog_RenameRENBELIXPreset.NewPresetName.Text = G_Group_Setup_Name(G_Source_Preset_Nr)
        myDialog_RenameRENBELIXPreset.Form_Header_Text = "Copy Setup"
        myDialog_RenameRENBELIXPreset.Label2.Text = "Setup Name: " & Nr

        Dim Ret As DialogResult
        Ret = myDialog_RenameRENBELIXPreset.ShowDialog()
        If Ret = Windows.Forms.DialogResult.OK Then
            G_Target_Preset_Nr = Nr
            G_Group_Setup_Name(Nr) = myDialog_RenameRENBELIXPreset.NewPresetName.Text
            Handler_Execute_Setup_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_copy_Preset)
            Set_G_Modified_Group_Setup(False, Nothing)
            W_Group_Control_File.Set_Group_Modified(True)
            Set_W_Group_Control_TS_Status_Text("Copy Setup done")
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Preset_Copy_Setup for volumina. It then refreshes the quick-access names and
    ''' sends the collected group volume to the devices, passing True.
    ''' </summary>
    Sub Preset_Copy_Volumina(Nr As Integer)

        myDialog_RenameRENBELIXPreset.NewPresetName.Text = G_Group_Volumina_Name(G_Source_Preset_Nr)
        myDialog_RenameRENBELIXPreset.Form_Header_Text = "Copy Volumina"
        myDialog_RenameRENBELIXPreset.Label2.Text = "Volumina Name: " & Nr

        Dim Ret As DialogResult
        Ret = myDialog_RenameRENBELIXPreset.ShowDialog()
        If Ret = Windows.Forms.DialogResult.OK Then
            G_Target_Preset_Nr = Nr
            G_Group_Volumina_Name(Nr) = myDialog_RenameRENBELIXPreset.NewPresetName.Text
            Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_copy_Preset)
            Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Set_Quick_Access_Preset_Names)
            Collect_All_Group_Volume_and_Send_to_RENBELIX(True)
            Set_G_Modified_Group_Volumina(False, Nothing)
            W_Group_Control_File.Set_Group_Modified(True)
            Set_W_Group_Control_TS_Status_Text("Copy Volumina done")
        End If
    End Sub
    ''' <summary>
    ''' Changes only the stored setup name, then refreshes the label; no command is sent and no
    ''' modified flag changes.
    ''' </summary>
    Sub Preset_Rename_Setup(ByVal Nr As Integer)

        myDialog_RenameRENBELIXPreset.NewPresetName.Text = G_Group_Setup_Name(Nr)
        myDialog_RenameRENBELIXPreset.Form_Header_Text = "Rename Setup"
        myDialog_RenameRENBELIXPreset.Label2.Text = "Setup Name: " & Nr

        Dim Ret As DialogResult
        Ret = myDialog_RenameRENBELIXPreset.ShowDialog()

        If Ret = Windows.Forms.DialogResult.OK Then
            G_Group_Setup_Name(Nr) = myDialog_RenameRENBELIXPreset.NewPresetName.Text
            Set_W_Group_Control_TS_Status_Text("Rename Setup done")
            Set_W_Group_Control_L_Group_Volumina_Name_Text(Container_e.Setup)
        End If
    End Sub
    ''' <summary>
    ''' Renames volumina Nr and refreshes the quick-access names so they show the new name.
    ''' </summary>
    Sub Preset_Rename_Volumina(ByVal Nr As Integer)

        myDialog_RenameRENBELIXPreset.NewPresetName.Text = G_Group_Volumina_Name(Nr)
        myDialog_RenameRENBELIXPreset.Form_Header_Text = "Rename Volumina"
        myDialog_RenameRENBELIXPreset.Label2.Text = "Volumina Name: " & Nr

        Dim Ret As DialogResult
        Ret = myDialog_RenameRENBELIXPreset.ShowDialog()

        If Ret = Windows.Forms.DialogResult.OK Then
            G_Group_Volumina_Name(Nr) = myDialog_RenameRENBELIXPreset.NewPresetName.Text
            Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Set_Quick_Access_Preset_Names)
            Set_W_Group_Control_TS_Status_Text("Rename Volumina done")
            Set_W_Group_Control_L_Group_Volumina_Name_Text(Container_e.Volumina)
        End If
    End Sub
    Sub Preset_Clear_Setup(ByVal Nr As Integer)
        ' An already empty name only shows a message; nothing is cleared.
        If G_Group_Setup_Name(Nr) = "" Then
            myDialog_Info.MyMsgBox("Setup is alread empty!", MsgBoxStyle.OkOnly, "Clear Setup", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        Else
            ' Clears the setup name and each device entry's preset name, then sets
            ' G_Clear_Preset_Nr before the clear command is issued.
            G_Group_Setup_Name(Nr) = ""
            ' This assumes RENBELIX_Preset(Nr) is allocated with at least G_RENBELIX_List_Rows_Count
            ' entries.
            For i = 0 To G_RENBELIX_List_Rows_Count - 1
                G_Group_Preset(Nr).RENBELIX_Preset(i).Preset_Name = ""

            Next
            G_Clear_Preset_Nr = Nr
            Handler_Execute_Setup_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_clear_Preset)
            Set_W_Group_Control_TS_Status_Text("Clear Setup done")
            Set_W_Group_Control_L_Group_Volumina_Name_Text(Container_e.Setup)
        End If
    End Sub
    Sub Preset_Clear_Volumina(ByVal Nr As Integer)
        If G_Group_Volumina_Name(Nr) = "" Then
            myDialog_Info.MyMsgBox("Volumina is alread empty!", MsgBoxStyle.OkOnly, "Clear Volumina", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        Else
            ' Besides the clear command, the quick-access names are refreshed and the group volume
            ' is sent to the devices again.
            G_Group_Volumina_Name(Nr) = ""
            G_Clear_Preset_Nr = Nr
            Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_clear_Preset)
            Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Set_Quick_Access_Preset_Names)
            Collect_All_Group_Volume_and_Send_to_RENBELIX(True)
            Set_W_Group_Control_TS_Status_Text("Clear Volumina done")
            Set_W_Group_Control_L_Group_Volumina_Name_Text(Container_e.Volumina)
        End If
    End Sub
    ''' <summary>
    ''' Stores the current volumina as number Nr under the name edited in the dialog.
    ''' G_Group_Volumina_Nr is set before the store command so the command and the label use Nr.
    ''' </summary>
    Sub Preset_Store_Volumina(Nr As Integer)
        myDialog_RenameRENBELIXPreset.NewPresetName.Text = G_Group_Volumina_Name(Nr)
        myDialog_RenameRENBELIXPreset.Form_Header_Text = "Store Volumina"
        myDialog_RenameRENBELIXPreset.Label2.Text = "Volumina Name: " & Nr

        Dim Ret As DialogResult
        Ret = myDialog_RenameRENBELIXPreset.ShowDialog()
        If Ret = Windows.Forms.DialogResult.OK Then
            G_Group_Volumina_Nr = Nr
            G_Group_Volumina_Name(Nr) = myDialog_RenameRENBELIXPreset.NewPresetName.Text
            Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Store_Preset)
            Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Set_Quick_Access_Preset_Names)
            Set_G_Modified_Group_Volumina(False, Nothing)
            W_Group_Control_File.Set_Group_Modified(True)
            Set_W_Group_Control_TS_Status_Text("Store Volumina done")
        End If
    End Sub
    ''' <summary>
    ''' The list selection maps to a preset number by adding one, so the first row (index 0) is
    ''' preset 1. For volumina, the Clear checkbox chooses clearing over storing.
    ''' </summary>
    Sub B_Store_Preset_Click()
        Dim Ret_b As Boolean
        Dim Ret As System.Windows.Forms.DialogResult
        If W_Group_Control_Funktionen.G_Container = Container_e.Volumina Then

            myDialog_Select_Group_Member.Form_Header_Text = "Store Volumina"
            Ret_b = myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Presets_Nr)
            If Ret_b Then
                Ret = myDialog_Select_Group_Member.ShowDialog()
                If Ret = Windows.Forms.DialogResult.OK Then
                    Dim Anz As Integer
                    Anz = myDialog_Select_Group_Member.LB_Availble_DSCs.SelectedIndex + 1
                    If myDialog_Select_Group_Member.CB_Clear.Checked Then
                        Preset_Clear_Volumina(Anz)
                    Else
                        Preset_Store_Volumina(Anz)
                    End If
                End If
            End If
        Else
            myDialog_Select_Group_Member.Form_Header_Text = "Store Setup"
            Ret_b = myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Presets_Nr)
            If Ret_b Then
                Ret = myDialog_Select_Group_Member.ShowDialog()
                If Ret = Windows.Forms.DialogResult.OK Then
                    Dim Anz As Integer = myDialog_Select_Group_Member.LB_Availble_DSCs.SelectedIndex + 1
                    ' Setup store uses a second dialog for the name; the name goes both to
                    ' G_Group_Setup_Name and to the slot's Group_Setup_Name before the store
                    ' command.
                    myDialog_RenameRENBELIXPreset.NewPresetName.Text = G_Group_Setup_Name(Anz)
                    myDialog_RenameRENBELIXPreset.Form_Header_Text = "Store Setup"
                    myDialog_RenameRENBELIXPreset.Label2.Text = "Setup Name: " & Anz
                    Dim Ret2 As System.Windows.Forms.DialogResult
                    Ret2 = myDialog_RenameRENBELIXPreset.ShowDialog()
                    If Ret2 = Windows.Forms.DialogResult.OK Then
                        G_Group_Setup_Preset_Nr = Anz
                        G_Group_Setup_Name(G_Group_Setup_Preset_Nr) = myDialog_RenameRENBELIXPreset.NewPresetName.Text
                        G_Group_Preset(G_Group_Setup_Preset_Nr).Group_Setup_Name = G_Group_Setup_Name(G_Group_Setup_Preset_Nr)
                        Handler_Execute_Setup_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Store_Preset)
                        ' While group control is on, the preset is written to the devices at once
                        ' with power-on and without verification.
                        If G_Group_Control_OnOff = RC_OnOff_e._on Then
                            Store_Current_Preset_with_PowerOn_without_Verify(G_Group_Setup_Preset_Nr)
                        Else
                            ' While group control is off, nothing is sent: the state is marked as
                            ' out of sync with the devices and this preset's CRCs are removed.
                            Set_Group_Setup_State(W_Group_Setup_Funktionen.e_Group_Setup_State.Preset_List_in_GroupControl_changed__async_with_RENBELIX)
                            W_Group_Setup_Funktionen.Group_Presets__remove_CRCs_from_one_Preset(G_Group_Setup_Preset_Nr)
                            Set_G_GC_Presets_Potential_not_up_to_Date(False)
                        End If
                        Set_G_Modified_Group_Setup(False, Nothing)
                        W_Group_Control_File.Set_Group_Modified(True)
                        Set_W_Group_Control_TS_Status_Text("Store Setup '" & G_Group_Setup_Preset_Nr & ": " & G_Group_Setup_Name(G_Group_Setup_Preset_Nr) & "' done")
                        ' Slot 0 then takes over the stored setup's names and name.
                        Set_Preset_0_Name_and_CRC_from_G_Group_Setup_Preset_Nr()

                        Debug_Print_Name_and_CRC_P()

                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads volumina PresetNr. Mute is collected after the load command and before the mute
    ''' handling, and the combined volumina and mute are then sent to the devices with False.
    ''' </summary>
    Sub Load_Group_Volumina(ByVal PresetNr As Integer)

        G_Group_Volumina_Nr = PresetNr

        Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Load_Preset)
        RENBELIX_In_Mute_dB__Collect_all_Group_Mute()
        Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Handle_Mute_after_Click)

        Collect_All_Group_Volumina_and_Mute_and_Send_to_RENBELIX(False)

        Dim Preset_Name As String
        Preset_Name = G_Group_Volumina_Name(G_Group_Volumina_Nr)
        ' An empty name is shown as "-empty-" in the status text.
        Set_W_Group_Control_TS_Status_Text("Load Volumina " & G_Group_Volumina_Nr & ": '" &
                                           IIf(Preset_Name = "", "-empty-", Preset_Name) & "' done")
        Set_G_Modified_Group_Volumina(False, Nothing)

        W_Group_Overview.Refresh_SW_Group_Overview(True, False)

    End Sub
    ''' <summary>
    ''' Loads setup PresetNr into the group control. It is sent to each device only while
    ''' G_Group_Control_OnOff is nonzero, then the setup is marked unmodified and slot 0 mirrors the
    ''' loaded names.
    ''' </summary>
    Sub Load_Group_Preset(ByVal PresetNr As Integer)

        G_Group_Setup_Preset_Nr = PresetNr
        Handler_Execute_Setup_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Load_Preset)

        If G_Group_Control_OnOff Then
            Load_Group_Preset_for_each_RENBELIX(G_Group_Setup_Preset_Nr)
        End If
        Dim Preset_Name As String
        Preset_Name = G_Group_Setup_Name(G_Group_Setup_Preset_Nr)
        Set_W_Group_Control_TS_Status_Text("Load Setup '" & G_Group_Setup_Preset_Nr & ": " &
                                           IIf(Preset_Name = "", "-empty-", Preset_Name) & "' done")

        Set_G_Modified_Group_Setup(False, Nothing)

        W_Group_Overview.Refresh_SW_Group_Overview(True, False)
        Set_Preset_0_Name_and_CRC_from_G_Group_Setup_Preset_Nr()
        Debug_Print_Name_and_CRC_P()

    End Sub
    Sub B_Load_Preset_Click()

        ' Both branches map the selected row to a preset number by adding one; only volumina
        ' refresh the quick-access names afterwards.
        If G_Container = Container_e.Volumina Then

            myDialog_Select_Group_Member.Form_Header_Text = "Load Volumina"
            Dim Ret_b As Boolean
            Dim Ret As System.Windows.Forms.DialogResult
            Ret_b = myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Presets_Nr)
            If Ret_b Then
                Ret = myDialog_Select_Group_Member.ShowDialog()
                If Ret = Windows.Forms.DialogResult.OK Then
                    W_Group_Control_Presets.Load_Group_Volumina(myDialog_Select_Group_Member.LB_Availble_DSCs.SelectedIndex + 1)
                    Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_Set_Quick_Access_Preset_Names)
                End If
            End If

        Else
            myDialog_Select_Group_Member.Form_Header_Text = "Load Setup"
            Dim Ret_b As Boolean
            Dim Ret As System.Windows.Forms.DialogResult
            Ret_b = myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.Presets_Nr)
            If Ret_b Then
                Ret = myDialog_Select_Group_Member.ShowDialog()
                If Ret = Windows.Forms.DialogResult.OK Then
                    W_Group_Control_Presets.Load_Group_Preset(myDialog_Select_Group_Member.LB_Availble_DSCs.SelectedIndex + 1)
                End If
            End If
        End If
    End Sub

    Public Sub Set_G_Group_Volumina_Modified(state As Boolean)

    End Sub
    ''' <summary>
    ''' Writes the name label for the given container as "number: name", adding " *" when modified.
    ''' For example, volumina 3 named "Stage" and modified gives "3: Stage *". Number 0 shows only
    ''' the " store … *" hint while modified, or nothing at all.
    ''' </summary>
    Sub Set_W_Group_Control_L_Group_Volumina_Name_Text(l_Container As Container_e)
        With My.Forms.GC
            If l_Container = Container_e.Volumina Then
                If G_Group_Volumina_Nr > 0 Then
                    Dim Vol_Name As String
                    Vol_Name = IIf(G_Group_Volumina_Name(G_Group_Volumina_Nr) = "", "-empty-",
                                  G_Group_Volumina_Name(G_Group_Volumina_Nr))
                    .L_Group_V_P_Name.Text = G_Group_Volumina_Nr & ": " & Vol_Name & IIf(G_Modified_Group_Volumina, " *", "")
                Else
                    .L_Group_V_P_Name.Text = IIf(G_Modified_Group_Volumina, " store Volumina *", "")
                End If

                .CB_Volumina.Text = "Volumina" & IIf(G_Modified_Group_Volumina, " *", "")
            Else
                If G_Group_Setup_Preset_Nr > 0 Then
                    Dim Setup_Name As String
                    Setup_Name = IIf(G_Group_Setup_Name(G_Group_Setup_Preset_Nr) = "", "-empty-",
                                  G_Group_Setup_Name(G_Group_Setup_Preset_Nr))
                    .L_Group_V_P_Name.Text = G_Group_Setup_Preset_Nr & ": " & Setup_Name & IIf(G_Modified_Group_Setup, " *", "")
                Else
                    .L_Group_V_P_Name.Text = IIf(G_Modified_Group_Setup, " store Setup *", "")
                End If

                .CB_Setup.Text = "Setup" & IIf(G_Modified_Group_Setup, " *", "")
            End If
            .L_Group_V_P_Name.BackColor = Dark_59_Button_Back_Enabled_Mouse_Over
        End With
    End Sub
    ''' <summary>
    ''' Appends Text on a second line under "Load Preset"; an empty Text leaves the caption as "Load
    ''' Preset" alone.
    ''' </summary>
    Private Sub Set_B_Load_Preset_Text(Text As String)
        With My.Forms.GC
            .B_Load_Preset.Text = "Load Preset" & IIf(Text = "", "", vbCrLf & Text)
        End With
    End Sub
    ''' <summary>
    ''' Sets the flag and refreshes the label. A control passed with a positive Volumina_ID is
    ''' marked Preset_Modified and repainted, whatever state is.
    ''' </summary>
    Sub Set_G_Modified_Group_Volumina(state As Boolean, _Group_Control_Base As Group_Control_Base)
        G_Modified_Group_Volumina = state
        Set_W_Group_Control_L_Group_Volumina_Name_Text(Container_e.Volumina)
        If Not IsNothing(_Group_Control_Base) Then
            If _Group_Control_Base.Volumina_ID > 0 Then
                _Group_Control_Base.Preset_Modified = True
                _Group_Control_Base.Invalidate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setup counterpart of Set_G_Modified_Group_Volumina, keyed on Setup_ID.
    ''' </summary>
    Sub Set_G_Modified_Group_Setup(state As Boolean, _Group_Control_Base As Group_Control_Base)
        G_Modified_Group_Setup = state
        Set_W_Group_Control_L_Group_Volumina_Name_Text(Container_e.Setup)
        If Not IsNothing(_Group_Control_Base) Then
            If _Group_Control_Base.Setup_ID > 0 Then
                _Group_Control_Base.Preset_Modified = True
                _Group_Control_Base.Invalidate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' ReDim without Preserve gives both name arrays C_Max_Nr_of_Presets + 1 empty entries,
    ''' dropping earlier names. Slot 0 is then named "Preset 0" and the volumina number is reset.
    ''' </summary>
    Public Sub Init_Presets()
        ReDim G_Group_Volumina_Name(W_Group_Control_Funktionen.C_Max_Nr_of_Presets)
        ReDim G_Group_Setup_Name(W_Group_Control_Funktionen.C_Max_Nr_of_Presets)
        G_Group_Setup_Name(0) = "Preset 0"
        G_Group_Volumina_Nr = 0
    End Sub
    Public Sub Set_Preset_0_Name_and_CRC(ByVal RENBELIXNr As Integer, ByVal PName As String, ByVal CRC As UInt32)

        ' This assumes G_Group_Preset(0).RENBELIX_Preset is allocated and covers RENBELIXNr.
        G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr).Preset_Name = PName
        G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr).CRC = CRC

    End Sub

    ''' <summary>
    ''' Copies one entry's name and CRC from slot PNr into slot 0 at the same index; both slots must
    ''' be allocated up to that index.
    ''' </summary>
    Public Sub Set_Preset_0_Name_and_CRC_2(ByVal PNr As Integer, RENBELIXNr As Integer)

        G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr).Preset_Name = G_Group_Preset(PNr).RENBELIX_Preset(RENBELIXNr).Preset_Name
        G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr).CRC = G_Group_Preset(PNr).RENBELIX_Preset(RENBELIXNr).CRC

    End Sub
    ''' <summary>
    ''' Copies each device entry's preset name from the current setup slot into slot 0, when that
    ''' slot is allocated, then copies the setup name. CRCs in slot 0 are left unchanged.
    ''' </summary>
    Public Sub Set_Preset_0_Name_and_CRC_from_G_Group_Setup_Preset_Nr()

        For i = 0 To G_RENBELIX_List_Rows_Count - 1
            If Not IsNothing(G_Group_Preset(G_Group_Setup_Preset_Nr).RENBELIX_Preset) Then

                G_Group_Preset(0).RENBELIX_Preset(i).Preset_Name =
                    G_Group_Preset(G_Group_Setup_Preset_Nr).RENBELIX_Preset(i).Preset_Name
            End If
        Next
        G_Group_Setup_Name(0) = G_Group_Setup_Name(G_Group_Setup_Preset_Nr)
    End Sub
End Module
