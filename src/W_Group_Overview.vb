' Paints an overview of every device listed in GC.DGV_RENBELIX_List, showing its inputs and
' channels as rows of On/Off and value cells taken from group preset 0, with routing lines drawn
' between the input and channel columns. Input and channel names can be edited in text boxes laid
' over the rows. Refreshes are requested through flags, and Call_From_Timer__SW_Group_Overview
' later turns them into repaints, so drawing happens on a later tick rather than during the
' request. A refresh with labels disposes the old text boxes and sets Add_Labels; the next OnPaint
' then creates one box per input and channel at the positions it computes and records it in Names
' in device order. Clicking B_Store_Names writes the edited texts into A_HID.RENBELIX_Status and
' stores them per device.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class W_Group_Overview
    Inherits LANREVIO.MyForm
    ''' <summary>
    ''' Characters accepted by TB_KeyPress in the name boxes; any other typed key except backspace
    ''' is discarded.
    ''' </summary>
    Const Vorgabe As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ-=!$%&/_*+'#;:,.|@ 1234567890()[]{}\´`"""

    ''' <summary>
    ''' One editable name box: which device (status index), whether it is an input or a channel, its
    ''' 1-based number, the name when created, the last stored name, and the box's rectangle and
    ''' control.
    ''' </summary>
    Structure Names_S
        Dim RENBELIXNr As Integer
        Dim IoC As A_Communication.IoC_te
        Dim IoC_Nr As A_Communication.IoC_Nr_te
        Dim Name As String
        Dim Name_origin As String
        Dim R As Rectangle
        Dim TB As MyTextBox_IoC_Names
    End Structure

    ''' <summary>
    ''' Set by Refresh_SW_Group_Overview and consumed by the timer call, which then invalidates the
    ''' form.
    ''' </summary>
    Public Refresh_SW_Group_Overview_F As Boolean

    ''' <summary>
    ''' Layout sizes in pixels, reassigned at the start of every OnPaint, so values set elsewhere
    ''' are overwritten before use.
    ''' </summary>
    Dim W_OnOff As Integer
    Dim H_Element As Integer
    Dim H_Element_2 As Integer
    Dim W_Delay As Integer
    Dim W_Gain As Integer
    Dim W_Filter As Integer
    Dim W_Limiter As Integer
    Dim W_EQ As Integer
    Dim W_Volume As Integer
    Dim W_IoC_Name As Integer

    ''' <summary>
    ''' Filled by OnPaint in paint order, so all entries for one device sit next to each other;
    ''' Label_to_RENBELIX depends on this grouping.
    ''' </summary>
    Dim Names As New List(Of Names_S)

    Public P_Container_Group_Overview As Group_Control_Container

    ''' <summary>
    ''' While True, the next OnPaint creates a text box for every input and channel it draws; it is
    ''' reset after a complete paint.
    ''' </summary>
    Dim Add_Labels As Boolean
    ''' <summary>
    ''' Set by Set_Refresh_Flag; the timer only acts on it when no plain repaint is pending.
    ''' </summary>
    Dim Flag_Overview_after_Change_Graph As Boolean


#Region "Init"
    Sub New()
        ' This code is required by the designer.
        InitializeComponent()
        IoC = A_Communication.IoC_te.e_Ch
        My_Form_Header_State = True
        My_Form_Header_Color = A_Colors.Dark_Header_Color_DarkBlue
        My_Form_Header_Heigth = 25
        My_Button_Pin_is_Visible = False
        My_Form_Header_Text = "Group Control Overview"
        My_Button_Close_is_Visible = True
        My_Form_Header_State = True
        My_Form_Header_Text_Align = ContentAlignment.MiddleCenter
        Me.Width = 1310
        Me.Height = 800
        Me.TopMost = True
        Me.DoubleBuffered = True
        Me.BackColor = A_Colors.Dark_48_Button_Back_Enabled
        Me.MyForm_Size = Size()

    End Sub

    ''' <summary>
    ''' When the form is hidden, for example by its close button, the TS_Show_Overview check on GC
    ''' is cleared so it matches the form's visibility.
    ''' </summary>
    Private Sub SW_Group_Overview_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then GC.TS_Show_Overview.Checked = Me.Visible
    End Sub

    Private Sub SW_Group_Overview_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If L_Dock Then Position_Window()
    End Sub

#End Region

