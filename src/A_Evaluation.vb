''' <summary>
''' Holds evaluation switches and counters plus two routines that check filter data from the device
''' against the PC side on the Data form. Compare_Fc_and_Gain_A copies one channel's preset Fc and
''' Gain into the "sent" boxes and turns each box red when it differs from the matching "new" box.
''' SendCOEtoPC_A reads single-precision coefficients from MyInputReportBuffer, so the report must
''' already be in that buffer. It measures how far the first set strays from EVAL_CoeSet_PC(0),
''' keeps the largest deviation in EVAL_MaxError and writes a text dump whose layout depends on the
''' filter type.
''' </summary>
Module A_Evaluation
    Public EVAL_PrintCoe = 0
    Public EVAL_PrintCoeToFile = 0
    Public EVAL_SendCOEtoPC = 0
    Public EVAL_Compare_Fc_and_Gain = 0
    Public EVAL_CountFCandGainChanges = 0
    ''' <summary>
    ''' Largest absolute relative deviation as a fraction, so 0.02 means 2 percent; each
    ''' SendCOEtoPC_A call resets it before recomputing it.
    ''' </summary>
    Public EVAL_MaxError As Double = 0
    ''' <summary>
    ''' Call counters for the EVAL window; its B_Clean sets them back to 0.
    ''' </summary>
    Public EVAL_cnt_Filterkurven, EVAL_cnt_Graph, EVAL_cnt_Lable As Integer
    Public G_Main_Counter, G_Main_Counter_Max, G_DoEvents_cnt As Integer
    ''' <summary>
    ''' The filter slot comes from Global_4_Index. The checks compare the displayed text, so numbers
    ''' that are equal but formatted differently still show red.
    ''' </summary>
    Public Sub Compare_Fc_and_Gain_A(ByVal ChNr As Byte)
        Data.FcSent.Text = Preset(0).Ch(ChNr).Filter_Set(Global_4_Index).Fc____Single
        If Data.FcSent.Text <> Data.FcNew.Text Then Data.FcSent.BackColor = Color.Red Else Data.FcSent.BackColor = Color.White
        Data.GainSent.Text = Preset(0).Ch(ChNr).Filter_Set(Global_4_Index).Gain__Single
        If Data.GainSent.Text <> Data.GainNew.Text Then Data.GainSent.BackColor = Color.Red Else Data.GainSent.BackColor = Color.White
    End Sub
    Public Sub SendCOEtoPC_A(ByVal ChNr As Byte)
        ' Each Single takes 4 bytes. The first set (a0, a1, a2, b1, b2) spans bytes 6 to 25 and
        ' the second spans 26 to 45. b(0) is never filled from the report.
        EVAL_CoeSet_RENBELIX(0).a(0) = BitConverter.ToSingle(MyInputReportBuffer, 6)
        EVAL_CoeSet_RENBELIX(0).a(1) = BitConverter.ToSingle(MyInputReportBuffer, 10)
        EVAL_CoeSet_RENBELIX(0).a(2) = BitConverter.ToSingle(MyInputReportBuffer, 14)
        EVAL_CoeSet_RENBELIX(0).b(1) = BitConverter.ToSingle(MyInputReportBuffer, 18)
        EVAL_CoeSet_RENBELIX(0).b(2) = BitConverter.ToSingle(MyInputReportBuffer, 22)
        EVAL_CoeSet_RENBELIX(1).a(0) = BitConverter.ToSingle(MyInputReportBuffer, 26)
        EVAL_CoeSet_RENBELIX(1).a(1) = BitConverter.ToSingle(MyInputReportBuffer, 30)
        EVAL_CoeSet_RENBELIX(1).a(2) = BitConverter.ToSingle(MyInputReportBuffer, 34)
        EVAL_CoeSet_RENBELIX(1).b(1) = BitConverter.ToSingle(MyInputReportBuffer, 38)
        EVAL_CoeSet_RENBELIX(1).b(2) = BitConverter.ToSingle(MyInputReportBuffer, 42)

        ' Five entries, 0 to 4. Each is 1 minus the device/PC ratio: a device a0 of 0.98 against a
        ' PC a0 of 1.0 gives 0.02. The b terms are divided by the negated PC value, so a PC b1 of
        ' -1.9 and a device b1 of 1.9 give 0. Only set 0 is compared.
        Dim DiffPercent(4) As Double
        DiffPercent(0) = 1 - (EVAL_CoeSet_RENBELIX(0).a(0) / (EVAL_CoeSet_PC(0).a(0)))
        DiffPercent(1) = 1 - (EVAL_CoeSet_RENBELIX(0).a(1) / (EVAL_CoeSet_PC(0).a(1)))
        DiffPercent(2) = 1 - (EVAL_CoeSet_RENBELIX(0).a(2) / (EVAL_CoeSet_PC(0).a(2)))
        DiffPercent(3) = 1 - (EVAL_CoeSet_RENBELIX(0).b(1) / (-EVAL_CoeSet_PC(0).b(1)))
        DiffPercent(4) = 1 - (EVAL_CoeSet_RENBELIX(0).b(2) / (-EVAL_CoeSet_PC(0).b(2)))

        EVAL_MaxError = 0
        For i = 0 To 4
            ' Deviations of 1 or more are skipped. A device value of 0 gives exactly 1 and a
            ' flipped sign gives 2, so neither raises the maximum.
            If System.Math.Abs(DiffPercent(i)) < 1 Then
                ' The comparison uses the magnitude, so ratios above and below 1 can raise the maximum.
                If (EVAL_MaxError < System.Math.Abs(DiffPercent(i))) Then
                    EVAL_MaxError = System.Math.Abs(DiffPercent(i))
                End If
            End If
        Next

        ' The branch is chosen by the type of filter EVAL_FiNr, not Global_4_Index. The report
        ' must reach byte 57 for Butterworth and Linkwitz, and byte 61 for the other branch.
        Select Case Preset(0).Ch(ChNr).Filter_Set(EVAL_FiNr).Type___Index
            Case FilterType_Index_e.Butterworth, FilterType_Index_e.Linkwitz
                Data.RichTextBox2.Text = "Butter/Link" & vbNewLine
                ' The fraction is multiplied by 100 for display, so 0.02 prints as 2%.
                Data.RichTextBox2.Text += "MaxError: " & (EVAL_MaxError * 100) & "%" & vbNewLine & vbNewLine
                Data.RichTextBox2.Text += "a0:" & BitConverter.ToSingle(MyInputReportBuffer, 6) & vbNewLine
                Data.RichTextBox2.Text += "a1:" & BitConverter.ToSingle(MyInputReportBuffer, 10) & vbNewLine
                Data.RichTextBox2.Text += "a2:" & BitConverter.ToSingle(MyInputReportBuffer, 14) & vbNewLine
                Data.RichTextBox2.Text += "b1:" & BitConverter.ToSingle(MyInputReportBuffer, 18) & vbNewLine
                Data.RichTextBox2.Text += "b2:" & BitConverter.ToSingle(MyInputReportBuffer, 22) & vbNewLine & vbNewLine

                Data.RichTextBox2.Text += "a0:" & BitConverter.ToSingle(MyInputReportBuffer, 26) & vbNewLine
                Data.RichTextBox2.Text += "a1:" & BitConverter.ToSingle(MyInputReportBuffer, 30) & vbNewLine
                Data.RichTextBox2.Text += "a2:" & BitConverter.ToSingle(MyInputReportBuffer, 34) & vbNewLine
                Data.RichTextBox2.Text += "b1:" & BitConverter.ToSingle(MyInputReportBuffer, 38) & vbNewLine
                Data.RichTextBox2.Text += "b2:" & BitConverter.ToSingle(MyInputReportBuffer, 42) & vbNewLine & vbNewLine

                ' The three values after the second coefficient set start at byte 46.
                Data.RichTextBox2.Text += "wNorm    :" & BitConverter.ToSingle(MyInputReportBuffer, 46) & vbNewLine
                Data.RichTextBox2.Text += "c        :" & BitConverter.ToSingle(MyInputReportBuffer, 50) & vbNewLine
                Data.RichTextBox2.Text += "AA       :" & BitConverter.ToSingle(MyInputReportBuffer, 54) & vbNewLine

            ' Every type other than Butterworth and Linkwitz lands here. It shows only the first
            ' set and four extra values, from bytes 46 to 61.
            Case Else 'FilterType_Index_e.Bell
                Data.RichTextBox2.Text = "Bell" & vbNewLine & vbNewLine
                Data.RichTextBox2.Text += "MaxError: " & (EVAL_MaxError * 100) & "%" & vbNewLine & vbNewLine

                Data.RichTextBox2.Text += "a0:" & BitConverter.ToSingle(MyInputReportBuffer, 6) & vbNewLine
                Data.RichTextBox2.Text += "a1:" & BitConverter.ToSingle(MyInputReportBuffer, 10) & vbNewLine
                Data.RichTextBox2.Text += "a2:" & BitConverter.ToSingle(MyInputReportBuffer, 14) & vbNewLine
                Data.RichTextBox2.Text += "b1:" & BitConverter.ToSingle(MyInputReportBuffer, 18) & vbNewLine
                Data.RichTextBox2.Text += "b2:" & BitConverter.ToSingle(MyInputReportBuffer, 22) & vbNewLine & vbNewLine

                Data.RichTextBox2.Text += "w       :" & BitConverter.ToSingle(MyInputReportBuffer, 46) & vbNewLine
                Data.RichTextBox2.Text += "GainSQRT:" & BitConverter.ToSingle(MyInputReportBuffer, 50) & vbNewLine
                Data.RichTextBox2.Text += "AA      :" & BitConverter.ToSingle(MyInputReportBuffer, 54) & vbNewLine
                Data.RichTextBox2.Text += "BB      :" & BitConverter.ToSingle(MyInputReportBuffer, 58) & vbNewLine
        End Select
    End Sub
End Module
