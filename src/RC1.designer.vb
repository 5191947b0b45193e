Partial Class RC1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RC1))
        Me.L_Header = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Menu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_NewProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_OpenProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_CloseProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_SaveProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_SaveProjectAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_File_ImportPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_ExportPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_File_ImportSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_File_ExportSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_File_RecentProjects = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_File_OpenProjectLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_File_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.NU_Menu_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_H_Project = New System.Windows.Forms.ToolStripMenuItem()
        Me.NU_Menu_Presets_Load_Factory_Delays = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Project_Factory_Setup = New System.Windows.Forms.ToolStripMenuItem()
        Me.NU_Menu_Project_LoadSingleFactoryPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Project_StoreSettingsToPresetList = New System.Windows.Forms.ToolStripMenuItem()
        Me.S_FactoryPresetSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Project_LoadAllPresetFromRENBELIX = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Project_StoreAllPresetToRENBELIX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Project_LoadSinglePresetFromRENBELIX = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Project_StoreSinglePresetToRENBELIX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_H_RENBELIX = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_StoreSettingsToPresetList = New System.Windows.Forms.ToolStripMenuItem()
        Me.NU_Menu_RENBELIX_RemoteControlOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.NU_Menu_RENBELIX_ReadSettingsAndRCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.NU_Menu_RENBELIX_WriteSettingsAndRCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_RENBELIX_ReadSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_WriteSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.NU_Menu_RENBELIX_LoadPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.NU_Menu_RENBELIX_LoadPowerOnPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_ClearPowerOnPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_RENBELIX_Generator = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_UserSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_Preset_Access = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_FactoryDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_Password = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_FirmwareUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_RENBELIX_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_RENBELIX_SeparatorToPresetList = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_H_Factory = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Factory_ProgramSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Factory_EraseSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Factory_ProgramFactoryPresets = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Factory_FactorySettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.S_FactoryPresets = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Utilities = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_HelpTopic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Utilities_Flat_Gain = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_ExpertMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_RememberSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_MultipleInputRouting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_InverseScrollDirection = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_LevelSpeed = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Utilities_Activate_Manufacturer_Edition = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_Activate_Group_Control = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Utilities_Start_With_Group_Control = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Utilities_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Go_to_Group_Control = New System.Windows.Forms.ToolStripMenuItem()
        Me.L_12dB = New System.Windows.Forms.Label()
        Me.L_48dB = New System.Windows.Forms.Label()
        Me.T_Timer1_Send = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.L_RC1 = New System.Windows.Forms.Label()
        Me.L_dBScale = New System.Windows.Forms.Label()
        Me.CMS_For_Preset = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.I_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Menu2_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu2_Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.L_ManufacturerEdition = New System.Windows.Forms.Label()
        Me.L_ProjectName = New System.Windows.Forms.Label()
        Me.L_Beta = New System.Windows.Forms.Label()
        Me.L_Version = New System.Windows.Forms.Label()
        Me.PB_Symbol = New System.Windows.Forms.PictureBox()
        Me.Ctrl_FilterParameter = New MyFilterForm()
        Me.CB_std_MasterMute = New MyCheckBox_std()
        Me.B_Maximize_Reduce_Main = New MyButton_focus()
        Me.UC_Volume1 = New UserC_Volume()
        Me.UC_Overview1 = New UserC_Overview()
        Me.CB_std_Dock = New MyCheckBox_std()
        Me.CB_std_Lable_Name = New MyCheckBox_std()
        Me.CB_std_View_IoC_All = New MyCheckBox_std()
        Me.CB_std_Sum_Channels = New MyCheckBox_std()
        Me.TB_dBScale = New MyTrackBar()
        Me.CB_std_View_IoC = New MyCheckBox_std()
        Me.CB_std_MasterMute_Volume = New MyCheckBox_std()
        Me.B_Network_2 = New MyButton()
        Me.CB_std_RV_OnOff = New MyCheckBox_std()
        Me.CB_std_RC_OnOff = New MyCheckBox_std()
        Me.CB_std_RC_Direction = New MyCheckBox_std()
        Me.SS_Status_Strip = New MyStatusStrip()
        Me.TSS_Global_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_PresetName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_RENBELIX_ID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_RENBELIX_Name = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_RENBELIX_Model = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSS_RENBELIX_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.B_Close_Main = New MyButton_focus()
        Me.B_Minimize_Main = New MyButton_focus()
        Me.UC_Graph1 = New UserC_Graph()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PB_Logo = New MyPictureBox_focus()
        Me.MenuStrip1.SuspendLayout()
        Me.CMS_For_Preset.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        CType(Me.PB_Symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_dBScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SS_Status_Strip.SuspendLayout()
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'L_Header
        '
        resources.ApplyResources(Me.L_Header, "L_Header")
        Me.L_Header.ForeColor = System.Drawing.Color.Black
        Me.L_Header.Name = "L_Header"
        Me.HelpProvider1.SetShowHelp(Me.L_Header, CType(resources.GetObject("L_Header.ShowHelp"), Boolean))
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_File, Me.NU_Menu_Edit, Me.Menu_H_Project, Me.Menu_H_RENBELIX, Me.Menu_H_Factory, Me.Menu_Utilities, Me.Menu_Go_to_Group_Control})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.MenuStrip1, CType(resources.GetObject("MenuStrip1.ShowHelp"), Boolean))
        Me.MenuStrip1.ShowItemToolTips = True
        '
        'Menu_File
        '
        Me.Menu_File.BackColor = System.Drawing.Color.White
        Me.Menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_File_NewProject, Me.Menu_File_OpenProject, Me.Menu_File_CloseProject, Me.Menu_File_SaveProject, Me.Menu_File_SaveProjectAs, Me.DownloadToolStripMenuItem, Me.Menu_File_ImportPreset, Me.Menu_File_ExportPreset, Me.ToolStripSeparator14, Me.Menu_File_ImportSettings, Me.Menu_File_ExportSettings, Me.ToolStripSeparator10, Me.Menu_File_RecentProjects, Me.ToolStripSeparator3, Me.Menu_File_OpenProjectLocation, Me.ToolStripSeparator11, Me.Menu_File_Exit})
        resources.ApplyResources(Me.Menu_File, "Menu_File")
        Me.Menu_File.Name = "Menu_File"
        '
        'Menu_File_NewProject
        '
        Me.Menu_File_NewProject.Name = "Menu_File_NewProject"
        resources.ApplyResources(Me.Menu_File_NewProject, "Menu_File_NewProject")
        '
        'Menu_File_OpenProject
        '
        Me.Menu_File_OpenProject.BackColor = System.Drawing.SystemColors.Control
        Me.Menu_File_OpenProject.Name = "Menu_File_OpenProject"
        resources.ApplyResources(Me.Menu_File_OpenProject, "Menu_File_OpenProject")
        '
        'Menu_File_CloseProject
        '
        Me.Menu_File_CloseProject.Name = "Menu_File_CloseProject"
        resources.ApplyResources(Me.Menu_File_CloseProject, "Menu_File_CloseProject")
        '
        'Menu_File_SaveProject
        '
        Me.Menu_File_SaveProject.BackColor = System.Drawing.SystemColors.Control
        Me.Menu_File_SaveProject.Name = "Menu_File_SaveProject"
        resources.ApplyResources(Me.Menu_File_SaveProject, "Menu_File_SaveProject")
        '
        'Menu_File_SaveProjectAs
        '
        Me.Menu_File_SaveProjectAs.Name = "Menu_File_SaveProjectAs"
        resources.ApplyResources(Me.Menu_File_SaveProjectAs, "Menu_File_SaveProjectAs")
        '
        'DownloadToolStripMenuItem
        '
        Me.DownloadToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.DownloadToolStripMenuItem.Name = "DownloadToolStripMenuItem"
        resources.ApplyResources(Me.DownloadToolStripMenuItem, "DownloadToolStripMenuItem")
        '
        'Menu_File_ImportPreset
        '
        Me.Menu_File_ImportPreset.Name = "Menu_File_ImportPreset"
        resources.ApplyResources(Me.Menu_File_ImportPreset, "Menu_File_ImportPreset")
        '
        'Menu_File_ExportPreset
        '
        Me.Menu_File_ExportPreset.Name = "Menu_File_ExportPreset"
        resources.ApplyResources(Me.Menu_File_ExportPreset, "Menu_File_ExportPreset")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'Menu_File_ImportSettings
        '
        Me.Menu_File_ImportSettings.Name = "Menu_File_ImportSettings"
        resources.ApplyResources(Me.Menu_File_ImportSettings, "Menu_File_ImportSettings")
        '
        'Menu_File_ExportSettings
        '
        Me.Menu_File_ExportSettings.Name = "Menu_File_ExportSettings"
        resources.ApplyResources(Me.Menu_File_ExportSettings, "Menu_File_ExportSettings")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'Menu_File_RecentProjects
        '
        Me.Menu_File_RecentProjects.Name = "Menu_File_RecentProjects"
        resources.ApplyResources(Me.Menu_File_RecentProjects, "Menu_File_RecentProjects")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'Menu_File_OpenProjectLocation
        '
        Me.Menu_File_OpenProjectLocation.Name = "Menu_File_OpenProjectLocation"
        resources.ApplyResources(Me.Menu_File_OpenProjectLocation, "Menu_File_OpenProjectLocation")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'Menu_File_Exit
        '
        Me.Menu_File_Exit.Name = "Menu_File_Exit"
        resources.ApplyResources(Me.Menu_File_Exit, "Menu_File_Exit")
        '
        'NU_Menu_Edit
        '
        resources.ApplyResources(Me.NU_Menu_Edit, "NU_Menu_Edit")
        Me.NU_Menu_Edit.Name = "NU_Menu_Edit"
        '
        'Menu_H_Project
        '
        Me.Menu_H_Project.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NU_Menu_Presets_Load_Factory_Delays, Me.Menu_Project_Factory_Setup, Me.NU_Menu_Project_LoadSingleFactoryPreset, Me.ToolStripSeparator5, Me.Menu_Project_StoreSettingsToPresetList, Me.S_FactoryPresetSeparator, Me.Menu_Project_LoadAllPresetFromRENBELIX, Me.Menu_Project_StoreAllPresetToRENBELIX, Me.ToolStripSeparator2, Me.Menu_Project_LoadSinglePresetFromRENBELIX, Me.Menu_Project_StoreSinglePresetToRENBELIX, Me.ToolStripSeparator6})
        resources.ApplyResources(Me.Menu_H_Project, "Menu_H_Project")
        Me.Menu_H_Project.Name = "Menu_H_Project"
        '
        'NU_Menu_Presets_Load_Factory_Delays
        '
        resources.ApplyResources(Me.NU_Menu_Presets_Load_Factory_Delays, "NU_Menu_Presets_Load_Factory_Delays")
        Me.NU_Menu_Presets_Load_Factory_Delays.Name = "NU_Menu_Presets_Load_Factory_Delays"
        '
        'Menu_Project_Factory_Setup
        '
        Me.Menu_Project_Factory_Setup.Name = "Menu_Project_Factory_Setup"
        resources.ApplyResources(Me.Menu_Project_Factory_Setup, "Menu_Project_Factory_Setup")
        '
        'NU_Menu_Project_LoadSingleFactoryPreset
        '
        resources.ApplyResources(Me.NU_Menu_Project_LoadSingleFactoryPreset, "NU_Menu_Project_LoadSingleFactoryPreset")
        Me.NU_Menu_Project_LoadSingleFactoryPreset.Name = "NU_Menu_Project_LoadSingleFactoryPreset"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'Menu_Project_StoreSettingsToPresetList
        '
        Me.Menu_Project_StoreSettingsToPresetList.Name = "Menu_Project_StoreSettingsToPresetList"
        resources.ApplyResources(Me.Menu_Project_StoreSettingsToPresetList, "Menu_Project_StoreSettingsToPresetList")
        '
        'S_FactoryPresetSeparator
        '
        Me.S_FactoryPresetSeparator.Name = "S_FactoryPresetSeparator"
        resources.ApplyResources(Me.S_FactoryPresetSeparator, "S_FactoryPresetSeparator")
        '
        'Menu_Project_LoadAllPresetFromRENBELIX
        '
        Me.Menu_Project_LoadAllPresetFromRENBELIX.Name = "Menu_Project_LoadAllPresetFromRENBELIX"
        resources.ApplyResources(Me.Menu_Project_LoadAllPresetFromRENBELIX, "Menu_Project_LoadAllPresetFromRENBELIX")
        '
        'Menu_Project_StoreAllPresetToRENBELIX
        '
        Me.Menu_Project_StoreAllPresetToRENBELIX.Name = "Menu_Project_StoreAllPresetToRENBELIX"
        resources.ApplyResources(Me.Menu_Project_StoreAllPresetToRENBELIX, "Menu_Project_StoreAllPresetToRENBELIX")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'Menu_Project_LoadSinglePresetFromRENBELIX
        '
        Me.Menu_Project_LoadSinglePresetFromRENBELIX.Name = "Menu_Project_LoadSinglePresetFromRENBELIX"
        resources.ApplyResources(Me.Menu_Project_LoadSinglePresetFromRENBELIX, "Menu_Project_LoadSinglePresetFromRENBELIX")
        '
        'Menu_Project_StoreSinglePresetToRENBELIX
        '
        Me.Menu_Project_StoreSinglePresetToRENBELIX.Name = "Menu_Project_StoreSinglePresetToRENBELIX"
        resources.ApplyResources(Me.Menu_Project_StoreSinglePresetToRENBELIX, "Menu_Project_StoreSinglePresetToRENBELIX")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'Menu_H_RENBELIX
        '
        Me.Menu_H_RENBELIX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_RENBELIX_StoreSettingsToPresetList, Me.NU_Menu_RENBELIX_RemoteControlOff, Me.NU_Menu_RENBELIX_ReadSettingsAndRCon, Me.NU_Menu_RENBELIX_WriteSettingsAndRCon, Me.ToolStripSeparator4, Me.Menu_RENBELIX_ReadSettings, Me.Menu_RENBELIX_WriteSettings, Me.ToolStripSeparator8, Me.NU_Menu_RENBELIX_LoadPreset, Me.ToolStripSeparator15, Me.NU_Menu_RENBELIX_LoadPowerOnPreset, Me.Menu_RENBELIX_ClearPowerOnPreset, Me.ToolStripSeparator7, Me.Menu_RENBELIX_Generator, Me.Menu_RENBELIX_UserSetup, Me.Menu_RENBELIX_Preset_Access, Me.Menu_RENBELIX_FactoryDefault, Me.Menu_RENBELIX_Password, Me.Menu_RENBELIX_FirmwareUpdate, Me.ToolStripSeparator9, Me.Menu_RENBELIX_Info, Me.Menu_RENBELIX_SeparatorToPresetList})
        resources.ApplyResources(Me.Menu_H_RENBELIX, "Menu_H_RENBELIX")
        Me.Menu_H_RENBELIX.Name = "Menu_H_RENBELIX"
        '
        'Menu_RENBELIX_StoreSettingsToPresetList
        '
        Me.Menu_RENBELIX_StoreSettingsToPresetList.Name = "Menu_RENBELIX_StoreSettingsToPresetList"
        resources.ApplyResources(Me.Menu_RENBELIX_StoreSettingsToPresetList, "Menu_RENBELIX_StoreSettingsToPresetList")
        '
        'NU_Menu_RENBELIX_RemoteControlOff
        '
        resources.ApplyResources(Me.NU_Menu_RENBELIX_RemoteControlOff, "NU_Menu_RENBELIX_RemoteControlOff")
        Me.NU_Menu_RENBELIX_RemoteControlOff.Name = "NU_Menu_RENBELIX_RemoteControlOff"
        '
        'NU_Menu_RENBELIX_ReadSettingsAndRCon
        '
        resources.ApplyResources(Me.NU_Menu_RENBELIX_ReadSettingsAndRCon, "NU_Menu_RENBELIX_ReadSettingsAndRCon")
        Me.NU_Menu_RENBELIX_ReadSettingsAndRCon.Name = "NU_Menu_RENBELIX_ReadSettingsAndRCon"
        '
        'NU_Menu_RENBELIX_WriteSettingsAndRCon
        '
        Me.NU_Menu_RENBELIX_WriteSettingsAndRCon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.NU_Menu_RENBELIX_WriteSettingsAndRCon, "NU_Menu_RENBELIX_WriteSettingsAndRCon")
        Me.NU_Menu_RENBELIX_WriteSettingsAndRCon.Name = "NU_Menu_RENBELIX_WriteSettingsAndRCon"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'Menu_RENBELIX_ReadSettings
        '
        Me.Menu_RENBELIX_ReadSettings.Name = "Menu_RENBELIX_ReadSettings"
        resources.ApplyResources(Me.Menu_RENBELIX_ReadSettings, "Menu_RENBELIX_ReadSettings")
        '
        'Menu_RENBELIX_WriteSettings
        '
        Me.Menu_RENBELIX_WriteSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Menu_RENBELIX_WriteSettings.Name = "Menu_RENBELIX_WriteSettings"
        resources.ApplyResources(Me.Menu_RENBELIX_WriteSettings, "Menu_RENBELIX_WriteSettings")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'NU_Menu_RENBELIX_LoadPreset
        '
        resources.ApplyResources(Me.NU_Menu_RENBELIX_LoadPreset, "NU_Menu_RENBELIX_LoadPreset")
        Me.NU_Menu_RENBELIX_LoadPreset.Name = "NU_Menu_RENBELIX_LoadPreset"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'NU_Menu_RENBELIX_LoadPowerOnPreset
        '
        resources.ApplyResources(Me.NU_Menu_RENBELIX_LoadPowerOnPreset, "NU_Menu_RENBELIX_LoadPowerOnPreset")
        Me.NU_Menu_RENBELIX_LoadPowerOnPreset.Name = "NU_Menu_RENBELIX_LoadPowerOnPreset"
        '
        'Menu_RENBELIX_ClearPowerOnPreset
        '
        Me.Menu_RENBELIX_ClearPowerOnPreset.Name = "Menu_RENBELIX_ClearPowerOnPreset"
        resources.ApplyResources(Me.Menu_RENBELIX_ClearPowerOnPreset, "Menu_RENBELIX_ClearPowerOnPreset")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'Menu_RENBELIX_Generator
        '
        Me.Menu_RENBELIX_Generator.Name = "Menu_RENBELIX_Generator"
        resources.ApplyResources(Me.Menu_RENBELIX_Generator, "Menu_RENBELIX_Generator")
        '
        'Menu_RENBELIX_UserSetup
        '
        Me.Menu_RENBELIX_UserSetup.Name = "Menu_RENBELIX_UserSetup"
        resources.ApplyResources(Me.Menu_RENBELIX_UserSetup, "Menu_RENBELIX_UserSetup")
        '
        'Menu_RENBELIX_Preset_Access
        '
        Me.Menu_RENBELIX_Preset_Access.Name = "Menu_RENBELIX_Preset_Access"
        resources.ApplyResources(Me.Menu_RENBELIX_Preset_Access, "Menu_RENBELIX_Preset_Access")
        '
        'Menu_RENBELIX_FactoryDefault
        '
        Me.Menu_RENBELIX_FactoryDefault.Name = "Menu_RENBELIX_FactoryDefault"
        resources.ApplyResources(Me.Menu_RENBELIX_FactoryDefault, "Menu_RENBELIX_FactoryDefault")
        '
        'Menu_RENBELIX_Password
        '
        Me.Menu_RENBELIX_Password.Name = "Menu_RENBELIX_Password"
        resources.ApplyResources(Me.Menu_RENBELIX_Password, "Menu_RENBELIX_Password")
        '
        'Menu_RENBELIX_FirmwareUpdate
        '
        Me.Menu_RENBELIX_FirmwareUpdate.Name = "Menu_RENBELIX_FirmwareUpdate"
        resources.ApplyResources(Me.Menu_RENBELIX_FirmwareUpdate, "Menu_RENBELIX_FirmwareUpdate")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'Menu_RENBELIX_Info
        '
        Me.Menu_RENBELIX_Info.Name = "Menu_RENBELIX_Info"
        resources.ApplyResources(Me.Menu_RENBELIX_Info, "Menu_RENBELIX_Info")
        '
        'Menu_RENBELIX_SeparatorToPresetList
        '
        Me.Menu_RENBELIX_SeparatorToPresetList.Name = "Menu_RENBELIX_SeparatorToPresetList"
        resources.ApplyResources(Me.Menu_RENBELIX_SeparatorToPresetList, "Menu_RENBELIX_SeparatorToPresetList")
        '
        'Menu_H_Factory
        '
        Me.Menu_H_Factory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Factory_ProgramSettings, Me.Menu_Factory_EraseSettings, Me.ToolStripSeparator17, Me.Menu_Factory_ProgramFactoryPresets, Me.Menu_Factory_FactorySettings, Me.S_FactoryPresets})
        resources.ApplyResources(Me.Menu_H_Factory, "Menu_H_Factory")
        Me.Menu_H_Factory.Name = "Menu_H_Factory"
        '
        'Menu_Factory_ProgramSettings
        '
        Me.Menu_Factory_ProgramSettings.Name = "Menu_Factory_ProgramSettings"
        resources.ApplyResources(Me.Menu_Factory_ProgramSettings, "Menu_Factory_ProgramSettings")
        '
        'Menu_Factory_EraseSettings
        '
        Me.Menu_Factory_EraseSettings.Name = "Menu_Factory_EraseSettings"
        resources.ApplyResources(Me.Menu_Factory_EraseSettings, "Menu_Factory_EraseSettings")
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'Menu_Factory_ProgramFactoryPresets
        '
        Me.Menu_Factory_ProgramFactoryPresets.Name = "Menu_Factory_ProgramFactoryPresets"
        resources.ApplyResources(Me.Menu_Factory_ProgramFactoryPresets, "Menu_Factory_ProgramFactoryPresets")
        '
        'Menu_Factory_FactorySettings
        '
        Me.Menu_Factory_FactorySettings.Name = "Menu_Factory_FactorySettings"
        resources.ApplyResources(Me.Menu_Factory_FactorySettings, "Menu_Factory_FactorySettings")
        '
        'S_FactoryPresets
        '
        Me.S_FactoryPresets.Name = "S_FactoryPresets"
        resources.ApplyResources(Me.S_FactoryPresets, "S_FactoryPresets")
        '
        'Menu_Utilities
        '
        Me.Menu_Utilities.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Utilities_HelpTopic, Me.ToolStripSeparator1, Me.Menu_Utilities_Flat_Gain, Me.Menu_Utilities_ExpertMenu, Me.Menu_Utilities_RememberSettings, Me.Menu_Utilities_MultipleInputRouting, Me.Menu_Utilities_InverseScrollDirection, Me.Menu_Utilities_LevelSpeed, Me.ToolStripSeparator16, Me.Menu_Utilities_Activate_Manufacturer_Edition, Me.Menu_Utilities_Activate_Group_Control, Me.Menu_Utilities_Start_With_Group_Control, Me.ToolStripSeparator12, Me.Menu_Utilities_Info})
        resources.ApplyResources(Me.Menu_Utilities, "Menu_Utilities")
        Me.Menu_Utilities.Name = "Menu_Utilities"
        '
        'Menu_Utilities_HelpTopic
        '
        Me.Menu_Utilities_HelpTopic.Name = "Menu_Utilities_HelpTopic"
        resources.ApplyResources(Me.Menu_Utilities_HelpTopic, "Menu_Utilities_HelpTopic")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'Menu_Utilities_Flat_Gain
        '
        Me.Menu_Utilities_Flat_Gain.CheckOnClick = True
        resources.ApplyResources(Me.Menu_Utilities_Flat_Gain, "Menu_Utilities_Flat_Gain")
        Me.Menu_Utilities_Flat_Gain.Name = "Menu_Utilities_Flat_Gain"
        '
        'Menu_Utilities_ExpertMenu
        '
        Me.Menu_Utilities_ExpertMenu.Checked = True
        Me.Menu_Utilities_ExpertMenu.CheckOnClick = True
        Me.Menu_Utilities_ExpertMenu.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Menu_Utilities_ExpertMenu, "Menu_Utilities_ExpertMenu")
        Me.Menu_Utilities_ExpertMenu.Name = "Menu_Utilities_ExpertMenu"
        '
        'Menu_Utilities_RememberSettings
        '
        Me.Menu_Utilities_RememberSettings.CheckOnClick = True
        resources.ApplyResources(Me.Menu_Utilities_RememberSettings, "Menu_Utilities_RememberSettings")
        Me.Menu_Utilities_RememberSettings.Name = "Menu_Utilities_RememberSettings"
        '
        'Menu_Utilities_MultipleInputRouting
        '
        Me.Menu_Utilities_MultipleInputRouting.CheckOnClick = True
        resources.ApplyResources(Me.Menu_Utilities_MultipleInputRouting, "Menu_Utilities_MultipleInputRouting")
        Me.Menu_Utilities_MultipleInputRouting.Name = "Menu_Utilities_MultipleInputRouting"
        '
        'Menu_Utilities_InverseScrollDirection
        '
        Me.Menu_Utilities_InverseScrollDirection.CheckOnClick = True
        resources.ApplyResources(Me.Menu_Utilities_InverseScrollDirection, "Menu_Utilities_InverseScrollDirection")
        Me.Menu_Utilities_InverseScrollDirection.Name = "Menu_Utilities_InverseScrollDirection"
        '
        'Menu_Utilities_LevelSpeed
        '
        Me.Menu_Utilities_LevelSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Menu_Utilities_LevelSpeed.DropDownWidth = 180
        resources.ApplyResources(Me.Menu_Utilities_LevelSpeed, "Menu_Utilities_LevelSpeed")
        Me.Menu_Utilities_LevelSpeed.Items.AddRange(New Object() {resources.GetString("Menu_Utilities_LevelSpeed.Items"), resources.GetString("Menu_Utilities_LevelSpeed.Items1"), resources.GetString("Menu_Utilities_LevelSpeed.Items2")})
        Me.Menu_Utilities_LevelSpeed.Name = "Menu_Utilities_LevelSpeed"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'Menu_Utilities_Activate_Manufacturer_Edition
        '
        Me.Menu_Utilities_Activate_Manufacturer_Edition.Name = "Menu_Utilities_Activate_Manufacturer_Edition"
        resources.ApplyResources(Me.Menu_Utilities_Activate_Manufacturer_Edition, "Menu_Utilities_Activate_Manufacturer_Edition")
        '
        'Menu_Utilities_Activate_Group_Control
        '
        Me.Menu_Utilities_Activate_Group_Control.Name = "Menu_Utilities_Activate_Group_Control"
        resources.ApplyResources(Me.Menu_Utilities_Activate_Group_Control, "Menu_Utilities_Activate_Group_Control")
        '
        'Menu_Utilities_Start_With_Group_Control
        '
        resources.ApplyResources(Me.Menu_Utilities_Start_With_Group_Control, "Menu_Utilities_Start_With_Group_Control")
        Me.Menu_Utilities_Start_With_Group_Control.Name = "Menu_Utilities_Start_With_Group_Control"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'Menu_Utilities_Info
        '
        Me.Menu_Utilities_Info.Name = "Menu_Utilities_Info"
        resources.ApplyResources(Me.Menu_Utilities_Info, "Menu_Utilities_Info")
        '
        'Menu_Go_to_Group_Control
        '
        Me.Menu_Go_to_Group_Control.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Menu_Go_to_Group_Control, "Menu_Go_to_Group_Control")
        Me.Menu_Go_to_Group_Control.ForeColor = System.Drawing.Color.Gainsboro
        Me.Menu_Go_to_Group_Control.Name = "Menu_Go_to_Group_Control"
        '
        'L_12dB
        '
        resources.ApplyResources(Me.L_12dB, "L_12dB")
        Me.L_12dB.Name = "L_12dB"
        Me.HelpProvider1.SetShowHelp(Me.L_12dB, CType(resources.GetObject("L_12dB.ShowHelp"), Boolean))
        '
        'L_48dB
        '
        resources.ApplyResources(Me.L_48dB, "L_48dB")
        Me.L_48dB.Name = "L_48dB"
        Me.HelpProvider1.SetShowHelp(Me.L_48dB, CType(resources.GetObject("L_48dB.ShowHelp"), Boolean))
        '
        'T_Timer1_Send
        '
        Me.T_Timer1_Send.Enabled = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'L_RC1
        '
        resources.ApplyResources(Me.L_RC1, "L_RC1")
        Me.L_RC1.ForeColor = System.Drawing.Color.Black
        Me.L_RC1.Name = "L_RC1"
        Me.HelpProvider1.SetShowHelp(Me.L_RC1, CType(resources.GetObject("L_RC1.ShowHelp"), Boolean))
        '
        'L_dBScale
        '
        resources.ApplyResources(Me.L_dBScale, "L_dBScale")
        Me.L_dBScale.Name = "L_dBScale"
        Me.HelpProvider1.SetShowHelp(Me.L_dBScale, CType(resources.GetObject("L_dBScale.ShowHelp"), Boolean))
        '
        'CMS_For_Preset
        '
        Me.CMS_For_Preset.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.CMS_For_Preset.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.I_Delete})
        Me.CMS_For_Preset.Name = "ContextMenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.CMS_For_Preset, CType(resources.GetObject("CMS_For_Preset.ShowHelp"), Boolean))
        resources.ApplyResources(Me.CMS_For_Preset, "CMS_For_Preset")
        '
        'I_Delete
        '
        Me.I_Delete.Name = "I_Delete"
        resources.ApplyResources(Me.I_Delete, "I_Delete")
        '
        'MenuStrip2
        '
        resources.ApplyResources(Me.MenuStrip2, "MenuStrip2")
        Me.MenuStrip2.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip2.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu2_Undo, Me.Menu2_Redo})
        Me.MenuStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.HelpProvider1.SetShowHelp(Me.MenuStrip2, CType(resources.GetObject("MenuStrip2.ShowHelp"), Boolean))
        '
        'Menu2_Undo
        '
        resources.ApplyResources(Me.Menu2_Undo, "Menu2_Undo")
        Me.Menu2_Undo.BackColor = System.Drawing.Color.Transparent
        Me.Menu2_Undo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Menu2_Undo.Image = My.Resources.Resources.New_Undo_22x21
        Me.Menu2_Undo.Name = "Menu2_Undo"
        '
        'Menu2_Redo
        '
        resources.ApplyResources(Me.Menu2_Redo, "Menu2_Redo")
        Me.Menu2_Redo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Menu2_Redo.Image = My.Resources.Resources.New_Redo_22x21
        Me.Menu2_Redo.Name = "Menu2_Redo"
        '
        'L_ManufacturerEdition
        '
        Me.L_ManufacturerEdition.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        resources.ApplyResources(Me.L_ManufacturerEdition, "L_ManufacturerEdition")
        Me.L_ManufacturerEdition.ForeColor = System.Drawing.Color.White
        Me.L_ManufacturerEdition.Name = "L_ManufacturerEdition"
        Me.HelpProvider1.SetShowHelp(Me.L_ManufacturerEdition, CType(resources.GetObject("L_ManufacturerEdition.ShowHelp"), Boolean))
        '
        'L_ProjectName
        '
        resources.ApplyResources(Me.L_ProjectName, "L_ProjectName")
        Me.L_ProjectName.ForeColor = System.Drawing.Color.Black
        Me.L_ProjectName.Name = "L_ProjectName"
        Me.HelpProvider1.SetShowHelp(Me.L_ProjectName, CType(resources.GetObject("L_ProjectName.ShowHelp"), Boolean))
        '
        'L_Beta
        '
        Me.L_Beta.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        resources.ApplyResources(Me.L_Beta, "L_Beta")
        Me.L_Beta.ForeColor = System.Drawing.Color.White
        Me.L_Beta.Name = "L_Beta"
        Me.HelpProvider1.SetShowHelp(Me.L_Beta, CType(resources.GetObject("L_Beta.ShowHelp"), Boolean))
        '
        'L_Version
        '
        resources.ApplyResources(Me.L_Version, "L_Version")
        Me.L_Version.ForeColor = System.Drawing.Color.Black
        Me.L_Version.Name = "L_Version"
        Me.HelpProvider1.SetShowHelp(Me.L_Version, CType(resources.GetObject("L_Version.ShowHelp"), Boolean))
        '
        'PB_Symbol
        '
        resources.ApplyResources(Me.PB_Symbol, "PB_Symbol")
        Me.PB_Symbol.Name = "PB_Symbol"
        Me.HelpProvider1.SetShowHelp(Me.PB_Symbol, CType(resources.GetObject("PB_Symbol.ShowHelp"), Boolean))
        Me.PB_Symbol.TabStop = False
        '
        'Ctrl_FilterParameter
        '
        resources.ApplyResources(Me.Ctrl_FilterParameter, "Ctrl_FilterParameter")
        Me.Ctrl_FilterParameter.Name = "Ctrl_FilterParameter"
        Me.HelpProvider1.SetShowHelp(Me.Ctrl_FilterParameter, CType(resources.GetObject("Ctrl_FilterParameter.ShowHelp"), Boolean))
        '
        'CB_std_MasterMute
        '
        resources.ApplyResources(Me.CB_std_MasterMute, "CB_std_MasterMute")
        Me.CB_std_MasterMute.BackColor = System.Drawing.Color.White
        Me.CB_std_MasterMute.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_MasterMute.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_std_MasterMute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_std_MasterMute.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_std_MasterMute.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_MasterMute.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_MasterMute.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_MasterMute.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_MasterMute.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_MasterMute.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_MasterMute.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_MasterMute.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_MasterMute.My_Enabled = False
        Me.CB_std_MasterMute.My_Text = "xxx"
        Me.CB_std_MasterMute.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_MasterMute.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_MasterMute.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_MasterMute.Name = "CB_std_MasterMute"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_MasterMute, CType(resources.GetObject("CB_std_MasterMute.ShowHelp"), Boolean))
        Me.CB_std_MasterMute.TabStop = False
        Me.CB_std_MasterMute.UseVisualStyleBackColor = False
        '
        'B_Maximize_Reduce_Main
        '
        Me.B_Maximize_Reduce_Main.BackColor = System.Drawing.Color.Transparent
        Me.B_Maximize_Reduce_Main.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_Maximize_Reduce_Main.FlatAppearance.BorderSize = 0
        Me.B_Maximize_Reduce_Main.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Peru
        resources.ApplyResources(Me.B_Maximize_Reduce_Main, "B_Maximize_Reduce_Main")
        Me.B_Maximize_Reduce_Main.Name = "B_Maximize_Reduce_Main"
        Me.HelpProvider1.SetShowHelp(Me.B_Maximize_Reduce_Main, CType(resources.GetObject("B_Maximize_Reduce_Main.ShowHelp"), Boolean))
        Me.B_Maximize_Reduce_Main.UseVisualStyleBackColor = False
        '
        'UC_Volume1
        '
        resources.ApplyResources(Me.UC_Volume1, "UC_Volume1")
        Me.UC_Volume1.Name = "UC_Volume1"
        Me.HelpProvider1.SetShowHelp(Me.UC_Volume1, CType(resources.GetObject("UC_Volume1.ShowHelp"), Boolean))
        Me.UC_Volume1.TabStop = False
        '
        'UC_Overview1
        '
        Me.UC_Overview1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.UC_Overview1, "UC_Overview1")
        Me.UC_Overview1.Name = "UC_Overview1"
        Me.HelpProvider1.SetShowHelp(Me.UC_Overview1, CType(resources.GetObject("UC_Overview1.ShowHelp"), Boolean))
        '
        'CB_std_Dock
        '
        resources.ApplyResources(Me.CB_std_Dock, "CB_std_Dock")
        Me.CB_std_Dock.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_Dock.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.CB_std_Dock.My_Checked_BackColor = System.Drawing.Color.Empty
        Me.CB_std_Dock.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_Dock.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_Dock.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_Dock.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_Dock.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_Dock.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_Dock.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_Dock.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_Dock.My_Enabled = False
        Me.CB_std_Dock.My_Text = "Dock"
        Me.CB_std_Dock.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_Dock.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_Dock.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_Dock.Name = "CB_std_Dock"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_Dock, CType(resources.GetObject("CB_std_Dock.ShowHelp"), Boolean))
        Me.CB_std_Dock.TabStop = False
        Me.CB_std_Dock.UseVisualStyleBackColor = True
        '
        'CB_std_Lable_Name
        '
        resources.ApplyResources(Me.CB_std_Lable_Name, "CB_std_Lable_Name")
        Me.CB_std_Lable_Name.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_Lable_Name.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.CB_std_Lable_Name.My_Checked_BackColor = System.Drawing.Color.OliveDrab
        Me.CB_std_Lable_Name.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_Lable_Name.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_Lable_Name.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_Lable_Name.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_Lable_Name.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_Lable_Name.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_Lable_Name.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_Lable_Name.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_Lable_Name.My_Enabled = False
        Me.CB_std_Lable_Name.My_Text = "Labels"
        Me.CB_std_Lable_Name.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_Lable_Name.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_Lable_Name.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_Lable_Name.Name = "CB_std_Lable_Name"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_Lable_Name, CType(resources.GetObject("CB_std_Lable_Name.ShowHelp"), Boolean))
        Me.CB_std_Lable_Name.TabStop = False
        Me.CB_std_Lable_Name.UseVisualStyleBackColor = True
        '
        'CB_std_View_IoC_All
        '
        resources.ApplyResources(Me.CB_std_View_IoC_All, "CB_std_View_All_Inputs")
        Me.CB_std_View_IoC_All.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_View_IoC_All.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.CB_std_View_IoC_All.My_Checked_BackColor = System.Drawing.Color.OliveDrab
        Me.CB_std_View_IoC_All.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_View_IoC_All.My_Enabled = False
        Me.CB_std_View_IoC_All.My_Text = "All" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Channels"
        Me.CB_std_View_IoC_All.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_View_IoC_All.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_View_IoC_All.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_View_IoC_All.Name = "CB_std_View_All_Inputs"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_View_IoC_All, CType(resources.GetObject("CB_std_View_All_Inputs.ShowHelp"), Boolean))
        Me.CB_std_View_IoC_All.TabStop = False
        Me.CB_std_View_IoC_All.UseVisualStyleBackColor = True
        '
        'CB_std_Sum_Channels
        '
        resources.ApplyResources(Me.CB_std_Sum_Channels, "CB_std_Sum_Channels")
        Me.CB_std_Sum_Channels.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_Sum_Channels.FlatAppearance.CheckedBackColor = System.Drawing.Color.DarkGreen
        Me.CB_std_Sum_Channels.My_Checked_BackColor = System.Drawing.Color.DarkGreen
        Me.CB_std_Sum_Channels.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_Sum_Channels.My_Enabled = False
        Me.CB_std_Sum_Channels.My_Text = "Ch. Sum"
        Me.CB_std_Sum_Channels.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_Sum_Channels.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_Sum_Channels.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_Sum_Channels.Name = "CB_std_Sum_Channels"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_Sum_Channels, CType(resources.GetObject("CB_std_Sum_Channels.ShowHelp"), Boolean))
        Me.CB_std_Sum_Channels.TabStop = False
        Me.CB_std_Sum_Channels.UseVisualStyleBackColor = True
        '
        'TB_dBScale
        '
        resources.ApplyResources(Me.TB_dBScale, "TB_dBScale")
        Me.TB_dBScale.LargeChange = 1
        Me.TB_dBScale.Maximum = 7
        Me.TB_dBScale.Minimum = 1
        Me.TB_dBScale.My_dB = -94.0!
        Me.TB_dBScale.My_is_Custom = False
        Me.TB_dBScale.My_Is_Mixer = False
        Me.TB_dBScale.My_Is_Volume = False
        Me.TB_dBScale.Name = "TB_dBScale"
        Me.HelpProvider1.SetShowHelp(Me.TB_dBScale, CType(resources.GetObject("TB_dBScale.ShowHelp"), Boolean))
        Me.TB_dBScale.Value = 1
        '
        'CB_std_View_IoC
        '
        resources.ApplyResources(Me.CB_std_View_IoC, "CB_std_View_Channels")
        Me.CB_std_View_IoC.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_View_IoC.FlatAppearance.CheckedBackColor = System.Drawing.Color.OliveDrab
        Me.CB_std_View_IoC.My_Checked_BackColor = System.Drawing.Color.OliveDrab
        Me.CB_std_View_IoC.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_View_IoC.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_View_IoC.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_View_IoC.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_View_IoC.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_View_IoC.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_View_IoC.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_View_IoC.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_View_IoC.My_Enabled = False
        Me.CB_std_View_IoC.My_Text = "Channel"
        Me.CB_std_View_IoC.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_View_IoC.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_View_IoC.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_View_IoC.Name = "CB_std_View_Channels"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_View_IoC, CType(resources.GetObject("CB_std_View_Channels.ShowHelp"), Boolean))
        Me.CB_std_View_IoC.TabStop = False
        Me.CB_std_View_IoC.UseVisualStyleBackColor = True
        '
        'CB_std_MasterMute_Volume
        '
        resources.ApplyResources(Me.CB_std_MasterMute_Volume, "CB_std_MasterMute_Volume")
        Me.CB_std_MasterMute_Volume.BackColor = System.Drawing.Color.White
        Me.CB_std_MasterMute_Volume.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_MasterMute_Volume.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_std_MasterMute_Volume.ForeColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_Enabled = False
        Me.CB_std_MasterMute_Volume.My_Text = "Master Mute"
        Me.CB_std_MasterMute_Volume.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_MasterMute_Volume.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_MasterMute_Volume.Name = "CB_std_MasterMute_Volume"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_MasterMute_Volume, CType(resources.GetObject("CB_std_MasterMute_Volume.ShowHelp"), Boolean))
        Me.CB_std_MasterMute_Volume.TabStop = False
        Me.CB_std_MasterMute_Volume.UseVisualStyleBackColor = False
        '
        'B_Network_2
        '
        Me.B_Network_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Network_2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Network_2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.B_Network_2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.B_Network_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        resources.ApplyResources(Me.B_Network_2, "B_Network_2")
        Me.B_Network_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Network_2.My_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.B_Network_2.My_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.B_Network_2.My_Channel = Nothing
        Me.B_Network_2.My_Check_PW = False
        Me.B_Network_2.My_Delay_Percent = 0.0!
        Me.B_Network_2.My_Disabled_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.B_Network_2.My_Disabled_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.B_Network_2.My_Disabled_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.B_Network_2.My_Enabled = True
        Me.B_Network_2.My_FilterAndEQ = Nothing
        Me.B_Network_2.My_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.B_Network_2.My_InputEQ = Nothing
        Me.B_Network_2.My_Style = MyButton.eMyButtonStyle.MyDefault
        Me.B_Network_2.My_Suppress_Wheel = False
        Me.B_Network_2.My_Text = Nothing
        Me.B_Network_2.MySpecialColor = System.Drawing.Color.OliveDrab
        Me.B_Network_2.MySpecialColorEQandP = System.Drawing.Color.OliveDrab
        Me.B_Network_2.MySpecialTextColor = System.Drawing.Color.Empty
        Me.B_Network_2.Name = "B_Network_2"
        Me.HelpProvider1.SetShowHelp(Me.B_Network_2, CType(resources.GetObject("B_Network_2.ShowHelp"), Boolean))
        Me.B_Network_2.TabStop = False
        Me.B_Network_2.Use_Normal_Enabled = False
        Me.B_Network_2.UseVisualStyleBackColor = False
        '
        'CB_std_RV_OnOff
        '
        resources.ApplyResources(Me.CB_std_RV_OnOff, "CB_std_RV_OnOff")
        Me.CB_std_RV_OnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RV_OnOff.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_RV_OnOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.CB_std_RV_OnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.CB_std_RV_OnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.CB_std_RV_OnOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Checked_BackColor = System.Drawing.Color.LimeGreen
        Me.CB_std_RV_OnOff.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_RV_OnOff.My_Enabled = False
        Me.CB_std_RV_OnOff.My_Text = "Remote Control"
        Me.CB_std_RV_OnOff.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_RV_OnOff.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_RV_OnOff.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RV_OnOff.Name = "CB_std_RV_OnOff"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_RV_OnOff, CType(resources.GetObject("CB_std_RV_OnOff.ShowHelp"), Boolean))
        Me.CB_std_RV_OnOff.TabStop = False
        Me.CB_std_RV_OnOff.UseVisualStyleBackColor = False
        '
        'CB_std_RC_OnOff
        '
        resources.ApplyResources(Me.CB_std_RC_OnOff, "CB_std_RC_OnOff")
        Me.CB_std_RC_OnOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RC_OnOff.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_RC_OnOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.CB_std_RC_OnOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.CB_std_RC_OnOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.CB_std_RC_OnOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Checked_BackColor = System.Drawing.Color.LimeGreen
        Me.CB_std_RC_OnOff.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_RC_OnOff.My_Enabled = False
        Me.CB_std_RC_OnOff.My_Text = "Remote Control"
        Me.CB_std_RC_OnOff.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_RC_OnOff.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_RC_OnOff.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RC_OnOff.Name = "CB_std_RC_OnOff"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_RC_OnOff, CType(resources.GetObject("CB_std_RC_OnOff.ShowHelp"), Boolean))
        Me.CB_std_RC_OnOff.TabStop = False
        Me.CB_std_RC_OnOff.UseVisualStyleBackColor = False
        '
        'CB_std_RC_Direction
        '
        resources.ApplyResources(Me.CB_std_RC_Direction, "CB_std_RC_Direction")
        Me.CB_std_RC_Direction.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CB_std_RC_Direction.FlatAppearance.CheckedBackColor = System.Drawing.Color.DarkGray
        Me.CB_std_RC_Direction.My_Checked_BackColor = System.Drawing.Color.Silver
        Me.CB_std_RC_Direction.My_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_RC_Direction.My_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RC_Direction.My_Disabled_Checked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_RC_Direction.My_Disabled_Checked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RC_Direction.My_Disabled_Checked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_RC_Direction.My_Disabled_Unchecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.CB_std_RC_Direction.My_Disabled_Unchecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.CB_std_RC_Direction.My_Disabled_Unchecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.CB_std_RC_Direction.My_Enabled = False
        Me.CB_std_RC_Direction.My_Text = "Read before RC on"
        Me.CB_std_RC_Direction.My_UnChecked_BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.CB_std_RC_Direction.My_UnChecked_BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CB_std_RC_Direction.My_UnChecked_ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CB_std_RC_Direction.Name = "CB_std_RC_Direction"
        Me.HelpProvider1.SetShowHelp(Me.CB_std_RC_Direction, CType(resources.GetObject("CB_std_RC_Direction.ShowHelp"), Boolean))
        Me.CB_std_RC_Direction.TabStop = False
        Me.CB_std_RC_Direction.UseVisualStyleBackColor = True
        '
        'SS_Status_Strip
        '
        resources.ApplyResources(Me.SS_Status_Strip, "SS_Status_Strip")
        Me.SS_Status_Strip.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.SS_Status_Strip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.SS_Status_Strip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.SS_Status_Strip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSS_Global_Status, Me.TSS_PresetName, Me.TSS_RENBELIX_ID, Me.TSS_RENBELIX_Name, Me.TSS_RENBELIX_Model, Me.TSS_RENBELIX_Status})
        Me.SS_Status_Strip.Name = "SS_Status_Strip"
        Me.HelpProvider1.SetShowHelp(Me.SS_Status_Strip, CType(resources.GetObject("SS_Status_Strip.ShowHelp"), Boolean))
        Me.SS_Status_Strip.ShowItemToolTips = True
        '
        'TSS_Global_Status
        '
        resources.ApplyResources(Me.TSS_Global_Status, "TSS_Global_Status")
        Me.TSS_Global_Status.ForeColor = System.Drawing.Color.White
        Me.TSS_Global_Status.Name = "TSS_Global_Status"
        '
        'TSS_PresetName
        '
        resources.ApplyResources(Me.TSS_PresetName, "TSS_PresetName")
        Me.TSS_PresetName.ForeColor = System.Drawing.Color.White
        Me.TSS_PresetName.Name = "TSS_PresetName"
        '
        'TSS_RENBELIX_ID
        '
        resources.ApplyResources(Me.TSS_RENBELIX_ID, "TSS_RENBELIX_ID")
        Me.TSS_RENBELIX_ID.ForeColor = System.Drawing.Color.White
        Me.TSS_RENBELIX_ID.Name = "TSS_RENBELIX_ID"
        '
        'TSS_RENBELIX_Name
        '
        resources.ApplyResources(Me.TSS_RENBELIX_Name, "TSS_RENBELIX_Name")
        Me.TSS_RENBELIX_Name.AutoToolTip = True
        Me.TSS_RENBELIX_Name.ForeColor = System.Drawing.Color.White
        Me.TSS_RENBELIX_Name.Name = "TSS_RENBELIX_Name"
        '
        'TSS_RENBELIX_Model
        '
        resources.ApplyResources(Me.TSS_RENBELIX_Model, "TSS_RENBELIX_Model")
        Me.TSS_RENBELIX_Model.ForeColor = System.Drawing.Color.White
        Me.TSS_RENBELIX_Model.Name = "TSS_RENBELIX_Model"
        '
        'TSS_RENBELIX_Status
        '
        resources.ApplyResources(Me.TSS_RENBELIX_Status, "TSS_RENBELIX_Status")
        Me.TSS_RENBELIX_Status.ForeColor = System.Drawing.Color.White
        Me.TSS_RENBELIX_Status.Name = "TSS_RENBELIX_Status"
        '
        'B_Close_Main
        '
        Me.B_Close_Main.BackColor = System.Drawing.Color.Transparent
        Me.B_Close_Main.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_Close_Main.FlatAppearance.BorderSize = 0
        Me.B_Close_Main.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Peru
        resources.ApplyResources(Me.B_Close_Main, "B_Close_Main")
        Me.B_Close_Main.Image = My.Resources.Resources.New_Close_17_17
        Me.B_Close_Main.Name = "B_Close_Main"
        Me.HelpProvider1.SetShowHelp(Me.B_Close_Main, CType(resources.GetObject("B_Close_Main.ShowHelp"), Boolean))
        Me.B_Close_Main.TabStop = False
        Me.B_Close_Main.UseVisualStyleBackColor = False
        '
        'B_Minimize_Main
        '
        Me.B_Minimize_Main.BackColor = System.Drawing.Color.Transparent
        Me.B_Minimize_Main.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_Minimize_Main.FlatAppearance.BorderSize = 0
        Me.B_Minimize_Main.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Peru
        resources.ApplyResources(Me.B_Minimize_Main, "B_Minimize_Main")
        Me.B_Minimize_Main.Image = My.Resources.Resources.New_Minimize_17_17
        Me.B_Minimize_Main.Name = "B_Minimize_Main"
        Me.HelpProvider1.SetShowHelp(Me.B_Minimize_Main, CType(resources.GetObject("B_Minimize_Main.ShowHelp"), Boolean))
        Me.B_Minimize_Main.TabStop = False
        Me.B_Minimize_Main.UseVisualStyleBackColor = False
        '
        'UC_Graph1
        '
        Me.UC_Graph1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        resources.ApplyResources(Me.UC_Graph1, "UC_Graph1")
        Me.UC_Graph1.Name = "UC_Graph1"
        Me.HelpProvider1.SetShowHelp(Me.UC_Graph1, CType(resources.GetObject("UC_Graph1.ShowHelp"), Boolean))
        Me.UC_Graph1.TabStop = False
        '
        'PB_Logo
        '
        resources.ApplyResources(Me.PB_Logo, "PB_Logo")
        Me.PB_Logo.Image = My.Resources.Resources.MELRILIO_DSP2
        Me.PB_Logo.Name = "PB_Logo"
        Me.PB_Logo.TabStop = False
        '
        'RC1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.PB_Logo)
        Me.Controls.Add(Me.Ctrl_FilterParameter)
        Me.Controls.Add(Me.CB_std_MasterMute)
        Me.Controls.Add(Me.PB_Symbol)
        Me.Controls.Add(Me.B_Maximize_Reduce_Main)
        Me.Controls.Add(Me.UC_Volume1)
        Me.Controls.Add(Me.UC_Overview1)
        Me.Controls.Add(Me.CB_std_Dock)
        Me.Controls.Add(Me.CB_std_Lable_Name)
        Me.Controls.Add(Me.CB_std_View_IoC_All)
        Me.Controls.Add(Me.L_12dB)
        Me.Controls.Add(Me.L_48dB)
        Me.Controls.Add(Me.CB_std_Sum_Channels)
        Me.Controls.Add(Me.L_dBScale)
        Me.Controls.Add(Me.TB_dBScale)
        Me.Controls.Add(Me.CB_std_View_IoC)
        Me.Controls.Add(Me.CB_std_MasterMute_Volume)
        Me.Controls.Add(Me.B_Network_2)
        Me.Controls.Add(Me.CB_std_RV_OnOff)
        Me.Controls.Add(Me.CB_std_RC_OnOff)
        Me.Controls.Add(Me.CB_std_RC_Direction)
        Me.Controls.Add(Me.L_Version)
        Me.Controls.Add(Me.L_RC1)
        Me.Controls.Add(Me.SS_Status_Strip)
        Me.Controls.Add(Me.B_Close_Main)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.L_Beta)
        Me.Controls.Add(Me.L_ManufacturerEdition)
        Me.Controls.Add(Me.L_ProjectName)
        Me.Controls.Add(Me.L_Header)
        Me.Controls.Add(Me.B_Minimize_Main)
        Me.Controls.Add(Me.UC_Graph1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "RC1"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.CMS_For_Preset.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        CType(Me.PB_Symbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_dBScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SS_Status_Strip.ResumeLayout(False)
        Me.SS_Status_Strip.PerformLayout()
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
