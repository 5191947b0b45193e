' Holds the main window's global flags, fonts and shared arrays, sets up menu renderers and an
' application message filter when built, and lays out its controls whenever the window is resized.
' A Resize event reaches Main_Resize(Size), which snaps the size to a 10-pixel grid and clamps it
' to MinimumSize. When the result differs from Current_Size, it places the title buttons, the
' right-hand control column, the graph, the volume panel and the overview, and then calls
' Main_Locate_Resize to centre the header labels. DoNotFire blocks re-entry while Me.Size is
' assigned, and Check_Resize clears Current_Size to force full layout passes. The registry helpers
' write the installed .NET Framework versions to the console.
Imports System.Threading.Thread
Imports Microsoft.Win32
Partial Public Class RC1
    Inherits System.Windows.Forms.Form

    Friend WithEvents B_Network_2 As MyButton
    Friend WithEvents Menu_RENBELIX_Generator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UC_Overview1 As UserC_Overview
    Friend WithEvents UC_Graph1 As UserC_Graph
    Friend WithEvents UC_Volume1 As UserC_Volume
    Friend WithEvents Menu_RENBELIX_UserSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Factory_FactorySettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Factory_ProgramSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CB_std_Dock As LANREVIO.MyCheckBox_std
    Friend WithEvents Menu_Utilities_InverseScrollDirection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents B_Maximize_Reduce_Main As LANREVIO.MyButton_focus
    Friend WithEvents CB_std_MasterMute_Volume As MyCheckBox_std
    Friend WithEvents Menu_Utilities_Activate_Manufacturer_Edition As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents Menu_Utilities_Start_With_Group_Control As ToolStripMenuItem
    Friend WithEvents Menu_Go_to_Group_Control As ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Menu_Utilities_Activate_Group_Control As ToolStripMenuItem
    Friend WithEvents PB_Symbol As PictureBox
    Friend WithEvents CB_std_RV_OnOff As MyCheckBox_std
    Friend WithEvents Ctrl_FilterParameter As MyFilterForm
    Friend WithEvents PB_Logo As MyPictureBox_focus

    Public CopyRight As String = "Copyright: Example Ltd, Jane Doe, Main Street 1, 12345 Sampletown, GERMANY"
    Public CopyRight_Byte() As Byte = {67, 111, 112, 121, 114, 105, 103, 104, 116, 58, 32, 69, 120, 97, 109, 112, 108, 101, 32, 76, 116, 100, 44, 32, 74, 97, 110, 101, 32, 68, 111, 101, 44, 32, 77, 97, 105, 110, 32, 83, 116, 114, 101, 101, 116, 32, 49, 44, 32, 49, 50, 51, 52, 53, 32, 83, 97, 109, 112, 108, 101, 116, 111, 119, 110, 44, 32, 71, 69, 82, 77, 65, 78, 89}

    Public Do_Fire_in_View_CheckChanged As Boolean = False

    ''' <summary>
    ''' The selected and deselected fonts differ only in weight, both 11 pixels high, so switching
    ''' between them does not change a control's height.
    ''' </summary>
    Private ChFont_selected As New System.Drawing.Font("Segoe UI", 11, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
    Private ChFont_deselected As New System.Drawing.Font("Segoe UI", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)

    Private NewFunctionForTeldaRio_EQ As Boolean = True
    Private NewFunctionForTeldaRio_Bessel As Boolean = True
    Public NewFunctionForTeldaRio_InputRouting As Boolean = True


    Public FW_version_1D As Boolean = False
    Public FW_version_1E As Boolean = True
    Public FW_version_1F As Boolean = True
    Public FW_version_1x As Boolean = False
    Public Debug_Write_FunctionNames As Boolean = False
    Public G_Manufacturer_Edition_F As Boolean = False
    Public G_Group_Control_Edition_F As Boolean = False

    Public G_activate_Auto_Random_MAC As Int32 = 2
    Public G_GROUP_Version As Boolean = True

    Public G_Input_Volume As Boolean = True
    Public G_RENBELIX11_pure_Delay_with_single_Preset As Boolean = True
    Public G_Supplier_ID_F As Boolean = True

    Public G_EVAL_Version As Boolean = False
    Public G_LAN_Version As Boolean = False
    Public G_RC1_UDP_Server As Boolean = False
    Public G_RC1_TCP_Server As Boolean = False
    Public Bootloader_Converter_can_be_selected As Boolean = False
    Public Wizard_OnOff As Byte = 0

    Public TEST_PhaseOn As Byte = 0
    Public G_Level_Indicator_F As Boolean = True
    Public G_Factory_Presets_F As Boolean = True
    Public H_Status As Integer = 25

    ''' <summary>
    ''' Pixel gap used by Main_Resize between the stacked and adjacent controls of the right-hand
    ''' column.
    ''' </summary>
    Public Distance_Buttons As Integer = 10

    Public Timer1_Intervals() As Integer = {100, 75, 50}
    ''' <summary>
    ''' Indexed by a filter type number; indices 0, 2 and 4 hold empty strings, so those numbers
    ''' produce no label.
    ''' </summary>
    Public FilterType() As String = {"", "BW", "", "LW", "", "Bell", "Shelv Lo 6dB", "Shelv Lo 12dB", "Shelv Hi 6dB", "Shelv Hi 12dB", "Notch", "Allpass 180", "Allpass 360", "VariQ Lo", "VariQ Hi"}
    Public Filter_Selected As New System.Drawing.Font("Segoe UI", 11, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
    Public Filter_Deselected As New System.Drawing.Font("Segoe UI", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)

    ''' <summary>
    ''' VB array bounds are upper indices, so each of these arrays has 21 slots, 0 to 20.
    ''' </summary>
    Public MyHandle(20) As IntPtr
    Public My_Form(20) As System.Windows.Forms.Form


    Public Timer1_State As Boolean = True
    ''' <summary>
    ''' Upper bound 1024 gives a 1025-byte buffer.
    ''' </summary>
    Public hid_large_buf(1024) As Byte

    Public OffSet As Point = Point.Empty

    ''' <summary>
    ''' Current_Size is the last laid-out (rounded) size; Min_Size and Me_Loc keep the normal size and
    ''' place while maximized. DoNotFire stops Main_Resize while it sets Me.Size itself.
    ''' </summary>
    Private Current_Size As Size
    Private Min_Size As Size
    Private Me_Loc As Point
    Private DoNotFire As Boolean
    ''' <summary>
    ''' False until the first Main_Resize call, which then forces the window to Normal state once.
    ''' </summary>
    Private after_boot As Boolean


    ''' <summary>
    ''' Any exception raised during setup is rethrown unchanged, with its original stack trace.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            MenuStrip1.Renderer = New A_MyRenderer(New MyColorTable())
            MenuStrip2.Renderer = New A_MyRenderer(New MyColorTable())
            ' Mono gives a drop-down its owner's renderer only when it is made, before the line above
            For Each Item As ToolStripMenuItem In MenuStrip1.Items : Item.DropDown.Renderer = MenuStrip1.Renderer : Next
            A_Colors.Init_Color_Sceme()
            ' The filter is added application-wide, so it sees messages before they are dispatched
            ' to any form of the application.
            Dim Message_Filter As New myFilter()
            Application.AddMessageFilter(Message_Filter)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs on Load, after the constructor has already applied the general colour scheme.
        A_Colors.Init_Color_Main()
    End Sub


    ''' <summary>
    ''' Uses labels inside UC_Volume1, so it can only run after InitializeComponent has created that
    ''' control.
    ''' </summary>
    Private Sub SetToolTip()
        ToolTipMain.SetToolTip(TB_dBScale, "changes the 'dB' resolution of the chart")
        ToolTipMain.SetToolTip(L_dBScale, "changes the 'dB' resolution of the chart")
        ToolTipMain.SetToolTip(CB_std_Sum_Channels, "Shows the Sum of the Channels with the same selected Input")
        ToolTipMain.SetToolTip(UC_Volume1.L_Ch_Clip, "Channel Clip: Channel signal to DAC is bigger than 0 dBFS")
        ToolTipMain.SetToolTip(UC_Volume1.L_In_Clip, "Input Clip: Input signal from ADC is bigger than 0 dBFS")

    End Sub


    ''' <summary>
    ''' Thresholds are tested from highest to lowest, so the first match gives the newest lower
    ''' bound: 379893 returns "4.5.2 or later", 378500 returns "4.5.1 or later", and anything under
    ''' 378389 falls through to the last return.
    ''' </summary>
    Private Shared Function CheckFor45DotVersion(releaseKey As Integer) As String

        If releaseKey >= 393295 Then
            Return "4.6 or later"
        End If
        If releaseKey >= 379893 Then
            Return "4.5.2 or later"
        End If
        If releaseKey >= 378675 Then
            Return "4.5.1 or later"
        End If
        If releaseKey >= 378389 Then
            Return "4.5 or later"
        End If
        ' This line should never execute. A non-null release key should mean
        ' that 4.5 or later is installed.
        Return "No 4.5 or later version detected"

    End Function
    ''' <summary>
    ''' An empty machine name makes OpenRemoteBaseKey open the local machine's hive. Only subkeys
    ''' whose names start with "v" are inspected.
    ''' </summary>
    Private Shared Sub GetVersionFromRegistry()
        ' Opens the registry key for the .NET Framework entry.
        Using ndpKey As RegistryKey = Microsoft.Win32.RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "").OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\")
            Dim Sub_Keys() As String = ndpKey.GetSubKeyNames
            For Each Sub_Key_Name As String In Sub_Keys

                If Sub_Key_Name.StartsWith("v") Then

                    Using Sub_Key_Sing As Microsoft.Win32.RegistryKey = ndpKey.OpenSubKey(Sub_Key_Name)

                    ' The "" defaults turn missing values into empty strings, so the comparisons
                    ' below never see Nothing.
                    Dim Version As String = CStr(Sub_Key_Sing.GetValue("Version", ""))
                    Dim SP As String = Sub_Key_Sing.GetValue("SP", "").ToString
                    Dim Install As String = Sub_Key_Sing.GetValue("Install", "").ToString
                    If Install = "" Then
                        'no install info, must be later.
                        Console.WriteLine(Sub_Key_Name & "  " & Version)
                    Else
                        ' An entry marked installed but without an SP value prints nothing at this
                        ' level.
                        If (Not (SP = "")) AndAlso Install = "1" Then
                            Console.WriteLine(Sub_Key_Name & "  " & Version & "  SP" & SP)
                        End If
                    End If
                    ' A version found directly on the "v" key ends the work for that key. Only
                    ' keys without one are searched one level deeper.
                    If Version <> "" Then
                        Continue For
                    End If

                    For Each SubSub_Key_Name As String In Sub_Key_Sing.GetSubKeyNames()
                        Using Sub_Key_Sub As RegistryKey = Sub_Key_Sing.OpenSubKey(SubSub_Key_Name)
                        ' SP is only overwritten when the child has a Version, so otherwise it
                        ' keeps the value read from the parent or from an earlier sibling.
                        Version = CStr(Sub_Key_Sub.GetValue("Version", ""))
                        If Version <> "" Then
                            SP = Sub_Key_Sub.GetValue("SP", "").ToString
                        End If
                        Install = Sub_Key_Sub.GetValue("Install", "").ToString
                        If Install = "" Then
                            'no install info, must be later.
                            Console.WriteLine(Sub_Key_Name & "  " & Version)
                        Else
                            If (Not (SP = "")) AndAlso Install = "1" Then
                                Console.WriteLine("  " & SubSub_Key_Name & "  " & Version & "  SP" & SP)
                            ElseIf Install = "1" Then
                                Console.WriteLine("  " & SubSub_Key_Name & "  " & Version)
                            End If

                        End If
                        End Using

                    Next
                    End Using


                End If
            Next
        End Using
    End Sub


    ''' <summary>
    ''' Must run after Main_Resize has placed UC_Graph1, because the edition label is positioned
    ''' from the graph's top-left corner.
    ''' </summary>
    Public Sub Main_Locate_Resize()

        ' The header is sized to its measured text so the centring below uses the real text width,
        ' with L_RC1 butted against its left edge and L_Version against its right.
        L_Header.Size = System.Windows.Forms.TextRenderer.MeasureText(L_Header.Text, L_Header.Font)

        L_Header.Left = A_Colors.Get_X_Center(L_Header, Me)

        L_RC1.Left = L_Header.Left - L_RC1.Size.Width
        L_Version.Left = L_Header.Left + L_Header.Size.Width
        ' Measuring with " *" appended reserves room for that marker, so adding it later does not
        ' change the centred width.
        L_ProjectName.Size = System.Windows.Forms.TextRenderer.MeasureText(L_ProjectName.Text & " *", L_ProjectName.Font)
        L_ProjectName.Left = A_Colors.Get_X_Center(L_ProjectName, Me)
        L_ManufacturerEdition.Location = New Point(UC_Graph1.Left + 2, UC_Graph1.Top - L_ManufacturerEdition.Height)
        L_Beta.Location = New Point(A_Colors.Get_X(L_ManufacturerEdition), L_ManufacturerEdition.Top)

    End Sub
    ''' <summary>
    ''' The size is snapped down to a multiple of 10 before the minimum is applied, so the clamp
    ''' always wins. With a minimum width of 900, a request for 893 becomes 890 and then 900.
    ''' </summary>
    Public Sub Main_Resize(ByVal New_Size As System.Drawing.Size)
        If Not after_boot Then
            Me.WindowState = FormWindowState.Normal
            after_boot = True
        End If
        If Me.WindowState <> FormWindowState.Minimized Then

            New_Size.Width = Math.Truncate(New_Size.Width / 10) * 10
            New_Size.Height = Math.Truncate(New_Size.Height / 10) * 10

            If New_Size.Width < Me.MinimumSize.Width Then New_Size.Width = Me.MinimumSize.Width
            If New_Size.Height < Me.MinimumSize.Height Then New_Size.Height = Me.MinimumSize.Height

            'The size has changed, we must make shure, the menue will be maximized to the new size


            Dim Y As Integer = UC_Graph1.Top
            ' Layout runs only when the snapped size is new. Otherwise the window is set back to
            ' the last snapped size, and assigning an unchanged Size raises no further Resize.
            If Current_Size <> New_Size Then
                ' Assigning Me.Size raises Resize again; the flag makes the event handler skip
                ' that nested call.
                DoNotFire = True

                Me.Size = New_Size
                Me.Current_Size = New_Size
                DoNotFire = False


                ' The overview is centred horizontally and pinned to the bottom, G_Distance_L
                ' above the status strip.
                UC_Overview1.Location = New Point(A_Colors.Get_X_Center(UC_Overview1, Me), Me.Size.Height - SS_Status_Strip.Height - A_Colors.G_Distance_L - UC_Overview1.Size.Height)
                ' Based on the graph height before this pass resizes the graph, capped at 600: a
                ' 700-pixel graph gives 600, a 500-pixel graph gives 470.
                Dim New_Ch_Chart_Height As Integer = UC_Graph1.Height - 30
                If New_Ch_Chart_Height > 600 Then New_Ch_Chart_Height = 600
                ' The close, maximize and minimize buttons are laid right to left from 1 pixel
                ' inside the top-right corner.
                B_Close_Main.Location = New Point(Me.Width - B_Close_Main.Width - 1, 1)
                B_Maximize_Reduce_Main.Location = New Point(B_Close_Main.Location.X - B_Maximize_Reduce_Main.Width, B_Close_Main.Location.Y)
                B_Minimize_Main.Location = New Point(B_Maximize_Reduce_Main.Location.X - B_Minimize_Main.Width, B_Close_Main.Location.Y)

                'Top Down

                'Right Down
                Dim New_Width_VU As Integer = UC_Volume1.Size.Width
                Dim New_Width_R_Buttons As Integer = B_Network_2.Width
                ' Example: a volume panel 200 wide with 60-wide buttons gives 200 - 60 - 10 = 130.
                ' On a 1280-wide window with a G_Distance_L of 10, RV_OnOff starts at 1140 and
                ' RC_OnOff at 1140 - 70 = 1070.
                Dim New_Width_1_C As Integer = New_Width_VU - New_Width_R_Buttons - Distance_Buttons
                Dim New_Ch_X As Integer = Me.Width - New_Width_1_C - A_Colors.G_Distance_L
                CB_std_RV_OnOff.Size = New Size(New_Width_1_C, 40)
                CB_std_RV_OnOff.Location = New Point(New_Ch_X, Y)
                New_Ch_X = New_Ch_X - (New_Width_R_Buttons + Distance_Buttons)
                CB_std_RC_OnOff.Size = New Size(New_Width_R_Buttons, 40)
                CB_std_RC_OnOff.Location = New Point(New_Ch_X, Y)

                New_Ch_X = New_Ch_X - (B_Network_2.Width + Distance_Buttons)
                ' The network button sits directly above RC_OnOff, sharing its left edge.
                B_Network_2.Left = CB_std_RC_OnOff.Left
                B_Network_2.Top = CB_std_RC_OnOff.Top - B_Network_2.Height - Distance_Buttons

                New_Ch_X = New_Ch_X - (CB_std_MasterMute_Volume.Width + Distance_Buttons)
                ' Both mute check boxes share one spot, to the left of the network button and on
                ' its row.
                CB_std_MasterMute_Volume.Location = New Point((B_Network_2.Left - CB_std_MasterMute_Volume.Width - Distance_Buttons), B_Network_2.Top)
                CB_std_MasterMute.Location = CB_std_MasterMute_Volume.Location

                CB_std_RC_Direction.Size = New Size(New_Width_R_Buttons, 20)

                ' Placed Distance_Buttons below the y that A_Colors.Get_Y returns for RC_OnOff.
                CB_std_RC_Direction.Location = New Point(CB_std_RC_OnOff.Location.X, A_Colors.Get_Y(CB_std_RC_OnOff) + Distance_Buttons)
                ' The graph fills the width left of the right-hand column and the height between
                ' its own top and the overview. Its chart is then recalculated for the new size.
                UC_Graph1.Size = New Size(CB_std_RC_OnOff.Left - UC_Graph1.Left - Distance_Buttons, Me.Height - SS_Status_Strip.Height - A_Colors.G_Distance_L - UC_Overview1.Height - A_Colors.G_Distance_L - UC_Graph1.Top)
                UC_Graph1.Chart_Resize_and_Get_Fc_Pixel()

                UC_Volume1.Location = New Point(CB_std_RC_OnOff.Location.X, A_Colors.Get_Y(CB_std_RC_Direction) + Distance_Buttons)
                ' The volume panel gets the capped height computed from the graph before it was
                ' resized.
                UC_Volume1.Size = New Size(New_Width_VU, New_Ch_Chart_Height)
                W_RC1_Funktionen.Main_Location_changed()
                UC_Volume1.Resize_Me()


                ' Header centring runs last, once the final width is known.
                Main_Locate_Resize()
                Me.Invalidate()

            Else
                Me.Size = Current_Size
            End If

        End If
    End Sub

    ''' <summary>
    ''' The graph takes the height the overview leaves, so a model change lays the window out again;
    ''' twice, as the level panel takes its height from the graph height the run before left.
    ''' </summary>
    Public Sub Check_Resize()
        For i = 1 To 2
            ' An empty size can never equal a snapped size, so the comparison in Main_Resize
            ' always starts a full layout.
            Current_Size = Size.Empty
            ' This goes through the event-handler overload, so the DoNotFire and Enable_Resize
            ' checks still apply.
            Main_Resize(Me, EventArgs.Empty)
        Next
    End Sub


    Private Sub Main_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub


    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' And evaluates both operands; layout happens only when the resize did not come from
        ' Main_Resize itself and W_RC1_Funktionen allows it.
        If DoNotFire = False And W_RC1_Funktionen.Enable_Resize Then
            Me.Main_Resize(Me.Size)


        End If

    End Sub
    ''' <summary>
    ''' The base call raises the Resize event, which is what runs the Main_Resize handler.
    ''' </summary>
    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)

    End Sub

End Class
