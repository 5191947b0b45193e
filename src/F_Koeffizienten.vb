' Shows filter coefficients in a grid, with one column per channel number and five rows per stage.
' Redraw runs on Load. It builds the columns and four row blocks in order (input EQs, channel EQs,
' channel low pass, channel high pass) and records the first row of each block. Fill_Coe_Table
' uses those starts to write values from CoeSet into the column given by IoC_Nr, and the check box
' decides whether they are written as Single or as stored.
Imports A_Communication
Imports A_FilterRoutines

Public Class F_Koeffizienten
    ''' <summary>
    ''' Column 0 holds the row labels, so channel number n lands in column n.
    ''' </summary>
    Dim Col_Names() As String = {"Coe", "Ch1", "Ch2", "Ch3", "Ch4", "Ch5", "Ch6", "Ch7", "Ch8"}
    Dim Coe_Names() As String = {"a0", "a1", "a2", "b1", "b2"}

    Public InNr_Coe As Integer
    Public HPFNr_Coe As Integer
    Public LPFNr_Coe As Integer
    Public ChNr_Coe As Integer
    ''' <summary>
    ''' For channel EQ 3 the start is 35 + 2 * 5 = 45, and one stage fills rows 45 to 49; for filter
    ''' 6 the start is LPFNr_Coe (60), and ii = 3 writes four stages, rows 60 to 79.
    ''' </summary>
    Public Sub Fill_Coe_Table(IoC As IoC_te, IoC_Nr As IoC_Nr_te, Fi_Nr As Integer)
        Dim Row_i, ii As Integer
        Dim i_notr As Boolean
        ' Read once, so every value written in one call uses the same format.
        Dim Convert2Single As Boolean = CB_Convert_to_Single.Checked
        ' Any exception, such as a row index past the grid when Redraw has not run, is swallowed,
        ' and rows written before it stay.
        Try
            Select Case IoC
                Case IoC_te.e_In
                    Row_i = InNr_Coe + (Fi_Nr - 1) * 5
                    ' For inputs only the start row is worked out; i_notr makes the write loop
                    ' below skip.
                    i_notr = True
                Case IoC_te.e_Ch
                    Select Case Fi_Nr
                        Case 6
                            Row_i = LPFNr_Coe
                            ii = 3
                        Case 7
                            Row_i = HPFNr_Coe
                            ii = 3
                        Case Else
                            Row_i = ChNr_Coe + (Fi_Nr - 1) * 5
                    End Select
            End Select
            If i_notr = False Then
                ' Each pass writes a0, a1, a2, b1 and b2 to five consecutive rows and leaves Row_i
                ' on the next stage.
                For i = 0 To ii
                    If Convert2Single Then
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = Convert.ToSingle(CoeSet.a(i, 0))
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = Convert.ToSingle(CoeSet.a(i, 1))
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = Convert.ToSingle(CoeSet.a(i, 2))
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = Convert.ToSingle(CoeSet.b(i, 1))
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = Convert.ToSingle(CoeSet.b(i, 2))
                        Row_i = Row_i + 1
                    Else
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = CoeSet.a(i, 0)
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = CoeSet.a(i, 1)
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = CoeSet.a(i, 2)
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = CoeSet.b(i, 1)
                        Row_i = Row_i + 1
                        DataGridView1.Rows(Row_i).Cells(IoC_Nr).Value = CoeSet.b(i, 2)
                        Row_i = Row_i + 1
                    End If
                Next
            End If
            For c = 1 To 8
                For i = 0 To 6
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Block sizes are 7 input EQs of 5 rows (0 to 34), 5 channel EQs (35 to 59), 4 low pass stages
    ''' (60 to 79) and 4 high pass stages (80 to 99).
    ''' </summary>
    Public Sub Redraw()
        Dim CC As Integer = 0
        DataGridView1.Rows.Clear()
        For i = 0 To 8
            DataGridView1.Columns.Add(Col_Names(i), Col_Names(i))
        Next
        InNr_Coe = CC
        For i = 0 To 6
            For j = 0 To 4
                DataGridView1.Rows.Add()
                ' Each label ends with its row index, for example "InEQ 1 a0 - 0".
                DataGridView1.Rows(CC).Cells(0).Value = "InEQ " & i + 1 & " " & Coe_Names(j) & " - " & CC
                CC = CC + 1
            Next
        Next
        ChNr_Coe = CC
        For i = 0 To 4
            For j = 0 To 4
                DataGridView1.Rows.Add()
                DataGridView1.Rows(CC).Cells(0).Value = "ChEQ " & i + 1 & " " & Coe_Names(j) & " - " & CC
                CC = CC + 1
            Next
        Next
        LPFNr_Coe = CC
        For i = 0 To 3
            For j = 0 To 4
                DataGridView1.Rows.Add()
                ' Filter stages are numbered from 0 here, while EQ labels start at 1.
                DataGridView1.Rows(CC).Cells(0).Value = "Ch LPF " & i & " " & Coe_Names(j) & " - " & CC
                CC = CC + 1
            Next
        Next
        HPFNr_Coe = CC
        For i = 0 To 3
            For j = 0 To 4
                DataGridView1.Rows.Add()
                DataGridView1.Rows(CC).Cells(0).Value = "Ch HPF " & i & " " & Coe_Names(j) & " - " & CC
                CC = CC + 1
            Next
        Next
    End Sub
    Private Sub F_Koeffizienten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Redraw()
    End Sub

    Private Sub CB_Convert_to_Single_Click(sender As Object, e As EventArgs) Handles CB_Convert_to_Single.Click

    End Sub
End Class
