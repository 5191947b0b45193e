''' <summary>
''' Fills a combo box with presets drawn from one of several name sources chosen by Style, then
''' reads the picked preset number back out of the entry's text. InitItems must run before the
''' dialog is shown, because it clears the list, sets the header and chooses the initial selection.
''' GetPresetNr relies on the "number: name" format that InitItems writes. Enter or Escape on the
''' list or either button closes the dialog as OK or Cancel.
''' </summary>
Public Class myDialog_SelectPreset

    Private Sub Key(sender As Object, e As KeyEventArgs) Handles CB_PresetNr.KeyDown, OK.KeyDown, Cancle.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = DialogResult.OK
        If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Style 0 lists all twenty entries of Preset, Style 2 skips Preset names containing "-empty-",
    ''' Style 3 applies the same filter to Preset_Names_from_File, and Style 1 adds "f"-prefixed
    ''' entries from Preset_Names_from_FP.
    ''' </summary>
    Public Function InitItems(Index As Byte, HeaderName As String, Style As Byte) As Boolean
        Dim PresetCount As Byte = 0
        Dim Single_Preset_Nr As Byte
        Dim Single_Preset_Name As String = ""

        Form_Header_Text = HeaderName
        CB_PresetNr.Items.Clear()
        Label2.Visible = False
        CB_PresetNr.Visible = True
        L_SinglePresetName.Visible = False

        ' Only 1 to 20 is kept; anything else becomes 0, which leaves nothing selected.
        Index = CByte(IIf(Index > 0 And Index <= 20, Index, 0))

        For I = 1 To 20
            '-----------------------------------------------------------------------------------------------------------
            'Überprüfung der Presets
            Select Case Style
                '-----------------------------------------------------------------------------------------------------------
                Case 0
                    CB_PresetNr.Items.Add(I & ": " & Preset(I).Preset_Name)
                    PresetCount += 1
                    '-----------------------------------------------------------------------------------------------------------
                Case 2
                    If Not Preset(I).Preset_Name.Contains("-empty-") Then
                        Single_Preset_Name = Preset(I).Preset_Name
                        CB_PresetNr.Items.Add(I & ": " & Preset(I).Preset_Name)
                        PresetCount += 1
                    End If
                    Single_Preset_Nr = 1
                    '-----------------------------------------------------------------------------------------------------------
                Case 3
                    If Not Preset_Names_from_File(I).Contains("-empty-") Then
                        Single_Preset_Name = Preset_Names_from_File(I)
                        CB_PresetNr.Items.Add(I & ": " & Preset_Names_from_File(I))
                        PresetCount += 1
                    End If
                    '-----------------------------------------------------------------------------------------------------------
            End Select
        Next

        ' Bei nur einem freien Preset in diesem File dieses anzeigen
        Label1.Text = "Select Preset"
        ' This count is taken before the Style 1 entries are appended. With Style 0 it is always
        ' 20, so only a filtered style can collapse to the single-name label.
        If PresetCount = 1 Then
            Label1.Text = "Preset"
            CB_PresetNr.Visible = False
            L_SinglePresetName.Visible = True
            L_SinglePresetName.Text = Single_Preset_Name
        Else
            Label1.Text = "Select Preset"
        End If

        If Style = 1 Then
            For I = 1 To 20
                If Preset_Names_from_FP(I) <> Nothing Then
                    CB_PresetNr.Items.Add("f" & I & ": " & Preset_Names_from_FP(I))
                    PresetCount += 1
                End If
            Next
        End If


        ' Index is a list position, not a preset number. For example, with Style 2 listing only
        ' presets 3 and 7, Index 2 selects "7: …". Index 0 gives SelectedIndex -1 but still
        ' returns True when entries exist.
        If PresetCount > 0 And PresetCount >= Index Then
            CB_PresetNr.SelectedIndex = Index - 1
            Return True
        Else
            CB_PresetNr.SelectedIndex = -1
            ' When Index exceeds the list, Style 2 still reports success with nothing selected.
            If Style = 2 And PresetCount > 0 Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    Public Function GetPresetNr() As Byte
        Dim strTemp As String

        strTemp = CStr(CB_PresetNr.SelectedItem)
        ' No selection yields 0.
        If String.IsNullOrEmpty(strTemp) Then Return 0

        ' For example, "f12: Name" has its "f" dropped, and the text before the colon is
        ' converted, giving 12.
        If Strings.Left(strTemp, 1) = "f" Then
            strTemp = Strings.Right(strTemp, Len(strTemp) - 1)
            GetPresetNr = Convert.ToByte(Strings.Left(strTemp, InStr(strTemp, ":") - 1))
            Exit Function
        End If

        If Strings.Left(strTemp, 1) = "C" Then ' for Czech String " Empty Preset"
            Return 0

        Else

            ' For example, "7: Name" gives 7. Text without a colon, or a number above 255, makes
            ' Convert.ToByte throw.
            GetPresetNr = Convert.ToByte(Strings.Left(strTemp, InStr(strTemp, ":") - 1))

        End If
    End Function

End Class
