Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq
Imports LANREVIO

''' <summary>
''' J9-J15: project files and project presets through the File and Project menus. RC1's file dialogs (under Mono a
''' FileDialog shows a form) are answered by typing the name into the dialog and pressing its Open/Save button.
''' </summary>
<Collection("UI")>
Public Class Project_Tests
    Implements IDisposable
    Shared ReadOnly F As Global.LANREVIO.My.MyProject.MyForms = Global.LANREVIO.My.MyProject.Forms
    Shared ReadOnly Folder As String = Path.Combine(Settings_Folder, "projects")
    Const NP = BindingFlags.NonPublic Or BindingFlags.Instance
    Private Settings_Before As A_FilterRoutines.S_Preset, Model_Before As RENBELIX_Model_Nr_e

    Public Sub New()
        Program_Under_Test.Start()
        Redim_Preset(Settings_Before) : ClonePreset(Preset(0), Settings_Before)
        Model_Before = Settings_RENBELIX_Model
    End Sub

    ''' <summary>Other tests find what was there before: no project, the model (its channel count) and the settings.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If G_Projectloaded_F Then Close_Project()
        Settings_RENBELIX_Model = Model_Before : ChangeModel_Set_Input_Channel_Ms_Threshold("")
        ClonePreset(Settings_Before, Preset(0)) : Preset_to_Array__fix_to_Main_Graph(0)
    End Sub

    Shared Sub Answer(Of T As Form)(Act As Action(Of T))
        When_Shown(Function(d) TypeOf d Is T, Sub(d) Act(CType(d, T)))
    End Sub

    Shared Sub Info(Result As DialogResult)
        Answer(Of myDialog_Info)(Sub(i) i.DialogResult = Result)
    End Sub

    ''' <summary>Types Name (in the test folder) into RC1's open or save dialog and presses its button.</summary>
    Shared Sub Answer_File(Dlg As FileDialog, Name As String)
        Directory.CreateDirectory(Folder)
        When_Shown(Function(d) d Is GetType(FileDialog).GetField("form", NP).GetValue(Dlg),
                   Sub(d)
                       CType(GetType(FileDialog).GetField("fileNameComboBox", NP).GetValue(Dlg), ComboBox).Text = Path.Combine(Folder, Name)
                       CType(GetType(FileDialog).GetField("openSaveButton", NP).GetValue(Dlg), Button).PerformClick()
                   End Sub)
    End Sub

    ''' <summary>File > New Project; without a connected master the model is chosen in myDialog_SelectRENBELIX.</summary>
    Shared Sub New_Project()
        If G_Projectloaded_F And G_Modified_RC1_Project Then Info(DialogResult.No)
        If G_MasterRENBELIX = -1 Then Answer(Of myDialog_SelectRENBELIX)(Sub(d)
                                                                                 d.PresetNr.SelectedItem = "RENBELIX2.4PRO: 2 Input / 4 Channel"
                                                                                 d.OK.PerformClick()
                                                                             End Sub)
        F.RC1.Menu_File_NewProject.PerformClick()
    End Sub

    Shared Sub Close_Project()
        If G_Projectloaded_F And G_Modified_RC1_Project Then Info(DialogResult.No)
        F.RC1.Menu_File_CloseProject.PerformClick()
    End Sub

    Shared Sub Save_As(Name As String)
        Answer_File(F.RC1.SaveFileDialog1, Name)
        F.RC1.Menu_File_SaveProjectAs.PerformClick()
    End Sub

    ''' <summary>Project > Store Settings to Preset List: the settings with channel 1 at Gain into slot Nr.</summary>
    Shared Sub Store(Nr As Integer, Name As String, Gain As Decimal, Optional Description As String = "")
        Preset(0).Ch(1).Channel__Gain = Gain
        Answer(Of myDialog_StoreRenamePreset)(Sub(d)
                                                  d.PresetList.SelectedIndex = Nr - 1 : d.NewPresetName.Text = Name
                                                  d.TB_Description.Text = Description : d.OK.PerformClick()
                                              End Sub)
        F.RC1.Menu_Project_StoreSettingsToPresetList.PerformClick()
    End Sub

    ''' <summary>A left click on project preset Nr, on the item (load) or on a button A_MyRenderer draws in it.</summary>
    Shared Sub Click_Preset(Nr As Integer, Optional Button As String = "")
        With F.RC1
            .MMB_Clear.Selected = Button = "clear" : .MMB_Copy.Selected = Button = "copy"
            .MMB_Rename.Selected = Button = "rename" : .MMB_Protected.Selected = Button = "pp"
            .myItemSelected = Button = ""
            If Button = "" And WorkingPresetModified_F Then Info(DialogResult.OK)
            GetType(RC1).GetField("MB", NP).SetValue(F.RC1, MouseButtons.Left)
            GetType(RC1).GetMethod("Menu_Project_MouseUp", NP).Invoke(F.RC1, { .Menu_H_Project.DropDownItems(Nr & ":Preset"), Nothing})
            .MMB_Clear.Selected = False : .MMB_Copy.Selected = False : .MMB_Rename.Selected = False : .MMB_Protected.Selected = False
            .Menu_H_Project.HideDropDown()
        End With
    End Sub

    ''' <summary>File > Export Preset (Nr) or, with Nr 0, File > Export Settings; gives the written file.</summary>
    Shared Function Export(Nr As Integer, Name As String) As String
        If Nr > 0 Then Answer(Of myDialog_SelectPreset)(Sub(d)
                                                            d.CB_PresetNr.SelectedItem = F.RC1.MenuItem_Project_Get_Name(Nr)
                                                            d.OK.PerformClick()
                                                        End Sub)
        Answer_File(F.RC1.SaveFileDialog1, Name)
        If Nr > 0 Then F.RC1.Menu_File_ExportPreset.PerformClick() Else F.RC1.Menu_File_ExportSettings.PerformClick()
        Return G_Filename_Project
    End Function

    <Fact>
    Public Sub J9_New_project_has_the_chosen_model_empty_presets_and_shows_its_settings()
        Main_Graph_AoA.Array_Ch_GainPhase(1).Gain_10____dB = 55 ' shown before: the new settings must replace it
        New_Project()
        Dim Model = If(G_MasterRENBELIX = -1, RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO, RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Nr)
        Assert.Equal("New Project done", F.RC1.TSS_Global_Status.Text)
        Assert.True(G_Projectloaded_F)
        Assert.Equal(Model, Project_RENBELIX_Model)
        Assert.Equal("20: -empty-", F.RC1.MenuItem_Project_Get_Name(20))
        Assert.Equal(0, G_NrOfAvailableProjectPresets)
        Assert.Equal(0.0F, Main_Graph_AoA.Array_Ch_GainPhase(1).Gain_10____dB)
    End Sub

    ''' <summary>
    ''' J15, J11, J12, J10: two presets stored in a new project are saved with Save As; after closing (and emptying
    ''' the presets as a new start has them) the project opened from the recent list holds both, names and values.
    ''' </summary>
    <Fact>
    Public Sub J10_Stored_presets_come_back_when_the_saved_project_is_opened_from_the_recent_list()
        New_Project()
        Store(1, "Low Cut", -3D, "first")
        Store(2, "Loud", 2D)
        Save_As("Round_Trip")
        Dim File_Name = Path.GetFileName(G_Filename_Project)
        Assert.Equal("Save Project as done", F.RC1.TSS_Global_Status.Text)
        Close_Project()
        Init__Default_Preset_1_to_20()
        F.RC1.Menu_File_RecentProjects.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = File_Name).PerformClick()
        Assert.Equal("Open Project done", F.RC1.TSS_Global_Status.Text)
        Assert.Equal({"1: Low Cut", "2: Loud", "3: -empty-"}, {F.RC1.MenuItem_Project_Get_Name(1), F.RC1.MenuItem_Project_Get_Name(2), F.RC1.MenuItem_Project_Get_Name(3)})
        Assert.Equal("first", Preset(1).Description)
        Click_Preset(2)
        Assert.Equal({"Loud", "2"}, {Preset(0).Preset_Name, CStr(Preset(0).Ch(1).Channel__Gain)})
        Click_Preset(1)
        Assert.Equal({"Low Cut", "-3"}, {Preset(0).Preset_Name, CStr(Preset(0).Ch(1).Channel__Gain)})
    End Sub

    ''' <summary>J10: a file that is no project is reported and leaves no project open, so Save cannot write over it.</summary>
    <Fact>
    Public Sub J10_A_file_that_is_no_project_leaves_nothing_to_save_over_it()
        New_Project()
        Save_As("Before_Bad")
        File.WriteAllText(Path.Combine(Folder, "Bad.24p"), "no project")
        Answer_File(F.RC1.OpenFileDialog1, "Bad.24p")
        When_Shown(Function(d) d.Text = "ERROR", Sub(d) d.Close())
        F.RC1.Menu_File_OpenProject.PerformClick()
        Assert.Equal("Error File Open", F.RC1.TSS_Global_Status.Text)
        Assert.False(F.RC1.Menu_File_SaveProject.Enabled)
    End Sub

    ''' <summary>J10: on a first start (no settings file, so no last project) Open Project still opens the dialog.</summary>
    <Fact>
    Public Sub J10_Open_Project_on_a_first_start()
        New_Project()
        Save_As("First_Start")
        Dim Saved = Path.GetFileName(G_Filename_Project)
        Close_Project()
        Ini_LastUsedName = Nothing : Ini_LastUsedPath = Nothing
        Answer_File(F.RC1.OpenFileDialog1, Saved)
        F.RC1.Menu_File_OpenProject.PerformClick()
        Assert.Equal("Open Project done", F.RC1.TSS_Global_Status.Text)
    End Sub

    ''' <summary>J20: the preset dialog of Store Single Preset To RENBELIX offers the project's presets whatever slot was stored last.</summary>
    <Fact>
    Public Sub J20_The_store_single_dialog_offers_the_presets_after_a_store_to_a_later_slot()
        New_Project()
        Store(3, "Three", 1D)
        Assert.True(F.myDialog_Select2Preset.InitItems(G_LastPresetFrom, 1, "Store Single Preset To RENBELIX", 3))
        Assert.Equal("3: Three", F.myDialog_Select2Preset.PresetNrFrom.SelectedItem)
    End Sub

    ''' <summary>J12 and J11 Save: closing a modified project asks; Cancel keeps it open, Yes saves it to its file.</summary>
    <Fact>
    Public Sub J12_Closing_a_modified_project_asks_Cancel_keeps_it_Yes_saves_it()
        New_Project()
        Save_As("Asked")
        Store(4, "Later", 1D)
        Info(DialogResult.Cancel)
        F.RC1.Menu_File_CloseProject.PerformClick()
        Assert.Equal("Close Project cancelled", F.RC1.TSS_Global_Status.Text)
        Assert.True(G_Projectloaded_F)
        Info(DialogResult.Yes)
        F.RC1.Menu_File_CloseProject.PerformClick()
        Assert.Equal("Close Project done", F.RC1.TSS_Global_Status.Text)
        Assert.False(G_Projectloaded_F)
        Dim Names = XDocument.Load(Path.Combine(Folder, "Asked" & Path.GetExtension(G_Filename_Project))).Descendants("Preset_Parameters").Select(Function(p) CStr(p.Attribute("Preset_Name")))
        Assert.Equal("Later", Names(3))
    End Sub

    ''' <summary>J13: a preset exported and imported into slot 3 equals the original in everything a file holds.</summary>
    <Fact>
    Public Sub J13_Exported_preset_imported_into_slot_3_equals_the_original()
        New_Project()
        With Preset(0).Ch(2).Filter_Set(7) : .Filter_OnOff = True : .Fc____Single = 123 : End With
        Preset(0).In(1).Delay.ms_Value = 2.5D
        Store(2, "Original", -7.5D, "to copy")
        Dim Exported = Export(2, "Exported")
        Answer_File(F.RC1.OpenFileDialog1, Path.GetFileName(Exported))
        Answer(Of myDialog_Select2Preset)(Sub(d)
                                              d.PresetNrTo.SelectedIndex = 2
                                              d.OK.PerformClick()
                                          End Sub)
        F.RC1.Menu_File_ImportPreset.PerformClick()
        Assert.Equal("Import Preset done", F.RC1.TSS_Global_Status.Text)
        Assert.Equal("3: Original", F.RC1.MenuItem_Project_Get_Name(3))
        Dim Again = Export(3, "Exported_Again")
        Dim Preset_Of = Function(File As String) XDocument.Load(File).Descendants("Preset").Single().Elements()
        Assert.Equal(Preset_Of(Exported).Select(Function(e) e.ToString), Preset_Of(Again).Select(Function(e) e.ToString))
    End Sub

    ''' <summary>J14: exported settings come back on import (a file's presets named -empty- count as none).</summary>
    <Fact>
    Public Sub J14_Exported_settings_come_back_on_import()
        Preset(0).Ch(1).Channel__Gain = -4.5D : Preset(0).Preset_Name = "Settings"
        Dim Exported = Export(0, "Settings")
        Assert.Equal("Export Settings done", F.RC1.TSS_Global_Status.Text)
        Preset(0).Ch(1).Channel__Gain = 0
        Answer_File(F.RC1.OpenFileDialog1, Path.GetFileName(Exported))
        Answer(Of myDialog_SelectPreset)(Sub(d) d.OK.PerformClick())
        F.RC1.Menu_File_ImportSettings.PerformClick()
        Assert.StartsWith("Import Settings done", F.RC1.TSS_Global_Status.Text)
        Assert.Equal(-4.5D, Preset(0).Ch(1).Channel__Gain)
    End Sub

    ''' <summary>J14: exported settings come back with their fractions on a machine with the other decimal separator.</summary>
    <Fact>
    Public Sub J14_Exported_settings_come_back_under_the_other_decimal_separator()
        Preset(0).Ch(1).Channel__Gain = -4.5D : Preset(0).Preset_Name = "Settings"
        Preset(0).Ch(1).Filter_Set(7).Fc____Single = 123.5D : Preset(0).Ch(1).Limiter.Attack_____ms = 2.5D
        Dim Exported = Export(0, "Separator")
        Preset(0).Ch(1).Channel__Gain = 0
        Preset(0).Ch(1).Filter_Set(7).Fc____Single = 1000 : Preset(0).Ch(1).Limiter.Attack_____ms = 1
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(If(Culture.NumberFormat.NumberDecimalSeparator = ".", "de-DE", "en-US"))
        Try
            Answer_File(F.RC1.OpenFileDialog1, Path.GetFileName(Exported))
            Answer(Of myDialog_SelectPreset)(Sub(d) d.OK.PerformClick())
            F.RC1.Menu_File_ImportSettings.PerformClick()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
        Assert.StartsWith("Import Settings done", F.RC1.TSS_Global_Status.Text)
        With Preset(0).Ch(1)
            Assert.Equal({-4.5D, 123.5D, 2.5D}, {.Channel__Gain, .Filter_Set(7).Fc____Single, .Limiter.Attack_____ms})
        End With
    End Sub

    ''' <summary>J15: the store dialog keeps itself open when OK is pressed with an empty name; nothing is stored.</summary>
    <Fact>
    Public Sub J15_Store_dialog_refuses_an_empty_name()
        New_Project()
        Dim Refused As Boolean
        Answer(Of myDialog_StoreRenamePreset)(Sub(d)
                                                  d.PresetList.SelectedIndex = 6 : d.NewPresetName.Text = ""
                                                  d.OK.PerformClick() : Application.DoEvents()
                                                  Refused = d.Visible
                                                  d.Cancle.PerformClick()
                                              End Sub)
        F.RC1.Menu_Project_StoreSettingsToPresetList.PerformClick()
        Assert.True(Refused)
        Assert.Equal("7: -empty-", F.RC1.MenuItem_Project_Get_Name(7))
        Assert.False(G_Modified_RC1_Project)
    End Sub

    ''' <summary>
    ''' J15: the buttons in a preset item (drawn by A_MyRenderer, also in the Project drop-down under Mono): protect,
    ''' clear only after the question (Cancel keeps a protected preset), copy and rename.
    ''' </summary>
    <Fact>
    Public Sub J15_Protect_clear_copy_and_rename_a_project_preset()
        New_Project()
        Assert.IsType(Of A_MyRenderer)(F.RC1.Menu_H_Project.DropDown.Renderer)
        Store(1, "Keep", -1D)
        Click_Preset(1, "pp")
        Assert.Equal("Protect Project Preset 1 done", F.RC1.TSS_Global_Status.Text)
        Info(DialogResult.Cancel)
        Click_Preset(1, "clear")
        Assert.Equal("1: Keep", F.RC1.MenuItem_Project_Get_Name(1))
        Assert.True(Preset(1).PresetProtected)
        Answer(Of myDialog_CopyPreset)(Sub(d)
                                           d.PresetNrTo.SelectedIndex = 5 : d.TB_NewPresetName.Text = "Five"
                                           d.OK.PerformClick()
                                       End Sub)
        Click_Preset(1, "copy")
        Assert.Equal({"5: Five", "-1"}, {F.RC1.MenuItem_Project_Get_Name(5), CStr(Preset(5).Ch(1).Channel__Gain)})
        Answer(Of myDialog_RenameProjectPreset)(Sub(d)
                                                    d.NewPresetName.Text = "Fifth" : d.TB_Description.Text = "renamed"
                                                    d.OK.PerformClick()
                                                End Sub)
        Click_Preset(5, "rename")
        Assert.Equal({"5: Fifth", "renamed"}, {F.RC1.MenuItem_Project_Get_Name(5), Preset(5).Description})
        Info(DialogResult.OK)
        Click_Preset(5, "clear")
        Assert.Equal("5: -empty-", F.RC1.MenuItem_Project_Get_Name(5))
    End Sub

    ''' <summary>Defaults for a smaller model give the channels above its count a valid HPF/LPF Fc, not 0 Hz, which
    ''' Check_if_Fc_is_within_limits would report filter by filter when the saved project is opened.</summary>
    <Fact>
    Public Sub Defaults_for_a_smaller_model_leave_no_channel_filter_at_0_Hz()
        Dim P As New A_FilterRoutines.S_Preset
        Redim_Preset(P)
        Default_Preset(P, 2, 2)
        For ChNr = 1 To 8
            Assert.InRange(P.Ch(ChNr).Filter_Set(6).Fc____Single, 20, 20000)
            Assert.InRange(P.Ch(ChNr).Filter_Set(7).Fc____Single, 20, 20000)
        Next
    End Sub

    ''' <summary>J4: a delay typed with a master stays in the settings when the master went away (its stand-in ends, the
    ''' other is checked out) and a project is opened: the delay range is then 0 ms, and the editor is clamped to it.</summary>
    <Fact>
    Public Sub J4_A_typed_delay_stays_in_the_settings_when_a_project_is_opened_after_the_master_went_away()
        Device_Tests.Connect()
        New_Project()
        Save_As("Master_Gone")
        Device_Tests.Click(F.RC1.UC_Overview1.B_Delay_In_02)
        Edit_Tests.Type_In(F.SW_In_Delay.P_UserC_Delay.TB_Delay, "125")
        F.SW_In_Delay.B_Close.PerformClick()
        Dim M = Array.IndexOf(Stand_In_IP, Device_Tests.Master_IP()), Until = Date.Now.AddSeconds(15)
        Device_Tests.Click_Cell(Device_Tests.Row_Of(Stand_In_IP(1 - M)), "C_LAN")
        Stand_Ins(M).Kill()
        While G_MasterRENBELIX > -1 And Date.Now < Until : Device_Tests.Pump(100) : End While
        Answer_File(F.RC1.OpenFileDialog1, Path.GetFileName(G_Filename_Project))
        F.RC1.Menu_File_OpenProject.PerformClick()
        Assert.Equal({"Open Project done", CStr(175 / 48.0F)}, {F.RC1.TSS_Global_Status.Text, CStr(CSng(Preset(0).In(2).Delay.ms_Value))})
        Stand_Ins(M) = Start_Stand_In(Stand_In_IP(M), "808", M + 1, "Stand-in " & M + 1)
        Device_Tests.Connect()
    End Sub
End Class
