Imports LANREVIO

''' <summary>
''' J8 (Utilities > Activate Manufacturer Edition, the licence check) and J27 (Project > Factory Setup of the
''' Manufacturer Edition). No key is made: J27 sets the edition flag behind the check, as a test may.
''' </summary>
<Collection("UI")>
Public Class Edition_Tests
    Shared ReadOnly F As Global.LANREVIO.My.MyProject.MyForms = Global.LANREVIO.My.MyProject.Forms

    <Fact>
    Public Sub J8_A_wrong_key_is_refused_and_both_editions_stay_off()
        Program_Under_Test.Start()
        Dim Refusal As String = Nothing
        When_Shown(Function(d) TypeOf d Is myDialog_Manufacturer_Edition,
            Sub(d)
                F.myDialog_Manufacturer_Edition.TB_Key_from_MELRILIO.Text = "not-a-key-from-MELRILIO"
                When_Shown(Function(m) TypeOf m Is myDialog_Info,
                    Sub(m)
                        Refusal = F.myDialog_Info.TB_Info.Text.Trim()
                        When_Shown(Function(x) TypeOf x Is myDialog_Manufacturer_Edition And Not F.myDialog_Info.Visible,
                                   Sub(x) F.myDialog_Manufacturer_Edition.Cancle.PerformClick())
                        F.myDialog_Info.OK.PerformClick()
                    End Sub)
                F.myDialog_Manufacturer_Edition.OK.PerformClick()
            End Sub)
        F.RC1.Menu_Utilities_Activate_Manufacturer_Edition.PerformClick()

        Assert.Equal("Wrong Key!", Refusal)
        Assert.False(F.RC1.G_Manufacturer_Edition_F Or F.RC1.G_Group_Control_Edition_F)
        Assert.Equal("", Key_from_MELRILIO_for_Manufacturer)
        Assert.False(F.RC1.Menu_Project_Factory_Setup.Visible)
    End Sub

    ''' <summary>
    ''' J27 with the connected stand-in: Load, tick welcome text and delays, change them, Store (the device is reset);
    ''' a fresh status read of the device gives them back. Stored factory memory blocks a new store
    ''' until Erase, which leaves the stand-in's factory flash empty again.
    ''' </summary>
    <Fact>
    Public Sub J27_Factory_setup_stores_welcome_text_and_delays_in_the_device()
        Device_Tests.Connect()
        Project_Tests.New_Project()
        Dim Dlg = F.myDialog_Project_Factory_Setup, M = G_MasterRENBELIX, Blocked_Info As String = Nothing
        F.RC1.G_Manufacturer_Edition_F = True : F.RC1.Output_Menu()
        Try
            When_Shown(Function(x) x Is Dlg,
                Sub(x)
                    Dlg.B_Load_Setup_from_RENBELIX.PerformClick()
                    Device_Tests.Click(Dlg.CB_Store_Welcome_Text) : Device_Tests.Click(Dlg.CB_Store_Delays)
                    Dlg.TB_Welcome_Message_1.Text = "Factory Line 1" : Dlg.TB_1.Text = "3.43" : Dlg.TB_A.Text = "1.715"
                    If Dlg.B_Store_Factory_Setup.My_Enabled Then Project_Tests.Info(DialogResult.OK)
                    Dlg.B_Store_Factory_Setup.PerformClick()
                    x.Close()
                End Sub)
            F.RC1.Menu_Project_Factory_Setup.PerformClick()
            RENBELIX_Status(M).Welcome_Text_Factory(0) = "" : RENBELIX_Status(M).Factory_Delay_In_ms(0) = 0 : RENBELIX_Status(M).Factory_Delay_Ch_ms(0) = 0
            HID_Get_Status_from_RENBELIX_and_Set(M)
            Assert.Equal({"Factory Line 1", "10", "5"}, {RENBELIX_Status(M).Welcome_Text_Factory(0), Math.Round(RENBELIX_Status(M).Factory_Delay_In_ms(0), 3).ToString, Math.Round(RENBELIX_Status(M).Factory_Delay_Ch_ms(0), 3).ToString})

            When_Shown(Function(x) x Is Dlg,
                Sub(x)
                    If Not Dlg.B_Store_Factory_Setup.My_Enabled Then Blocked_Info = Dlg.L_Flash_Info.Text
                    If Dlg.B_Erase_Factory_Setup.My_Enabled Then Project_Tests.Info(DialogResult.OK)
                    Dlg.B_Erase_Factory_Setup.PerformClick()
                    x.Close()
                End Sub)
            F.RC1.Menu_Project_Factory_Setup.PerformClick()
            Assert.Equal("All Factory Memory must be erased, before new Factory Memory can be stored!", Blocked_Info)
            HID_Get_Status_from_RENBELIX_and_Set(M)
            Assert.False(RENBELIX_Status(M).Factory_Flash__NOT_EMPTY)
        Finally
            F.RC1.G_Manufacturer_Edition_F = False : F.RC1.Output_Menu()
            Project_Tests.Close_Project()
        End Try
    End Sub

End Class
