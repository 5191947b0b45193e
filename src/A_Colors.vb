''' <summary>
''' Colour scheme, distances and layout helpers shared by all windows. The Dark_ values are grey
''' levels (Dark_48 is RGB 48,48,48); Is_Dark_Mode decides whether the dark scheme is applied.
''' </summary>
Public Module A_Colors

#Region "Scheme"

    Public Is_Dark_Mode As Boolean = True

    Public Dark_30 As Color = Gray(30)
    Public Dark_37_Background As Color = Gray(37)
    Public Dark_37_Button_Back_Disabled As Color = Gray(37)
    Public Dark_48_Button_Back_Enabled As Color = Gray(48)
    Public Dark_59_Button_Back_Enabled_Mouse_Over As Color = Gray(59)
    Public Dark_70 As Color = Gray(70)
    Public Dark_80 As Color = Gray(80)
    Public Dark_100 As Color = Gray(100)
    Public Dark_130 As Color = Gray(130)
    Public Dark_140 As Color = Gray(140)
    Public Dark_150_Button_Fore_Disabled As Color = Gray(150)
    Public Dark_169_BorderColor As Color = Gray(169)
    Public Dark_220 As Color = Gray(220)
    Public Dark_220_Button_Fore_Enabled As Color = Gray(220)
    Public Dark_White As Color = Gray(245)
    Public Dark_Main_Background As Color = Dark_48_Button_Back_Enabled
    Public Dark_Header_Color_DarkBlue As Color = Color.FromArgb(0, 70, 140)
    Public Dark_Header_Color_Orange As Color = Color.FromArgb(202, 81, 0)
    Public NotDark_Brown As Color = Color.FromArgb(100, 60, 20)

    Public Color_Goldenrod As Color = Color.Goldenrod      ' Inputs
    Public Color_Goldenrod2 As Color = Color.DarkGoldenrod
    Public Color_Goldenrod_96 As Color = Color.FromArgb(96, Color_Goldenrod)
    Public Color_OliveDrab As Color = Color.OliveDrab      ' Channels
    Public Color_OliveDrab_96 As Color = Color.FromArgb(96, Color_OliveDrab)
    Public Color_Mute As Color = Color.FromArgb(209, 68, 35)
    Public LineColor_Mute As Color = Color.Gray
    Public Color_Link As Color = Color.SteelBlue
    Public Color_Link_128 As Color = Color.FromArgb(128, Color_Link)
    Public Color_Phase As Color = Dark_Header_Color_DarkBlue
    Public Color_Remote As Color = Color.LimeGreen
    Public Color_Volume_Enc As Color = Color.CornflowerBlue
    Public Color_Bars_Limiter_Gain As Color = Color.Red
    Public Color_Bars_Limiter_Thresh As Color = Color.Yellow
    Public Color_Series_MouseLeft, Color_Series_MouseOver, Color_Series_MouseDown As Color

    ' Network list; set by Init_Color_Sceme for the current mode.
    Public N_Color_Back As Color = Dark_48_Button_Back_Enabled
    Public N_Color_Fore As Color = Dark_220
    Public N_Color_Fore_Disabled As Color = Dark_150_Button_Fore_Disabled

    ' Plain buttons (EVAL_WINDOW can try other values).
    Public Button_BorderColor As Color = Dark_169_BorderColor
    Public Button_BorderSize As Integer = 1

    Public Mouse_Over_Factor As Single = 1.3
    Public Mouse_Down_Factor As Single = 1.15

    Public Font_20 As New Font("Segoe UI", 20, FontStyle.Regular, GraphicsUnit.Pixel)

    Private Function Gray(ByVal Level As Integer) As Color
        Return Color.FromArgb(Level, Level, Level)
    End Function

#End Region

