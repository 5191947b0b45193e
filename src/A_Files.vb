' Writes and reads the project file as indented UTF-16 XML: a Project root holds Delays and
' Welcome setup elements, followed by one Presets wrapper for each saved preset. Exports of a
' single preset or of the settings preset use the same format. File_Save_Project resolves the
' target model and file name and opens the shared XMLobj writer. It writes the setup attributes,
' then FileSavePresetsFromTo_XML appends the presets through that same writer before the file is
' closed. Save_Project, Export_Preset_or_Settings and ProjectModified_then_SaveProject choose the
' preset range and turn the returned DialogResult into status text and the modified flag.
' Open_Project_and_Setup reads the same attribute names back and hands the presets on to
' FileOpenPresetsFromTo_XML.
Option Explicit On

Imports System.IO
Imports System.Windows.Forms
Imports System.Text
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.ComponentModel

Partial Module A_File

    ''' <summary>
    ''' Appends presets SavePresetNrFrom to SavePresetNrTo to the already open XMLobj and never
    ''' starts or closes the document itself, so File_Save_Project must have opened XMLobj and the
    ''' Project element first. Each preset gets its own Presets wrapper holding one Preset: its
    ''' Preset_Parameters, eight inputs with delay and seven EQs, and eight output channels with
    ''' routing, gain, delay, seven filters and a limiter. Errors are not caught here; they end in
    ''' File_Save_Project's Catch.
    ''' </summary>
    Public Sub FileSavePresetsFromTo_XML(ByVal SavePresetNrFrom As Long, ByVal SavePresetNrTo As Integer)
        ' Set only for the settings case; it keeps the written number at 1 although Preset(0) is
        ' the one read.
        Dim SaveJustOnePreset As Boolean

        ' Example: the settings export calls with 0 and 20, the range shrinks to 0 to 0, and one
        ' pass writes Preset(0) as Nr 1. A call with 5 and 5 skips this block and writes Preset(5)
        ' as Nr 5.
        If SavePresetNrFrom = 0 And SavePresetNrTo > 0 Then
            ' write ALL Presets into File PresetNr=0
            SavePresetNrTo = 0 ' because its INFACT Nr=1
            SaveJustOnePreset = True
        End If

        With XMLobj

            ' Both bounds are inclusive, so 1 to 20 writes twenty Presets elements in order; a
            ' From above To writes nothing.
            For Line As Long = SavePresetNrFrom To SavePresetNrTo

                .WriteStartElement("Presets")
                .WriteStartElement("Preset")
                If SaveJustOnePreset = True Then
                    .WriteAttributeString("Nr", CStr(1))
                Else
                    .WriteAttributeString("Nr", CStr(Line))
                End If
                .WriteStartElement("Preset_Parameters")
                ' Strings go in as they are; XmlTextWriter escapes markup characters in attribute
                ' values.
                .WriteAttributeString("Description", Preset(Line).Description)
                .WriteAttributeString("Preset_Name", Preset(Line).Preset_Name) 'New for PresetCC name
                .WriteAttributeString("Protected", CStr(Preset(Line).PresetProtected)) 'protected 0/1
                .WriteAttributeString("Mono12", CStr(Preset(Line).Mono12))
                .WriteAttributeString("Mono34", CStr(Preset(Line).Mono34))
                .WriteAttributeString("Mono56", CStr(Preset(Line).Mono56))
                .WriteAttributeString("Mono78", CStr(Preset(Line).Mono78))
                .WriteEndElement() 'Preset_Parameters
                .WriteStartElement("Inputs")
                'Input Extraction
                For Input_Nr As Integer = 1 To 8
                    .WriteStartElement("Input")
                    .WriteAttributeString("Nr", CStr(Input_Nr))
                    .WriteStartElement("Delay")
                    '    Input in Preset
                    .WriteAttributeString("OnOff", CStr(Preset(Line).In(Input_Nr).Delay.Delay_OnOff))
                    .WriteAttributeString("ms", CStr(Preset(Line).In(Input_Nr).Delay.ms_Value))
                    .WriteEndElement() 'Delay
                    .WriteStartElement("EQs")
                    ' Input Extraction
                    .WriteAttributeString("OnOff", CStr(Preset(Line).In(Input_Nr).EQ_Bank_OnOff))
                    ' Seven EQ slots are written for every input, whether or not they are switched
                    ' on; each carries its own OnOff flag.
                    For EQ_Nr As Integer = 1 To 7
                        .WriteStartElement("EQ")
                        .WriteAttributeString("Nr", CStr(EQ_Nr))
                        .WriteAttributeString("OnOff", CStr(Preset(Line).In(Input_Nr).Filter_Set(EQ_Nr).Filter_OnOff))
                        ' Type and slope are written as names taken from FilterEQ_Names and
                        ' Slope_Names, not as the index; CInt rounds the index first, and an index
                        ' outside the table throws.
                        .WriteAttributeString("Type_13", FilterEQ_Names(CInt(Preset(Line).In(Input_Nr).Filter_Set(EQ_Nr).Type___Index)))
                        ' Fc, gain and Q go through CStr, which formats with the current culture,
                        ' so the decimal separator follows the system setting.
                        .WriteAttributeString("Fc_Hz", CStr(Preset(Line).In(Input_Nr).Filter_Set(EQ_Nr).Fc____Single))
                        .WriteAttributeString("Slope", Slope_Names(CInt(Preset(Line).In(Input_Nr).Filter_Set(EQ_Nr).Slope__Index)))
                        .WriteAttributeString("Gain_dB", CStr(Preset(Line).In(Input_Nr).Filter_Set(EQ_Nr).Gain__Single))
                        .WriteAttributeString("Q", CStr(Preset(Line).In(Input_Nr).Filter_Set(EQ_Nr).Q_____Single))
                        .WriteEndElement() 'EQ
                    Next EQ_Nr
                    .WriteEndElement() 'EQs
                    .WriteEndElement() 'Input
                Next Input_Nr
                .WriteEndElement() 'Inputs
                'Output
                .WriteStartElement("Channels")
                ' The output side mirrors the input side under other element names
                ' (Channels/Channel, FilterAndEQs/FilterAndEQ) and adds gain, mute, phase and a
                ' limiter.
                For Ch_Nr As Integer = 1 To 8
                    .WriteStartElement("Channel")
                    .WriteAttributeString("Nr", CStr(Ch_Nr))
                    ' The flag selects the attribute: Input_Routing holds the routing as a number,
                    ' Routing holds its name from Input_Names_OLD_RENBELIX_compatible. CByte throws for
                    ' values outside 0 to 255, which ends in the caller's Catch.
                    If RC1.NewFunctionForTeldaRio_InputRouting Then
                        .WriteAttributeString("Input_Routing", CStr(CByte(Preset(Line).Ch(Ch_Nr).Routing)))
                    Else
                        .WriteAttributeString("Routing", Input_Names_OLD_RENBELIX_compatible(CInt(Preset(Line).Ch(Ch_Nr).Routing)))
                    End If

                    .WriteAttributeString("Gain", CStr(Preset(Line).Ch(Ch_Nr).Channel__Gain))
                    .WriteAttributeString("Mute", CStr(Preset(Line).Ch(Ch_Nr).Channel_OnOff))
                    .WriteAttributeString("Phase", CStr(Preset(Line).Ch(Ch_Nr).Channel_Phase))

                    .WriteStartElement("Delay")
                    .WriteAttributeString("OnOff", CStr(Preset(Line).Ch(Ch_Nr).Delay.Delay_OnOff))
                    .WriteAttributeString("ms", CStr(Preset(Line).Ch(Ch_Nr).Delay.ms_Value))
                    .WriteEndElement() 'Delay
                    .WriteStartElement("FilterAndEQs")
                    .WriteAttributeString("OnOff", CStr(Preset(Line).Ch(Ch_Nr).EQ_Bank_OnOff))
                    For EQ_Nr As Integer = 1 To 7
                        .WriteStartElement("FilterAndEQ")
                        .WriteAttributeString("Nr", CStr(EQ_Nr))
                        .WriteAttributeString("OnOff", CStr(Preset(Line).Ch(Ch_Nr).Filter_Set(EQ_Nr).Filter_OnOff))
                        .WriteAttributeString("Type_13", FilterEQ_Names(CInt(Preset(Line).Ch(Ch_Nr).Filter_Set(EQ_Nr).Type___Index)))
                        .WriteAttributeString("Fc_Hz", CStr(Preset(Line).Ch(Ch_Nr).Filter_Set(EQ_Nr).Fc____Single))
                        .WriteAttributeString("Slope", Slope_Names(CInt(Preset(Line).Ch(Ch_Nr).Filter_Set(EQ_Nr).Slope__Index)))
                        .WriteAttributeString("Gain_dB", CStr(Preset(Line).Ch(Ch_Nr).Filter_Set(EQ_Nr).Gain__Single))
                        .WriteAttributeString("Q", CStr(Preset(Line).Ch(Ch_Nr).Filter_Set(EQ_Nr).Q_____Single))

                        .WriteEndElement() 'FilterAndEQ
                    Next EQ_Nr
                    .WriteEndElement() 'FilterAndEQs
                    .WriteStartElement("Limiter")
                    .WriteAttributeString("OnOff", CStr(Preset(Line).Ch(Ch_Nr).Limiter.Limiter_OnOff))
                    .WriteAttributeString("Attack_ms", CStr(Preset(Line).Ch(Ch_Nr).Limiter.Attack_____ms))
                    .WriteAttributeString("Release_ms", CStr(Preset(Line).Ch(Ch_Nr).Limiter.Release____ms))
                    .WriteAttributeString("Fc_Hz", CStr(Preset(Line).Ch(Ch_Nr).Limiter.CutOff_____Hz))
                    .WriteAttributeString("Threshold_dB", CStr(Preset(Line).Ch(Ch_Nr).Limiter.Threshold__dB))
                    .WriteEndElement() 'Limiter
                    .WriteEndElement() 'Output Channel
                Next Ch_Nr
                .WriteEndElement() 'Channels
                ' These two closes end Preset and its Presets wrapper, leaving the writer inside
                ' Project for the next pass or for the caller's closing WriteEndElement.
                .WriteEndElement() 'Preset
                .WriteEndElement() 'Presets
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns Settings_RENBELIX_Model unless G_MasterRENBELIX is -1.
    ''' </summary>
    Public Function Get_Valid_RENBELIX_Model() As RENBELIX_Model_Nr_e
        ' Both branches return RENBELIX_Not_Yet_Defined, so G_Projectloaded_F does not change the
        ' result; the caller then falls back to Settings_RENBELIX_Model.
        If G_MasterRENBELIX = -1 Then
            If G_Projectloaded_F = True Then
                Get_Valid_RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
            Else
                Get_Valid_RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
            End If
        Else
            Get_Valid_RENBELIX_Model = Settings_RENBELIX_Model
        End If
    End Function


    ''' <summary>
    ''' Writes the project or an export file and returns OK after writing, the dialog's own result
    ''' when Save As is not confirmed, or Abort when anything throws. SaveAs shows the dialog with a
    ''' suggested name; Save reuses Ini_LastUsedPath and Ini_LastUsedName without a dialog. DoExport
    ''' leaves the last used path, the name and the title unchanged.
    ''' </summary>
    Public Function File_Save_Project(ByVal SavePresetNrFrom As Long, ByVal SavePresetNrTo As Integer, Style As SaveStyle, Optional DoExport As Boolean = False) As DialogResult

        ' Starts as OK so the plain Save path, which shows no dialog, goes straight on to writing.
        Dim DialogResult As DialogResult = System.Windows.Forms.DialogResult.OK

        Dim Dest_RENBELIX_Model_Nr As RENBELIX_Model_Nr_e
        Dim Ext As String

        ' False only for the full range 1 to 20; the recent list is updated below when this is
        ' False, so only full project saves land there, not exports of one preset or of the
        ' settings.
        Dim DoAddToRecentList As Boolean = CBool(IIf(SavePresetNrFrom = 1 And SavePresetNrTo = 20, False, True))

        ' Not_Yet_Defined is replaced by Settings_RENBELIX_Model just below, so the extension and
        ' the model name written come from that setting in that case.
        Dest_RENBELIX_Model_Nr = Get_Valid_RENBELIX_Model()

        Try
            If Dest_RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined Then Dest_RENBELIX_Model_Nr = Settings_RENBELIX_Model

            ' An empty last path starts the dialog at the root of drive C.
            RC1.SaveFileDialog1.InitialDirectory = CStr(IIf(Ini_LastUsedPath <> "", Ini_LastUsedPath, "C:\"))
            RC1.SaveFileDialog1.FileName = CStr(IIf(Ini_LastUsedName <> "", Ini_LastUsedName, ""))

            If Style = SaveStyle.SaveAs Then
                ' One preset (From = To) suggests that preset's name. The settings export (From 0)
                ' suggests Preset(0)'s name with *, / and ? removed, and that removal is stored
                ' back into the preset name. The full project range keeps the last used name.
                If SavePresetNrFrom = SavePresetNrTo Then
                    RC1.SaveFileDialog1.FileName = Preset(SavePresetNrFrom).Preset_Name
                ElseIf SavePresetNrFrom = 0 Then
                    Preset(0).Preset_Name = Preset(0).Preset_Name.Replace("*", "")
                    Preset(0).Preset_Name = Preset(0).Preset_Name.Replace("/", "")
                    Preset(0).Preset_Name = Preset(0).Preset_Name.Replace("?", "")
                    RC1.SaveFileDialog1.FileName = Preset(0).Preset_Name
                End If

                ' Ext serves only the extension check below; the dialog filter comes separately
                ' from GetRENBELIXExtension.
                Ext = Convert_RENBELIX_Model_2_Extension(Dest_RENBELIX_Model_Nr)

                RC1.SaveFileDialog1.Filter = GetRENBELIXExtension(Dest_RENBELIX_Model_Nr)
                DialogResult = RC1.SaveFileDialog1.ShowDialog
                ' Any other dialog result leaves G_Filename_Project unchanged and skips the
                ' writing below.
                If DialogResult = DialogResult.OK Then
                    'Test if '.' in Name; if No, add the if automatically
                    If Not String.Equals(System.IO.Path.GetExtension(RC1.SaveFileDialog1.FileName), "." & Ext, StringComparison.OrdinalIgnoreCase) Then
                        ' Example: "Hall" becomes "Hall." & Ext and "Hall.txt" becomes "Hall.txt."
                        ' & Ext, while a name already ending in "." & Ext in any letter case is
                        ' kept as it is.
                        G_Filename_Project = RC1.SaveFileDialog1.FileName & "." & Ext
                    Else
                        G_Filename_Project = RC1.SaveFileDialog1.FileName
                    End If

                    ' ===================================== Take this ONLY if Preset_NameCC Confirm
                    ' An export leaves the title of the open project alone.
                    If Not DoExport Then Set_Project_Name_Text(e_Project_Name_Status.e_Project_open, System.IO.Path.GetFileName(G_Filename_Project))


                End If

            Else
                ' Plain Save shows no dialog and reuses the last used path and name (Path.Combine: under Mono
                ' a "\" would make a second recent-list entry for the same file).
                G_Filename_Project = System.IO.Path.Combine(Ini_LastUsedPath & "", Ini_LastUsedName) ' no path before the first Save As
            End If

            ' For a plain Save this is still the initial OK.
            If DialogResult = System.Windows.Forms.DialogResult.OK Then
                If DoExport = False Then
                    ' These values feed the next plain Save and the Project_Name attribute below;
                    ' an export skips them, so a following Save still targets the project file.
                    Ini_LastUsedPath = System.IO.Path.GetDirectoryName(G_Filename_Project)
                    Ini_LastUsedName = System.IO.Path.GetFileName(G_Filename_Project)
                End If


                ' Only a multi-preset range starting at 1 or higher, such as the project save 1 to
                ' 20, sets the "Project:" label; single-preset and settings exports leave it as it
                ' is.
                If SavePresetNrFrom <> SavePresetNrTo And SavePresetNrFrom <> 0 Then
                    Set_Project_Name_Text_with_Resize("Project: " & System.IO.Path.GetFileName(G_Filename_Project))
                End If


                ' ===================================== ONLY if Preset_NameCC Confirm

                Dim Encoding As New System.Text.UnicodeEncoding()


                'Write Project File
                XMLobj = New XmlTextWriter(G_Filename_Project, Encoding)

                ' The writer lives in the shared XMLobj because FileSavePresetsFromTo_XML writes
                ' through it; its constructor created or overwrote the file with UTF-16 encoding.
                With XMLobj
                    .Formatting = Formatting.Indented
                    .Indentation = 4
                    .WriteStartDocument()

                    'Project
                    .WriteStartElement("Project")
                    ' Holds Ini_LastUsedName, which an export does not update, so an exported file
                    ' carries the name of the last saved project.
                    .WriteAttributeString("Project_Name", Ini_LastUsedName) 'File name
                    ' The model is stored by name, and Open_Project_and_Setup reads it back
                    ' through Set_RENBELIX_Model_from_String.
                    .WriteAttributeString("Model", Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Dest_RENBELIX_Model_Nr, -1, False))
                    .WriteAttributeString("RENBELIX-RC1_Version_Nr", CStr(1.4))

                    .WriteAttributeString("RENBELIX-RC1_Timestamp", "System Info: 020521-2130 Beta")

                    ' D2 pads the attribute names to two digits, Input_Delay_01 to Input_Delay_08
                    ' and Channel_Delay_01 to Channel_Delay_08, mapping to array entries 0 to 7;
                    ' Open_Project_and_Setup reads exactly these names.
                    .WriteStartElement("Delays")
                    For iLoop As Integer = 1 To 8
                        .WriteAttributeString("Input_Delay_" & iLoop.ToString("D2"), CStr(G_Project.Delay_Max_In_ms(iLoop - 1)))
                    Next
                    For iLoop As Integer = 1 To 8
                        .WriteAttributeString("Channel_Delay_" & iLoop.ToString("D2"), CStr(G_Project.Delay_Max_Ch_ms(iLoop - 1)))
                    Next

                    .WriteEndElement() 'Delays

                    ' Welcome carries the four welcome messages and also every remaining project
                    ' setup attribute, which is where Open_Project_and_Setup looks for them.
                    .WriteStartElement("Welcome")
                    For iLoop As Integer = 1 To 4
                        .WriteAttributeString("Welcome_Message_" & iLoop.ToString("D2"), G_Project.Welcome_Text_Factory(iLoop - 1))
                    Next

                    .WriteAttributeString("User_Welcome_Text_allowed", CStr(G_Project.Welcome_Text_User_allowed))

                    .WriteAttributeString("Project_Preset_Handling", CStr(G_Project.Preset_Handling))
                    .WriteAttributeString("Project_Date", G_Project.Datum)
                    .WriteAttributeString("Project_Author", G_Project.Author)
                    .WriteAttributeString("Project_Memo", G_Project.Memo)

                    .WriteAttributeString("Factory_Flags_A", CStr(A_Factory_Flash.G_Project.Factory_Flags.Flags_A))
                    .WriteAttributeString("Factory_Flags_B", CStr(A_Factory_Flash.G_Project.Factory_Flags.Flags_B))
                    .WriteAttributeString("Factory_Flags_C", CStr(A_Factory_Flash.G_Project.Factory_Flags.Flags_C))


                    ' Project_Reference and Store_Project_Reference_Text hold the same text box
                    ' value; Open_Project_and_Setup reads back only Project_Reference.
                    .WriteAttributeString("Project_Reference", myDialog_Project_Factory_Setup.TB_Project_Reference.Text)
                    ' CStr writes each check box state as True or False, and the reader assigns
                    ' that text straight back to Checked.
                    .WriteAttributeString("Store_Delay", CStr(myDialog_Project_Factory_Setup.CB_Store_Delays.Checked))
                    .WriteAttributeString("Store_Welcome_Text", CStr(myDialog_Project_Factory_Setup.CB_Store_Welcome_Text.Checked))
                    .WriteAttributeString("Store_Factory_Presets", CStr(myDialog_Project_Factory_Setup.CB_Store_Factory_Presets.Checked))
                    .WriteAttributeString("Store_Project_Reference", CStr(myDialog_Project_Factory_Setup.CB_Store_Project_Reference.Checked))
                    .WriteAttributeString("Store_Project_Reference_Text", myDialog_Project_Factory_Setup.TB_Project_Reference.Text)
                    .WriteAttributeString("Store_Volume_Encoder", CStr(myDialog_Project_Factory_Setup.CB_Store_Volume_Encoder.Checked))
                    .WriteAttributeString("Store_Preset_Access", CStr(myDialog_Project_Factory_Setup.CB_Store_Preset_Access.Checked))

                    .WriteEndElement() 'Welcome

                    ' Presets are written inside the still open Project element, before it is
                    ' closed.
                    FileSavePresetsFromTo_XML(SavePresetNrFrom, SavePresetNrTo)
                    .WriteEndElement() 'Project
                    ' Close flushes and releases the file; the recent list and the status text are
                    ' touched only after it succeeds.
                    .Close()
                End With

                If Not DoAddToRecentList Then AddProjectToRecentProjectsList(G_Filename_Project)

                '--------- Rev350
                Select Case Style
                    Case SaveStyle.Save
                        G_StatusText = "Save Project done"
                    Case SaveStyle.SaveAs
                        G_StatusText = "Save Project as done"
                End Select

                File_Save_Project = System.Windows.Forms.DialogResult.OK
            Else
                G_StatusText = "Save Project as cancelled"
                ' The dialog's Cancel is passed on as it is, so callers can tell it apart from the
                ' Abort of an error.
                File_Save_Project = DialogResult
            End If

        Catch ex As Exception
            ' Closing the writer releases the file handle; whatever was written so far stays on
            ' disk.
            If Not IsNothing(sw) Then sw.Close()
            If Not IsNothing(XMLobj) Then XMLobj.Close()

            MsgBox("Error File Save" & vbNewLine & ex.Message)

            '--------- Rev350
            G_StatusText = "Error File Save"

            ' Abort marks a failure, distinct from Cancel; Export_Preset_or_Settings handles only
            ' OK and Cancel, so the error status set here stays.
            File_Save_Project = System.Windows.Forms.DialogResult.Abort
        End Try

    End Function

    ''' <summary>
    ''' Settings makes Open_Preset finish with the preset 0 steps; Project makes it recount the
    ''' project presets.
    ''' </summary>
    Public Enum SettingsOrProject
        Settings
        Project
    End Enum

    ''' <summary>
    ''' ExportPreset asks for a preset number; ExportSettings exports Preset(0).
    ''' </summary>
    Public Enum ExportStyle
        ExportPreset
        ExportSettings
    End Enum

    ''' <summary>
    ''' Saves presets 1 to 20 with the factory setup as the project file.
    ''' </summary>
    Public Function Save_Project(ByVal Style As SaveStyle) As DialogResult
        ' The range 1 to 20 is the full project, which also puts the file on the recent list.
        Save_Project = File_Save_Project(1, 20, Style)
        ' Only a written file clears the modified flag; Cancel or Abort keeps it, so the next
        ' close asks again.
        If Save_Project = DialogResult.OK Then Clear_ProjectModified_F()
    End Function

    ''' <summary>
    ''' Asks to save a modified project. Returns OK (nothing to save or saved), No (not saved), or Cancel (cancelled
    ''' or saving failed), so a failed save stops closing as Cancel does.
    ''' </summary>
    Public Function ProjectModified_then_SaveProject() As DialogResult
        ' With no project loaded or nothing changed there is nothing to ask, and closing proceeds.
        If Not (G_Projectloaded_F And G_Modified_RC1_Project) Then Return DialogResult.OK
        Select Case myDialog_Info.MyMsgBox("Do you want to save changes? " & vbNewLine & Ini_LastUsedName, MsgBoxStyle.YesNoCancel, "Project modified", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
            Case DialogResult.Yes
                ' A save returning Cancel or Abort falls out of the Select to the final Cancel.
                If Save_Project(SaveStyle.Save) = DialogResult.OK Then Return DialogResult.OK
            Case DialogResult.No
                Return DialogResult.No
        End Select
        Return DialogResult.Cancel
    End Function

    ''' <summary>
    ''' Sets the label, then calls Main_Locate_Resize so the main form's layout is recomputed for
    ''' the new text.
    ''' </summary>
    Public Sub Set_Project_Name_Text_with_Resize(ByVal Text As String)
        RC1.L_ProjectName.Text = Text
        RC1.Main_Locate_Resize()
    End Sub

    ''' <summary>
    ''' Exports one project preset (written with its own number) or the settings (Preset(0), written as preset 1).
    ''' </summary>
    Public Sub Export_Preset_or_Settings(ByVal Style As ExportStyle)
        ' Stays 0 for ExportSettings, and 0 selects the settings path in File_Save_Project.
        Dim PresetNr As Byte = 0
        Dim Text As String = IIf(Style = ExportStyle.ExportPreset, "Export Preset", "Export Settings")
        If Style = ExportStyle.ExportPreset Then
            ' False from InitItems means there is no preset to offer.
            If Not myDialog_SelectPreset.InitItems(1, Text, 2) Then
                G_StatusText = Text & ": no Presets available"
                Exit Sub
            End If
            If myDialog_SelectPreset.ShowDialog(RC1) <> DialogResult.OK Then
                G_StatusText = Text & " cancelled"
                Exit Sub
            End If
            ' Example: preset 5 gives the range 5 to 5, which suggests Preset(5)'s name and writes
            ' it as Nr 5.
            PresetNr = myDialog_SelectPreset.GetPresetNr()
        End If
        ' For settings the range is 0 to 20, which FileSavePresetsFromTo_XML narrows to Preset(0)
        ' written as Nr 1; DoExport True keeps the project's last path, name and title.
        Select Case File_Save_Project(PresetNr, IIf(PresetNr = 0, 20, PresetNr), SaveStyle.SaveAs, True)
            ' Abort has no case here, so the "Error File Save" status set by File_Save_Project
            ' stays.
            Case DialogResult.OK : G_StatusText = Text & " done"
            Case DialogResult.Cancel : G_StatusText = Text & " cancelled"
        End Select
    End Sub

    ''' <summary>
    ''' Imports one preset of a file into a project slot or into the settings. True when a preset was read.
    ''' </summary>
    Public Function Open_Preset(ByVal ToSettings As SettingsOrProject) As Boolean
        ' A result of 0 means nothing was read; any other value goes on.
        If OpenSinglePreset_XML(ToSettings) = 0 Then Return False
        If ToSettings = SettingsOrProject.Settings Then
            ' Settings then refresh the preset 0 view, add an undo step and send preset 0 without
            ' making it the power-on preset.
            Preset_to_Array__fix_to_Main_Graph(0)
            AddPresetToUndo(eUndoPosition.eNext)
            If_RCon_SendPreset0toDSCandCallPCH("Import Settings ...", e_SetPowerOnPreset.e_DoNotSet_PowerOn)
            G_StatusText = "Import Settings done"
        Else
            ' A project import only recounts the project presets.
            RC1.Count_Anzahl_Project_Presets_Prom_Prest_Array()
            G_StatusText = "Import Preset done"
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the project file G_Filename_Project: model, factory setup (Delays, Welcome) and presets 1 to 20.
    ''' </summary>
    Public Sub Open_Project_and_Setup()
        Try
            ' Any failure while loading or reading, including a missing Delays or Welcome element,
            ' is caught below and ends in the not-loaded state.
            Dim Project As XElement = XDocument.Load(G_Filename_Project).Root
            ' D and W read attributes by name from Delays and Welcome; converting a missing
            ' attribute to String gives Nothing.
            Dim D = Function(Name As String) CStr(Project.Element("Delays").Attribute(Name))
            Dim W = Function(Name As String) CStr(Project.Element("Welcome").Attribute(Name))

            ' The model comes first, then G_Projectloaded_F and Init__Default_G_Project_Variables;
            ' the file's values are assigned after that call, so they are the ones left in
            ' G_Project.
            Set_RENBELIX_Model_from_String(Project_RENBELIX_Model, CStr(Project.Attribute("Model")))
            G_Projectloaded_F = True
            Init__Default_G_Project_Variables()
            RC1.SetRENBELIXModelAfterNewOrOpenProject(G_MasterRENBELIX)

            For iLoop As Integer = 1 To 8
                G_Project.Delay_Max_In_ms(iLoop - 1) = GetMyDecimal(D("Input_Delay_" & iLoop.ToString("D2")))
                G_Project.Delay_Max_Ch_ms(iLoop - 1) = GetMyDecimal(D("Channel_Delay_" & iLoop.ToString("D2")))
            Next
            For iLoop As Integer = 1 To 4
                G_Project.Welcome_Text_Factory(iLoop - 1) = W("Welcome_Message_" & iLoop.ToString("D2"))
            Next
            G_Project.Welcome_Text_User_allowed = W("User_Welcome_Text_allowed")
            ' CInt on a non-numeric value throws, which ends in the Catch.
            G_Project.Preset_Handling = CInt(W("Project_Preset_Handling"))
            G_Project.Datum = W("Project_Date")
            G_Project.Author = W("Project_Author")
            G_Project.Memo = W("Project_Memo")
            G_Project.Factory_Flags.Flags_A = W("Factory_Flags_A")
            G_Project.Factory_Flags.Flags_B = W("Factory_Flags_B")
            G_Project.Factory_Flags.Flags_C = W("Factory_Flags_C")
            With myDialog_Project_Factory_Setup
                .TB_Project_Reference.Text = W("Project_Reference")
                ' The check boxes take the True or False text written by CStr during the save,
                ' converted implicitly to Boolean.
                .CB_Store_Delays.Checked = W("Store_Delay")
                .CB_Store_Welcome_Text.Checked = W("Store_Welcome_Text")
                .CB_Store_Factory_Presets.Checked = W("Store_Factory_Presets")
                .CB_Store_Project_Reference.Checked = W("Store_Project_Reference")
                .CB_Store_Volume_Encoder.Checked = W("Store_Volume_Encoder")
                .CB_Store_Preset_Access.Checked = W("Store_Preset_Access")
            End With

            ' XML_Filename is how the file name reaches FileOpenPresetsFromTo_XML.
            XML_Filename = G_Filename_Project
            ' Only a True result counts as opened; Exit Sub then skips the failure steps below.
            If FileOpenPresetsFromTo_XML(255, 0, "") Then
                RC1.Count_Anzahl_Project_Presets_and_set_Name_to_Project_Menu()
                Clear_ProjectModified_F()
                Set_Project_Name_Text(e_Project_Name_Status.e_Project_open, System.IO.Path.GetFileName(G_Filename_Project))
                AddProjectToRecentProjectsList(G_Filename_Project)
                G_StatusText = "Open Project done"
                Exit Sub
            End If
        Catch ex As Exception
            HandleException(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name, ex)
        End Try
        ' Reached after an exception or a False result from FileOpenPresetsFromTo_XML; setup
        ' values already read stay in G_Project.
        G_Projectloaded_F = False
        Set_Project_Name_Text(e_Project_Name_Status.e_no_Project_open, "") ' Save must not write over the file that failed
        G_StatusText = "Error File Open"
    End Sub

