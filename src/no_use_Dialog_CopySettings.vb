''' <summary>
''' Dialog for picking a copy source and target. The mode combo selects a row of the two name
''' tables. The From and To combos are then refilled from that row, sized by the available input and
''' channel counts. Enter and Escape on any control set the dialog result. When desktop composition
''' is on, the window procedure extends the DWM frame into the client area.
''' </summary>
Public Class no_use_Dialog_CopySettings
#Region "Textbox generate Key Events"
    ''' <summary>
    ''' Enter only sets the result, which ends a modal dialog. Escape also hides the form, so it
    ''' closes on Escape even when shown modelessly.
    ''' </summary>
    Private Sub Key(sender As Object, e As KeyEventArgs) Handles CB_Select.KeyDown, CB_To.KeyDown, CB_From.KeyDown, OK.KeyDown, Cancle.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Hide()
        End If
    End Sub
#End Region


#Region "Form Layout"
    Private aeroEnabled As Boolean
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' This runs whenever the handle is created, so aeroEnabled is set before WndProc reads
            ' it.
            CheckAeroEnabled()
            Dim cp As CreateParams = MyBase.CreateParams
            If Not aeroEnabled Then
                ' Without composition, a class style bit is added in place of the DWM frame used
                ' in WndProc.
                cp.ClassStyle = cp.ClassStyle Or &H20000
                Return cp
            Else
                Return cp
            End If
        End Get
    End Property

    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case &H85
                ' Passed by reference to the native call; the 4 is its size in bytes.
                Dim val As Integer = 2
                If aeroEnabled Then
                    NativeMethods.DwmSetWindowAttribute(Handle, 2, val, 4)
                    ' Only the bottom edge is extended, by one pixel.
                    Dim margins = New NativeStructs.MARGINS() With {
                            .bottomHeight = 1,
                            .leftWidth = 0,
                            .rightWidth = 0,
                            .topHeight = 0
                        }
                    NativeMethods.DwmExtendFrameIntoClientArea(Handle, margins)
                End If
        End Select
        ' The base handler still runs for every message, including the one handled above.
        MyBase.WndProc(m)
    End Sub

    Private Sub CheckAeroEnabled()
        ' DWM does not exist before Windows major version 6 or off Windows, so the query is skipped there.
        If Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6 Then
            Dim enabled As Integer = 0
            Dim response = NativeMethods.DwmIsCompositionEnabled(enabled)
            ' True only when the call writes 1 into enabled; if it leaves 0, the result is False.
            aeroEnabled = (enabled = 1)
        Else
            aeroEnabled = False
        End If
    End Sub
#End Region


#Region "Fill Combo Boxes"
    ''' <summary>
    ''' Rows are picked by CB_Select's index: 0 numbers, 1 letters, 2 both. Columns give the source
    ''' names.
    ''' </summary>
    Dim From_Names(,) As String = {{"1", "2", "3", "4"}, {"A", "B", "C", "D"}, {"1/A", "2/B", "3/C", "4/D"}}

    ''' <summary>
    ''' Same rows as From_Names, with a fifth catch-all column.
    ''' </summary>
    Dim To_Names(,) As String = {{"1", "2", "3", "4", "all Inputs"}, {"A", "B", "C", "D", "all Channels"}, {"1/A", "2/B", "3/C", "4/D", "all Inputs/Channels"}}
#End Region

#Region "Form Load"
    Private Sub Dialog_StoreRenamePreset_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub
#End Region

#Region "Fill Combo Box"
    ''' <summary>
    ''' Requires CB_Select.SelectedIndex to be 0 to 2, the row count of both tables. Counts other
    ''' than 2 or 4 leave a box empty. Example: selection 1 with 4 inputs gives A, B, C, D; with 2
    ''' inputs it gives A, B.
    ''' </summary>
    Sub Fill_Combo_Boxes()
        CB_From.Items.Clear()
        CB_To.Items.Clear()

        Select Case A_Filterkurven.G_NrOfAvailableInputs
            Case 2
                For i = 0 To 1
                    CB_From.Items.Add(From_Names(CB_Select.SelectedIndex, i))
                Next
            Case 4
                For i = 0 To 3
                    CB_From.Items.Add(From_Names(CB_Select.SelectedIndex, i))
                Next
        End Select

        ' To is sized by the channel count, while From is sized by the input count.
        Select Case A_Filterkurven.G_NrOfAvailableChannels
            Case 2
                For i = 0 To 1
                    CB_To.Items.Add(To_Names(CB_Select.SelectedIndex, i))
                Next
            Case 4
                For i = 0 To 3
                    CB_To.Items.Add(To_Names(CB_Select.SelectedIndex, i))
                Next
        End Select

    End Sub
#End Region

#Region "Change Selection"
    Private Sub CB_Select_SelectedIndexChanged(sender As System.Object, _
            e As System.EventArgs) Handles CB_Select.SelectedIndexChanged
        Fill_Combo_Boxes()
    End Sub
#End Region

#Region "Init Mode Selection"
    Public Sub InitItems()
        ' If the index is already 0, no SelectedIndexChanged fires, so the explicit fill makes
        ' sure the lists get populated. Otherwise the event fills them first and this call refills
        ' them.
        CB_Select.SelectedIndex = 0
        Fill_Combo_Boxes()
    End Sub
#End Region

    
End Class