#Region "Initial Overview"

    Public Overrides Sub Mouse_left_me()
    End Sub

    Public Overrides Sub Mouse_entered_me()
    End Sub

    ''' <summary>
    ''' Shows the form docked to F only while TS_Show_Overview is checked and GC is visible, then
    ''' requests a refresh that both recollects presets and rebuilds the name boxes; otherwise the
    ''' form is hidden.
    ''' </summary>
    Public Sub Handle_Overview(F As Form)
        My_Dock_Form = F

        If GC.TS_Show_Overview.Checked And GC.Visible Then
            My_Button_Close_is_Visible = True
            Dock_Down_Left()
            Me.Show(False)
            Refresh_SW_Group_Overview(True, True)
        Else
            Me.Hide()
        End If
    End Sub

#End Region

#Region "ReadNames of Labels from Overview in RENBELIX"

    ''' <summary>
    ''' Starts a label rebuild: the old boxes are disposed, which also removes them from the form,
    ''' and Names is emptied. The boxes are created by the next OnPaint. The store button stays
    ''' disabled because new boxes start equal to their original names.
    ''' </summary>
    Private Sub Label_Start_Add()
        Label_Dispose_All()
        Add_Labels = True
        Names.Clear()
        B_Store_Names.My_Enabled = False
    End Sub

    ''' <summary>
    ''' Copies every box's text into the device status arrays at index IoC_Nr - 1, so input 1 goes
    ''' to Names_Input(0). Flash storage runs once per device when the device number changes. For
    ''' example, with devices 0,0,1,1, device 0 is stored on reaching the third entry and device 1
    ''' after the loop.
    ''' </summary>
    Private Sub Label_to_RENBELIX()
        Dim D As Integer
        If Names.Count > 0 Then
            D = Names.Item(0).RENBELIXNr
            For Each N In Names
                If N.RENBELIXNr <> D Then
                    A_User_Flash.User_Flash_Store_Input_and_Channel_Names(D)
                End If
                D = N.RENBELIXNr
                If N.RENBELIXNr > -1 Then
                    Select Case N.IoC
                        Case A_Communication.IoC_te.e_In
                            A_HID.RENBELIX_Status(N.RENBELIXNr).Names_Input(N.IoC_Nr - 1) = N.TB.Text
                        Case A_Communication.IoC_te.e_Ch
                            A_HID.RENBELIX_Status(N.RENBELIXNr).Names_Channel(N.IoC_Nr - 1) = N.TB.Text
                    End Select
                End If
            Next
            ' The last device in the list is not followed by a change of number, so it is stored
            ' here.
            If D <> -1 Then A_User_Flash.User_Flash_Store_Input_and_Channel_Names(D)
            ' Marks the stored texts as the new originals, which disables the store button again,
            ' and then notifies the group members and the other overview.
            Label_Read_Name_Origin()
            W_Group_Control_Funktionen.Call_Members_Changed()
            RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
        End If
    End Sub

    Private Sub Label_Dispose_All()
        For Each N In Names
            If Not IsNothing(N.TB) Then N.TB.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Names_S is a structure, so each element is copied out, changed and written back by index.
    ''' Changing the For Each variable would leave the list unchanged.
    ''' </summary>
    Private Sub Label_Read_Name_Origin()
        For i = 0 To Names.Count - 1
            Dim N As Names_S = Names(i)
            N.Name_origin = N.TB.Text
            Names(i) = N
        Next
        B_Store_Names.My_Enabled = False
    End Sub

    ''' <summary>
    ''' Enables the store button if at least one box differs from the name it was created with or
    ''' last stored.
    ''' </summary>
    Private Sub Label_Check_Name_Modified()
        Dim b As Boolean
        For Each N In Names
            If N.Name_origin <> N.TB.Text Then b = True
        Next
        B_Store_Names.My_Enabled = b
    End Sub

    ''' <summary>
    ''' Requests a full refresh, including preset collection, to be done later from the timer call.
    ''' </summary>
    Public Sub Set_Refresh_Flag()
        Flag_Overview_after_Change_Graph = True
    End Sub

    ''' <summary>
    ''' Does nothing while the form is hidden, so requests made then are lost; Handle_Overview
    ''' refreshes again on showing. Painting is deferred to the timer call through
    ''' Refresh_SW_Group_Overview_F.
    ''' </summary>
    Public Sub Refresh_SW_Group_Overview(Optional with_Collect As Boolean = True, Optional with_Label As Boolean = False)
        If Me.Visible = False Then Exit Sub

        If with_Collect Then W_Group_Setup_Funktionen.Collect_Group_Presets(0, 0, False)
        Refresh_SW_Group_Overview_F = True
        If with_Label Then Label_Start_Add()
    End Sub

    ''' <summary>
    ''' A pending repaint takes priority. A pending graph change calls Refresh_SW_Group_Overview,
    ''' which only sets the repaint flag, so that change is painted one tick later.
    ''' </summary>
    Public Sub Call_From_Timer__SW_Group_Overview()
        If Refresh_SW_Group_Overview_F Then
            Refresh_SW_Group_Overview_F = False
            Me.Invalidate()
        Else
            If Flag_Overview_after_Change_Graph Then
                Flag_Overview_after_Change_Graph = False
                Refresh_SW_Group_Overview()
            End If
        End If
    End Sub

    Sub TB_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Setting Handled suppresses the character, so only characters in Vorgabe and backspace
        ' reach the box.
        If Not Vorgabe.Contains(CStr(e.KeyChar)) And CStr(e.KeyChar) <> vbBack Then e.Handled = True
    End Sub

    Sub TB_KeyUp(sender As Object, e As EventArgs)
        Label_Check_Name_Modified()
    End Sub

    ''' <summary>
    ''' Creates a borderless, centred text box over the name cell and adds it to the form. Its
    ''' control name combines the two-digit device number, the IoC value and the number, for example
    ''' "03_" then the IoC value then "_2". The structure copy given to .Names is taken before the
    ''' caller assigns its TB field.
    ''' </summary>
    Private Function Add_Label(N As Names_S) As TextBox
        Dim L As MyTextBox_IoC_Names
        L = New MyTextBox_IoC_Names
        With L
            .Size = New Size(N.R.Width, H_Element)
            .Location = New Point(N.R.X, N.R.Y)
            .Name = N.RENBELIXNr.ToString("D2") & "_" & N.IoC & "_" & N.IoC_Nr
            .Text = N.Name
            .TextAlign = HorizontalAlignment.Center
            .BorderStyle = System.Windows.Forms.BorderStyle.None
            .BackColor = A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over
            ' Names are limited to 19 characters.
            .MaxLength = 19
            .ForeColor = A_Colors.Dark_220
            .Names = N
        End With
        Me.Controls.Add(L)
        AddHandler L.KeyPress, AddressOf TB_KeyPress
        AddHandler L.KeyUp, AddressOf TB_KeyUp
        Return L
    End Function

