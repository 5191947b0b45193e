Imports LANREVIO

''' <summary>
''' J1: the program's own start-up chain (W_SplashScreen, the startup form) creates and shows the main window.
''' </summary>
<Collection("UI")>
Public Class Start_Tests
    <Fact>
    Public Sub Start_shows_the_main_window_with_its_menus()
        Program_Under_Test.Start()
        Dim Main = Global.LANREVIO.My.MyProject.Forms.RC1
        Assert.True(Main.Visible)
        Assert.Equal("Exit", Main.Menu_File_Exit.Text)
        Assert.True(Main.Menu_H_Project.DropDownItems.Count > 20)
        ' The LAN list setting was read: both stand-ins are in the device table.
        Assert.Equal(Stand_In_IP(1), RENBELIX_Status(1).Ethernet.IP_RENBELIX_String)
    End Sub

    ''' <summary>A model change (a Timer1 rescan, a connect) keeps the settings, also while a default request is pending.</summary>
    <Fact>
    Public Sub Settings_stay_when_the_model_is_set_again()
        Program_Under_Test.Start()
        Request_Default_Preset_0_All = True
        Dim Gain = Preset(0).Ch(1).Channel__Gain
        Preset(0).Ch(1).Channel__Gain = -4.5D
        Try
            ChangeModel_Set_Input_Channel_Ms_Threshold("")
            Assert.Equal(-4.5D, Preset(0).Ch(1).Channel__Gain)
        Finally
            Request_Default_Preset_0_All = False : Preset(0).Ch(1).Channel__Gain = Gain
        End Try
    End Sub

    ''' <summary>J1: the settings file gives the next start the expert menu, label number and connect direction as saved.</summary>
    <Fact>
    Public Sub Saved_expert_menu_label_number_and_direction_come_back_from_the_settings_file()
        Program_Under_Test.Start()
        Dim M = Global.LANREVIO.My.MyProject.Forms.RC1
        Dim Expert = M.Menu_Utilities_ExpertMenu.Checked, Label = Ini_Label_Nr, Direction = M.CB_std_RC_Direction.Checked
        Try
            M.Menu_Utilities_ExpertMenu.Checked = False : Ini_Label_Nr = False : M.CB_std_RC_Direction.Checked = True
            SaveIni_XML()
            M.Menu_Utilities_ExpertMenu.Checked = True : Ini_Label_Nr = True : M.CB_std_RC_Direction.Checked = False
            Assert.True(LoadIni_XML())
            Assert.Equal({False, False, True}, {M.Menu_Utilities_ExpertMenu.Checked, Ini_Label_Nr, M.CB_std_RC_Direction.Checked})
        Finally
            M.Menu_Utilities_ExpertMenu.Checked = Expert : Ini_Label_Nr = Label : M.CB_std_RC_Direction.Checked = Direction
            SaveIni_XML()
        End Try
    End Sub

    ''' <summary>J2: Utilities > Info opens the info dialog with the program's version.</summary>
    <Fact>
    Public Sub J2_Info_shows_the_program_version()
        Program_Under_Test.Start()
        Dim Shown = ""
        When_Shown(Function(d) TypeOf d Is myDialog_Info, Sub(d)
                                                            Shown = CType(d, myDialog_Info).TB_Info.Text : d.DialogResult = DialogResult.OK
                                                        End Sub)
        Global.LANREVIO.My.MyProject.Forms.RC1.Menu_Utilities_Info.PerformClick()
        Assert.Contains("Version: V1.4", Shown)
    End Sub
End Class

''' <summary>
''' J1: File > Exit asks about unsaved changes (none here), writes the ini and closes the start form, which
''' ends the program. Runs last (Exit_Last): the program is closed afterwards.
''' </summary>
<Collection("Exit")>
Public Class Exit_Tests
    <Fact>
    Public Sub Exit_writes_the_ini_and_closes_the_start_form()
        Program_Under_Test.Start()
        Dim Ini = IO.Path.Combine(Settings_Folder, "RENBELIX_RC", "RENBELIX_RC_14.XML")
        IO.File.Delete(Ini)
        Global.LANREVIO.My.MyProject.Forms.RC1.Menu_File_Exit.PerformClick()
        Assert.True(IO.File.Exists(Ini))
        Assert.False(Global.LANREVIO.My.MyProject.Forms.RC1.T_Timer1_Send.Enabled)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is W_SplashScreen)
        End_Stand_Ins() ' the run's own stand-ins end with the program
    End Sub
End Class
