''' <summary>
''' Shows a grid of radio-style buttons, one per preset slot, that load a stored group preset when
''' clicked. The constructor builds C_Max_Nr_of_Presets buttons named by zero-padded index, all
''' sharing MyBut00_Click, which turns the name back into a 1-based preset number and asks
''' W_Group_Control_Presets to load it. Set_Preset_Names rebuilds every caption from the preset
''' names in W_Group_Control_Presets and the fading time held by the Volume_Speed control, and
''' enables only named slots. Size_Changed fits the buttons into as many full columns and rows as
''' the size allows and hides the rest, while Execute_Controls_Command refreshes captions and the
''' checked slot when broadcast commands arrive.
''' </summary>
Public Class Group_Control_Quick_Access
    Inherits Group_Control_Base

    Private RB_QuickAccess() As MyRadioButton
    Public Label_Text_before_Load As String = "1"
    Public Size_before_Load As Integer = 20

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try


            Volumina_ID = Volumina_ID_e.Quick_Access
            Exclude_Red_Frame = True

            Min_Width = 125
            Min_Height = 75

            Me.Width = 465
            Me.Height = 75

            Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled
            Header_BackColor = A_Colors.Dark_48_Button_Back_Enabled

            ' Button index i stands for preset number i + 1, since presets are numbered from 1
            ' throughout.
            ReDim RB_QuickAccess(C_Max_Nr_of_Presets - 1)
            For i = 0 To C_Max_Nr_of_Presets - 1
                RB_QuickAccess(i) = New MyRadioButton
                ' The two-digit suffix ("But00", "But07") is what MyBut00_Click parses to find the
                ' preset, so the name format must stay two digits.
                RB_QuickAccess(i).Name = "But" & i.ToString("D2")
                RB_QuickAccess(i).My_Text = "User " & CStr(i + 1) & vbNewLine & "-empty-"
                RB_QuickAccess(i).Size = New Size(80, 55)
                RB_QuickAccess(i).Appearance = Appearance.Button
                RB_QuickAccess(i).FlatStyle = FlatStyle.Flat
                RB_QuickAccess(i).FlatAppearance.BorderSize = 0
                RB_QuickAccess(i).My_Checked_BackColor = A_Colors.Dark_130
                RB_QuickAccess(i).ForeColor = A_Colors.Dark_220
                RB_QuickAccess(i).BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
                ' Buttons start disabled and only become clickable once Set_Preset_Names finds a
                ' name for their preset.
                RB_QuickAccess(i).Enabled = False
                A_Colors.Dark_MyRadioButton(RB_QuickAccess(i))
                AddHandler RB_QuickAccess(i).Click, AddressOf MyBut00_Click
                Me.Controls.Add(RB_QuickAccess(i))
            Next
            ' A nonzero preset number counts as True here, so the button for the current 1-based
            ' preset starts checked, while 0 leaves all buttons unchecked.
            If G_Group_Volumina_Nr Then RB_QuickAccess(G_Group_Volumina_Nr - 1).Checked = True
            Set_Preset_Names()
            L_Group_Nr.Visible = False
            L_Header = ""

            Size_Type = Size_Type_e.both

        Catch ex As Exception

        End Try

    End Sub

    Public Overrides Sub Execute_Controls_Command()
        MyBase.Execute_Controls_Command()

        ' VB cases do not fall through, so the empty cases for store, load and mute deliberately
        ' do nothing in this control.
        Select Case G_Controls_Command
            Case G_Controls_Command_e.e_Store_Preset
            Case G_Controls_Command_e.e_Load_Preset
            Case G_Controls_Command_e.e_Handle_Mute_after_Click
            Case G_Controls_Command_e.e_Element_added
                Set_Preset_Names()

            Case G_Controls_Command_e.e_Set_Quick_Access_Preset_Names
                Set_Preset_Names()
                ' With no active preset (0) nothing is checked; otherwise the button for that
                ' preset is checked and enabled.
                If G_Group_Volumina_Nr > 0 Then
                    RB_QuickAccess(W_Group_Control_Presets.G_Group_Volumina_Nr - 1).Checked = True
                    RB_QuickAccess(W_Group_Control_Presets.G_Group_Volumina_Nr - 1).Enabled = True
                End If


            Case G_Controls_Command_e.e_Handle_Protect
                PB_Resize.Visible = Not G_Protected
            Case G_Controls_Command_e.e_clear_Preset
                Set_Preset_Names()
                ' Unchecks the active preset's button only if it is currently checked, after the
                ' captions have been rebuilt.
                If W_Group_Control_Presets.G_Group_Volumina_Nr > 0 AndAlso RB_QuickAccess(W_Group_Control_Presets.G_Group_Volumina_Nr - 1).Checked Then
                    RB_QuickAccess(W_Group_Control_Presets.G_Group_Volumina_Nr - 1).Checked = False
                End If


        End Select

    End Sub

    Public Overrides Sub GC_On_activated()

    End Sub

    Public Overrides Sub Call_from_Timer()
        MyBase.Call_from_Timer()
    End Sub

    Private Sub Wheel(ByVal val As Integer)

    End Sub

    Public Sub MyBut00_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Preset As Integer

        ' Takes the last two characters of the button name, for example "But07" gives 7, and adds
        ' 1 to get preset 8.
        Preset = CDbl(Microsoft.VisualBasic.Right(sender.name, 2)) + 1

        W_Group_Control_Presets.Load_Group_Volumina(Preset)
        ' Captions are rebuilt after loading, so names and speeds reflect the newly loaded preset.
        Set_Preset_Names()

    End Sub

    Private Sub Group_Control_User_Label_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        Wheel(e.Delta)
    End Sub

    Public Overrides Sub Refresh_Group_Nr()
        MyBase.Refresh_Group_Nr()

    End Sub

    Public Overrides Sub Size_Changed(S As Size)

        Dim TopFrom As Integer = 10
        Dim BorderSize As Integer = 5
        ' Leaves 10 px on each side plus 15 px of margin; at the default width of 465 this leaves
        ' 430 px for buttons.
        Dim Width As Integer = S.Width - 10 - 10 - 15
        Dim Height As Integer = S.Height - TopFrom
        Dim BW As Integer = RB_QuickAccess(0).Size.Width
        Dim BH As Integer = RB_QuickAccess(0).Size.Height
        Dim Nr_Col As Integer
        Dim Nr_Row As Integer
        Dim X As Integer
        Dim Y As Integer
        Dim I As Integer
        Dim I_Row As Integer
        Dim I_Col As Integer

        ' Only whole button cells of size plus 5 px gap count: 430 \ 85 gives 5 columns, and a
        ' height of 75 gives 65 \ 60, so 1 row.
        Nr_Col = Width \ (BW + BorderSize)
        Nr_Row = Height \ (BH + BorderSize)

        For I_Col = 0 To Nr_Col - 1
            X = I_Col * (BW + BorderSize) + 10
            For I_Row = 0 To Nr_Row - 1
                Y = I_Row * (BH + BorderSize) + TopFrom
                ' Buttons are numbered row by row, so in a 5 x 1 grid buttons 0–4 sit at X = 10,
                ' 95, 180, 265, 350 and Y = 10.
                I = I_Row * Nr_Col + I_Col
                If I < C_Max_Nr_of_Presets Then
                    RB_QuickAccess(I).Location = New Point(X, Y)
                    RB_QuickAccess(I).Visible = True

                End If
            Next
        Next
        ' After the loops I_Col equals Nr_Col and I_Row equals Nr_Row, so their product is the
        ' number of grid cells; every button from there on is hidden.
        For I = I_Col * I_Row To C_Max_Nr_of_Presets - 1
            RB_QuickAccess(I).Visible = False

        Next
        Set_Root_Size(S)
        MyBase.Size_Changed(S)
        Debug.WriteLine(S)

    End Sub
    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        MyBase.OnPaint(e)


    End Sub

    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()

    End Sub

    Private Sub Set_Preset_Names()

        Dim Speed_String As String
        ' The speed control may be absent (Nothing), in which case captions are built without a
        ' speed line.
        Dim Volume_Speed_Object As Group_Control_Volume_Speed = W_Group_Control_Funktionen.Return_Group_Control_Volume_Speed()

        For i = 0 To C_Max_Nr_of_Presets - 1
            If Not IsNothing(Volume_Speed_Object) Then
                ' Volume_Speed is indexed by the 1-based preset number, so button i reads slot i +
                ' 1.
                Speed_String = " (" & Volume_Speed_Object.Volume_Speed(i + 1) & " sec)"
            End If
            If W_Group_Control_Presets.G_Group_Volumina_Name(i + 1) <> "" Then
                ' Speed_String starts as Nothing, which VB treats as equal to "", so without a
                ' speed control the short two-line caption is used.
                If Speed_String = "" Then
                    RB_QuickAccess(i).My_Text = CStr(i + 1) & vbNewLine & W_Group_Control_Presets.G_Group_Volumina_Name(i + 1)
                Else
                    RB_QuickAccess(i).My_Text = CStr(i + 1) & vbNewLine & W_Group_Control_Presets.G_Group_Volumina_Name(i + 1) & vbNewLine & Speed_String

                End If
                RB_QuickAccess(i).Enabled = True
            Else
                If Speed_String = "" Then
                    RB_QuickAccess(i).My_Text = CStr(i + 1) & vbNewLine & "-empty-"
                Else
                    RB_QuickAccess(i).My_Text = CStr(i + 1) & vbNewLine & "-empty-" & vbNewLine
                End If
                ' Slots without a name stay disabled, so clicking can only load presets that have
                ' been stored.
                RB_QuickAccess(i).Enabled = False

            End If
            ' Set_Color is called for every button after its text and Enabled state change.
            RB_QuickAccess(i).Set_Color()
        Next


    End Sub

    Public Overrides Sub Me_Load()
        ' Runs the grid layout once with the current size so the buttons get positions and
        ' visibility on load.
        Size_Changed(Me.Size)
    End Sub
End Class
