' Serves as a container panel in the group control editor and lets the user drag a selection
' rectangle over it. Clicking a container named "Setup" or "Volumina" registers it with
' W_Group_Control_Funktionen. A drag runs mouse down, move and up in that order. Down stores the
' origin, resets the shared selection and sends the mouse-down command to the active container's
' handler; move clamps the rectangle to the control, publishes it in normalized form and draws a
' dashed reversible frame; up sends the mouse-up command and records whether Ctrl was held. A
' "Separator" container ignores the mouse, and so does any container while protection and the
' reposition lock are both on.
Imports A_FilterRoutines
Public Class Group_Control_Container

    ''' <summary>
    ''' Drag origin in client coordinates, set on mouse down.
    ''' </summary>
    Dim Mouse_X, Mouse_Y As Integer
    Private _My_Name As String
    ''' <summary>
    ''' Screen rectangle of the frame drawn last, kept so the next move can draw over it again and
    ''' so erase it.
    ''' </summary>
    Private SelectRect_old As Rectangle
    ''' <summary>
    ''' Width and height go negative when the drag runs left or up; Correct_Rectangle turns that
    ''' into a positive-size copy.
    ''' </summary>
    Private Selected_Rectangle As Rectangle
    Public Property My_Name() As String
        Get
            Return _My_Name
        End Get
        Set(value As String)
            ' Repaints only when the name actually changes.
            If _My_Name <> value Then
                _My_Name = value
                Invalidate()

            End If

        End Set
    End Property

    Private Sub Group_Control_Container_Click(sender As Object, e As EventArgs) Handles Me.Click
        If _My_Name = "Setup" Or _My_Name = "Volumina" Then
            W_Group_Control_Funktionen.Handle_Container(Me, True, IIf(_My_Name = "Volumina", W_Group_Control_Funktionen.Container_e.Volumina, W_Group_Control_Funktionen.Container_e.Setup))
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub

    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
    End Sub

    Private Sub Form1_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
    End Sub

    Private Sub Group_Control_Container_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' Blocked only when both G_Protected and the check box value are True.
        If Not (W_Group_Control_Funktionen.G_Protected And CB_disable_Element_reposition_Checked) And _My_Name <> "Separator" Then
            Mouse_X = e.X
            Mouse_Y = e.Y
            Selected_Rectangle.X = e.X
            Selected_Rectangle.Y = e.Y
            ' Clearing these keeps the first move from drawing over a frame left by an earlier
            ' drag.
            W_Group_Control_Funktionen.G_Selected_Rectangle = New Rectangle
            SelectRect_old = New Rectangle
            ' Any name other than "Volumina" is registered as Setup.
            W_Group_Control_Funktionen.Handle_Container(Me, True, IIf(_My_Name = "Volumina", W_Group_Control_Funktionen.Container_e.Volumina, W_Group_Control_Funktionen.Container_e.Setup))
            Select Case W_Group_Control_Funktionen.G_Container
                Case W_Group_Control_Funktionen.Container_e.Volumina
                    W_Group_Control_Funktionen.Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_select_for_Move__mouse_down)
                Case W_Group_Control_Funktionen.Container_e.Setup
                    W_Group_Control_Funktionen.Handler_Execute_Setup_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_select_for_Move__mouse_down)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' From X = 50 and Width = -20 it publishes X = 30 and Width = 20; G_Selected_Fully is True
    ''' only when the drag ran right and down, so that neither size was negative.
    ''' </summary>
    Private Sub Correct_Rectangle()
        W_Group_Control_Funktionen.G_Selected_Rectangle = Selected_Rectangle
        If Selected_Rectangle.Width < 0 Then
            W_Group_Control_Funktionen.G_Selected_Rectangle.X = Selected_Rectangle.X + Selected_Rectangle.Width
            W_Group_Control_Funktionen.G_Selected_Rectangle.Width = -Selected_Rectangle.Width
        End If
        If Selected_Rectangle.Height < 0 Then
            W_Group_Control_Funktionen.G_Selected_Rectangle.Y = Selected_Rectangle.Y + Selected_Rectangle.Height
            W_Group_Control_Funktionen.G_Selected_Rectangle.Height = -Selected_Rectangle.Height
        End If
        W_Group_Control_Funktionen.G_Selected_Fully = Not (Selected_Rectangle.Width < 0 Or Selected_Rectangle.Height < 0)
    End Sub
    Private Sub Group_Control_Container_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If Not (W_Group_Control_Funktionen.G_Protected And CB_disable_Element_reposition_Checked) And _My_Name <> "Separator" Then
            If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
                Selected_Rectangle.Width = e.X - Mouse_X
                Selected_Rectangle.Height = e.Y - Mouse_Y
                ' Keeps both edges inside the control: with X = 50, Width = 200 and a control 180
                ' wide, Width becomes 130, so the frame ends at 180.
                If (Selected_Rectangle.Width + Selected_Rectangle.X) < 0 Then Selected_Rectangle.Width = -Selected_Rectangle.X
                If (Selected_Rectangle.Height + Selected_Rectangle.Y) < 0 Then Selected_Rectangle.Height = -Selected_Rectangle.Y
                If (Selected_Rectangle.Width + Selected_Rectangle.X) > Width Then Selected_Rectangle.Width = -Selected_Rectangle.X + Width
                If (Selected_Rectangle.Height + Selected_Rectangle.Y) > Height Then Selected_Rectangle.Height = -Selected_Rectangle.Y + Height
                Correct_Rectangle()

                Dim NewSelectRect As Rectangle = RectangleToScreen(Selected_Rectangle)
                ' Reversible frames invert the screen, so drawing the old one a second time
                ' removes it and leaves only the new frame.
                ControlPaint.DrawReversibleFrame(NewSelectRect, Color.Black, FrameStyle.Dashed)
                ' Rectangle is a structure and is never Nothing, so this always runs.
                If Not IsNothing(SelectRect_old) Then ControlPaint.DrawReversibleFrame(SelectRect_old, Color.Black, FrameStyle.Dashed)

                SelectRect_old = NewSelectRect

            End If
        End If
    End Sub

    Private Sub Group_Control_Container_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If Not (W_Group_Control_Funktionen.G_Protected And CB_disable_Element_reposition_Checked) And _My_Name <> "Separator" Then
            Select Case W_Group_Control_Funktionen.G_Container
                Case W_Group_Control_Funktionen.Container_e.Volumina
                    W_Group_Control_Funktionen.Handler_Execute_Volumina_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_select_for_Move__mouse_up)
                Case W_Group_Control_Funktionen.Container_e.Setup
                    W_Group_Control_Funktionen.Handler_Execute_Setup_Command(W_Group_Control_Funktionen.G_Controls_Command_e.e_select_for_Move__mouse_up)
            End Select
            ' True only when Ctrl alone is held; Ctrl together with Shift gives False.
            W_Group_Control_Funktionen.G_Selected_Control_Pressed = IIf(ModifierKeys = Keys.Control, True, False)
            Invalidate()
        End If
    End Sub

    Private Sub Group_Control_Container_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick
    End Sub
End Class
