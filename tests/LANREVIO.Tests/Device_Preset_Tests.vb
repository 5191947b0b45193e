Imports System.Reflection
Imports LANREVIO
Imports D = LANREVIO.Tests.Device_Tests

''' <summary>
''' J19-J26: the RENBELIX menu's jobs against the connected master stand-in (Device_Tests.Connect). What the
''' stand-in holds is asked over its own TCP port (Device_Tests.Ask).
''' </summary>
<Collection("UI")>
Public Class Device_Preset_Tests
    ''' <summary>
    ''' Shared handle on the application's default form instances; every helper and test reaches the
    ''' main window and its dialogs through it, so they all act on the same live windows.
    ''' </summary>
    Shared ReadOnly F As Global.LANREVIO.My.MyProject.MyForms = Global.LANREVIO.My.MyProject.Forms

    ''' <summary>
    ''' Reads the current master's IP text from its status entry each time it is called, so D.Ask
    ''' always targets whichever master Connect selected.
    ''' </summary>
    Shared Function IP() As String
        Return RENBELIX_Status(G_MasterRENBELIX).Ethernet.IP_RENBELIX_String
    End Function

    ''' <summary>
    ''' Registers with When_Shown a match on any form of type T and casts it before calling Act;
    ''' every test registers its answer before the click that opens the dialog.
    ''' </summary>
    Shared Sub Answer(Of T As Form)(Act As Action(Of T))
        When_Shown(Function(d) TypeOf d Is T, Sub(d) Act(CType(d, T)))
    End Sub

    ''' <summary>Opens the RENBELIX menu (it reads the preset names) and gives the text of device preset Nr.</summary>
    Shared Function Menu_Name(Nr As Integer) As String
        ' Opening the menu first makes it read the names, so the returned text (for example "3:
        ' Stage A") reflects the device and not a stale menu.
        F.RC1.Menu_H_RENBELIX.PerformClick()
        Return F.RC1.MenuItem_RENBELIX_Get_Name(Nr)
    End Function

    ''' <summary>A left click on device preset Nr in the RENBELIX menu, on the item or on one of its buttons.</summary>
    Shared Sub Click_Preset(Nr As Integer, Optional Button As String = "")
        ' The right-hand "=" is a comparison, so at most one button flag becomes True; an empty or
        ' unknown Button leaves all four False, which makes the call a plain click on the item.
        F.RC1.MMB_Clear.Selected = Button = "clear" : F.RC1.MMB_Copy.Selected = Button = "copy"
        F.RC1.MMB_Rename.Selected = Button = "rename" : F.RC1.MMB_Protected.Selected = Button = "pp"
        ' The MouseUp handler receives only the item and Nothing for its event args, so the left
        ' button is written into the private field MB by reflection beforehand.
        GetType(RC1).GetField("MB", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(F.RC1, MouseButtons.Left)
        ' Items are looked up by key, e.g. Nr 3 gives "3:RENBELIX"; a missing key would pass
        ' Nothing as the sender.
        GetType(RC1).GetMethod("Menu_RENBELIX_MouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.RC1, {F.RC1.Menu_H_RENBELIX.DropDownItems(Nr & ":RENBELIX"), Nothing})
        ' Clearing every flag afterwards keeps a button choice from leaking into the next click.
        F.RC1.MMB_Clear.Selected = False : F.RC1.MMB_Copy.Selected = False : F.RC1.MMB_Rename.Selected = False : F.RC1.MMB_Protected.Selected = False
    End Sub

    ''' <summary>
    ''' Gain is put on channel index 2 of the working preset, Preset(0), so later loads can be told
    ''' apart by this one value.
    ''' </summary>
    Shared Sub Store_Settings_To(Nr As Integer, Name As String, Gain As Decimal)
        Preset(0).Ch(2).Channel__Gain = Gain
        Answer(Of myDialog_Select1Preset)(Sub(s)
                                              ' The list is zero-based, so preset Nr sits at index
                                              ' Nr - 1; Nr 3 selects index 2.
                                              s.PresetNr.SelectedIndex = Nr - 1 : s.NewPresetName.Text = Name
                                              s.OK.PerformClick()
                                          End Sub)
        ' The store menu opens the select dialog, which the handler registered above answers.
        F.RC1.Menu_RENBELIX_StoreSettingsToPresetList.PerformClick()
    End Sub

    ''' <summary>Answers the program's message box that shows Text (only that one, so no other box is answered).</summary>
    Shared Sub Info(Text As String, Optional Result As DialogResult = DialogResult.OK)
        ' Only an info box whose controls include one whose text contains Text is matched; the
        ' text is recorded, and setting DialogResult closes the box with Result.
        When_Shown(Function(d) TypeOf d Is myDialog_Info AndAlso d.Controls.Cast(Of Control).Any(Function(c) c.Text.Contains(Text)), Sub(d)
                                                                                                                                      Answered.Add(Text) : d.DialogResult = Result
                                                                                                                                  End Sub)
    End Sub
    ''' <summary>
    ''' Shared by every test in the class and only ever appended to, so tests check it with
    ''' Contains.
    ''' </summary>
    Shared ReadOnly Answered As New List(Of String)

    <Fact>
    Public Sub J19_Settings_stored_to_device_preset_3_under_a_name_come_back_when_preset_3_is_loaded()
        D.Connect()
        Store_Settings_To(3, "Stage A", -6.5D)
        Assert.Equal("3: Stage A", Menu_Name(3))
        ' Gain and name are changed locally so the following load can only restore them from the
        ' device.
        Preset(0).Ch(2).Channel__Gain = 0 : Preset(0).Preset_Name = "changed"
        Click_Preset(3)
        ' Loading copies the device's name and gain back into Preset(0).
        Assert.Equal("Stage A", Preset(0).Preset_Name)
        Assert.Equal(-6.5D, Preset(0).Ch(2).Channel__Gain)
    End Sub

    ''' <summary>The device refuses to store over a protected preset (EEPROM error): the menu and the data stay.</summary>
    <Fact>
    Public Sub J19_A_protected_device_preset_refuses_to_be_overwritten()
        D.Connect()
        Store_Settings_To(4, "Keep", -2D)
        ' The "pp" button toggles protection; this first click turns it on, as the status text
        ' confirms.
        Click_Preset(4, "pp")
        Assert.Equal("Protect RENBELIX Preset 4 done", F.RC1.TSS_Global_Status.Text)
        ' The refusal box is answered in advance, because the second store triggers it.
        Info("EEPROM Error: 0x0004")
        Store_Settings_To(4, "Other", -9D)
        Assert.Contains("EEPROM Error: 0x0004", Answered)
        ' Get_Name is read without reopening the menu, showing the menu entry was left as it was.
        Assert.Equal("4: Keep", F.RC1.MenuItem_RENBELIX_Get_Name(4))
        Click_Preset(4)
        Assert.Equal(-2D, Preset(0).Ch(2).Channel__Gain)
        ' The second "pp" click removes the protection, so later tests find preset 4 writable.
        Click_Preset(4, "pp")
        Assert.False(Preset_Protected_from_RENBELIX(4))
    End Sub

    <Fact>
    Public Sub J19_Copy_rename_clear_a_device_preset_and_clear_the_power_on_preset()
        D.Connect()
        Store_Settings_To(5, "Five", -1D)
        Answer(Of myDialog_CopyPreset)(Sub(c)
                                           ' The status text below shows this choice copies into
                                           ' preset 6.
                                           c.PresetNrTo.SelectedIndex = 6 : c.TB_NewPresetName.Text = "Six"
                                           c.OK.PerformClick()
                                       End Sub)
        Click_Preset(5, "copy")
        Assert.Equal("Copy RENBELIX Preset from 5 to 6 done", F.RC1.TSS_Global_Status.Text)
        Answer(Of myDialog_RenameRENBELIXPreset)(Sub(r)
                                                     r.NewPresetName.Text = "Sixth"
                                                     r.OK.PerformClick()
                                                 End Sub)
        Click_Preset(6, "rename")
        Assert.Equal("6: Sixth", Menu_Name(6))
        ' The clear button asks for confirmation first; this answers it.
        Info("clear the Preset")
        Click_Preset(6, "clear")
        Assert.Equal("6: -empty-", Menu_Name(6))
        ' With remote control on, a loaded preset becomes the power-on preset.
        D.RC_OnOff(False)
        ' Preset 5 is loaded while remote control is off; switching it on afterwards makes it the
        ' power-on preset, shown by the "(PowerOn)" suffix.
        Click_Preset(5)
        D.Click(F.RC1.CB_std_RC_OnOff)
        Assert.Equal("5: Five (PowerOn)", Menu_Name(5))
        Info("PowerOn Preset successfully cleared")
        ' Clearing the power-on preset removes the suffix but keeps the preset itself.
        F.RC1.Menu_RENBELIX_ClearPowerOnPreset.PerformClick()
        Assert.Equal("PowerOn Preset cleared", F.RC1.TSS_Global_Status.Text)
        Assert.Equal("5: Five", Menu_Name(5))
    End Sub

    <Fact>
    Public Sub J20_Project_presets_load_all_store_all_load_one_and_store_one_with_the_device()
        D.Connect()
        Store_Settings_To(2, "Dev Two", -4D)
        ' A new project is opened so the project presets start empty; the Finally block closes it
        ' again.
        F.RC1.Menu_File_NewProject.PerformClick()
        Try
            F.RC1.Menu_Project_LoadAllPresetFromRENBELIX.PerformClick()
            ' Decimal -4D converts to the text "-4", so name and gain compare as one string array.
            Assert.Equal({"Dev Two", "-4"}, {Preset(2).Preset_Name, Preset(2).Ch(2).Channel__Gain.ToString})
            ' Preset 8 is filled locally only; it reaches the device through the store-all step.
            ClonePreset(Preset(2), Preset(8)) : Preset(8).Preset_Name = "Proj Eight"
            Answer(Of myDialog_StoreAllPresetsToRENBELIX)(Sub(s) s.DialogResult = DialogResult.OK)
            F.RC1.Menu_Project_StoreAllPresetToRENBELIX.PerformClick()
            Assert.Equal("8: Proj Eight", Menu_Name(8))
            Answer(Of myDialog_Select2Preset)(Sub(s)
                                                  ' The source is picked by its visible text and the
                                                  ' target by index, 8 being preset 9.
                                                  s.PresetNrFrom.SelectedItem = "8: Proj Eight" : s.PresetNrTo.SelectedIndex = 8 : s.NewPresetName.Text = "Nine"
                                                  s.OK.PerformClick()
                                              End Sub)
            F.RC1.Menu_Project_LoadSinglePresetFromRENBELIX.PerformClick()
            Assert.Equal({"Nine", "-4"}, {Preset(9).Preset_Name, Preset(9).Ch(2).Channel__Gain.ToString})
            Answer(Of myDialog_Select2Preset)(Sub(s)
                                                  s.PresetNrFrom.SelectedItem = "9: Nine" : s.PresetNrTo.SelectedIndex = 9 : s.NewPresetName.Text = "Ten"
                                                  s.OK.PerformClick()
                                              End Sub)
            F.RC1.Menu_Project_StoreSinglePresetToRENBELIX.PerformClick()
            Assert.Equal("10: Ten", Menu_Name(10))
        Finally
            ' The save prompt appears only when the project is marked modified, and it is answered
            ' No so nothing is written to disk.
            If G_Modified_RC1_Project Then Info("save changes", DialogResult.No)
            F.RC1.Menu_File_CloseProject.PerformClick()
        End Try
    End Sub

    ''' <summary>Factory presets come from the factory setup's own routines (A_Communication.6.vb); they are erased afterwards.</summary>
    <Fact>
    Public Sub J21_A_factory_preset_loads_from_its_menu_and_factory_default_erases_the_user_presets()
        D.Connect()
        Dim M = G_MasterRENBELIX
        Preset(0).Ch(1).Channel__Gain = -3D : Preset(0).Preset_Name = "Fac One"
        ' "And" does not short-circuit, so the name write runs even if the data write fails; the
        ' test needs both to succeed.
        Assert.True(WriteFactoryPresetToFlashPage6(Preset(0), 1, 1, M) And WriteFactoryPresetToFlashPage6_PresetName(Preset(0), 1, 1, M))
        ' Status is reread and outputs refreshed so the Factory menu lists the new preset.
        HID_Get_Status_from_RENBELIX_and_Set(M) : F.RC1.Output_W_Main_all()
        Try
            ' Gain is zeroed so only the factory load can bring back -3.
            Preset(0).Ch(1).Channel__Gain = 0
            F.RC1.Menu_H_Factory.PerformClick()
            F.RC1.Menu_H_Factory.DropDownItems("1:FP").PerformClick()
            Assert.Equal({"Load Factory Preset 'Fac One' done", "-3"}, {F.RC1.TSS_Global_Status.Text, Preset(0).Ch(1).Channel__Gain.ToString})
        Finally
            ' Factory presets are erased even when an assert fails, so later tests start without
            ' them.
            HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_Erase_FactoryPresets, M, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
            HID_Get_Status_from_RENBELIX_and_Set(M) : F.RC1.Output_W_Main_all()
        End Try
        Store_Settings_To(7, "Seven", 0D)
        ' Factory default shows a confirmation and then a success box; both are answered before
        ' the click.
        Info("All data on RENBELIX will be erased") : Info("Factory default successfully done")
        F.RC1.Menu_RENBELIX_FactoryDefault.PerformClick()
        ' Preset 7, stored just before, reads empty, showing the user presets were erased.
        Assert.Equal("7: -empty-", Menu_Name(7))
    End Sub

    ''' <summary>
    ''' The user welcome text is offered only where the factory setup allows it (setup byte 16 = 1 in the factory
    ''' stream); the test stores that with the factory setup's routine and erases the factory flash afterwards.
    ''' </summary>
    <Fact>
    Public Sub J22_Names_and_welcome_text_typed_in_user_setup_and_the_preset_access_are_what_the_stand_in_holds()
        D.Connect()
        ' Held turns a reply into text: 16 ASCII bytes from offset 2 with trailing NUL padding
        ' trimmed.
        Dim M = G_MasterRENBELIX, Held = Function(b As Byte()) Text.Encoding.ASCII.GetString(b, 2, 16).TrimEnd(Chr(0))
        ' The whole factory stream is set to 255 and then one setup byte to 1, so only that
        ' setting differs.
        For i = 0 To A_Factory_Flash.MyStream.Length - 1 : A_Factory_Flash.MyStream(i) = 255 : Next
        A_Factory_Flash.MyStream(A_Factory_Flash.C_Setup + 16) = 1
        ' The start and length are passed after integer division by 8 with "\", the length also
        ' minus one; a 64-byte stream, for example, gives 7.
        Assert.True(A_Factory_Flash.Factory_Stream(2, M, A_Factory_Flash.C_Setup \ 8, A_Factory_Flash.MyStream.Length \ 8 - 1))
        ' Status is reread so the program sees the welcome-text permission before opening user
        ' setup.
        HID_Get_Status_from_RENBELIX_and_Set(M)
        Try
            Answer(Of myDialog_RENBELIX_User_Setup)(Sub(u)
                                                        u.TB_1.Text = "Vocals" : u.TB_B.Text = "Sub Left" : u.TB_Welcome_Message_1.Text = "Hello Hall"
                                                        u.OK.PerformClick()
                                                    End Sub)
            F.RC1.Menu_RENBELIX_UserSetup.PerformClick()
            Assert.Equal("Store Data done", F.RC1.TSS_Global_Status.Text)
            ' Each reply is read back from the device over its own port, so the check does not
            ' depend on the program's copy.
            Assert.Equal({"Vocals", "Sub Left", "Hello Hall"}, {Held(D.Ask(IP, &H7567330D, 2, 1, 0)), Held(D.Ask(IP, &H7567330D, 2, 2, 1)), Held(D.Ask(IP, &H7567330D, 2, 4, 0, 1))})
        Finally
            A_Factory_Setup.Factory_Pin_Command(M, 2, "")
            ' Default names are restored and stored, so later tests see the same names.
            RENBELIX_Status(M).Names_Input(0) = "Input 1" : RENBELIX_Status(M).Names_Channel(1) = "Channel B"
            User_Flash_Store_Input_and_Channel_Names(M)
            HID_Get_Status_from_RENBELIX_and_Set(M)
        End Try
        Answer(Of myDialog_RENBELIX_Preset_Access)(Sub(p)
                                                       p.RB_Preset_Access_User_allowed_from_Menu.Checked = True
                                                       p.OK.PerformClick()
                                                   End Sub)
        F.RC1.Menu_RENBELIX_Preset_Access.PerformClick()
        ' Byte 9 of the reply holds the access mode; the enum is cast to Byte to compare.
        Assert.Equal(CByte(Preset_Access_User_e.e_Preset_Access_from_Menu), D.Ask(IP, &H7567330D, 2, 5)(9))
    End Sub

    ''' <summary>
    ''' A set password unlocks the program until the device status is read again (as on the next connect); then
    ''' a write asks for it, a wrong one is refused and nothing is written. The password is erased afterwards.
    ''' </summary>
    <Fact>
    Public Sub J23_A_password_set_in_the_program_is_asked_before_a_write_and_a_wrong_one_is_refused()
        D.Connect()
        ' Status is a lambda, so each call asks the device again rather than reusing one reply.
        Dim M = G_MasterRENBELIX, Status = Function() D.Ask(IP, Commands.eCMD_GetStatus)
        Answer(Of myDialog_Password_Set_Change_Erase)(Sub(p)
                                                          p.Password1.Text = "1234"
                                                          p.OK.PerformClick()
                                                      End Sub)
        F.RC1.Menu_RENBELIX_Password.PerformClick()
        ' Bytes 55 to 58 of the status reply hold the password text, and byte 59 reads 1 once it
        ' is set.
        Assert.Equal({"Password set", "1234", "1"}, {F.RC1.TSS_Global_Status.Text, Text.Encoding.ASCII.GetString(Status(), 55, 4), CStr(Status()(59))})
        Try
            ' Rereading status locks the program again, so the next write must ask for the
            ' password.
            HID_Get_Status_from_RENBELIX_and_Set(M)
            Dim Asked_Again As Boolean, Log_Before = Stand_In_Log.Count
            ' Inside the first prompt, the refusal box and the second prompt are answered before
            ' OK is pressed, because both appear as a result of that OK.
            Answer(Of myDialog_Password_Verify)(Sub(v)
                                                    v.Password1.Text = "9999"
                                                    Info("Wrong Password!")
                                                    Answer(Of myDialog_Password_Verify)(Sub(v2)
                                                                                            ' Cancelling the second prompt ends the write;
                                                                                            ' Asked_Again records that it was shown.
                                                                                            Asked_Again = True : v2.Cancle.PerformClick()
                                                                                        End Sub)
                                                    v.OK.PerformClick()
                                                End Sub)
            F.RC1.Menu_RENBELIX_WriteSettings.PerformClick()
            Assert.True(Asked_Again)
            Assert.False(RENBELIX_Status(M).Password_is_unlocked)
            ' Only log lines added after Log_Before are checked; the absence of "SetDCMono" shows
            ' nothing was written.
            Assert.DoesNotContain(Stand_In_Log.Skip(Log_Before), Function(l) l.Contains("SetDCMono"))
            Answer(Of myDialog_Password_Verify)(Sub(v)
                                                    v.Password1.Text = "1234"
                                                    ' The correct password leads on to the overwrite
                                                    ' confirmation, answered here.
                                                    Info("will be overwritten")
                                                    v.OK.PerformClick()
                                                End Sub)
            F.RC1.Menu_RENBELIX_WriteSettings.PerformClick()
            Assert.Equal("Write Settings done", F.RC1.TSS_Global_Status.Text)
        Finally
            Answer(Of myDialog_Password_Set_Change_Erase)(Sub(p)
                                                              ' Erasing needs the current password as well as the
                                                              ' erase box.
                                                              p.Password1.Text = "1234" : p.ErasePassword.Checked = True
                                                              p.OK.PerformClick()
                                                          End Sub)
            F.RC1.Menu_RENBELIX_Password.PerformClick()
        End Try
        ' Byte 59 back at 0 shows the erase reached the device.
        Assert.Equal(0, CInt(Status()(59)))
    End Sub

    <Fact>
    Public Sub J24_Device_info_shows_the_masters_model_name_firmware_and_password_state()
        D.Connect()
        F.RC1.Menu_RENBELIX_Info.PerformClick()
        ' This local Info hides the shared Sub Info within this method.
        Dim Info = F.myDialog_RENBELIX_Info
        Try
            Assert.True(Info.Visible)
            Assert.Contains("RENBELIX808", Info.L_Info.Text)
            Assert.Contains(RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Name, Info.L_Info.Text)
            Assert.Contains("150124-1200 v1.4", Info.L_Info.Text)
            Assert.Contains("not protected", Info.L_Info.Text)
        Finally
            ' The window is closed even when an assert fails, so it does not stay open for later
            ' tests.
            Info.Close()
        End Try
    End Sub

    ''' <summary>Sine on and a frequency typed with Enter; Timer1 sends them. Remote control is on while the window is used.</summary>
    <Fact>
    Public Sub J25_The_generators_frequency_typed_in_its_window_is_what_the_stand_in_received()
        D.Connect()
        D.RC_OnOff(False)
        Dim G = F.W_Generator
        Try
            F.RC1.Menu_RENBELIX_Generator.PerformClick()
            ' Pump gives the window time to process its events and timer sends before the next
            ' step.
            D.Pump(300)
            D.Click(G.CB_Sinus)
            D.Pump(300)
            G.TB_Frequency.Text = "440"
            ' The private KeyPress handler is invoked by reflection with character 13, which is
            ' the Enter key.
            GetType(W_Generator).GetMethod("TB_Delay_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(G, {G.TB_Frequency, New KeyPressEventArgs(ChrW(13))})
            D.Pump(500)
            Dim Gen = D.Ask(IP, &H11111114, 0, 1)
            ' The reply holds the frequency as a Single at offset 1 and the sine state at byte 64.
            Assert.Equal({440.0F, 1.0F}, {BitConverter.ToSingle(Gen, 1), CSng(Gen(64))})
        Finally
            G.B_Close.PerformClick()
            D.Pump(300)
            G.Hide()
            ' The finally block closes the window and switches remote control back.
            D.Click(F.RC1.CB_std_RC_OnOff)
        End Try
        ' Byte 64 at 0 shows closing the window turned the sine off on the device.
        Assert.Equal(0, CInt(D.Ask(IP, &H11111114, 0, 1)(64)))
    End Sub

    ''' <summary>The embedded firmware images are empty here: the update stops with the program's own message.</summary>
    <Fact>
    Public Sub J26_Firmware_update_from_the_menu_says_the_firmware_is_not_available()
        D.Connect()
        Dim Shown As New List(Of String)
        ' Any window other than the main window and W_Network is recorded by type name and closed
        ' at once.
        When_Shown(Function(w) w IsNot F.RC1 And w IsNot F.W_Network, Sub(w)
                                                                          Shown.Add(w.GetType.Name)
                                                                          w.Close()
                                                                      End Sub)
        F.RC1.Menu_RENBELIX_FirmwareUpdate.PerformClick()
        ' Exactly one message box, and no other window, appears during the update.
        Assert.Equal({"MessageBoxForm"}, Shown)
        ' After stopping, the update flag is cleared and the menu item stays enabled, so another
        ' update can be started.
        Assert.False(F.RC1.G_Firmware_Update_ongoing)
        Assert.True(F.RC1.Menu_RENBELIX_FirmwareUpdate.Enabled)
    End Sub
End Class
