' Manages the File menu's list of recent projects and imports one preset from an XML project file.
' AddProjectToRecentProjectsList keeps eight parallel slots of display names and full paths,
' newest first, and Enable_Items_in_RecentProjectList greys out entries whose extension does not
' match the current model. A single-preset import runs in a fixed order: FileOpen picks the file,
' GetPresetNames_XML scans it for the model and preset names, Check_if_Model_fits compares models,
' and a dialog selects source and target before FileOpenPresetsFromTo_XML does the transfer.
' ConvertComboToType_NEWINDEX separately maps a combo-box index to a numeric type code.
Option Explicit On

Imports System.IO

Partial Module A_File

    ''' <summary>
    ''' Module-wide reader that GetPresetNames_XML replaces with a new reader on every call.
    ''' </summary>
    Private XMLReader As Xml.XmlReader

    '------------------------------------------------------------------------------------------------------
    ' @brief      Erzeugt aus kombT- Werte RC1: Typ des Eingangs
    '
    ' @version    1.0  Initialversion
    '
    ' @since      11. Juni 2024
    '------------------------------------------------------------------------------------------------------
    Public Function ConvertComboToType_NEWINDEX(ByVal Type As Long,
                                                ByVal Filter_or_EQ As A_FilterRoutines.Filter_or_EQ_e,
                                                ByVal OnOff As Boolean) _
                                                As Long
        ' tmp starts at 0, so a Filter_or_EQ value that matches neither case also yields 0.
        Dim tmp As Long

        ' When OnOff is False, the result is 0 whatever the type is.
        If (OnOff) Then
            Select Case (Filter_or_EQ)
                Case A_FilterRoutines.Filter_or_EQ_e.e_Filter
                    ' Filter types reorder 0, 1 and 2 to 3, 1 and 2, and any other index falls
                    ' back to 1.
                    Select Case (Type)
                        Case 0
                            tmp = 3L
                        Case 1
                            tmp = 1L
                        Case 2
                            tmp = 2L

                        Case Else
                            tmp = 1L

                    End Select
                Case A_FilterRoutines.Filter_or_EQ_e.e_EQ
                    ' EQ types map index n in 0..9 to n + 5, so index 3 gives 8, and any other
                    ' index falls back to 5, the same as index 0.
                    Select Case (Type)
                        Case 0
                            tmp = 5L
                        Case 1
                            tmp = 6L
                        Case 2
                            tmp = 7L
                        Case 3
                            tmp = 8L
                        Case 4
                            tmp = 9L
                        Case 5
                            tmp = 10L
                        Case 6
                            tmp = 11L
                        Case 7
                            tmp = 12L
                        Case 8
                            tmp = 13L
                        Case 9
                            tmp = 14L
                        Case Else
                            tmp = 5L
                        End Select
            End Select
        Else
            tmp = 0L
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' Linear search for ReadLine in InputNames. On a match, Value gets its position and the result
    ''' is True; otherwise Value is set to 0 and the result is False.
    ''' </summary>
    Private Function GetIndex(ByRef Value As Byte,
                              ByVal ReadLine As String,
                              ByVal InputNames() As String) _
                              As Boolean
        Dim Index As Byte

        For Index = 0 To UBound(InputNames)
            If InputNames(Index) = ReadLine Then Exit For
        Next

        ' Exit For leaves Index on the match; a full run ends one past UBound, so for three names
        ' and no match Index is 3 and the test fails.
        If (Index <= UBound(InputNames)) Then
            Value = Index
            Return True
        End If
        Value = 0
        Return False
    End Function

    '------------------------------------------------------------------------------------------------------
    ' @brief      Je nach RENBELIX-Model files mit entsprechender Endung anzeigen
    '
    ' @version    1.0 Initial
    '
    ' @since      20. Mai 2024
    '------------------------------------------------------------------------------------------------------
    Public Sub Enable_Items_in_RecentProjectList()
        ' Index first holds the master device slot and is then reused as the loop counter over
        ' menu entries.
        Dim Index As Integer = A_HID.G_MasterRENBELIX
        Dim Model As A_Communication.RENBELIX_Model_Nr_e
        Dim Ext As String = ""

        ' A negative master slot means no device is present, which is treated the same as an
        ' undefined model.
        If Index >= 0 Then
            Model = A_HID.RENBELIX_Status(Index).RENBELIX_Model_Nr
        Else
            Model = A_Communication.RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
        End If

        ' Path: first top-level menu, then its entry at PosOf_Menu_File_RencentProjects, then that
        ' entry's sub-items, which line up with the RecentProjectsFilename slots.
        With RC1.MenuStrip1.Items
            With CType(.Item(0), ToolStripMenuItem)
                With .DropDownItems
                    With CType(.Item(PosOf_Menu_File_RencentProjects), ToolStripMenuItem)
                        With .DropDownItems
                            If (Model <> A_Communication.RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined) Then
                                ' An entry stays enabled only if its file's extension contains the
                                ' model's extension string; the test is a substring match, not an
                                ' exact comparison.
                                Ext = FileExtensions(Model)
                                For Index = 0 To .Count - 1
                                    .Item(Index).Enabled = CBool(IIf(System.IO.Path.
                                                                 GetExtension(RecentProjectsFilename(Index)) _
                                                                 .Contains(Ext), True, False))
                                Next
                            Else
                                ' With no known model, no entry can be ruled out, so all are
                                ' enabled.
                                For Index = 0 To .Count - 1
                                    .Item(Index).Enabled = True
                                Next
                            End If
                        End With
                    End With
                End With
            End With
        End With
    End Sub

    '------------------------------------------------------------------------------------------------------
    ' @brief      Fügt Projekt in der Liste der letzten Projekte ein
    '
    ' @version    1.0  Initial
    '
    ' @since      9. Mai 2024
    '------------------------------------------------------------------------------------------------------
    Public Sub AddProjectToRecentProjectsList(ByVal Name As String)
        ' ExistsAlready becomes non-zero once the name is found in slots 1..6, and from then on
        ' each step pulls the next slot down.
        Dim ExistsAlready As Byte = 0
        Dim Number As Byte
        Dim Index As Integer

        Try
            ' When the name is already the newest entry, the list and menu are left as they are.
            If RecentProjectsFilename(0) <> Name Then
                For Index = 1 To 7
                    ' Example: name in slot 3. At Index 3, Index jumps to 4 and slot 3 takes slot
                    ' 4, then slots 4, 5 and 6 take 5, 6 and 7. The old entry is gone and slot 7
                    ' appears twice.
                    If Index < 7 AndAlso RecentProjectsFilename(Index) = Name Then
                        ExistsAlready += 1
                        Index = Index + 1
                    End If
                    If ExistsAlready > 0 Then
                        RecentProjects(Index - 1) = RecentProjects(Index)
                        RecentProjectsFilename(Index - 1) = RecentProjectsFilename(Index)
                    End If
                Next

                ' Shifting up by one frees slot 0 and drops slot 7. This removes the duplicate
                ' left by the loop above, or the oldest entry when the name was new.
                For Index = 7 To 1 Step -1
                    RecentProjects(Index) = RecentProjects(Index - 1)
                    RecentProjectsFilename(Index) = RecentProjectsFilename(Index - 1)
                Next

                ' RecentProjects holds only the file name shown in the menu;
                ' RecentProjectsFilename keeps the full path.
                RecentProjects(0) = System.IO.Path.GetFileName(Name)
                RecentProjectsFilename(0) = Name

                ' Number counts filled slots, which is at most 8.
                For Index = 0 To 7
                    If RecentProjectsFilename(Index) <> "" Then Number += 1
                Next

                With RC1.MenuStrip1.Items
                    With CType(.Item(0), ToolStripMenuItem)
                        With .DropDownItems
                            With CType(.Item(PosOf_Menu_File_RencentProjects), ToolStripMenuItem)
                                With .DropDownItems
                                    ' The list grows by at most one entry per call, so at most one
                                    ' new menu item is needed. It is created for position Number -
                                    ' 1 and wired to the shared click handler.
                                    If (Number > .Count) Then
                                        Dim RecentProject As New ToolStripMenuItem(RecentProjects(Number - 1))
                                        RecentProject.Text = RecentProjects(Number - 1)
                                        RecentProject.ForeColor = CType(IIf(Is_Dark_Mode, Dark_220, Color.Black),
                                                                    Color)
                                        RecentProject.Name = String.Format("{0}Project", (Number - 1).ToString)
                                        RC1.Menu_File_RecentProjects.DropDownItems.Add(RecentProject)

                                        AddHandler RecentProject.Click, AddressOf RC1.Menu_RecentProjects_Click
                                    End If
                                    ' Each filled slot writes its display name onto the menu item
                                    ' at the same position.
                                    For Index = 0 To 7
                                        If RecentProjects(Index) <> "" Then .Item(Index).Text = RecentProjects(Index)
                                    Next
                                End With
                            End With
                        End With
                    End With
                End With
                RC1.Menu_File_RecentProjects.Enabled = True
            End If

        Catch ex As Exception
            ' Any exception is passed to HandleException together with the declaring type's name.
            HandleException(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Without a master device, a loaded project's model must match, and with no project any model
    ''' fits. Otherwise the model must equal the master device's model.
    ''' </summary>
    Private Function Check_if_Model_fits(ByVal Model As A_Communication.RENBELIX_Model_Nr_e) As Boolean
        If G_MasterRENBELIX = -1 Then
            If ( G_Projectloaded_F) Then
                Return (Model = Project_RENBELIX_Model)
            Else
                Return True
            End If
        End If

        Return (Model = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Nr)
    End Function

    ''' <summary>
    ''' Returns the target preset number for a project import, 21 for a settings import, and 0 when
    ''' the user cancels, the import fails or the model does not match.
    ''' </summary>
    Public Function OpenSinglePreset_XML(ByVal ToSettings As SettingsOrProject) As Long
        Dim LY_from As Integer
        Dim LY_to As Integer
        Dim PresetName As String

        ' FileOpen must run first, because both GetPresetNames_XML and the import read the file
        ' name chosen in OpenFileDialog1.
        If (Not (FileOpen())) Then
            Return (0)
        End If

        ' The scan also sets File_RENBELIX_Model, which the model check below depends on.
        If GetPresetNames_XML() = 0 Then
            G_StatusText = "No Presets available"
            Return 0L
        End If

        If Check_if_Model_fits(File_RENBELIX_Model) Then
            If ToSettings = SettingsOrProject.Project Then
                myDialog_Select2Preset.Label2.Visible = True
                myDialog_Select2Preset.PresetNrTo.Visible = True

                ' If InitItems reports no selectable items, execution continues to the message box
                ' below.
                If (myDialog_Select2Preset.InitItems(1L, G_LastPresetFrom, "Import Single Preset", 1)) Then
                    If (myDialog_Select2Preset.ShowDialog(RC1) = DialogResult.OK) Then
                        ' The source number is the text before the first colon of the selected
                        ' entry, so "7: Bass" gives 7.
                        LY_from = Convert.ToByte(Left(CStr(myDialog_Select2Preset.PresetNrFrom.SelectedItem), InStr(CStr(myDialog_Select2Preset.PresetNrFrom.SelectedItem), ":") - 1))
                        ' Target presets count from 1, so list position 0 means preset 1.
                        LY_to = myDialog_Select2Preset.PresetNrTo.SelectedIndex + 1
                        PresetName = myDialog_Select2Preset.NewPresetName.Text
                        XML_Filename = RC1.OpenFileDialog1.FileName

                        If (FileOpenPresetsFromTo_XML(LY_from, LY_to, PresetName)) Then
                            RC1.MenuItem_Project_Set_Name(LY_to, LY_to & ": " & PresetName, A_Filterkurven.Preset(LY_to).Description)
                            A_Filterkurven.Preset(LY_to).Preset_Name = PresetName
                            Return (LY_to)
                        End If

                        ' After a failed import, the target preset is reset to defaults so it is
                        ' not left half-filled.
                        Default_Preset(A_Filterkurven.Preset(LY_to), G_NrOfAvailableInputs, G_NrOfAvailableChannels)
                        Return (0)
                    End If

                    G_StatusText = "Import Single Preset cancelled"
                    Return (0)
                End If

                myDialog_Info.MyMsgBox("No Presets available!", MsgBoxStyle.OkOnly, "Import Preset", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
            Else
                myDialog_SelectPreset.InitItems(1, "Import Settings", 3)
                If myDialog_SelectPreset.ShowDialog() = DialogResult.OK Then
                    LY_from = CInt(myDialog_SelectPreset.GetPresetNr())
                    ' Settings import always targets slot 0 and takes its name from the names
                    ' found in the file.
                    LY_to = 0
                    PresetName = CStr(Preset_Names_from_File(LY_from))
                    XML_Filename = RC1.OpenFileDialog1.FileName
                    If (FileOpenPresetsFromTo_XML(LY_from, LY_to, PresetName)) Then
                        RC1.MenuItem_Project_Set_Name(LY_to, LY_to & ": " & PresetName, A_Filterkurven.Preset(LY_to).Description)
                        A_Filterkurven.Preset(LY_to).Preset_Name = PresetName
                        ' Slot 0 would collide with the failure value 0, so success is signalled
                        ' with 21.
                        Return 1 + 20
                    End If

                    ' As in the project branch, slot 0 is reset to defaults when the import fails.
                    Default_Preset(A_Filterkurven.Preset(LY_to), G_NrOfAvailableInputs, G_NrOfAvailableChannels)
                    Return (0)
                Else
                    G_StatusText = "Import Single Preset cancelled"
                    Return (0)
                End If
            End If
        Else
            G_StatusText = "Model does not match"
        End If

        Return (0)
    End Function

    ''' <summary>
    ''' Streams the chosen XML file and returns how many presets have a name other than "-empty-".
    ''' </summary>
    Public Function GetPresetNames_XML() As Integer
        Dim Count As Integer
        Dim PresetNr As Byte
        Dim Node_Name As String

        LineCounter = 0

        ' After this loop, PresetNr is 21 until a Preset element sets it.
        For PresetNr = 1 To 20
            Preset_Names_from_File(PresetNr) = "-empty-"
        Next

        Dim Filename = RC1.OpenFileDialog1.FileName
        ' Setting XmlResolver to Nothing stops the reader from resolving external resources.
        XMLReader = New Xml.XmlTextReader(RC1.OpenFileDialog1.FileName) With {.XmlResolver = Nothing}
        With XMLReader
            While .Read
                Select Case (.NodeType)
                    Case Xml.XmlNodeType.Element
                        Node_Name = .Name

                        Select Case (Node_Name)
                            Case "Project"
                                If .AttributeCount > 0 Then
                                    Dim Atr_Name As String
                                    While .MoveToNextAttribute
                                        Atr_Name = .Name
                                        Select Case (Atr_Name)
                                            Case "Model"
                                                ' Without a Model attribute, File_RENBELIX_Model keeps
                                                ' the value from an earlier file.
                                                Set_RENBELIX_Model_from_String(File_RENBELIX_Model, .Value)
                                            Case Else
                                        End Select
                                    End While
                                End If
                            ' Preset_Parameters attributes are filed under the Nr of the most
                            ' recent Preset element, so a Preset must come before its parameters.
                            Case "Preset"
                                If .AttributeCount > 0 Then
                                    Dim Atr_Name As String
                                    While .MoveToNextAttribute
                                        Atr_Name = .Name
                                        Select Case (Atr_Name)
                                            Case "Nr"
                                                ' CByte throws on a value that is not numeric or
                                                ' lies outside 0..255, and nothing in this function
                                                ' catches it.
                                                PresetNr = CByte(.Value)
                                            Case Else
                                        End Select
                                    End While

                                End If
                            Case "Preset_Parameters"
                                If .AttributeCount > 0 Then
                                    Dim Atr_Name As String
                                    While .MoveToNextAttribute
                                        Atr_Name = .Name
                                        Select Case (Atr_Name)
                                            Case "Preset_Name"
                                                ' Each matching attribute adds one to the count, so
                                                ' a preset number that appears twice is counted
                                                ' twice.
                                                If .Value <> "-empty-" Then
                                                    Preset_Names_from_File(PresetNr) = .Value
                                                    Count = Count + 1
                                                End If
                                            Case Else
                                        End Select
                                    End While
                                End If
                            Case Else
                        End Select
                    Case Else
                        'Weiß ich nicht, was damit passieren soll
                End Select
            End While
        End With

        Return (Count)
    End Function

    ''' <summary>
    ''' Shows the open dialog, filtered to the current model's extension, and on OK stores the
    ''' chosen path in G_Filename_Project.
    ''' </summary>
    Public Function FileOpen() _
            As Boolean
        Dim Model As A_Communication.RENBELIX_Model_Nr_e
        Model = Get_Valid_RENBELIX_Model()

        ' Concatenating with "" turns a Nothing value into an empty string.
        Dim FilenameToOpen As String = Ini_LastUsedName & "" ' no last file on a first start

        Dim FilenameExt = GetRENBELIXExtension(Model)

        Dim FileNameExtFromFile As String = System.IO.Path.GetExtension(FilenameToOpen)
        Dim Model_fromIni As A_Communication.RENBELIX_Model_Nr_e

        ' The model is derived from the last file's extension, so a file of another model is not
        ' suggested.
        Call Set_RENBELIX_Model_from_String(Model_fromIni, FileNameExtFromFile)

        If Model_fromIni <> Model Then
            FilenameToOpen = ""
        End If

        'Set startup path to read Dialog
        RC1.OpenFileDialog1.InitialDirectory = CStr(IIf(Ini_LastUsedPath <> "", Ini_LastUsedPath, "C:\"))
        ' The file name is set before ShowDialog so the dialog opens on the last file when the
        ' models match.
        RC1.OpenFileDialog1.FileName = FilenameToOpen
        RC1.OpenFileDialog1.Filter = FilenameExt
        If RC1.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            G_Filename_Project = RC1.OpenFileDialog1.FileName
            Return (True)
        End If
        ' The cancel message names the single-preset import, whichever caller used FileOpen.
        G_StatusText = "Import Single Preset cancelled"

        Return (False)
    End Function
End Module