#End Region


    ''' <summary>
    ''' Lays out and paints the whole overview top to bottom, using YY as a running vertical
    ''' position and Loc_xx as a running horizontal one. Most Draw_ helpers move Loc_xx past the
    ''' cell they draw. The form height is then set to the painted content.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

        Try
            Dim RENBELIX_List_Count As Integer = W_Group_Control_Presets.G_RENBELIX_List_Rows_Count
            Dim RENBELIXNr_Setup As Integer
            Dim RENBELIXNr_RENBELIX_List As Integer
            Dim NameIn As String
            Dim NameCh As String
            Dim y_DSClist As Integer

            Dim ONOFF_Is_Started As Boolean

            ' Content starts below the header, a gap and the store button.
            Dim YY As Integer = My_Form_Header_Heigth + A_Colors.G_Distance_L + B_Store_Names.Height

            W_OnOff = 30
            H_Element = 30
            H_Element_2 = 15
            W_Delay = 60
            W_Filter = 70
            W_Limiter = 60
            W_EQ = 80
            W_Volume = 60
            W_Gain = 60
            W_IoC_Name = 100

            Dim Loc_xx As Integer

            Loc_xx = A_Colors.G_Distance
            Dim r_Tip As New Rectangle(Loc_xx, YY, 1310 - 2 * A_Colors.G_Distance, 22)
            Using B As New SolidBrush(A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over)
                e.Graphics.FillRectangle(B, r_Tip)
            End Using
            ' Each Draw_Text advances Loc_xx by its width plus G_Distance, so the headings line up
            ' with the cells the loops below draw with the same widths.
            Draw_Text(e.Graphics, "Input", Loc_xx, YY - 5, W_IoC_Name + A_Colors.G_Distance + A_Colors.G_Distance_S)
            Draw_Text(e.Graphics, "Volume", Loc_xx, YY - 5, W_Volume)

            Loc_xx = Loc_xx + A_Colors.G_Distance
            Draw_Text(e.Graphics, "Delay", Loc_xx, YY - 5, W_OnOff + W_Delay)
            Draw_Text(e.Graphics, "PEQ", Loc_xx, YY - 5, W_OnOff + W_EQ)

            Loc_xx = Loc_xx + A_Colors.G_Distance
            Draw_Text(e.Graphics, "Routing", Loc_xx, YY - 5, 100)
            Draw_Text(e.Graphics, "Gain/Phase", Loc_xx, YY - 5, W_OnOff + W_Gain)
            Draw_Text(e.Graphics, "HPF", Loc_xx, YY - 5, W_OnOff + W_Filter)
            Draw_Text(e.Graphics, "LPF", Loc_xx, YY - 5, W_OnOff + W_Filter)
            Draw_Text(e.Graphics, "PEQ", Loc_xx, YY - 5, W_OnOff + W_EQ)
            Draw_Text(e.Graphics, "Limiter", Loc_xx, YY - 5, W_OnOff + W_Limiter)
            Draw_Text(e.Graphics, "Delay", Loc_xx, YY - 5, W_OnOff + W_Delay)
            Draw_Text(e.Graphics, "Channel", Loc_xx, YY - 5, W_IoC_Name)

            YY = YY + A_Colors.G_Distance_L + 22

            ' Rows are read from the grid on GC; a row whose device number is -1 is skipped and
            ' takes no vertical space.
            For y_DSClist = 0 To RENBELIX_List_Count - 1
                Loc_xx = A_Colors.G_Distance

                Dim NrIn As Integer = CInt(GC.DGV_RENBELIX_List.Rows(y_DSClist).Cells("C_RENBELIX_List_NrIn").Value)
                Dim NrCh As Integer = CInt(GC.DGV_RENBELIX_List.Rows(y_DSClist).Cells("C_RENBELIX_List_NrCh").Value)
                RENBELIXNr_RENBELIX_List = CInt(GC.DGV_RENBELIX_List.Rows(y_DSClist).Cells("C_RENBELIX_List_Nr").Value)

                Dim MAC_Short As String = GC.DGV_RENBELIX_List.Rows(y_DSClist).Cells("C_RENBELIX_List_MAC_Short").Value
                ' Maps the device to its preset index by MAC. Presets are looked up with
                ' RENBELIXNr_Setup, while status and names use RENBELIXNr_RENBELIX_List.
                RENBELIXNr_Setup = W_Group_Setup_Funktionen.Get_RENBELIX_List_Nr_from_MAC_Short(MAC_Short, RENBELIXNr_RENBELIX_List)

                ' Each device block has a 22-pixel title bar; its rows begin 40 pixels lower.
                If RENBELIXNr_RENBELIX_List > -1 Then
                    Loc_xx = A_Colors.G_Distance_L
                    Dim Loc_xx_Start As Integer = Loc_xx
                    With A_HID.RENBELIX_Status(RENBELIXNr_RENBELIX_List)
                        Dim Headline As String = .RENBELIX_ID & " - " & .RENBELIX_Name
                        Dim r_Head As New Rectangle(Loc_xx, YY, 1310 - 2 * A_Colors.G_Distance_L, 22)
                        Using B As New SolidBrush(A_Colors.Dark_59_Button_Back_Enabled_Mouse_Over)
                            e.Graphics.FillRectangle(B, r_Head)
                        End Using
                        TextRenderer.DrawText(e.Graphics, Headline, A_Filterkurven.Font_12_Deselected, r_Head, A_Colors.Dark_220, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                    End With
                    YY = YY + 40
                    Dim YY_Start As Integer = YY

                    ' Input y_I is drawn at YY + (y_I - 1) * (H_Element + G_Distance), which
                    ' matches the spacing Draw_Routing_Ch uses for its line ends.
                    For y_I = 1 To NrIn
                        Loc_xx = Loc_xx_Start

                        If RENBELIXNr_RENBELIX_List > -1 Then
                            NameIn = A_HID.RENBELIX_Status(RENBELIXNr_RENBELIX_List).Names_Input(y_I - 1)
                        Else
                            NameIn = ""
                        End If
                        ' Box positions come from this paint pass, so they are only correct for
                        ' the layout at the time of the rebuild.
                        If Add_Labels Then
                            Dim N As New Names_S
                            N = Nothing
                            N.R = New Rectangle(Loc_xx, YY_Start + 7, W_IoC_Name, H_Element)
                            N.RENBELIXNr = RENBELIXNr_RENBELIX_List
                            N.IoC = A_Communication.IoC_te.e_In
                            N.IoC_Nr = y_I
                            N.Name = NameIn
                            N.Name_origin = NameIn
                            N.TB = Add_Label(N)
                            Names.Add(N)
                        End If
                        Loc_xx = Loc_xx + W_IoC_Name + A_Colors.G_Distance_S
                        Draw_Line_In(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).In(y_I), Loc_xx, YY_Start)

                        Loc_xx = Loc_xx + A_Colors.G_Distance
                        ' A mute value of exactly 1 draws the volume cell in Color_Mute; volumes
                        ' at or below -100 dB read "Off", and others are formatted like "-12.0
                        ' dB".
                        ONOFF_Is_Started = CBool(W_Group_Control_Funktionen.RENBELIX_In_Mute_dB(RENBELIXNr_RENBELIX_List, y_I) = 1)
                        Draw_OnOff(e.Graphics, ONOFF_Is_Started, IIf(W_Group_Control_Funktionen.RENBELIX_In_Volume_dB(RENBELIXNr_RENBELIX_List, y_I) <= -100, "Off", W_Group_Control_Funktionen.RENBELIX_In_Volume_dB(RENBELIXNr_RENBELIX_List, y_I).ToString("0.0 dB")), A_Colors.Color_Mute, Loc_xx, YY_Start, W_Volume, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).In(y_I).Input_is_used)

                        Draw_Delay_In(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).In(y_I), Loc_xx, YY_Start)
                        Draw_EQ_In(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).In(y_I), Loc_xx, YY_Start)

                        YY_Start = YY_Start + H_Element + A_Colors.G_Distance
                    Next
                    ' Inputs and channels share the same top row, so YY_Start is reset to YY and
                    ' the block's end is the lower of the two columns.
                    Dim YY_In_End As Integer = YY_Start
                    YY_Start = YY
                    ' The routing column starts where the last input row's cells ended. With no
                    ' inputs, it starts at the device's left margin.
                    Draw_Routing_Ch(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup), Loc_xx, YY_Start)
                    Loc_xx_Start = Loc_xx

                    For y_O = 1 To NrCh
                        Loc_xx = Loc_xx_Start
                        Draw_Line_Ch(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).Ch(y_O), Loc_xx, YY_Start)

                        Loc_xx = Loc_xx + A_Colors.G_Distance
                        Draw_Gain_Mute_Phase(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).Ch(y_O), Loc_xx, YY_Start)
                        ' Filter sets 7 and then 6 are drawn in that order, under the HPF and LPF
                        ' headings.
                        Draw_Filter(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).Ch(y_O), Loc_xx, YY_Start, 7)
                        Draw_Filter(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).Ch(y_O), Loc_xx, YY_Start, 6)
                        Draw_EQ_Ch(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).Ch(y_O), Loc_xx, YY_Start)
                        Draw_Limiter_Ch(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).Ch(y_O), Loc_xx, YY_Start)
                        ' With one channel or fewer the delay cell is omitted, but Loc_xx still
                        ' advances by the width Draw_Element would use, so the name column stays
                        ' aligned.
                        If A_HID.RENBELIX_Status(RENBELIXNr_RENBELIX_List).NrOfCh > 1 Then
                            Draw_Delay_Ch(e.Graphics, W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(RENBELIXNr_Setup).Ch(y_O), Loc_xx, YY_Start)
                        Else
                            Loc_xx = Loc_xx + W_OnOff + W_Delay + A_Colors.G_Distance
                        End If

                        If RENBELIXNr_RENBELIX_List > -1 Then
                            NameCh = A_HID.RENBELIX_Status(RENBELIXNr_RENBELIX_List).Names_Channel(y_O - 1)
                        Else
                            NameCh = ""
                        End If

                        Loc_xx = Loc_xx + A_Colors.G_Distance_S
                        If Add_Labels Then
                            Dim N As Names_S
                            N = Nothing
                            N.R = New Rectangle(Loc_xx, YY_Start + 7, W_IoC_Name, H_Element)
                            N.RENBELIXNr = RENBELIXNr_RENBELIX_List
                            N.IoC = A_Communication.IoC_te.e_Ch
                            N.IoC_Nr = y_O
                            N.Name = NameCh
                            N.Name_origin = NameCh
                            N.TB = Add_Label(N)
                            Names.Add(N)
                        End If
                        Loc_xx = Loc_xx + W_IoC_Name + A_Colors.G_Distance
                        YY_Start = YY_Start + H_Element + A_Colors.G_Distance
                    Next

                    ' The next device starts below the taller of its input and channel columns.
                    YY = Math.Max(YY_Start, YY_In_End) + A_Colors.G_Distance_L
                End If
            Next

            ' Boxes are created only once per rebuild. If the height change alters the size, the
            ' form is invalidated again to repaint at the new size.
            Add_Labels = False
            Me.Width = 1310
            Me.Height = YY + 1
            If MyForm_Size <> Me.Size Then
                MyForm_Size = Me.Size
                Invalidate()
            End If
        Catch ex As Exception
            ' If painting fails while boxes are being created, the partial set is removed.
            ' Add_Labels stays True, so the next paint tries again with a fresh list.
            If Add_Labels Then
                Label_Dispose_All()
                Names.Clear()
            End If
        End Try
    End Sub