#Region "Distances"

    Public G_Distance As Integer = 5
    Public G_Distance_L As Integer = 10
    Public G_Distance_S As Integer = 3

    ''' <summary>
    ''' Right edge (Get_X) and bottom edge (Get_Y) in the parent's coordinates.
    ''' </summary>
    Public Function Get_X(ByVal C As Control) As Integer
        Return C.Right
    End Function

    Public Function Get_X(ByVal R As Rectangle) As Integer
        Return R.Right
    End Function

    Public Function Get_Y(ByVal C As Control) As Integer
        Return C.Bottom
    End Function

    ''' <summary>
    ''' Left offset that centres C within the width of P (a control or a size). Add P.Left when C
    ''' and P do not share the same origin.
    ''' </summary>
    Public Function Get_X_Center(ByVal C As Control, ByVal P As Control) As Integer
        Return Get_X_Center(C, P.Size)
    End Function

    Public Function Get_X_Center(ByVal C As Control, ByVal S As Size) As Integer
        Return (S.Width - C.Width) / 2
    End Function

    ''' <summary>
    ''' Rounds W up to the next multiple of Step, e.g. 83 with 10 gives 90.
    ''' </summary>
    Public Function Get_Width_Uprounded(ByVal W As Integer, ByVal [Step] As Integer) As Integer
        Return Math.Ceiling(W / [Step]) * [Step]
    End Function

#End Region

#Region "Colour functions"

    ''' <summary>
    ''' Multiplies R, G and B by Factor (limited to 0..255); alpha stays.
    ''' </summary>
    Public Function Get_Color_with_Factor(ByVal Factor As Single, ByVal C As Color) As Color
        Return Color.FromArgb(C.A, Lim(C.R * Factor), Lim(C.G * Factor), Lim(C.B * Factor))
    End Function

    ''' <summary>
    ''' Adds (Factor - 1) * 100 to R, G and B, so dark colours change as much as bright ones:
    ''' 1.3 gives +30, 0.7 gives -30.
    ''' </summary>
    Public Function Get_Color_with_Adder(ByVal Factor As Single, ByVal C As Color) As Color
        Dim Add As Single = (Factor - 1) * 100
        Return Color.FromArgb(C.A, Lim(C.R + Add), Lim(C.G + Add), Lim(C.B + Add))
    End Function

    ''' <summary>
    ''' Mixes C with the grey level Bottom: Factor 1 gives C, 0 gives Gray(Bottom).
    ''' </summary>
    Public Function Get_Color_with_Factor_to_Gray_Bottom(ByVal Factor As Single, ByVal C As Color, ByVal Bottom As Integer) As Color
        Return Color.FromArgb(C.A, Lim(Bottom + (C.R - Bottom) * Factor), Lim(Bottom + (C.G - Bottom) * Factor), Lim(Bottom + (C.B - Bottom) * Factor))
    End Function

    Private Function Lim(ByVal V As Single) As Integer
        Return CInt(Math.Max(0, Math.Min(255, V)))
    End Function

#End Region

