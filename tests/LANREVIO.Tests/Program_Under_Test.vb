Imports System.IO
Imports LANREVIO

<Assembly: TestCollectionOrderer("LANREVIO.Tests.Exit_Last", "LANREVIO.Tests")>
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once per test run the way its start does (showing W_SplashScreen runs Start_Program), with its
''' settings folder (ApplicationData) in a temporary directory. Before the start, two device stand-ins
''' (stubs/RenbelixStandIn) run on loopback addresses and the LAN list setting points the program at them.
''' LANREVIO_TEST_HOST moves the stand-ins to 127.0.0.N and N+1 (default 2), so that runs can go side by side.
''' </summary>
Public Module Program_Under_Test
    Public ReadOnly Settings_Folder As String = Path.Combine(Path.GetTempPath(), "lanrevio-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Host_Nr As Integer = CInt(If(Environment.GetEnvironmentVariable("LANREVIO_TEST_HOST"), "2"))
    Public ReadOnly Stand_In_IP As String() = {"127.0.0." & Host_Nr, "127.0.0." & (Host_Nr + 1)}
    Public ReadOnly Stand_Ins As New List(Of Process)
    Private Started As Boolean

    Public Sub Start()
        If Started Then Exit Sub
        Started = True
        Directory.CreateDirectory(Path.Combine(Settings_Folder, "RENBELIX_RC"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Settings_Folder)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Settings_Folder) ' where Mono's file dialogs fall back to when their last folder is gone
        File.WriteAllText(Path.Combine(Settings_Folder, "RENBELIX_RC", "RENBELIX_RC_14_LAN.XML"),
            "<?xml version=""1.0"" encoding=""utf-8""?><LAN-Devices IP=""127.0.0.1"" Subnet_Mask=""255.0.0.0"" PORT_RENBELIX_UDP_Server_dst=""13669"" Group_Nr=""0"">" &
            "<LAN-Liste/>" & LAN_Row(0) & LAN_Row(1) & "</LAN-Devices>")
        For i = 0 To 1
            Stand_Ins.Add(Start_Stand_In(Stand_In_IP(i), "808", i + 1, "Stand-in " & (i + 1)))
        Next
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() End_Stand_Ins()
        Global.LANREVIO.My.MyProject.Forms.W_SplashScreen.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Answers the next modal window (a dialog or a message box) that Is_It picks, the way a user would, once it
    ''' is on screen: the caller's ShowDialog/MsgBox loop runs the timer.
    ''' </summary>
    Public Sub When_Shown(Is_It As Func(Of Form, Boolean), Answer As Action(Of Form))
        Dim Tm As New Timer With {.Interval = 100}
        AddHandler Tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.Visible AndAlso Is_It(f) Then Tm.Stop() : Tm.Dispose() : Answer(f) : Exit For
                                Next
                            End Sub
        Tm.Start()
    End Sub

    ''' <summary>Ends the stand-ins this run started that still run.</summary>
    Public Sub End_Stand_Ins()
        Stand_Ins.ForEach(Sub(p) If Not p.HasExited Then p.Kill())
    End Sub

    ''' <summary>A saved row of the LAN list: the stand-in's IP and the MAC it reports (00:00:00:0E:00:host).</summary>
    Private Function LAN_Row(i As Integer) As String
        Return "<LAN IP=""" & Stand_In_IP(i) & """ MAC=""00:00:00:0E:00:" & (Host_Nr + i).ToString("X2") & """/>"
    End Function

    ''' <summary>Output lines of the stand-in (its command log), read while the tests run.</summary>
    Public ReadOnly Stand_In_Log As New Concurrent.ConcurrentQueue(Of String)

    Public Function Start_Stand_In(IP As String, Model As String, ID As Integer, Name As String) As Process
        Dim Exe = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Program_Under_Test).Assembly.CodeBase).LocalPath), "RenbelixStandIn.exe")
        Dim psi As New ProcessStartInfo("mono", """" & Exe & """ " & IP & " " & Model & " " & ID & " """ & Name & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
        Dim p = Process.Start(psi)
        ' vstest under Mono skips ProcessExit: the id goes to the file .ci/run names, which ends these stand-ins after the run.
        File.AppendAllText(If(Environment.GetEnvironmentVariable("LANREVIO_STAND_IN_PIDS"), Path.Combine(Settings_Folder, "stand-in.pids")), p.Id & vbLf)
        AddHandler p.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Stand_In_Log.Enqueue(IP & " " & e.Data)
        p.BeginOutputReadLine()
        Threading.Thread.Sleep(1500)
        Return p
    End Function
End Module

<CollectionDefinition("UI", DisableParallelization:=True)>
Public Class UI_Collection
End Class

''' <summary>The "Exit" collection ends the program, so it runs after all others.</summary>
Public Class Exit_Last
    Implements ITestCollectionOrderer
    Public Function OrderTestCollections(Collections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return Collections.OrderBy(Function(c) c.DisplayName.EndsWith("Exit"))
    End Function
End Class
