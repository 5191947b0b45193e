''' <summary>
''' Keeps the group-control file name, its modified flag and the controls on GC that show them in
''' step. The label shows the file name, with " *" while there are unsaved changes, and the save
''' button is enabled only for a named, unprotected file. Check_Group_modified asks before unsaved
''' changes are lost. It uses Save_or_SaveAs_Group to pick a path and File_Save_Group to write the
''' file, and it clears the flag after a successful save or a discard.
''' </summary>
Module W_Group_Control_File

    Public Sub Set_FileName_Group(ByVal Name As String)
        ' Only the file-name part drives the label text, while the full path is what gets stored.
        Dim aDate As String = System.IO.Path.GetFileName(Name)
        A_File.G_Filename_Group = Name

        Dim txt As String
        ' The literal name "New" shows the new-group caption without " *", even when modified; an
        ' empty name shows it with the marker.
        If aDate = "New" Then
            txt = "New Group Control"
        ElseIf aDate = "" Then
            txt = "New Group Control" & IIf(G_Modified_Group_Control, " *", "")
        Else
            txt = aDate & IIf(G_Modified_Group_Control, " *", "")
        End If
        With GC
            GC.L_Group_Name.Text = txt
            GC.L_Group_Name.Size = TextRenderer.MeasureText(txt, GC.L_Group_Name.Font)
        End With
    End Sub

    Public Sub Set_Group_Modified(ByVal state As Boolean)
        If G_Modified_Group_Control <> state Then
            G_Modified_Group_Control = state
            Set_FileName_Group(G_Filename_Group)
        End If
        ' This runs even when the flag is unchanged, so the save button always reflects the
        ' current name and G_Protected.
        Handle_TS_Save_Group_Control()
    End Sub
    Public Sub Handle_TS_Save_Group_Control()
        ' A path ending in a separator gives an empty file name, which disables saving.
        If IO.Path.GetFileName(G_Filename_Group) <> "" Then
            GC.TS_Save_Group_Control.Enabled = ((True) And (G_Protected = False))
        Else
            GC.TS_Save_Group_Control.Enabled = False
        End If
    End Sub
    Public Function Check_Group_modified() As Boolean
        ' This starts at No so the group-control check runs when Setup/Volumina are unmodified;
        ' any other answer to the first prompt skips that check and leaves the result False.
        Dim ret As DialogResult = DialogResult.No

        If G_Modified_Group_Volumina Or G_Modified_Group_Setup Then
            ret = myDialog_Info.MyMsgBox("Store latest changes of Setup/Volumina?", MsgBoxStyle.YesNoCancel, "Group Setup/Volumina modified", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        End If

        If ret = DialogResult.No Then
            If G_Modified_Group_Control Then
                ret = myDialog_Info.MyMsgBox("Do you want to save changes? " & vbNewLine & System.IO.Path.GetFileName(G_Filename_Group), MsgBoxStyle.YesNoCancel, "Group modified", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
                Select Case ret
                    Case DialogResult.Yes
                        ' With Save and an existing name, this returns OK without showing a
                        ' dialog; Cancel in the dialog leaves the result False.
                        ret = Save_or_SaveAs_Group(SaveStyle.Save)
                        If ret = DialogResult.OK Then
                            Check_Group_modified = File_Save_Group()
                            If Check_Group_modified Then Set_Group_Modified(False)
                        End If
                    Case DialogResult.No
                        Set_Group_Modified(False)
                        Check_Group_modified = True
                    Case DialogResult.Cancel
                End Select
            Else
                Check_Group_modified = True
            End If
        End If
    End Function

    Public Function Save_or_SaveAs_Group(ByVal Style As SaveStyle) As System.Windows.Forms.DialogResult
        Save_or_SaveAs_Group = System.Windows.Forms.DialogResult.OK
        RC1.SaveFileDialog1.InitialDirectory = IIf(A_File.Ini_LastUsedPath <> "", A_File.Ini_LastUsedPath, "C:\")
        RC1.SaveFileDialog1.FileName = "*.gpl"

        ' The dialog appears only for Save As or when no name is set yet.
        If ((Style = SaveStyle.SaveAs) Or (IsNothing(A_File.G_Filename_Group) = True) Or (A_File.G_Filename_Group = "")) Then

            RC1.SaveFileDialog1.Filter = " Group (*.gpl)|*.gpl"
            Save_or_SaveAs_Group = RC1.SaveFileDialog1.ShowDialog()

            If Save_or_SaveAs_Group = Windows.Forms.DialogResult.OK Then
                ' The extension is appended rather than replaced: "plan.txt" becomes
                ' "plan.txt.gpl", while "PLAN.GPL" is kept as it is.
                If Not String.Equals(IO.Path.GetExtension(RC1.SaveFileDialog1.FileName), ".gpl", StringComparison.OrdinalIgnoreCase) Then
                    Set_FileName_Group(RC1.SaveFileDialog1.FileName & ".gpl")
                Else
                    Set_FileName_Group(RC1.SaveFileDialog1.FileName)
                End If
            End If
        End If
    End Function
End Module