#Region "Draw"

    ''' <summary>
    ''' Draws one line per set routing bit from the input row at X1 to the channel row 100 pixels to
    ''' the right. Bit i - 1 of a channel's Routing means input i feeds it; for example, Routing 5
    ''' (binary 101) links inputs 1 and 3.
    ''' </summary>
    Private Sub Draw_Routing_Ch(G As Graphics, Preset As A_FilterRoutines.S_Preset, ByRef Loc_xx As Integer, Loc_YY As Integer)

        Dim Pen_On As New Pen(A_Colors.Dark_100)
        Pen_On.DashStyle = Drawing2D.DashStyle.Solid
        Pen_On.Width = 2

        Dim Pen_CS As New Pen(A_Colors.Dark_169_BorderColor)
        Pen_CS.DashStyle = Drawing2D.DashStyle.Solid
        Pen_CS.Width = 2

        Dim is_used As Boolean

        Dim Routing As Integer
        Dim NrCh As Integer = Preset.NrofCh
        Dim NrIn As Integer = Preset.NrofIn

        Dim X1 As Integer = Loc_xx
        Dim X2 As Integer = X1 + 100

        Dim Y_Start As Integer = Loc_YY + H_Element_2

        For Current_Channel = 1 To NrCh
            is_used = Preset.Ch(Current_Channel).Channel_is_used

            Routing = Preset.Ch(Current_Channel).Routing
            For Current_In = 1 To NrIn
                If (Routing And (1 << (Current_In - 1))) > 0 Then
                    ' Horizontal links (same input and channel number) are drawn without
                    ' anti-aliasing; sloped ones are smoothed.
                    G.SmoothingMode = IIf(Current_In = Current_Channel, SmoothingMode.Default, SmoothingMode.AntiAlias)
                    G.DrawLine(IIf(is_used, Pen_CS, Pen_On), X1, Y_Start + (Current_In - 1) * (H_Element + A_Colors.G_Distance), X2, Y_Start + (Current_Channel - 1) * (H_Element + A_Colors.G_Distance))
                End If
            Next
        Next
        ' The routing column is a fixed 100 pixels wide, matching the "Routing" heading.
        Loc_xx = Loc_xx + 100
        G.SmoothingMode = SmoothingMode.Default
        Pen_On.Dispose()
        Pen_CS.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the horizontal guide line through the middle of an input row (H_Element_2 is half of
    ''' H_Element), long enough to span the volume, delay and EQ cells. Loc_xx is not changed.
    ''' </summary>
    Private Sub Draw_Line_In(G As Graphics, Input As A_FilterRoutines.S_Input, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim C As Color = IIf(Input.Input_is_used, A_Colors.Dark_169_BorderColor, A_Colors.Dark_100)
        Dim Pen_On As New Pen(C)
        Pen_On.DashStyle = Drawing2D.DashStyle.Solid
        Pen_On.Width = 2
        Dim X As Integer = Loc_xx + W_Volume + A_Colors.G_Distance + 2 * A_Colors.G_Distance_L + 2 * W_OnOff + W_Delay + W_EQ
        G.DrawLine(Pen_On, Loc_xx, Loc_YY + H_Element_2, X, Loc_YY + H_Element_2)
        Pen_On.Dispose()


    End Sub

    ''' <summary>
    ''' Same guide line for a channel row, spanning the gain, two filter, EQ, limiter and delay
    ''' cells.
    ''' </summary>
    Private Sub Draw_Line_Ch(G As Graphics, Channel As A_FilterRoutines.S_Channel, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim C As Color = IIf(Channel.Channel_is_used, A_Colors.Dark_169_BorderColor, A_Colors.Dark_100)
        Dim Pen_On As New Pen(C)
        Pen_On.DashStyle = Drawing2D.DashStyle.Solid
        Pen_On.Width = 2
        Dim X As Integer = Loc_xx + 5 * A_Colors.G_Distance + A_Colors.G_Distance_L + 6 * W_OnOff + W_Delay + W_EQ + W_Filter * 2 + W_Limiter + W_Gain
        G.DrawLine(Pen_On, Loc_xx, Loc_YY + H_Element_2, X, Loc_YY + H_Element_2)
        Pen_On.Dispose()
    End Sub

    ''' <summary>
    ''' Turns the delay into a distance at 0.343 m per ms. For example, 2 ms is 0.686 m, shown as
    ''' "68.6 cm"; 8 ms is 2.744 m, shown as "2.74 m"; and 20 ms is 6.86 m, shown as "6.9 m".
    ''' </summary>
    Private Sub Draw_Delay_In(G As Graphics, Input As A_FilterRoutines.S_Input, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim OnOff As Boolean = Input.Delay.Delay_OnOff
        Dim Text As String
        Dim F As Single = CSng(Input.Delay.ms_Value * 0.343)
        If F < 1 Then
            Text = (F * 100).ToString("0.# cm")
        ElseIf F <= 3.43 Then
            Text = F.ToString("0.## m")
        Else
            Text = F.ToString("0.# m")
        End If

        Draw_Element(G, OnOff, A_Communication.IoC_te.e_In, Text, Loc_xx, Loc_YY, W_Delay, True)
    End Sub

    ''' <summary>
    ''' Same conversion as for inputs, but the formats always keep at least one decimal, so 2 ms
    ''' reads "68.6 cm" and 5 m reads "5 m".
    ''' </summary>
    Private Sub Draw_Delay_Ch(G As Graphics, Channel As A_FilterRoutines.S_Channel, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim OnOff As Boolean = Channel.Delay.Delay_OnOff
        Dim Text As String
        Dim F As Single = CSng(Channel.Delay.ms_Value * 0.343)
        If F < 1 Then
            Text = (F * 100).ToString("0.0 cm")
        ElseIf F <= 3.43 Then
            Text = F.ToString("0.0# m")
        Else
            Text = F.ToString("0.# m")
        End If
        Draw_Element(G, OnOff, A_Communication.IoC_te.e_Ch, Text, Loc_xx, Loc_YY, W_Delay, True)

    End Sub

    Private Sub Draw_Limiter_Ch(G As Graphics, Channel As A_FilterRoutines.S_Channel, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim OnOff As Boolean = Channel.Limiter.Limiter_OnOff
        ' The value is rounded to one decimal and trailing zeros are dropped, so -3.26 reads "-3.3
        ' dB" and -3.04 reads "-3 dB".
        Dim Text As String = (System.Math.Round(Channel.Limiter.Threshold__dB, 1)).ToString("0.#") + " dB"
        Draw_Element(G, OnOff, A_Communication.IoC_te.e_Ch, Text, Loc_xx, Loc_YY, W_Limiter, True)
    End Sub

    ''' <summary>
    ''' Lists the seven input bands as their number when on or "_" when off; with bands 1 and 3 on,
    ''' the text is "1 _ 3 _ _ _ _ ".
    ''' </summary>
    Private Sub Draw_EQ_In(G As Graphics, Input As A_FilterRoutines.S_Input, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim OnOff As Boolean = Input.EQ_Bank_OnOff
        Dim Text As String = ""
        For i = 1 To 7
            Text &= IIf(Input.Filter_Set(i).Filter_OnOff, i, "_") & " "
        Next
        Draw_Element(G, OnOff, A_Communication.IoC_te.e_In, Text, Loc_xx, Loc_YY, W_EQ, True)
    End Sub

    ''' <summary>
    ''' Channels show five bands in the same form as the input EQ.
    ''' </summary>
    Private Sub Draw_EQ_Ch(G As Graphics, Channel As A_FilterRoutines.S_Channel, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim OnOff As Boolean = Channel.EQ_Bank_OnOff
        Dim Text As String = ""
        For i = 1 To 5
            Text &= IIf(Channel.Filter_Set(i).Filter_OnOff, i, "_") & " "
        Next
        Draw_Element(G, OnOff, A_Communication.IoC_te.e_Ch, Text, Loc_xx, Loc_YY, W_EQ, True)
    End Sub


    ''' <summary>
    ''' The switch is drawn On when Channel_OnOff is False. A set phase adds a "P " prefix, for
    ''' example "P -3.0 dB". This is the only channel cell that greys out when the channel is
    ''' unused.
    ''' </summary>
    Private Sub Draw_Gain_Mute_Phase(G As Graphics, Channel As A_FilterRoutines.S_Channel, ByRef Loc_xx As Integer, Loc_YY As Integer)
        Dim OnOff As Boolean = Not Channel.Channel_OnOff
        Dim Text As String = IIf(Channel.Channel_Phase, "P ", "")
        Text += Channel.Channel__Gain.ToString("0.0 dB")
        Draw_Element(G, OnOff, A_Communication.IoC_te.e_Ch, Text, Loc_xx, Loc_YY, W_Gain, Channel.Channel_is_used)
    End Sub

    ''' <summary>
    ''' Cell text has two lines: filter type and slope looked up by index, then the rounded corner
    ''' frequency with thousands grouping, for example 1234.6 becoming "1,235 Hz".
    ''' </summary>
    Private Sub Draw_Filter(G As Graphics, Channel As A_FilterRoutines.S_Channel, ByRef Loc_xx As Integer, Loc_YY As Integer, FiNr As Integer)
        Dim OnOff As Boolean = Channel.Filter_Set(FiNr).Filter_OnOff
        Dim Text As String
        Dim FC As Single = CSng(Channel.Filter_Set(FiNr).Fc____Single)
        Dim Type As String = A_Filterkurven.FilterEQ_Names_2(Channel.Filter_Set(FiNr).Type___Index)

        Dim Slope As String = A_Filterkurven.Slope_Names_2(Channel.Filter_Set(FiNr).Slope__Index)
        Text = Type + " " + Slope + ControlChars.NewLine + Math.Round(FC).ToString("#,###") + " Hz"


        Draw_Element(G, OnOff, A_Communication.IoC_te.e_Ch, Text, Loc_xx, Loc_YY, W_Filter, True)

    End Sub

    ''' <summary>
    ''' Draws centred text in a box H_Element tall and advances Left by the width plus G_Distance;
    ''' Top is not changed.
    ''' </summary>
    Private Sub Draw_Text(G As Graphics, ByVal text As String, ByRef Left As Integer, ByRef Top As Integer, _width As Integer, Optional is_used As Boolean = True)
        Dim R As New Rectangle(Left, Top, _width, H_Element)
        TextRenderer.DrawText(G, text, Font_12_Deselected, R, IIf(is_used, A_Colors.Dark_220, A_Colors.Dark_130), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Left = Left + _width + A_Colors.G_Distance
    End Sub

    ''' <summary>
    ''' Draws a W_OnOff-wide switch box, then a value box of _width separated by a vertical line.
    ''' The switch is goldenrod for inputs and olive drab for channels, and dark when unused. The
    ''' value box is bright only when the element is both on and used. Left advances by W_OnOff +
    ''' _width + G_Distance in total.
    ''' </summary>
    Private Sub Draw_Element(G As Graphics, OnOff As Boolean, IoC As A_Communication.IoC_te, ByVal text As String, ByRef Left As Integer, ByRef Top As Integer, _width As Integer, Optional is_used As Boolean = True)
        Dim R = New Rectangle(Left, Top, W_OnOff, H_Element)
        Dim ON_Color As Color = IIf(IoC = A_Communication.IoC_te.e_In, A_Colors.Color_Goldenrod2, A_Colors.Color_OliveDrab)
        ON_Color = IIf(is_used, ON_Color, A_Colors.Dark_70)

        Select Case OnOff
            Case False
                Using B As New SolidBrush(A_Colors.Dark_70)
                    G.FillRectangle(B, R)
                End Using
                TextRenderer.DrawText(G, "Off", Font_12_Deselected, R, A_Colors.Dark_130, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Case True
                Using B As New SolidBrush(ON_Color)
                    G.FillRectangle(B, R)
                End Using
                TextRenderer.DrawText(G, "On", Font_12_Deselected, R, IIf(is_used, A_Colors.Dark_220, A_Colors.Dark_130), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Select

        Left = Left + W_OnOff
        Dim r_2 = New Rectangle(Left, Top, _width, H_Element)
        Select Case OnOff And is_used
            Case False
                Using B As New SolidBrush(A_Colors.Dark_70)
                    G.FillRectangle(B, r_2)
                End Using
            Case True
                Using B As New SolidBrush(A_Colors.Dark_130)
                    G.FillRectangle(B, r_2)
                End Using
        End Select
        TextRenderer.DrawText(G, text, Font_12_Deselected, r_2, IIf(OnOff And is_used, A_Colors.Dark_220, A_Colors.Dark_130), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)

        ON_Color = IIf(OnOff And is_used, A_Colors.Dark_220, A_Colors.Dark_150_Button_Fore_Disabled)
        Using P As New Pen(ON_Color)
            G.DrawLine(P, Left, Top, Left, Top + H_Element - 1)
        End Using
        Left = Left + _width + A_Colors.G_Distance

    End Sub

    ''' <summary>
    ''' Single box whose fill shows the switch state. It advances by G_Distance_L, unlike
    ''' Draw_Element's G_Distance, which is part of the width Draw_Line_In covers.
    ''' </summary>
    Private Sub Draw_OnOff(G As Graphics, OnOff As Boolean, text As String, C As Color, ByRef Left As Integer, ByRef Top As Integer, _width As Integer, Optional is_used As Boolean = True)
        Dim R As New Rectangle(Left, Top, _width, H_Element)
        If text = "111.0 dB" Then
            text = "0.0 dB"
        End If
        Select Case OnOff
            Case False
                Using B As New SolidBrush(IIf(is_used, A_Colors.Dark_130, A_Colors.Dark_70))
                    G.FillRectangle(B, R)
                End Using
                TextRenderer.DrawText(G, text, Font_12_Deselected, R, IIf(is_used, A_Colors.Dark_220, A_Colors.Dark_130), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Case True
                Using B As New SolidBrush(IIf(is_used, C, A_Colors.Dark_70))
                    G.FillRectangle(B, R)
                End Using
                TextRenderer.DrawText(G, text, Font_12_Deselected, R, IIf(is_used, A_Colors.Dark_220, A_Colors.Dark_130), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Select
        Left = Left + _width + A_Colors.G_Distance_L
    End Sub

    Private Sub Draw_Element_Body(G As Graphics, type As Integer, OnOff As Boolean, ByRef Left As Integer, ByRef Top As Integer)

    End Sub

#End Region


    ''' <summary>
    ''' Docks the form to GC as soon as it loads, before Handle_Overview assigns a dock form.
    ''' </summary>
    Private Sub W_Group_Overview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.My_Dock_Form = GC
    End Sub


    ''' <summary>
    ''' Writes all edited names to the devices and storage, even those that were not changed.
    ''' </summary>
    Private Sub B_Store_Names_Click(sender As Object, e As EventArgs) Handles B_Store_Names.Click
        Label_to_RENBELIX()
    End Sub
End Class
