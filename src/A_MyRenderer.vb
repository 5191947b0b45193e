''' <summary>
''' Custom menu renderer for the dark theme that paints flat item backgrounds, a shaded left margin
''' column, separators and borders, and adds inline buttons to preset rows. When a preset row (text
''' with a colon) is selected, OnRenderItemText draws clear, copy and rename buttons and a round P
''' marker, and writes each button's hover and selected state into the RC1.MMB_* objects. Protection
''' is shared through ItemProtected: OnRenderMenuItemBackground sets it for the selected preset and
''' DrawMyButton reads it when the text is drawn afterwards. Unselected protected presets get their
''' P marker from DrawProtected.
''' </summary>
Public Class A_MyRenderer
    Inherits ToolStripProfessionalRenderer


    Private MyFont As New System.Drawing.Font("Segoe UI", 11, FontStyle.Regular, GraphicsUnit.Pixel)

    Private MyFont6 As New System.Drawing.Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    ''' <summary>
    ''' True when the selected preset is protected; picks the red fill for the round P button when
    ''' it is not hovered.
    ''' </summary>
    Private ItemProtected As Boolean

    ''' <summary>
    ''' The names are fixed labels and the colors are what is assigned, e.g. Color_Gray holds orange
    ''' for disabled button text and Color_Black holds Dark_220 for enabled text.
    ''' </summary>
    Dim Color_White As Color = A_Colors.Dark_37_Background
    Dim Color_Gray As Color = Color.Orange
    Dim Color_Gainsboro As Color = A_Colors.Dark_48_Button_Back_Enabled
    Dim Color_Black As Color = Dark_220

    Dim Brushes_White As New SolidBrush(A_Colors.Dark_37_Background)
    Dim Brushes_Silver As New SolidBrush(A_Colors.Dark_70)
    Dim Brushes_DimGray As New SolidBrush(A_Colors.Get_Color_with_Factor(1.15, Color.DarkRed))
    Dim Brushes_Gray As New SolidBrush(Color.Red)
    Dim Brushes_DarkRed As New SolidBrush(Color.DarkRed)
    Dim Brushes_Gainsboro As New SolidBrush(A_Colors.Dark_48_Button_Back_Enabled)

    Public Enum ButtonStyle As Byte
        normal
        round
    End Enum

    'Draws the menubutton text and determines, if the mouse has entered the rectangle or not (<-- ByRef "InButton")
    Private Function DrawMyButton(e As ToolStripItemTextRenderEventArgs, ByVal MyText As String, ByVal X As Integer, ByVal Y As Integer, ByVal enabled As Boolean,
                                  ByRef InButton As Boolean, Style As ButtonStyle) As Boolean
        Dim selected As Boolean
        Dim BorderColor As Color
        Dim Background_Color As Brush

        ' The button box is as wide as the measured text and 4 px taller, placed at X,Y on the
        ' item.
        Dim TextSize As Size = TextRenderer.MeasureText(MyText, MyFont)
        Background_Color = Brushes_White
        BorderColor = IIf(Is_Dark_Mode, Color_Black, Color_White)
        Dim rect = New System.Drawing.Rectangle(Point.Empty, e.Item.Size)
        rect.Width = TextSize.Width
        rect.Height = TextSize.Height + 4
        rect.X = X
        rect.Y = Y

        Dim offset_x As Integer = e.ToolStrip.Location.X
        Dim offset_y As Integer = e.ToolStrip.Location.Y

        ' Hover is judged on horizontal position only: the mouse's screen X minus the strip's
        ' Location.X is tested against the box at a fixed y of 3, which lies inside any box placed
        ' at Y=2; the caller runs this only for the selected row.
        If rect.Contains(Control.MousePosition.X - offset_x, 3) Then
            InButton = True
            Select Case Style
                Case ButtonStyle.normal
                    If enabled Then Background_Color = Brushes_Silver : selected = True Else Background_Color = Brushes_White
                Case ButtonStyle.round
                    selected = True
                    Background_Color = Brushes_DimGray
                    BorderColor = IIf(Is_Dark_Mode, Color_Black, Color_White)
            End Select
        Else
            InButton = False
            Select Case Style
                Case ButtonStyle.normal
                    Background_Color = Brushes_White
                Case ButtonStyle.round
                    ' Round style when not hovered: red for a protected preset, Dark_70 otherwise;
                    ' when hovered it uses the DarkRed-based brush.
                    If ItemProtected Then Background_Color = Brushes_Gray Else Background_Color = Brushes_Silver
                    BorderColor = IIf(Is_Dark_Mode, Color_Black, Color_White)
            End Select
        End If

        Select Case Style
            Case ButtonStyle.normal
                e.Graphics.FillRectangle(Background_Color, rect)
                e.Graphics.DrawRectangle(Pens.Gray, rect)

                rect.X += 0
                rect.Y += 0
                TextRenderer.DrawText(e.Graphics, MyText, MyFont, rect, IIf(enabled, Color_Black, Color_Gray))

            Case ButtonStyle.round

                ' The circle is drawn at the fixed spot of Draw_Circle_and_P, so X and Y only
                ' place the hover box; empty preset rows get no circle.
                If Not e.Item.Text.Contains("-empty-") Then Draw_Circle_and_P(e.Graphics, Background_Color, BorderColor)
        End Select
        ' For the normal style this is true only when hovered and enabled; for the round style
        ' whenever hovered. InButton writes hover back into the caller's Hover member.
        Return selected
    End Function

    Protected Overrides Sub OnRenderItemImage(ByVal e As ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemImage(e)
        ' On enabled Undo and Redo items the undo and redo counts are drawn in the small font over
        ' the icon, 1 px right and 5 px down.
        If e.Item.Enabled Then
            Dim rect As New System.Drawing.Rectangle(Point.Empty, e.Item.Size)
            rect.Y += 5
            If e.Item.Name = "Menu2_Undo" Then
                rect.X += 1

                TextRenderer.DrawText(e.Graphics, Undo_BackCnt, MyFont6, rect, Color_Black)
            ElseIf e.Item.Name = "Menu2_Redo" Then
                rect.X += 1

                TextRenderer.DrawText(e.Graphics, Undo_ForeCnt, MyFont6, rect, Color_Black)
            End If
        End If
    End Sub

    Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
        MyBase.OnRenderItemText(e)

        Dim Preset_Item_Selected As Boolean
        Dim Item_Selected As Boolean = False

        If e.Item.Selected Then
            Dim rect = e.Graphics.ClipBounds
            ' Inline buttons appear only on the selected, enabled row whose text has a colon and
            ' whose name lacks :FP.
            If e.Item.Text.Contains(":") And e.Item.Enabled And Not e.Item.Name.Contains(":FP") Then
                Dim Parent = e.Item.GetCurrentParent()
                Dim Parent_Name = Parent.Items(0).Text
                Dim Preset_Nr = GetPresetNr(e.Item.Text)

                ' On -empty- rows, clear, copy and rename are drawn disabled and the P circle is
                ' left out.
                If e.Item.Text.Contains("-empty-") Then Preset_Item_Selected = False Else Preset_Item_Selected = True

                ' Buttons are placed from the right edge: for an item 300 px wide, clear starts at
                ' 188, copy at 219 and rename at 250.
                Dim X_Pos As Integer = e.Item.Width
                ' ".Selected" ist ein Fehler, denn Selected ändert sich, wenn man die Buttons mit gedrückter Maustaste überfährt
                If Not e.Item.Text.Contains("PowerOn") Then
                    RC1.MMB_Clear.Selected = DrawMyButton(e, "clear", X_Pos - 112, 2, IIf(e.Item.Text.Contains("-empty-"), False, True), RC1.MMB_Clear.Hover, ButtonStyle.normal)
                Else
                    RC1.MMB_Clear.Selected = False
                End If
                RC1.MMB_Copy.Selected = DrawMyButton(e, "copy", X_Pos - 81, 2, Preset_Item_Selected, RC1.MMB_Copy.Hover, ButtonStyle.normal)
                RC1.MMB_Rename.Selected = DrawMyButton(e, "rename", X_Pos - 50, 2, Preset_Item_Selected, RC1.MMB_Rename.Hover, ButtonStyle.normal)

                ' Only presets numbered below 10 get the P button; otherwise both its flags are
                ' cleared so no hover state lingers.
                If Preset_Nr < 10 Then
                    RC1.MMB_Protected.Selected = DrawMyButton(e, "pp", 5, 2, Preset_Item_Selected, RC1.MMB_Protected.Hover, ButtonStyle.round)
                Else
                    RC1.MMB_Protected.Selected = False
                    RC1.MMB_Protected.Hover = False
                End If

                RC1.myItemSelected = Not (RC1.MMB_Clear.Hover Or RC1.MMB_Copy.Hover Or RC1.MMB_Rename.Hover Or RC1.MMB_Protected.Hover)   'so dass der Parent weiss, ob er die Hintergrundfarbe irgendwie ändern soll oder nicht.
            Else
            End If
        Else
        End If
    End Sub


    Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBorder(e)
        ' The three main strips get no extra frame; every other strip gets a 1 px ControlDarkDark
        ' frame, shrunk by 1 so its right and bottom edges fall inside the bounds.
        If e.ToolStrip.Name <> "MenuStrip1" And e.ToolStrip.Name <> "MenuStrip2" And e.ToolStrip.Name <> "MS_Group_Control" Then
            Dim rect As System.Drawing.Rectangle = e.AffectedBounds
            rect.Width = rect.Width - 1
            rect.Height = rect.Height - 1
            e.Graphics.DrawRectangle(SystemPens.ControlDarkDark, rect)
        End If
    End Sub

    'a workaround for the dark backcolor silver circle with dark colored letter on it... has not been resolved by Microsoft till today
    Private Sub Draw_Circle_and_P(G As Graphics, C_Color As Brush, P_Color As Color)
        ' Fixed 17 px circle at (6,2), the same spot on every row and inside the left margin
        ' column; the P is shifted 1 px. The Graphics keeps AntiAlias afterwards.
        Dim rect = New System.Drawing.Rectangle(6, 2, 17, 17)
        G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        G.FillEllipse(C_Color, rect)
        rect.X += 1
        rect.Y += 1
        TextRenderer.DrawText(G, "P", MyFont, rect, P_Color)

    End Sub

    ''' <summary>
    ''' Marks protected presets on unselected rows only; the selected row gets the round button from
    ''' OnRenderItemText. Names containing Preset read the Preset table, and names containing RENBELIX
    ''' use Preset_Protected_from_RENBELIX.
    ''' </summary>
    Private Sub DrawProtected(e As ToolStripItemRenderEventArgs, selected As Boolean)
        If e.Item.Text.Contains(":") And Not e.Item.Selected Then

            Dim Preset_Nr = GetPresetNr(e.Item.Text)
            Dim Preset_Protected As Boolean

            If Preset_Nr < 10 Then
                If e.Item.Name.Contains("Preset") Then
                    Preset_Protected = Preset(Preset_Nr).PresetProtected
                ElseIf e.Item.Name.Contains("RENBELIX") Then

                    Preset_Protected = Preset_Protected_from_RENBELIX(Preset_Nr)
                End If
                If Preset_Protected = True Then
                    If Is_Dark_Mode Then
                        Draw_Circle_and_P(e.Graphics, Brushes_DarkRed, Color_Black)
                    Else
                        Draw_Circle_and_P(e.Graphics, Brushes_DarkRed, Color_White)
                    End If


                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The base background is not drawn, so the strip's own background shows wherever nothing is
    ''' filled here.
    ''' </summary>
    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)
        Dim r As System.Drawing.Rectangle = New System.Drawing.Rectangle(Point.Empty, e.Item.Size)

        Dim r_EX As System.Drawing.Rectangle = New System.Drawing.Rectangle(Point.Empty, e.Item.Size)

        Dim Text As String = e.Item.Name
        Dim Background_color As Color

        Dim highlight As Color = Color_Gainsboro
        If TypeOf e.Item Is ToolStripMenuItem Then
            highlight = A_Colors.Dark_70
        End If

        ' Example: an enabled, selected ToolStripMenuItem gets Dark_70, while a disabled or
        ' unselected item gets the Dark_37 background color.
        Background_color = IIf(e.Item.Enabled, IIf(e.Item.Selected, highlight, Color_White), Color_White)
        r.X += 1
        ' Drop-down items (not on a MenuStrip) get a 25 px column starting at x 2, matching the
        ' column OnRenderSeparator draws.
        If TypeOf e.Item.GetCurrentParent is MenuStrip = False Then
            r.Width = 25
            r.Height += 1
            r.X += 1
            e.Graphics.FillRectangle(Brushes_Gainsboro, r)
        End If




        If e.Item.Selected And e.Item.Enabled = True Then
            ' While G_Protected is set, TS_Pro items are shaded with Color_Mute, passed through
            ' Get_Color_with_Factor(1.2) when selected; fills are inset 2 px from the left and 1
            ' px from the right.
            If G_Protected And Text.Contains("TS_Pro") Then
                r_EX.Width -= 3
                r_EX.X += 2
                Using b As New SolidBrush(Get_Color_with_Factor(1.2, Color_Mute))
                    e.Graphics.FillRectangle(b, r_EX)
                End Using
            Else
                r_EX.Width -= 3
                r_EX.X += 2
                Using b As New SolidBrush(background_color)
                    e.Graphics.FillRectangle(b, r_EX)
                End Using

            End If
        Else
            If Text.Contains("TS_Pro") Then
                If G_Protected Then
                    r_EX.Width -= 3
                    r_EX.X += 2

                    Using b As New SolidBrush(Color_Mute)
                        e.Graphics.FillRectangle(b, r_EX)
                    End Using

                End If
            End If
        End If
        ' DrawProtected runs for every preset row but only draws on unselected rows.
        If e.Item.Name.Contains(":Preset") Or e.Item.Name.Contains(":RENBELIX") Then
            DrawProtected(e, True)
        End If

        ' Refreshed on each background paint of the selected row, before its text and round button
        ' are drawn.
        If e.Item.Name.Contains(":Preset") And e.Item.Selected Then
            If Preset(GetPresetNr(e.Item.Name)).PresetProtected Then
                ItemProtected = True
            Else
                ItemProtected = False
            End If
        End If

        If e.Item.Name.Contains(":RENBELIX") And e.Item.Selected Then
            If Preset_Protected_from_RENBELIX(GetPresetNr(e.Item.Name)) Then
                ItemProtected = True
            Else
                ItemProtected = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The color table, such as MyColorTable, supplies the colors the base renderer uses for
    ''' everything not drawn here.
    ''' </summary>
    Public Sub New(ByVal professionalColorTable As ProfessionalColorTable)
        MyBase.New(professionalColorTable)
    End Sub


    Protected Overrides Sub OnRenderSeparator(ByVal e As ToolStripSeparatorRenderEventArgs)
        Dim rect = New System.Drawing.Rectangle(Point.Empty, e.Item.Size)

        Using p As Pen = New Pen(Color_Gainsboro)

            p.Width = 2

            ' A 2 px line at y 3 across the full width; the 25 px column drawn next covers its
            ' left part so the line starts after the margin.
            e.Graphics.DrawLine(p, 0, 3, e.Item.Size.Width, 3)
        End Using
        rect.Width = 25
        e.Graphics.FillRectangle(Brushes_Gainsboro, rect)

    End Sub


End Class
