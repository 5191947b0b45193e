''' <summary>
''' Locks and unlocks every RENBELIX in the RENBELIX list with the one group PIN held in G_Password_Group, and
''' keeps G_Protected and the three disable flags in step with that state.
''' </summary>
Public Module A_Group_Protection
    Public G_Last_Project_File As String

    Public CB_disable_File_Open_Checked As Boolean
    Public CB_disable_Store_Volumina_Checked As Boolean
    Public CB_disable_Element_reposition_Checked As Boolean

    Public G_Protect_F__Storage_of_Preset_and_Project_during_Protection As Boolean
    Public Error_Log As String

    ''' <summary>
    ''' Writes the group PIN to one RENBELIX. A reply code of 0 means success, and only then is the RENBELIX
    ''' status read back. When the transfer itself fails, nothing is logged.
    ''' </summary>
    Public Sub Set_Password_to_RENBELIX(RENBELIXNr As Integer)
        Dim ret As Integer
        Dim ok As Boolean
        'vorbereiteten Befehl senden und empfangen
        ok = A_Communication.Set_Password_Group(RENBELIXNr, A_Password.ePW.SetPW, ret, G_Password_Group)    'PC -> RENBELIX/G
        If ok Then
            If ret = 0 Then
                'Success
                A_HID.Set_RENBELIX_Status(RENBELIXNr)
                Debug.WriteLine(" ++ Password: " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIXNr) & " -> Password set")
            Else
                Debug.WriteLine(" ++ Password: " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIXNr) & " -> ERROR: Password Set: Reply from RENBELIX: " & ret & ", " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIXNr))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the RENBELIX's password state without a password check, so this works on a locked device
    ''' too.
    ''' </summary>
    Public Sub Refresh_Passsword_from_RENBELIX(RENBELIXNr As Integer)
        Dim ok, Name_Found As Boolean
        Dim temp As Integer
        Dim MSG_Header As String
        Dim MSG_Name As String

        Name_Found = True
        'vorbereiteten Befehl senden und empfangen
        ok = A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.eCMD_GetStatus, RENBELIXNr, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_SkipPWCheck, False)
        ' The buffer is decoded as ASCII, which gives one character per byte, so the string
        ' offsets below equal the byte offsets.
        MSG_Header = System.Text.Encoding.ASCII.GetString(A_HID.MyInputReportBuffer)
        If ok Then
            '0   041 Password exists                 0x00..0x0F    schon vorhanden
            temp = A_HID.MyInputReportBuffer(59) And 1
            A_HID.RENBELIX_Status(RENBELIXNr).Password_is_requested = Convert.ToBoolean(temp)
            ' IIf evaluates both branches, so Substring(55, 4) always runs and the buffer must
            ' hold at least 59 characters even when no password is set.
            MSG_Name = IIf(A_HID.RENBELIX_Status(RENBELIXNr).Password_is_requested, MSG_Header.Substring(55, 4), "")
            A_HID.RENBELIX_Status(RENBELIXNr).Password_Name = MSG_Name
        End If
    End Sub

    ''' <summary>
    ''' Runs Group_Check_RENBELIX_Protection on every listed RENBELIX and warns once if any RENBELIX stays locked.
    ''' The lists are rebuilt only after all DSCs are done.
    ''' </summary>
    Public Sub Set_Password_to_all_DSCs_in_RENBELIX_List(reset_cancelled As Boolean)
        Dim ok As Boolean = True
        With GC
            Debug.WriteLine("FUNCTION: Set Group PW to all DSCs in the RENBELIX List:")
            For Each row As DataGridViewRow In .DGV_RENBELIX_List.Rows
                Dim RENBELIX_Nr As String = .DGV_RENBELIX_List.Rows(row.Index).Cells("C_RENBELIX_List_Nr").Value
                ' Rows whose number is -1 have no RENBELIX attached and are skipped.
                If RENBELIX_Nr > -1 Then
                    ' The state is refreshed first, so the check below sees what the device
                    ' reports now.
                    Refresh_Passsword_from_RENBELIX(RENBELIX_Nr)
                    ' A zero result means the RENBELIX is still locked.
                    If Not Group_Check_RENBELIX_Protection(RENBELIX_Nr, reset_cancelled) Then ok = False
                    A_HID.Set_RENBELIX_Status(RENBELIX_Nr)
                End If
            Next
        End With
        If Not ok Then
            myDialog_Info.MyMsgBox("WARNING:" & vbCrLf & "No Group Control for protected DSCs!", MsgBoxStyle.OkOnly, "Password Management", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
        End If

        GC.Rebuild_RENBELIX_List_from_Scratch()
        W_Network.Create_Network_List_from_Scratch(False)
    End Sub

    ''' <summary>
    ''' Returns the final unlocked flag as Integer, and it is also stored back into RENBELIX_Status. The
    ''' result is False when RENBELIXNr is -1.
    ''' </summary>
    Public Function Group_Check_RENBELIX_Protection(RENBELIXNr As Integer, reset_cancelled As Boolean) As Integer
        Dim need_password, ok, unlocked As Boolean
        Dim Name As String
        Dim D1, H As String

        If RENBELIXNr > -1 Then
            need_password = A_HID.RENBELIX_Status(RENBELIXNr).Password_is_requested
            unlocked = A_HID.RENBELIX_Status(RENBELIXNr).Password_is_unlocked
            Name = A_HID.RENBELIX_Status(RENBELIXNr).Password_Name
            ' The shared verify dialog's label and header are saved here and restored after the
            ' prompts, so other callers see their own texts.
            D1 = myDialog_Password_Verify.L_PW1.Text
            H = myDialog_Password_Verify.Form_Header_Text
            myDialog_Password_Verify.Form_Header_Text = "Unlock RENBELIX"
            myDialog_Password_Verify.L_PW1.Text = "Please enter 4 digits from 0 to 9:"
            myDialog_Password_Verify.L_ID_Name.Text = A_Communication.Get_RENBELIX__ID_Name__String(RENBELIXNr)

            ' When the 4 characters read from the RENBELIX already equal the group PIN, the RENBELIX counts
            ' as unlocked without a prompt.
            If G_Password_Group = A_HID.RENBELIX_Status(RENBELIXNr).Password_Name Then
                unlocked = True
                Debug.WriteLine(" ++ Password: " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIXNr) & " -> alread set, skipped")
            Else
                ok = True
                If G_Protected Then 'protected
                    If need_password Then
                        ' Cleared before the prompt, so the flag read afterwards reflects only
                        ' this verification.
                        A_HID.RENBELIX_Status(RENBELIXNr).Password_is_unlocked = False
                        '-------------
                        ok = A_Password.Handle_Password(A_Communication.e_Password.Verify, RENBELIXNr, reset_cancelled)
                        Debug.WriteLine(" ++ Password: " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIXNr) & " -> RENBELIX mit einem Anderen PW belegt")
                        '-------------
                        unlocked = A_HID.RENBELIX_Status(RENBELIXNr).Password_is_unlocked
                    End If
                    ' A RENBELIX without a password keeps ok = True and receives the group PIN with no
                    ' prompt.
                    If ok Then
                        Set_Password_to_RENBELIX(RENBELIXNr)
                    Else
                        Debug.WriteLine(" ++ Password: " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIXNr) & " -> Change Password: Wrong or Cancelled")
                        ' Assigned rather than appended, so only the last failing RENBELIX is kept.
                        Error_Log = "Invalid Password: " & A_Communication.Get_RENBELIX__ID_Name__String(RENBELIXNr) & vbCrLf
                    End If
                Else 'unprotected
                    ' While unprotected, the user is only asked to unlock. No PIN is written.
                    If G_Group_Control_OnOff Then
                        If G_Protected = False Then
                            'If PW is not set just skip the test
                            If need_password And Not unlocked Then
                                ok = A_Password.Handle_Password(A_Communication.e_Password.Verify, RENBELIXNr, reset_cancelled)
                                unlocked = A_HID.RENBELIX_Status(RENBELIXNr).Password_is_unlocked
                            End If
                        End If
                    End If
                End If
            End If
            myDialog_Password_Verify.L_PW1.Text = D1
            myDialog_Password_Verify.Form_Header_Text = H
            A_HID.RENBELIX_Status(RENBELIXNr).Password_is_unlocked = unlocked
        End If

        Return unlocked
    End Function

    ''' <summary>
    ''' Toggles protection. Unprotecting needs the group PIN and erases it from each RENBELIX that has
    ''' one. Protecting asks for a PIN, pushes it to all DSCs and saves the group file.
    ''' </summary>
    Public Sub Protect()
        With GC
            If G_Protected Then
                Dim result As Boolean
                Dim BytesTransferred As Integer
                Dim name As String
                myDialog_Password_Verify.Form_Header_Text = "Group Control"
                myDialog_Password_Verify.L_ID_Name.Text = "Unprotect"
                myDialog_Password_Verify.L_PW1.Text = "Please enter 4 digits from 0 to 9:"
                myDialog_Password_Verify.Password1.Text = "0000"
                If myDialog_Password_Verify.ShowDialog() = DialogResult.OK Then
                    If myDialog_Password_Verify.Password1.Text = G_Password_Group Then
                        For Each row As DataGridViewRow In .DGV_RENBELIX_List.Rows
                            Dim RENBELIX_Nr As String = .DGV_RENBELIX_List.Rows(row.Index).Cells("C_RENBELIX_List_Nr").Value
                            If RENBELIX_Nr > -1 Then

                                name = "Group-PW = RENBELIX-PW: " & (A_HID.RENBELIX_Status(RENBELIX_Nr).Password_Name = G_Password_Group)

                                ' Starts True, so a RENBELIX whose stored PIN already matches the group
                                ' PIN is erased without a prompt.
                                result = True ' ok is yet evaluated

                                If A_HID.RENBELIX_Status(RENBELIX_Nr).Password_is_requested Then

                                    'das PW ist gesetzt
                                    If A_HID.RENBELIX_Status(RENBELIX_Nr).Password_Name <> G_Password_Group And Not A_HID.RENBELIX_Status(RENBELIX_Nr).Password_is_unlocked Then result = Group_Check_RENBELIX_Protection(RENBELIX_Nr, False)

                                    If result Then

                                        'vorbereiteten Befehl senden und empfangen
                                        result = A_Communication.Set_Password_Group(RENBELIX_Nr, A_Password.ePW.ErasePW, BytesTransferred, G_Password_Group) 'PC -> RENBELIX/G

                                        ' BytesTransferred carries the RENBELIX's reply code here, and
                                        ' 0 means the erase was accepted.
                                        If BytesTransferred = 0 Then
                                            A_HID.Set_RENBELIX_Status(RENBELIX_Nr)
                                            Debug.WriteLine(" ++ Password Erased: " & name & ", " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIX_Nr))
                                        Else
                                            result = False
                                            Debug.WriteLine(" ++ Password Set Error: Reply from RENBELIX: " & BytesTransferred & ", " & name & ", " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIX_Nr))
                                        End If
                                    Else
                                        Debug.WriteLine(" ++ Password exists, wrong entered, or cancelled: " & name & ", " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIX_Nr))
                                    End If
                                Else
                                    Debug.WriteLine(" ++ Password not set, skipped: " & name & ", " & A_Communication.Get_RENBELIX__ID_Name_MACshort__String(RENBELIX_Nr))
                                End If
                            End If
                        Next
                        ' Protection is dropped even if some DSCs failed to erase.
                        G_Protected = False
                        W_Group_Control_File.Set_Group_Modified(True)
                        Call W_Network.Create_Network_List_from_Scratch(False)
                        Configuration_Area_Visible()
                        Call .Rebuild_RENBELIX_List_from_Scratch()
                        CB_disable_File_Open_Checked = False
                        CB_disable_Store_Volumina_Checked = False
                        CB_disable_Element_reposition_Checked = False
                    Else
                        myDialog_Info.MyMsgBox("Wrong Password!", MsgBoxStyle.OkOnly, "Password", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
                    End If
                End If
                ' The UI refresh runs on cancel and on a wrong PIN as well.
                RC1.Output_W_Main_all()
                Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Handle_Protect)
                Handle_Group_Control_Buttons()
                Handle_Container(Nothing, False, G_Container)
            Else
                Dim result As Boolean
                myDialog_Password_Group_Protect.Form_Header_Text = "Group Control - Protect"
                myDialog_Password_Group_Protect.L_PW1.Text = "Protect Group Control"
                myDialog_Password_Group_Protect.Password1.Text = IIf(G_Password_Group <> "", G_Password_Group, "0000")
                If myDialog_Password_Group_Protect.ShowDialog() = DialogResult.OK Then

                    ' Must be set before Set_Password_to_all_DSCs_in_RENBELIX_List, because
                    ' Group_Check_RENBELIX_Protection writes the PIN only while G_Protected is True.
                    G_Protected = True 'and set in Set_Password_to_all_DSCs
                    W_Group_Control_File.Set_Group_Modified(True)
                    Error_Log = ""

                    ' Assigned before the push, because this is the PIN sent to every RENBELIX.
                    G_Password_Group = myDialog_Password_Group_Protect.Password1.Text

                    Call Set_Password_to_all_DSCs_in_RENBELIX_List(True)

                    CB_disable_File_Open_Checked = myDialog_Password_Group_Protect.CB_disable_File_Open.Checked
                    CB_disable_Store_Volumina_Checked = myDialog_Password_Group_Protect.CB_disable_Store_Volumina.Checked
                    CB_disable_Element_reposition_Checked = myDialog_Password_Group_Protect.CB_disable_Element_reposition.Checked
                    result = GC.Group__TS_Save_Group_as()
                    ' The group only starts with Group Control and shows the configuration area if
                    ' the save succeeded.
                    If result Then
                        RC1.Menu_Utilities_Start_With_Group_Control.Checked = True
                        .TS_Start_With_Group_Control.Checked = True
                        Configuration_Area_Visible()
                    End If

                    RC1.Output_W_Main_all()
                    Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Handle_Protect)
                    Handle_Group_Control_Buttons()
                    Handle_Container(Nothing, False, G_Container)
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' A group file opened in protected state re-pushes its PIN to the current DSCs.
    ''' </summary>
    Public Sub Handle_Protected_after_Open()
        If G_Protected Then
            Call Set_Password_to_all_DSCs_in_RENBELIX_List(True)

            RC1.Output_W_Main_all()
            Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Handle_Protect)
            Handle_Group_Control_Buttons()
        Else
            Handle_Group_Control_Buttons()
        End If
        Configuration_Area_Visible()
    End Sub

    ''' <summary>
    ''' A new group starts unprotected with an empty PIN.
    ''' </summary>
    Public Sub Handle_Protected_after_New()
        If G_Protected Then
            G_Protected = False
            GC.TS_Protect.Invalidate()
            G_Password_Group = ""
            Handle_Group_Control_Buttons()
            GC.Locate_controls_after_Hide_Show_Resize()
        End If
    End Sub

End Module
