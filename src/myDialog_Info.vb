Public Class myDialog_Info

    Public Enum MsgBox_e
        DoNotSow
        Show = -1
    End Enum


    ''' <summary> Schaltert das Verhalten der Form um </summary>
    ''' <remarks> Werte werden acumuliert</remarks>
    Public Enum eVerhalten
        ''' <summary> Macht alles wie sonst auch </summary>
        DoNothing = 0
        ''' <summary> Versteckt den "Schließen-Knopf" </summary>
        DoNotShowCloseButton = 1
        ''' <summary> Enter und ESC soll sonst nicht reagieren </summary>
        DoNotEscape = 2
        ''' <summary> Zeigt die Form, aber wartet nicht, bis die Form zu geht </summary>
        Show_not_Open_Dialog = 4
    End Enum
    Dim Verhalten As eVerhalten

    ''' <summary> Zeigt eine Meldung an und wartet bisEnter oder Escape gedrückt wird </summary>
    ''' <example>
    ''' myDialog_Info.MyMsgBox( "" "LLI ist fertig" )
    ''' </example>
    Public Function MyMsgBox(Text As Object, Format As MsgBoxStyle,
                             HeaderName As String, Optional Behaivour As eVerhalten = 0,
                             Optional FontName As String = "Segoe UI", Optional FontSize As Single = 12, Optional SizeType As String = "px") As DialogResult

        ' check ob neuer Font angegeben wurde
        If FontName <> "" Then TB_Info.Font = New Font(FontName, FontSize, FontStyle.Regular, GraphicsUnit.Pixel)

        Verhalten = Behaivour
        ' The label auto-sizes, so the blank lines before and after the text add height. Y = 35
        ' leaves room for the header.
        TB_Info.Text = vbCrLf & Text & vbCrLf & vbCrLf
        TB_Info.Location = New Point(10, 10 + 25)

        If (Verhalten And eVerhalten.DoNotShowCloseButton) > 0 Then
            ' Only when Format is -1 is no button-row height added, so the dialog ends just below
            ' the label.
            If Format = -1 Then
                Size = New Size(TB_Info.Size.Width + 20, TB_Info.Location.Y + TB_Info.Size.Height + 10)
            Else
                Size = New Size(TB_Info.Size.Width + 20, TB_Info.Location.Y + TB_Info.Size.Height + OK.Height + 20)
            End If
        Else
            Size = New Size(TB_Info.Size.Width + 20 + B_Close.Width, TB_Info.Location.Y + TB_Info.Size.Height + 10 + B_Close.Size.Height + 20)
        End If

        ' Any other style leaves button sizes and visibility as they were before.
        Select Case Format
            Case MsgBoxStyle.OkOnly
                OK.Size = New Size(Size.Width - 20, OK.Size.Height)
                OK.Location = New Point(OK.Location.X, TB_Info.Size.Height + TB_Info.Location.X + 30)
                OK.Show() : Cancle.Hide() : Yes.Hide() : No.Hide()

            Case MsgBoxStyle.OkCancel
                ' / gives a Double, rounded back to Integer. Example: width 300 makes each button
                ' 135 wide, with Cancel at x = 155.
                OK.Size = New Size(Size.Width / 2 - 15, OK.Size.Height)
                OK.Location = New Point(OK.Location.X, TB_Info.Size.Height + TB_Info.Location.X + 30)
                Cancle.Size = New Size(Size.Width / 2 - 15, Cancle.Size.Height)
                Cancle.Location = New Point(Size.Width / 2 + 5, TB_Info.Size.Height + TB_Info.Location.X + 30)

                ' Show
                OK.Show() : Cancle.Show() : Yes.Hide() : No.Hide()

            Case MsgBoxStyle.YesNoCancel
                ' Yes
                Yes.Text = "Yes"
                ' Example: width 300 makes each button 85 wide, with No at x = 105 and Cancel at x
                ' = 205.
                Yes.Size = New Size(Size.Width / 3 - 15, OK.Size.Height)
                Yes.Location = New Point(OK.Location.X, TB_Info.Size.Height + TB_Info.Location.X + 30)
                ' No
                No.Text = "No"
                No.Size = New Size(Size.Width / 3 - 15, OK.Size.Height)
                No.Location = New Point(Size.Width / 3 + 5, TB_Info.Size.Height + TB_Info.Location.X + 30)
                ' Cancle
                Cancle.Size = New Size(Size.Width / 3 - 15, Cancle.Size.Height)
                Cancle.Location = New Point(2 * Size.Width / 3 + 5, TB_Info.Size.Height + TB_Info.Location.X + 30)

                ' show
                Cancle.Show() : Yes.Show() : No.Show() : OK.Hide()
        End Select

        If (Verhalten And eVerhalten.DoNotShowCloseButton) > 0 Then
            B_Close.Visible = False
        Else
            B_Close.Show()
            B_Close.Location = New Point(Size.Width - B_Close.Size.Width - 2, B_Close.Location.Y)
        End If

        Form_Header_Text = HeaderName

        ' If the dialog is already visible, only its contents change, and the current DialogResult
        ' comes back at once.
        If Not Me.Visible Then
            ' Modeless: this returns right away with the result of any earlier use, or None the
            ' first time.
            If (Verhalten And eVerhalten.Show_not_Open_Dialog) > 0 Then
                Me.Show()
            Else
                Me.TopMost = True
                ShowDialog()
            End If
        End If

        Return DialogResult
    End Function

    ''' <summary> Reagiert auf "Enter" und "ESC" </summary>
    ''' <remarks> Reagiert dann, wenn in den Events angegeben (KeyDown, KeyPress, KeyUp)</remarks>
    Private Sub Key(sender As Object, e As KeyEventArgs) Handles Cancle.KeyDown, OK.KeyDown, No.KeyDown, Yes.KeyDown
        ' Setting DialogResult closes a modal dialog. Enter on Yes or No gives Yes or No,
        ' otherwise OK.
        If e.KeyCode = Keys.Enter Then
            If sender Is Yes Then
                DialogResult = DialogResult.Yes
            ElseIf sender Is No Then
                DialogResult = DialogResult.No
            Else
                DialogResult = DialogResult.OK
            End If
        End If
        ' OK also has the handler below, which checks this flag for Escape as well.
        If (Verhalten And eVerhalten.DoNotEscape) = 0 Then
            If e.KeyCode = Keys.Escape Then
                DialogResult = DialogResult.Cancel
            End If
        End If
    End Sub


    Public Sub ShowMsgBoxAndStatus(StatusText As String, ShowMsgBox As MsgBox_e, Optional HeaderText As String = "Info")
        If ShowMsgBox = MsgBox_e.Show Then MyMsgBox(StatusText, MsgBoxStyle.OkOnly, HeaderText)
        ' The status bar is always updated, and only after a modal box has closed.
        RC1.TSS_Global_Status.Text = StatusText
    End Sub

    Private Sub Dialog_StoreRenamePreset_Load(sender As Object, e As EventArgs) Handles Me.Load
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Property FontName As String
        Get
            Return TB_Info.Font.Name
        End Get
        Set(value As String)
            ' The current unit is kept, so a 12 px font stays 12 px here.
            ' FontSize does the same.
            TB_Info.Font = New Font(value, TB_Info.Font.Size, TB_Info.Font.Style, TB_Info.Font.Unit)
        End Set
    End Property

    Public Property FontSize As Single
        Get
            Return TB_Info.Font.Size
        End Get
        Set(size As Single)
            TB_Info.Font = New Font(TB_Info.Font.Name, size, TB_Info.Font.Style, TB_Info.Font.Unit)
        End Set
    End Property


    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub PasswordSetChange_KeyDown(sender As Object, e As KeyEventArgs) Handles OK.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                DialogResult = DialogResult.OK
            Case Keys.Escape
                If (Verhalten And eVerhalten.DoNotEscape) = 0 Then DialogResult = DialogResult.Cancel
        End Select
    End Sub

    Public Is_Info_Box As Boolean

End Class
