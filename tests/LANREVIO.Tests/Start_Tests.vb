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
End Class