End Module

''' <summary>
''' The callers name these W_RC1_Funktionen.SaveStyle and W_RC1_Funktionen.e_SetPowerOnPreset (GC.4.vb, RC1.7.vb);
''' Clear_ProjectModified_F goes with Set_Project_modified_F.
''' </summary>
Partial Module W_RC1_Funktionen
    ''' <summary>
    ''' Save reuses the last path and name without a dialog; SaveAs shows the save dialog.
    ''' </summary>
    Public Enum SaveStyle
        Save
        SaveAs
    End Enum

    ''' <summary>
    ''' Passed to If_RCon_SendPreset0toDSCandCallPCH; Open_Preset uses e_DoNotSet_PowerOn.
    ''' </summary>
    Public Enum e_SetPowerOnPreset
        e_Set_PowerOn
        e_DoNotSet_PowerOn
    End Enum

    ''' <summary>
    ''' e_Project_open goes with a file name, e_no_Project_open with an empty text.
    ''' </summary>
    Public Enum e_Project_Name_Status
        e_no_Project_open
        e_Project_open
    End Enum

    ''' <summary>
    ''' Clears the modified flag and, while a project is loaded, refreshes the title with
    ''' Project_Name; Save_Project calls it only after a successful write.
    ''' </summary>
    Public Sub Clear_ProjectModified_F()
        G_Modified_RC1_Project = False
        If G_Projectloaded_F Then Set_Project_Name_Text(e_Project_Name_Status.e_Project_open, Project_Name)
    End Sub
End Module