#Region "Apply the scheme"

    ''' <summary>
    ''' Sets the mode dependent colours and applies the scheme to every open window.
    ''' </summary>
    Public Sub Init_Color_Sceme()
        N_Color_Back = IIf(Is_Dark_Mode, Dark_48_Button_Back_Enabled, Color.White)
        N_Color_Fore = IIf(Is_Dark_Mode, Dark_220, Color.Black)
        N_Color_Fore_Disabled = IIf(Is_Dark_Mode, Dark_150_Button_Fore_Disabled, Color.Gray)
        For Each F As Form In Application.OpenForms
            Init_Color_Sceme(F.Controls)
        Next
    End Sub

    ''' <summary>
    ''' Dark mode only, with all child controls: black label text becomes Dark_220 (coloured text
    ''' stays), plain buttons get the flat dark look with Button_BorderColor and Button_BorderSize,
    ''' MyRadioButtons go through Dark_MyRadioButton, MyCheckBox_std take their state colours. Other My*
    ''' buttons and check boxes colour themselves.
    ''' </summary>
    Public Sub Init_Color_Sceme(ByVal Controls As Control.ControlCollection)
        If Not Is_Dark_Mode Then Exit Sub
        For Each C As Control In Controls
            If TypeOf C Is Label AndAlso C.ForeColor.ToArgb = Color.Black.ToArgb Then
                Dark_Label(C)
            ElseIf TypeOf C Is MyRadioButton Then
                Dark_MyRadioButton(C)
            ElseIf TypeOf C Is MyCheckBox_std Then
                CType(C, MyCheckBox_std).Set_Color()
            ElseIf C.GetType Is GetType(Button) Then
                With CType(C, Button)
                    .FlatStyle = FlatStyle.Flat
                    .BackColor = Dark_48_Button_Back_Enabled
                    .ForeColor = Dark_220_Button_Fore_Enabled
                    .FlatAppearance.MouseOverBackColor = Dark_59_Button_Back_Enabled_Mouse_Over
                    .FlatAppearance.BorderColor = Button_BorderColor
                    .FlatAppearance.BorderSize = Button_BorderSize
                End With
            End If
            Init_Color_Sceme(C.Controls)
        Next
    End Sub

    ''' <summary>
    ''' Labels on the plain background of KW_Kontext and the limiter and EQ band controls: scheme text on
    ''' that background, as MyLabel_PU_Kontext restores it after a hover.
    ''' </summary>
    Public Sub Init_Color_Sceme_in_Controls_for_Labels(ByVal Controls As Control.ControlCollection)
        For Each C As Control In Controls
            If TypeOf C Is Label Then Dark_Label(C) : C.BackColor = IIf(Is_Dark_Mode, Dark_48_Button_Back_Enabled, Color.White)
            Init_Color_Sceme_in_Controls_for_Labels(C.Controls)
        Next
    End Sub

    ''' <summary>
    ''' The main window RC1: background, header, status strip, menus and its controls.
    ''' </summary>
    Public Sub Init_Color_Main()
        With RC1
            If Is_Dark_Mode Then
                .BackColor = Dark_48_Button_Back_Enabled
                .L_Header.ForeColor = Dark_220
                .SS_Status_Strip.BackColor = Dark_Header_Color_DarkBlue
                Dark_Menu(.MenuStrip1.Items)
                Dark_Menu(.MenuStrip2.Items)
            End If
            Init_Color_Sceme(.Controls)
        End With
    End Sub

    Private Sub Dark_Menu(ByVal Items As ToolStripItemCollection)
        For Each Item As ToolStripItem In Items
            Item.BackColor = Dark_30
            Item.ForeColor = Dark_220
            If TypeOf Item Is ToolStripMenuItem Then Dark_Menu(CType(Item, ToolStripMenuItem).DropDownItems)
        Next
    End Sub

    Public Sub Dark_MyForm(ByVal F As Form)
        If Not Is_Dark_Mode Then Exit Sub
        F.BackColor = Dark_48_Button_Back_Enabled
        F.ForeColor = Dark_220
    End Sub

    ''' <summary>
    ''' Settings of the small single windows (SW_*): dark form and controls, header in the given
    ''' colour.
    ''' </summary>
    Public Sub Init_Small_Window_Single(ByVal F As MyForm, ByVal Header_Color As Color)
        Dark_MyForm(F)
        Init_Color_Sceme(F.Controls)
        F.My_Form_Header_Color = Header_Color   ' also sets the header buttons
    End Sub

    ''' <summary>
    ''' Header buttons (close, pin, ...): hover and press colours derived from the header colour.
    ''' </summary>
    Public Sub Dark_Window_Button(ByVal B As Button, ByVal Header_Color As Color)
        B.FlatAppearance.MouseOverBackColor = Get_Color_with_Adder(Mouse_Over_Factor, Header_Color)
        B.FlatAppearance.MouseDownBackColor = Get_Color_with_Adder(Mouse_Down_Factor, Header_Color)
    End Sub

    ''' <summary>
    ''' Enables or disables B; in dark mode it gets Color_Enabled or Color_Disabled as background.
    ''' </summary>
    Public Sub Dark_Button_State(ByVal B As Button, ByVal State As Boolean, ByVal Color_Enabled As Color, ByVal Color_Disabled As Color)
        B.Enabled = State
        If Not Is_Dark_Mode Then Exit Sub
        B.BackColor = IIf(State, Color_Enabled, Color_Disabled)
        B.ForeColor = IIf(State, Dark_220_Button_Fore_Enabled, Dark_150_Button_Fore_Disabled)
    End Sub

    Public Sub Dark_MyRadioButton(ByVal RB As MyRadioButton)
        If Not Is_Dark_Mode Then Exit Sub
        RB.FlatStyle = FlatStyle.Flat
        RB.FlatAppearance.BorderColor = Dark_169_BorderColor
        RB.Set_Color()
    End Sub

    Public Sub Dark_Label(ByVal L As Label)
        If Is_Dark_Mode Then L.ForeColor = Dark_220
    End Sub

#End Region

End Module
