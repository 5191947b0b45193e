' Paints the overview control's signal-flow background and manages a translucent "link window"
' highlight drawn over it. OnPaint hands everything to Paint_Background, which draws from back to
' front: input and channel lines with junction dots, routing and source lines, crossover boxes,
' and finally the link-window fill. The link window is held in LinkWindowRT1_new and
' LinkWindowRT2_new, where an X of 0 means "no rectangle". Me_Invalidate_New moves the highlight
' and repaints the affected areas, and ChangeLinkWindowState clears it. Timer1_Tick calls
' ChangeLinkWindowState once the mouse has left the highlighted area. The remaining public helpers
' set the text, check state and enabled state of MyButton and MyCheckBox controls from on/off,
' delay, filter and limiter values.
Imports System.Drawing.Drawing2D

Partial Public Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents B_Volume_In_08 As MyButton
    ''' <summary>
    ''' Source selector buttons for inputs 1 to 8. The Left edge of B_Source_In_01 fixes where the
    ''' source-selection segment ends in both Paint_Background and Draw_Input_Source.
    ''' </summary>
    Friend WithEvents B_Source_In_01 As MyButton
    Friend WithEvents B_Source_In_02 As MyButton
    Friend WithEvents B_Source_In_03 As MyButton
    Friend WithEvents B_Source_In_04 As MyButton
    Friend WithEvents B_Source_In_05 As MyButton
    Friend WithEvents B_Source_In_06 As MyButton
    Friend WithEvents B_Source_In_07 As MyButton
    Friend WithEvents B_Source_In_08 As MyButton

    ''' <summary>
    ''' Sets the refresh flag from status. The with-refresh flag is only ever set to True here, so a
    ''' False argument leaves its earlier value in place.
    ''' </summary>
    Public Sub Set_G_Refresh_Overview_F(status As Boolean, with_refresh As Boolean)
        G_Refresh_Overview_F = status
        If with_refresh Then
            Refresh_Overview_with_Refresh_F = with_refresh
        End If
    End Sub



    ''' <summary>
    ''' Does its work only on every third tick, by counting Timer_Cnt up to 3 and resetting it to 0.
    ''' On those ticks it hides the link window when the mouse is outside the relevant rectangle or
    ''' rectangles and KeepLinkWindow_MouseInGraph is not set, then runs the mouse-move handler's
    ''' timer work.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer_Cnt += 1
        If Timer_Cnt = 3 Then
            Timer_Cnt = 0


            ' The hit tests use the stored rectangles in client coordinates. An empty rectangle
            ' has zero width and never contains the mouse, so an absent second rectangle always
            ' counts as outside.
            Dim LinkWindowRT1_MouseInside = LinkWindowRT1_new.Contains(PointToClient(MousePosition))
            Dim LinkWindowRT2_MouseInside = LinkWindowRT2_new.Contains(PointToClient(MousePosition))

            ' für das Window oben in der Graphic
            If G_XOVER_is_active_F Then
                ' With a positive G_FxLink_ChA the highlight can consist of two rectangles, so it
                ' stays open while the mouse is in either one. Otherwise only the first rectangle
                ' is tested.
                If G_FxLink_ChA > 0 Then
                    ' für ein Sub Example 3-Wege Boxen
                    If Not LinkWindowRT1_MouseInside And Not LinkWindowRT2_MouseInside And
                        LinkWindowVisible And Not KeepLinkWindow_MouseInGraph Then
                        ChangeLinkWindowState(False)
                    End If

                Else  ' ein Sub vorhanden 
                    If Not LinkWindowRT1_MouseInside And LinkWindowVisible And Not KeepLinkWindow_MouseInGraph Then
                        ChangeLinkWindowState(False)
                    End If
                End If

                ' kein Sub aktiviert 
            Else

                If LinkWindowVisible Then
                    If Not LinkWindowRT1_MouseInside And LinkWindowVisible And Not KeepLinkWindow_MouseInGraph Then
                        ChangeLinkWindowState(False)
                    End If
                End If
            End If
            A_MouseMove_Handler.Timer_Handler()

        End If
    End Sub

    ''' <summary>
    ''' Invalidates nothing when X is 0 or negative, so the empty rectangle used for "no link
    ''' window" triggers no repaint.
    ''' </summary>
    Private Sub Me_Invalidate_Sub(ByRef Rect As Rectangle, sender As String)
        If Rect.X > 0 Then
            Invalidate(Rect)
        End If
    End Sub

    ''' <summary>
    ''' When Rect1 differs from the stored first rectangle, it invalidates both old areas so their
    ''' fill is erased. It then stores the new pair and invalidates the new areas, so
    ''' DrawLinkWindow_Background fills them on the next paint. Only Rect1 is compared, so a call
    ''' that changes just Rect2 keeps the stored pair. Passing Nothing stores empty rectangles,
    ''' which clears the highlight.
    ''' </summary>
    Private Sub Me_Invalidate_New(Rect1 As Rectangle, Optional Rect2 As Rectangle = Nothing, Optional sender As String = "")

        If Not LinkWindowRT1_new = Rect1 Then

            If Not LinkWindowRT1_new.X = 0 Then
                Me_Invalidate_Sub(LinkWindowRT1_new, sender & " A old")
            End If

            If Not LinkWindowRT2_new.X = 0 Then
                Me_Invalidate_Sub(LinkWindowRT2_new, sender & " B old")
            End If


            ' The fields must be stored before the second invalidation pass, because that pass and
            ' the later paint read the fields, not the arguments.
            LinkWindowRT1_new = Rect1
            LinkWindowRT2_new = Rect2

            If Not LinkWindowRT1_new.X = 0 Then
                Me_Invalidate_Sub(LinkWindowRT1_new, sender & " A new")
            End If
            If Not LinkWindowRT2_new.X = 0 Then
                Me_Invalidate_Sub(LinkWindowRT2_new, sender & " B new")
            End If

            XXXYYY()
        End If

        ' This flag is set on every call, even when nothing changed.
        LinkWindowVisible = True
    End Sub


    ''' <summary>
    ''' Clears the keep flag, the remembered channel and filter numbers and the mouse IoC selection.
    ''' It then erases the highlight by passing empty rectangles to Me_Invalidate_New.
    ''' </summary>
    Public Sub ChangeLinkWindowState(state As Boolean)
        KeepLinkWindow_MouseInGraph = False
        OldChNr = 0
        OldFiNr = 0
        Mouse_IoC_Old = A_Communication.IoC_te.e_no_In_or_Ch
        Mouse_IoC_Nr = A_Communication.IoC_Nr_te.e_IoC_Nr_nothing

        Me_Invalidate_New(Nothing, Nothing, "ChangeLinkWindowState")
        ' This line must come after Me_Invalidate_New, which always sets LinkWindowVisible to
        ' True.
        LinkWindowVisible = False
        Element_Name = ""
    End Sub

    ''' <summary>
    ''' Fills the stored rectangles with Color_Link_128. The second rectangle is painted only in
    ''' crossover mode on a channel tab with a positive G_FxLink_ChA; every other state paints just
    ''' the first. A rectangle whose X is 0 is skipped.
    ''' </summary>
    Public Sub DrawLinkWindow_Background(e As Graphics)
        If G_XOVER_is_active_F And LinkWindow_TabType = IoC_te.e_Ch Then  ' 3-Wege
            If G_FxLink_ChA > 0 And LinkWindowRT1_new.X > 0 Then ' 3 Subs 
                e.FillRectangle(New SolidBrush(Color_Link_128), LinkWindowRT1_new)
                If LinkWindowRT2_new.X > 0 Then ' Invalidate Rectangle = SubA + SubB
                    e.FillRectangle(New SolidBrush(Color_Link_128), LinkWindowRT2_new)
                End If
            Else ' 2-Wege und 1 Sub 
                If LinkWindowRT1_new.X > 0 Then ' Invalidate Rectangle = SubA oder SubB oder beide
                    e.FillRectangle(New SolidBrush(Color_Link_128), LinkWindowRT1_new)
                End If
            End If
        Else
            If LinkWindowRT1_new.X > 0 Then ' Invalidate Rectangle = SubA oder SubB oder beide
                e.FillRectangle(New SolidBrush(Color_Link_128), LinkWindowRT1_new)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs only when at least one channel exists. It invalidates three regions: the input strip
    ''' between the mute and source buttons, the routing area from right of input EQ 1 down to the
    ''' last channel's routing button, and the crossover area from channel 1's HPF to the last
    ''' channel's LPF.
    ''' </summary>
    Public Sub Overview_Routing_Inval_idate()
        Dim R As New Rectangle
        Dim R_Routing = New Rectangle
        Dim R_XOver = New Rectangle

        If G_NrOfAvailableChannels > 0 Then

            XXXYYY()

            R.X = Get_X(In_MuteOnOff(1)) + 5
            R.Y = In_MuteOnOff(1).Top
            R.Width = In_Source(1).Left - R.X - 5
            R.Height = Get_Y(In_MuteOnOff(G_NrOfAvailableInputs))

            R_Routing.X = In_EQ(1).Location.X + In_EQ(1).Size.Width + 5
            R_Routing.Y = Ch_EQ(1).Location.Y
            R_Routing.Width = Ch_Routing(G_NrOfAvailableChannels).Location.X - R_Routing.X - 5
            R_Routing.Height = Ch_Routing(G_NrOfAvailableChannels).Location.Y - R_Routing.Y +
                Ch_Routing(G_NrOfAvailableChannels).Size.Height

            ' Uses the same geometry as Draw_Xover_Rect but is one pixel wider and taller.
            ' Graphics.DrawRectangle paints one pixel beyond width and height, so this region
            ' exactly covers the outline.
            R_XOver.X = Ch_HPFOnOff(1).Location.X - 5
            R_XOver.Y = Ch_HPFOnOff(1).Location.Y - 5
            R_XOver.Width = Ch_LPF(G_NrOfAvailableChannels).Location.X + Ch_LPF(G_NrOfAvailableChannels).Size.Width + 5 - R_XOver.X - 1 + 1
            R_XOver.Height = Ch_LPF(G_NrOfAvailableChannels).Location.Y + Ch_LPF(G_NrOfAvailableChannels).Size.Height + 3 - R_XOver.Y + 2

            Invalidate(R)
            Invalidate(R_Routing)
            Invalidate(R_XOver)
        End If
    End Sub


    Private Sub Draw_Line(G As Graphics, myPen As Pen, x_start As Integer, x_end As Integer, y_start As Integer, y_end As Integer)
        ' Horizontal lines are drawn without antialiasing so they stay a single crisp pixel row,
        ' while sloped lines are smoothed. The start point is shifted 2 px to the right.
        G.SmoothingMode = IIf(y_start = y_end, SmoothingMode.None, SmoothingMode.AntiAlias)
        G.DrawLine(myPen, x_start + 2, y_start, x_end, y_end)
    End Sub

    ''' <summary>
    ''' Inputs pair up as 1/2, 3/4 and so on. Odd input N takes Left from row N and Right from row
    ''' N+1; even input N takes Left from N-1 and Right from N. Each line runs from the chosen
    ''' source's delay-button centre to this input's centre, and Left_and_Right draws both. For
    ''' example, input 4 set to Left draws from In_Delay(3) to In_Delay(4).
    ''' </summary>
    Private Sub Draw_Input_Source(G As Graphics)
        Dim x_start As Integer = Get_X(B_MuteOnOff_In_01) + G_Distance
        Dim x_end As Integer = B_Source_In_01.Left - 2 * G_Distance
        Dim y_start As Integer
        Dim y_end As Integer
        Dim myPen_2 As New Pen(Color.DarkGray)

        myPen_2.DashStyle = DashStyle.Solid
        myPen_2.Width = Pen_Width

        For Input As Integer = 1 To G_NrOfAvailableInputs
            If (Input And 1) > 0 Then
                ' untere Input
                y_end = In_Delay(Input).Top + In_Delay(Input).Height / 2
                Select Case Preset(0).In(Input).Input_Source

                    Case Class_Source.Source_e.Left
                        y_start = In_Delay(Input + 0).Top + In_Delay(Input + 0).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                    Case Class_Source.Source_e.Right
                        y_start = In_Delay(Input + 1).Top + In_Delay(Input + 1).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                    Case Class_Source.Source_e.Left_and_Right
                        y_start = In_Delay(Input + 0).Top + In_Delay(Input + 0).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                        y_start = In_Delay(Input + 1).Top + In_Delay(Input + 1).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                End Select
            Else ' obere Input
                y_end = In_Delay(Input).Top + In_Delay(Input).Height / 2
                Select Case Preset(0).In(Input).Input_Source

                    Case Class_Source.Source_e.Left
                        y_start = In_Delay(Input - 1).Top + In_Delay(Input - 1).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                    Case Class_Source.Source_e.Right
                        y_start = In_Delay(Input + 0).Top + In_Delay(Input + 0).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                    Case Class_Source.Source_e.Left_and_Right
                        y_start = In_Delay(Input - 1).Top + In_Delay(Input - 1).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                        y_start = In_Delay(Input + 0).Top + In_Delay(Input + 0).Height / 2
                        Draw_Line(G, myPen_2, x_start, x_end, y_start, y_end)

                End Select
            End If
        Next

    End Sub


    Private Sub Draw_Routing(G As Graphics)
        Dim x_start As Integer
        Dim x_end As Integer
        Dim y_start As Integer
        Dim y_end As Integer
        Dim myPen_2 As New Pen(Color.DarkGray)

        DY_Top_Line = DY_Top + Me.B_Delay_In_01.Height / 2

        myPen_2.DashStyle = DashStyle.Solid
        myPen_2.Width = Pen_Width

        If Not G_Zone_Mixer Then
            For CH = 1 To G_NrOfAvailableChannels
                If Not IsNothing(Preset(0).Ch) Then

                    If RC1.NewFunctionForTeldaRio_InputRouting Then


                        ' And binds looser than the shift and the subtraction, so this keeps only
                        ' the bits of existing inputs. With 4 inputs the mask is (1 << 4) - 1 =
                        ' 15, and a Routing of &H35 becomes &H05, which draws lines from inputs 1
                        ' and 3.
                        Dim Routing As Byte = Preset(0).Ch(CH).Routing And (1 << G_NrOfAvailableInputs) - 1
                        ' With a single input the mask result is overridden, so input 1 is always
                        ' drawn as connected.
                        If G_NrOfAvailableInputs = 1 Then Routing = 1
                        x_start = Get_X(B_EQ_In_01) + G_Distance * 2
                        x_end = B_Routing_Ch_01.Left - 2 * G_Distance

                        ' Bit RI stands for the input on row RI, offset by In_Y_Offset. The line
                        ' ends on this channel's row; both kinds of row are spaced DY_Path apart
                        ' from DY_Top_Line.
                        For RI = 0 To 7
                            If (Routing And 1 << RI) Then
                                y_start = DY_Top_Line + RI * DY_Path + In_Y_Offset
                                y_end = DY_Top_Line + (CH - 1) * DY_Path
                                G.SmoothingMode = IIf(y_start = y_end, SmoothingMode.None, SmoothingMode.AntiAlias)
                                G.DrawLine(myPen_2, x_start + 2, y_start, x_end, y_end)
                            End If
                        Next


                    Else

                        ' In this branch Routing is taken as a zero-based input row index rather
                        ' than a bit mask. So exactly one line per channel is drawn, starting at
                        ' the fixed x position 329.
                        G.DrawLine(myPen_2, 329,
                            DY_Top_Line + Preset(0).Ch(CH).Routing * DY_Path + In_Y_Offset,
                            B_Routing_Ch_01.Location.X - 10,
                            DY_Top_Line + (CH - 1) * DY_Path)
                    End If

                End If

            Next CH
        End If

    End Sub

    Private Sub UC_Overview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub XXXYYY()
    End Sub

    ''' <summary>
    ''' Shades channels _from to _to inclusive with a translucent dark fill and outlines them in
    ''' black, or in Dark_130 in dark mode. The box runs from the first channel's HPF button to the
    ''' last channel's LPF button, padded by 5 px.
    ''' </summary>
    Private Sub Draw_Xover_Rect(G As Graphics, _from As Integer, _to As Integer)

        Dim R As New Rectangle
        R.X = Ch_HPFOnOff(_from).Location.X - 5
        R.Y = Ch_HPFOnOff(_from).Location.Y - 5
        R.Width = Ch_LPF(_to).Location.X + Ch_LPF(_to).Size.Width + 5 - R.X - 1
        R.Height = Ch_LPF(_to).Location.Y + Ch_LPF(_to).Size.Height + 3 - R.Y + 1
        G.FillRectangle(New SolidBrush(Color.FromArgb(32, 16, 16, 16)), R)
        Dim CC As Color = IIf(Is_Dark_Mode, Dark_130, Color.FromArgb(255, 0, 0, 0))
        G.DrawRectangle(New Pen(CC, 1), R)

    End Sub

    ''' <summary>
    ''' Draws a box around each run of at least two consecutive channels with equal Routing; single
    ''' channels get no box. For example, routings 1,1,2,3,3,3 give boxes for channels 1–2 and 4–6,
    ''' and channel 3 stays unboxed.
    ''' </summary>
    Private Sub Draw_XOver_Background(G As Graphics)

        Dim _from = 1

        ' Any exception ends the drawing silently, and boxes already drawn stay on screen.
        Try
            Dim _to As Integer
            For _to = 2 To G_NrOfAvailableChannels


                If Not Preset(0).Ch(_to).Routing = Preset(0).Ch(_from).Routing And (_to - _from > 1) Then

                    Draw_Xover_Rect(G, _from, _to - 1)
                    _from = _to

                ElseIf Not Preset(0).Ch(_to).Routing = Preset(0).Ch(_from).Routing Then

                    _from = _to
                End If
            Next _to

            ' After the loop, _to is one past G_NrOfAvailableChannels, or 2 when the loop never
            ' ran, so this check closes the final run. With one channel, 2 - 1 is not above 1, so
            ' nothing is drawn.
            If _to - _from > 1 Then
                Draw_Xover_Rect(G, _from, _to - 1)

            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Later layers cover earlier ones, so the crossover boxes and the link-window fill are painted
    ''' on top of the routing lines.
    ''' </summary>
    Private Sub Paint_Background(G As Graphics)
        Dim rt As Rectangle
        Dim myPen_2 As New Pen(Color.DarkGray)
        Dim myBrush As New SolidBrush(Color.DarkGray)

        myPen_2.DashStyle = DashStyle.Solid
        myPen_2.Width = Pen_Width

        G.Clear(Dark_48_Button_Back_Enabled)

        ' Draw oberen grauen Balken über die ganze Breite
        rt.Width = Me.Width
        ' rt keeps X and Y at 0, so the bar is anchored at the top-left corner.
        rt.Height = 21
        G.FillRectangle(New SolidBrush(Dark_80), rt)

        DY_Top_Line = DY_Top + Me.B_Delay_In_01.Height / 2

        G.SmoothingMode = SmoothingMode.AntiAlias

        'Input Source ---------------------------------------------------
        Dim X0 As Integer
        Dim X1 As Integer
        Dim X2 As Integer
        Dim X3 As Integer
        Dim DY As Integer
        ' With source selection on, each input row has two segments: X0 to X2 ends just after the
        ' mute button, and X1 to X3 runs from in front of the source button to the input EQ. The
        ' gap between them is where Draw_Input_Source draws its sloped lines.
        If G_Input_Source Then
            X0 = Get_X(B_Input_In_01)
            X2 = Get_X(B_MuteOnOff_In_01) + G_Distance
            X1 = B_Source_In_01.Left - 2 * G_Distance
            X3 = Get_X(B_EQ_In_01) + G_Distance * 2
        Else
            X1 = Get_X(B_Input_In_01)
            X3 = Get_X(B_EQ_In_01) + G_Distance * 2
        End If

        For InCh = 1 To G_NrOfAvailableInputs
            G.SmoothingMode = SmoothingMode.Default
            If G_Input_Source Then
                DY = In_Y_Offset + DY_Top_Line + (InCh - 1) * DY_Path
                G.DrawLine(myPen_2, X0, DY, X2 + 3, DY)
                G.DrawLine(myPen_2, X1, DY, X3 + 3, DY)
            Else
                DY = In_Y_Offset + DY_Top_Line + (InCh - 1) * DY_Path
                G.DrawLine(myPen_2, X1, DY, X3 + 3, DY)
            End If

            G.SmoothingMode = SmoothingMode.AntiAlias

            ' The input count is combined bitwise with the flags, where True is -1. So the dot at
            ' X3 appears when at least one input exists and none of the three flags is set.
            If G_NrOfAvailableInputs And Not G_Zone_Mixer And Not G_RENBELIX11 And Not G_RENBELIX23 Then
                G.FillEllipse(myBrush, X3 - 3, DY - 4, 7, 7)
            End If

            If G_Input_Source Then
                G.FillEllipse(myBrush, X2 - 3, DY - 4, 7, 7)
            End If

            If G_Input_Source Then
                G.FillEllipse(myBrush, X1 - 3, DY - 4, 7, 7)
            End If

        Next InCh

        ' Channel rows run from in front of the routing button to the channel button. Their dot
        ' sits at the routing end.
        X1 = B_Routing_Ch_01.Left - 2 * G_Distance
        X3 = B_Channel_Ch_01.Left


        ' Paint channel - routing and below
        '--------------------------------------------
        For Channel = 1 To G_NrOfAvailableChannels
            ' waagerechter Linien oberer Bereich
            DY = DY_Top_Line + (Channel - 1) * DY_Path


            G.SmoothingMode = SmoothingMode.Default

            G.DrawLine(myPen_2, X1, DY, X3, DY)
            G.SmoothingMode = SmoothingMode.AntiAlias

            If Not G_Zone_Mixer And G_NrOfAvailableInputs > 1 And Not G_RENBELIX23 Then
                G.FillEllipse(myBrush, X1 - 3, DY - 4, 7, 7)
            End If
        Next


        Draw_Routing(G)
        If G_Input_Source Then
            Draw_Input_Source(G)
        End If



        ' Xover draw background box
        '-------------------------------------
        G.SmoothingMode = SmoothingMode.None

        ' Black stands for "no highlight". Any other IoC_Color fills InCh_Invalidate_Area below
        ' the crossover boxes and the link window.
        If Not IoC_Color = Color.Black Then
            G.FillRectangle(New SolidBrush(IoC_Color), InCh_Invalidate_Area)
        End If

        Draw_XOver_Background(G)

        DrawLinkWindow_Background(G)

    End Sub

    ''' <summary>
    ''' Repaints everything through Paint_Background. GDI+ discards drawing outside the clip region,
    ''' so only the invalidated areas change on screen.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)


        Paint_Background(e.Graphics)

    End Sub


    ''' <summary>
    ''' Sets the button's My_Enabled flag. The delay, filter and limiter setters use this to mirror
    ''' their on/off value.
    ''' </summary>
    Private Sub SetMyButtonColors(But As MyButton, state As Boolean, IoCNr As A_Communication.IoC_Nr_te, DP As Detailed_Parameter_te)

        But.My_Enabled = state

    End Sub


    ''' <summary>
    ''' Passes Value to Get_Boolean along with G_MasterRENBELIX, the IoC number and the parameter.
    ''' It then sets the On/Off text and the check from Value, and takes Enabled from Get_Locked.
    ''' </summary>
    Public Sub Set_OnOff_Text_And_Check_Mono(CB As MyCheckBox, Value As Boolean, IoCNr As A_Communication.IoC_Nr_te, DP As Detailed_Parameter_te)
        Get_Boolean(G_MasterRENBELIX, IoCNr, DP, Value)
        CB.My_Text = IIf(Value, "On", "Off")

        CB.Checked = Value
        CB.Enabled = Get_Locked(G_MasterRENBELIX, IoCNr, DP)
    End Sub

    Public Sub Set_OnOff_Text_And_Check(CB As MyCheckBox, Value As Boolean, IoCNr As A_Communication.IoC_Nr_te, DP As Detailed_Parameter_te)
        Get_Boolean(G_MasterRENBELIX, IoCNr, DP, Value)
        CB.My_Text = IIf(Value, "On", "Off")

        CB.Checked = Value
        CB.Enabled = Get_Locked(G_MasterRENBELIX, IoCNr, DP)
    End Sub
    ''' <summary>
    ''' Shows the value inverted: True displays "Off" and unchecked, and False displays "On" and
    ''' checked. It neither calls Get_Boolean nor changes Enabled.
    ''' </summary>
    Public Sub Set_OffOn_Text_And_Check(CB As MyCheckBox, Value As Boolean, IoCNr As A_Communication.IoC_Nr_te, DP As Detailed_Parameter_te)

        CB.My_Text = IIf(Not Value, "On", "Off")

        CB.Checked = Not Value
    End Sub

    Public Sub Set_OnOff_Text(CB As MyCheckBox, Value As Boolean)
        CB.My_Text = IIf(Value, "On", "Off")
    End Sub

    Public Sub Set_OffOn_Text(CB As MyCheckBox, Value As Boolean)
        CB.My_Text = IIf(Not Value, "On", "Off")
    End Sub

    ''' <summary>
    ''' The enabled state follows Delay_OnOff_with_sync, except that with G_7_Seg_Version_with_Delay
    ''' any button whose Name contains "In" is forced on. The fill fraction is Delay_ms / MaxMS: 5
    ''' ms of a 20 ms maximum gives 0.25. It is left unchanged when MaxSample is 0.
    ''' </summary>
    Public Sub SetDelayText(MyButton As MyButton, Delay As Class_Delay, IoCNr As A_Communication.IoC_Nr_te,
                            DP As Detailed_Parameter_te)
        Dim DOnOff As Boolean = Delay.Delay_OnOff_with_sync
        If G_7_Seg_Version_with_Delay And MyButton.Name.Contains("In") Then DOnOff = True
        SetMyButtonColors(MyButton, DOnOff, IoCNr, DP)

        MyButton.My_Text = Delay.Get_Actual_CB_Text(Class_Delay.eCB_Text_Style.eshort)

        If Delay.MaxSample > 0 Then
            MyButton.My_Delay_Percent = IIf(Delay.MaxSample > 0, Delay.Delay_ms / Delay.MaxMS, 0)
        End If

    End Sub


    ''' <summary>
    ''' Inputs use In_Delay with Array_In_Delay_, and channels use Ch_Delay with Array_Ch_Delay____.
    ''' Any other IoC value does nothing.
    ''' </summary>
    Public Sub SetDelayText_when_Unit_has_changed_from_PU_Delay_window(IoCNr As A_Communication.IoC_Nr_te, IoC As IoC_te)

        Select Case IoC
            Case IoC_te.e_In
                SetDelayText(In_Delay(IoCNr), Main_Graph_AoA.Array_In_Delay_(IoCNr), IoCNr, Detailed_Parameter_te.e_In_Delay_OnOff)

            Case IoC_te.e_Ch
                SetDelayText(Ch_Delay(IoCNr), Main_Graph_AoA.Array_Ch_Delay____(IoCNr), IoCNr, Detailed_Parameter_te.e_Ch_Delay_OnOff)

        End Select


    End Sub

    Public Sub Set_FilterNameAndFc_Text(MyButton As MyButton, FilterSet As Class_Single_Filter, IoCNr As A_Communication.IoC_Nr_te,
                                         DP As Detailed_Parameter_te)
        MyButton.My_Text = Get_FilterNameAndFc_Text(MyButton, FilterSet, IoCNr, DP)
    End Sub

    ''' <summary>
    ''' First updates the button's enabled state from Filter_OnOff. It then returns the name and the
    ''' cutoff on two lines, for example "LW " plus the slope name, then "2.5 kHz".
    ''' </summary>
    Public Function Get_FilterNameAndFc_Text(MyButton As MyButton, FilterSet As Class_Single_Filter, IoCNr As A_Communication.IoC_Nr_te,
                                             DP As Detailed_Parameter_te) As String
        SetMyButtonColors(MyButton, FilterSet.Filter_OnOff, IoCNr, DP)

        Get_FilterNameAndFc_Text = Get_FilterName_Text(MyButton, FilterSet) & vbCrLf & Get_FilterFc_Text(MyButton, FilterSet)
    End Function

    ''' <summary>
    ''' Butterworth, Bessel and Linkwitz get a two-letter prefix followed by a space. Any other type
    ''' gets no prefix, leaving only the slope name.
    ''' </summary>
    Public Function Get_FilterName_Text(MyButton As MyButton, FilterSet As Class_Single_Filter) As String
        Dim NEW_Text = ""
        Dim CF_TypeIndex = FilterSet.Type___Index
        Dim CF_SlopeIndex = FilterSet.Slope__Index

        Select Case CF_TypeIndex
            Case A_FilterRoutines.FilterType_Index_e.Butterworth
                NEW_Text = "BW "
            Case A_FilterRoutines.FilterType_Index_e.Bessel
                NEW_Text = "BS "
            Case A_FilterRoutines.FilterType_Index_e.Linkwitz
                NEW_Text = "LW "
        End Select

        NEW_Text = NEW_Text & Slope_Name(CF_SlopeIndex)

        Get_FilterName_Text = NEW_Text
    End Function

    ''' <summary>
    ''' Below 1000 the value is rounded to whole hertz, so 80.4 gives "80 Hz". Otherwise the comma
    ''' directly before the decimal point in "#,.0" divides by 1000, so 2500 gives "2.5 kHz" and
    ''' 12345 gives "12.3 kHz". Separators follow the current culture.
    ''' </summary>
    Public Function Get_FilterFc_Text(MyButton As MyButton, FilterSet As Class_Single_Filter) As String
        Dim fc = CDbl(FilterSet.Fc____Single)
        Select Case fc
            Case Is < 1000
                Get_FilterFc_Text = fc.ToString("0") & " Hz"
            Case Else
                Get_FilterFc_Text = fc.ToString("#,.0") & " kHz"
        End Select
    End Function


    ''' <summary>
    ''' Sets the enabled state from Limiter_OnOff before filling in the threshold text.
    ''' </summary>
    Public Sub Set_LimiterThresh_Text(MyButton As MyButton, Limiter As Class_Limiter,
                                         IoCNr As A_Communication.IoC_Nr_te,
                                         DP As Detailed_Parameter_te)
        SetMyButtonColors(MyButton, Limiter.Limiter_OnOff, IoCNr, DP)

        MyButton.My_Text = Get_LimiterThresh_Text(MyButton, Limiter)

    End Sub

End Class
