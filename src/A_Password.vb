''' <summary>
''' Guards device settings with a per-device password kept in RENBELIX_Status, with Handle_Password
''' as the entry point. It either runs the set, change or erase dialog or asks for verification.
''' Password_is_unlocked is the shared state: a correct entry or a newly set password sets it, and a
''' failed check clears it. Verification passes at once for an already unlocked device; otherwise
''' the verify dialog repeats until the right password or a cancel.
''' </summary>
Public Module A_Password

    Public Enum ePW As Byte
        SetPW = 0
        ErasePW
        ChangePW
    End Enum

    '' PW
    Private Function Password_Check(RENBELIXNr As Integer) As Boolean
        Dim pw As Boolean

        ' Password1 of the set/change/erase dialog holds the current password for change and
        ' erase; a mismatch also relocks the device.
        If RENBELIX_Status(RENBELIXNr).Password_Name = myDialog_Password_Set_Change_Erase.Password1.Text Then
            pw = True
        Else
            myDialog_Info.MyMsgBox("Wrong Password!", _
                MsgBoxStyle.OkOnly, "Password", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")

            RENBELIX_Status(RENBELIXNr).Password_is_unlocked = False
            G_StatusText = "Wrong Password entered"
            pw = False
        End If

        Return pw
    End Function

    Private Function Password_Verify(RENBELIXNr As Integer) As Boolean

        Dim pw As Boolean
        Dim loop_F As Boolean

        ' An already unlocked device passes without a dialog, so the password is asked only once
        ' until something clears Password_is_unlocked.
        If RENBELIX_Status(RENBELIXNr).Password_is_unlocked Then
            pw = True
            loop_F = False
        Else

            myDialog_Password_Verify.Password1.Text = "0000"
            myDialog_Password_Verify.TopMost = True

            ' The dialog is shown again after each wrong entry; only a correct password (result
            ' True) or a cancel (result stays False) ends the loop.
            Do

                If myDialog_Password_Verify.ShowDialog(RC1) = DialogResult.OK Then
                    If RENBELIX_Status(RENBELIXNr).Password_Name = myDialog_Password_Verify.Password1.Text Then
                        RENBELIX_Status(RENBELIXNr).Password_is_unlocked = True
                        G_StatusText = "Password correct entered"
                        pw = True
                        RC1.UC_Graph1.Output_Graph_Password()
                        loop_F = True
                    Else
                        myDialog_Info.MyMsgBox("Wrong Password!", _
                        MsgBoxStyle.OkOnly, "Password", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
                        G_StatusText = "Wrong Password entered"
                        loop_F = False
                    End If
                Else
                    G_StatusText = "Enter Password cancelled"
                    loop_F = True
                End If
            Loop Until loop_F

        End If

        Return pw

    End Function

    Public Function Handle_Password(PW As A_Communication.e_Password, RENBELIXNr As Integer, Optional reset_cancelled As Boolean = True) As Boolean

        ' result starts False, so closing the dialog without OK, or a request outside the handled
        ' cases, returns False.
        Dim result As Boolean

        If RENBELIXNr > -1 Then

            Select Case PW

                Case A_Communication.e_Password.Change
                    myDialog_Password_Set_Change_Erase.InitItems(RENBELIXNr)

                    If myDialog_Password_Set_Change_Erase.ShowDialog(RC1) = DialogResult.OK Then

                        Select Case myDialog_Password_Set_Change_Erase.Request


                            ' Setting needs no old password and leaves the device unlocked under
                            ' the new one.
                            Case ePW.SetPW
                                '' Password set
                                RENBELIX_Status(RENBELIXNr).Password_Name = myDialog_Password_Set_Change_Erase.Password1.Text
                                RENBELIX_Status(RENBELIXNr).Password_is_requested = True
                                result = True
                                RENBELIX_Status(RENBELIXNr).Password_is_unlocked = True

                            ' Change needs the current password in Password1 and takes the new one
                            ' from Password2; a wrong old password keeps the stored one and
                            ' relocks the device.
                            Case ePW.ChangePW
                                result = Password_Check(RENBELIXNr)

                                If result Then
                                    RENBELIX_Status(RENBELIXNr).Password_Name = myDialog_Password_Set_Change_Erase.Password2.Text
                                    RENBELIX_Status(RENBELIXNr).Password_is_requested = True
                                End If
                                RENBELIX_Status(RENBELIXNr).Password_is_unlocked = result

                            ' Erase clears the name and the request flag only after the current
                            ' password matches.
                            Case ePW.ErasePW
                                result = Password_Check(RENBELIXNr)

                                If result Then
                                    RENBELIX_Status(RENBELIXNr).Password_is_requested = False
                                    RENBELIX_Status(RENBELIXNr).Password_Name = ""
                                End If
                                RENBELIX_Status(RENBELIXNr).Password_is_unlocked = result

                        End Select

                    End If

                Case A_Communication.e_Password.Verify

                    ' With group control on, a device whose password equals the group password is
                    ' unlocked without a dialog; any other device goes through the normal verify
                    ' dialog.
                    If W_Group_Control_Funktionen.G_Group_Control_OnOff Then
                        If RENBELIX_Status(RENBELIXNr).Password_Name = W_Group_Control_Funktionen.G_Password_Group Then
                            RENBELIX_Status(RENBELIXNr).Password_is_unlocked = True
                            result = True
                        Else
                            result = Password_Verify(RENBELIXNr)
                        End If
                    Else
                        result = Password_Verify(RENBELIXNr)
                    End If

                Case A_Communication.e_Password.Verify_if_RC_on

                    ' When remote control is off, the call passes without asking for the password.
                    If G_RemoteControlOn_F Then
                        'The RC is activated, therefore all settings are locked, also the adapter settings
                        result = Password_Verify(RENBELIXNr)
                    Else
                        result = True
                    End If

            End Select
        Else
            ' A negative index means no device is selected, so there is nothing to protect and the
            ' request always succeeds.
            result = True
        End If

        Return result

    End Function


End Module
