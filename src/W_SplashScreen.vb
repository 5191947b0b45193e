Public Class W_SplashScreen
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        Size = New Size(300, 100)
        BackColor = Color.FromArgb(30, 30, 30)
        Controls.Add(New Label With {.Text = "LANREVIO", .Dock = DockStyle.Fill, .ForeColor = Color.White,
                                     .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Segoe UI", 20)})
    End Sub

    Private Sub W_SplashScreen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Start_Program()
        Hide()
    End Sub

    ''' <summary>
    ''' The start-up chain: the preset tables, the ini (its status decides whether the remembered settings are
    ''' used), then the device tables, the main window, its menus and handles, the network list and
    ''' the group file; the editions are checked last. GC is shown instead of RC1 only where the
    ''' ini says so and the group edition is active.
    ''' </summary>
    Public Sub Start_Program()
        Init__ReDim_Presets()
        Init__ReDim_CoeSet()
        Request_Default_Preset_0_All = True : Init__Default_Preset() ' the ini's remembered settings are read over complete defaults
        Dim status As Boolean = LoadIni_XML()
        Init__ReDim_RENBELIX_Status_and_HID()
        RC1.Init__RC1(status)
        Request_Default_Preset_0_All = False ' remembered settings stay until New Project asks for defaults
        RC1.Init__Menu()
        RC1.SetHandles()
        myDialog_RENBELIX_FW_Update_v2.FWU__Read_all_FW_Resources()
        W_Network.Init_Network_List()
        GC.Load_Group()
        Check_Manufacturer_Edition_and_Group_Control()
        RC1.L_ManufacturerEdition.Visible = RC1.G_Manufacturer_Edition_F
        RC1.Menu_Go_to_Group_Control.Visible = RC1.G_Group_Control_Edition_F
        RC1.Output_Menu()
        If RC1.Menu_Utilities_Start_With_Group_Control.Checked And RC1.G_Group_Control_Edition_F Then
            GC.Show()
        Else
            RC1.Show()
        End If
        Enable_Resize = True
        G_Main_Running = True
        HID_set_Scan_Flag()
    End Sub

    ''' <summary>
    ''' Both editions hold only while their stored key decrypts to this PC's interface ID.
    ''' </summary>
    Public Sub Check_Manufacturer_Edition_and_Group_Control()
        RC1.G_Manufacturer_Edition_F = RC1.Check_Key(Key_from_MELRILIO_for_Manufacturer, EncryptionKey_Manufacturer)
        RC1.G_Group_Control_Edition_F = RC1.Check_Key(Key_from_MELRILIO_for_Group, EncryptionKey_Group)
    End Sub

    Private Sub W_SplashScreen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveIni_XML()
        W_Network.Network_List_Close()
    End Sub

End Class
