Imports System.IO
Imports LANREVIO

''' <summary>
''' Starts the program once per test run through W_SplashScreen.Start_Program, with its settings folder
''' (ApplicationData) in a temporary directory.
''' </summary>
Public Module Program_Under_Test
    Public ReadOnly Settings_Folder As String = Path.Combine(Path.GetTempPath(), "lanrevio-tests-" & Process.GetCurrentProcess().Id)
    Private Splash As W_SplashScreen

    Public Sub Start()
        If Splash IsNot Nothing Then Exit Sub
        Directory.CreateDirectory(Settings_Folder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Settings_Folder)
        Environment.SetEnvironmentVariable("MONO_IOMAP", "all")
        Splash = New W_SplashScreen()
        Splash.Start_Program()
    End Sub
End Module

<CollectionDefinition("UI", DisableParallelization:=True)>
Public Class UI_Collection
End Class
