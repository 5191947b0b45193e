''' <summary>
''' Debug form that drives the device over HID and shows the results in the text box TB_MiniFloat
''' and a 20-row grid. Most buttons share one click handler, which clears the output report buffer
''' and then fills MyOutputReportBuffer or MyFeatureReport for the chosen action. It sends the
''' report and prints fields parsed from the reply: data flash status, preset storage, record erase
''' and mini-float round trips. Biquad checking takes two calls: Compare_BiQuad_NEW records which
''' filter group is pending, and a later Compare_BiQuad reads that group's coefficients back and
''' compares them with CoeSet in the grid. Scroll bars send scaling and amplitude values straight to
''' device entry 0 or redraw the colour scheme.
''' </summary>
Public Class EVAL_WINDOW

    Public Compare_BiQuad_d As Boolean = True

    ''' <summary>
    ''' Appends the text with no separator, so callers must supply their own line breaks.
    ''' </summary>
    Public Sub Print_Eval_Mouse(value As String)
        TB_MiniFloat.Text += value
    End Sub

    Public Sub Print_Eval()
    End Sub

    ''' <summary>
    ''' Creates the 20 grid rows up front, because Print_Coe_to_Grid addresses rows 0 to 19 by index
    ''' and never adds rows itself.
    ''' </summary>
    Private Sub EVAL_WIINDOW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Cnt As Integer = 1
        Do While Cnt <= 20
            Me.DataGridView1.Rows.Add()
            Cnt += 1
        Loop

    End Sub
    ''' <summary>
    ''' Fills column 0 with the values the device returned, column 1 with the expected values from
    ''' CoeSet, and column 2 with a verdict per row. It reads MyFeatureReport as
    ''' Get_Biquad_from_RENBELIX left it, so it must run right after that call.
    ''' </summary>
    Private Sub Print_Coe_to_Grid()
        ' Lets pending window messages run before the grid is rewritten.
        Application.DoEvents()
        Dim param As Integer = 0
        Do While param <= 19
            ' The reply holds 20 four-byte singles starting at byte 1: row 0 reads bytes 1 to 4
            ' and row 19 reads bytes 77 to 80.
            Me.DataGridView1.Rows.Item(param).Cells(0).Value = BitConverter.ToSingle(MyFeatureReport, param * 4 + 1)
            param += 1
        Loop
        Dim BQ_no As Integer = 0
        ' Four biquads of five coefficients fill the 20 rows. Biquad BQ_no takes rows BQ_no*5 to
        ' BQ_no*5+4, so biquad 2 fills rows 10 to 14 in the order a0, a1, a2, b1, b2.
        Do While BQ_no <= 3
            Me.DataGridView1.Rows(BQ_no * 5 + 0).Cells(1).Value = Convert.ToSingle(CoeSet.a(BQ_no, 0))
            Me.DataGridView1.Rows(BQ_no * 5 + 1).Cells(1).Value = Convert.ToSingle(CoeSet.a(BQ_no, 1))
            Me.DataGridView1.Rows(BQ_no * 5 + 2).Cells(1).Value = Convert.ToSingle(CoeSet.a(BQ_no, 2))
            ' The feedback coefficients are written with their sign flipped. These rows are
            ' therefore compared against -b1 and -b2, not against the values as stored in CoeSet.
            Me.DataGridView1.Rows(BQ_no * 5 + 3).Cells(1).Value = Convert.ToSingle(-CoeSet.b(BQ_no, 1))
            Me.DataGridView1.Rows(BQ_no * 5 + 4).Cells(1).Value = Convert.ToSingle(-CoeSet.b(BQ_no, 2))
            BQ_no += 1
        Loop

        Dim cnt As Integer = 0
        Dim delta As Single
        Do While cnt <= 19
            ' Exact equality is tried first. Otherwise an absolute difference below 0.000001 still
            ' counts as OK: 0.5 against 0.5000004 gives delta 4E-07 and a green "OK <10e-7", while
            ' a delta of 2E-06 marks the row red.
            If DataGridView1.Rows(cnt).Cells(0).Value = Me.DataGridView1.Rows(cnt).Cells(1).Value Then
                DataGridView1.Rows(cnt).Cells(2).Value = "OK"
                DataGridView1.Rows(cnt).Cells(2).Style.BackColor = Color.Green
            Else
                delta = Math.Abs(DataGridView1.Rows(cnt).Cells(0).Value - Me.DataGridView1.Rows(cnt).Cells(1).Value)
                If (delta < 0.000001) Then
                    DataGridView1.Rows(cnt).Cells(2).Value = "OK <10e-7"
                    DataGridView1.Rows(cnt).Cells(2).Style.BackColor = Color.Green
                Else
                    ' With the checkbox ticked, a message box halts the loop at each deviating row
                    ' until it is dismissed, before that row is marked.
                    If CB_Stop_Wenn_Delta.Checked = True Then
                        'Stop-Point
                        MsgBox("größere Abweichung. Delta: " & (delta).ToString())
                    End If
                    DataGridView1.Rows(cnt).Cells(2).Value = "Größere Abweichung: " & (delta).ToString()
                    DataGridView1.Rows(cnt).Cells(2).Style.BackColor = Color.Red
                End If
            End If

            cnt += 1
        Loop
    End Sub

    ''' <summary>
    ''' Filter group waiting to be read back. Compare_BiQuad only acts when this is above zero and
    ''' resets it to 0 afterwards.
    ''' </summary>
    Dim l_Old_RENBELIX_Element_13 As Param_Handler_te

    ''' <summary>
    ''' Maps the changed element to the group that is read back. HPF and LPF both map to
    ''' e_Ch_Mute_Gain_Phase, and the two EQ kinds map to themselves. Any other value leaves the
    ''' field unchanged, so an earlier pending group survives.
    ''' </summary>
    Sub Compare_BiQuad_NEW(Old_RENBELIX_Element_13 As Param_Handler_te)
        If Old_RENBELIX_Element_13 = Param_Handler_te.e_Ch_HPF Or Old_RENBELIX_Element_13 = Param_Handler_te.e_Ch_LPF Then
            l_Old_RENBELIX_Element_13 = Param_Handler_te.e_Ch_Mute_Gain_Phase
        ElseIf Old_RENBELIX_Element_13 = Param_Handler_te.e_Ch_EQ Then
            l_Old_RENBELIX_Element_13 = Param_Handler_te.e_Ch_EQ
        ElseIf Old_RENBELIX_Element_13 = Param_Handler_te.e_In_EQ Then
            l_Old_RENBELIX_Element_13 = Param_Handler_te.e_In_EQ
        End If
    End Sub

    ''' <summary>
    ''' Builds a feature report asking for biquad coefficients. Bytes 5 to 7 select the block and
    ''' the zero-based input or channel. The request is sent, and the reply is read back into the
    ''' same array for Print_Coe_to_Grid.
    ''' </summary>
    Private Sub Get_Biquad_from_RENBELIX(GlobalSendType As Param_Handler_te)
        Dim Report_Size As Integer = 256

        ' ReDim with bound 256 gives 257 elements, indices 0 to 256.
        ReDim MyFeatureReport(Report_Size)
        ClearReportBuffer(MyFeatureReport)
        WriteCommandtofeatureBuffer(Commands.e_CMD_F_SendBiQuadCOEtoPC, 0, MyFeatureReport)

        Select Case GlobalSendType
            Case Param_Handler_te.e_In_EQ
                MyFeatureReport(5) = 0
                MyFeatureReport(6) = 0
                ' The index sent is one less than G_Main_InNr, so input 3 goes out as 2.
                MyFeatureReport(7) = G_Main_InNr - 1
            Case Param_Handler_te.e_Ch_EQ
                MyFeatureReport(5) = 1
                MyFeatureReport(6) = 0
                MyFeatureReport(7) = G_Main_ChNr - 1
            Case Param_Handler_te.e_Ch_Mute_Gain_Phase
                Select Case Global_3_Param_Handler 'Achtung andere Variable
                    Case Param_Handler_te.e_Ch_HPF
                        ' Byte 8 depends on Global_3_Param_Handler: 4 for HPF and 0 for LPF. Any
                        ' other value leaves byte 8 as ClearReportBuffer set it.
                        MyFeatureReport(8) = 4
                    Case Param_Handler_te.e_Ch_LPF
                        MyFeatureReport(8) = 0
                End Select
                MyFeatureReport(5) = 1 'e_Ch_Mute_Gain_Phase
                MyFeatureReport(6) = 1 'BiQuad
                MyFeatureReport(7) = G_Main_ChNr - 1
        End Select

        ' GetFeatureReport overwrites MyFeatureReport with the reply, so the request bytes are
        ' gone after this line.
        HID_Send_Feature(G_MasterRENBELIX, MyFeatureReport)
        G_MyHid.GetFeatureReport(RENBELIX_Status(G_MasterRENBELIX).HID_Handle, MyFeatureReport)
    End Sub

    ''' <summary>
    ''' The group that is read comes from l_Old_RENBELIX_Element_13, not from GlobalSendType. The
    ''' field is reset before the grid is printed, so a second call does nothing until
    ''' Compare_BiQuad_NEW sets it again. The function returns 0 in every case.
    ''' </summary>
    Function Compare_BiQuad(GlobalSendType As Param_Handler_te)
        If l_Old_RENBELIX_Element_13 > 0 Then
            Get_Biquad_from_RENBELIX(l_Old_RENBELIX_Element_13)
            l_Old_RENBELIX_Element_13 = 0
            Print_Coe_to_Grid()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' One handler serves all listed buttons and picks the branch by the identity of sender. The
    ''' output report buffer is cleared first, so each branch only writes the bytes its command
    ''' needs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Read_Biquad.Click, B_Clean.Click, Button2.Click, B_Reset_Amp.Click, B_Save_N_Presets.Click, B_Save_Single_Preset.Click, B_Erase_RecordNr.Click, B_Data_Flash_Status.Click, B_Page_Transfer.Click, B_Format_Data_Flash.Click, B_Erase_Data_Flash_Page_1.Click, B_Erase_Data_Flash_Page_2.Click, B_Refresh.Click, B_Clear_Timer.Click
        HID_Clear_OutputReport_Buffer()
        If (sender Is Me.Button2) Then
            MiniFloat()
        ElseIf (sender Is Me.B_Refresh) Then
            Set_Parameter_Button()
        ElseIf (sender Is Me.Read_Biquad) Then
            Compare_BiQuad(Param_Handler_te.e_Ch_Mute_Gain_Phase)
        ElseIf (sender Is Me.B_Reset_Amp) Then
            Me.SB_Amplitude.Value = 0
        ElseIf (sender Is Me.B_Clean) Then
            Me.TB_MiniFloat.Text = ""
            ' Resets the evaluation counters and G_Main_Counter_Max along with the text box.
            EVAL_cnt_Filterkurven = 0
            EVAL_cnt_Graph = 0
            EVAL_cnt_Lable = 0
            G_Main_Counter_Max = 0
            G_DoEvents_cnt = 0
        ElseIf (sender Is Me.B_Data_Flash_Status) Then
            Me.TB_MiniFloat.Text = ""
            Get_Data_Flash_Status()
        ElseIf (sender Is Me.B_Page_Transfer) Then
            Me.TB_MiniFloat.Text = "Page Transfer: " & vbNewLine

            Dim Rampe_ms As UInt16
            If (IsNumeric(Me.TB_Rampe_ms.Text) = True) Then
                ' IsNumeric also accepts negatives and decimals, which UInt16.TryParse rejects,
                ' so they reach the range message below.
                If UInt16.TryParse(Me.TB_Rampe_ms.Text, Rampe_ms) Then
                    Me.TB_MiniFloat.Text += "(es wird ein Master-Mute durchgeführt [m]: " & Me.TB_Rampe_ms.Text & ")" & vbNewLine & vbNewLine
                    ' The ramp time is stored little-endian in bytes 6 and 7: 500 ms, which is hex
                    ' 01F4, gives byte 6 = F4 and byte 7 = 01.
                    MyOutputReportBuffer(6) = (Rampe_ms And &HFF)
                    MyOutputReportBuffer(7) = (Rampe_ms >> 8) And &HFF
                    ' The second argument is the return code accepted as "no error". Page transfer
                    ' expects 0, while format and page erase below expect 8.
                    Send_Data_Flash_Sub_Commnd(2, 0) 'Page Transfer
                Else
                    Me.TB_MiniFloat.Text += "Wert muss <= 65535 sein" & vbNewLine
                End If
            Else
                    Me.TB_MiniFloat.Text += " Wert nicht numerisch: " & Me.TB_Rampe_ms.Text & vbNewLine & vbNewLine
            End If
        ElseIf (sender Is Me.B_Format_Data_Flash) Then
            Me.TB_MiniFloat.Text = "Format Data Flash: " & vbNewLine
            Me.TB_MiniFloat.Text += "(es wird kein Master-Mute durchgeführt, der Prozessor stoppt und der DAC müsste in der Zeit des Flash Erase den aktuellen Wert als Gleichstrompegel bekommen)" & vbNewLine & vbNewLine
            Send_Data_Flash_Sub_Commnd(3, 8) 'Format Data Flash
        ElseIf (sender Is Me.B_Erase_Data_Flash_Page_1) Then
            Me.TB_MiniFloat.Text = "Erase Page 1: " & vbNewLine
            Me.TB_MiniFloat.Text += "(es wird kein Master-Mute durchgeführt, der Prozessor stoppt und der DAC müsste in der Zeit des Flash Erase den aktuellen Wert als Gleichstrompegel bekommen)" & vbNewLine & vbNewLine
            Send_Data_Flash_Sub_Commnd(4, 8) 'no real error, it took 573ms and there was a rampeerror
        ElseIf (sender Is Me.B_Erase_Data_Flash_Page_2) Then
            Me.TB_MiniFloat.Text = "Erase Page 2: " & vbNewLine
            Me.TB_MiniFloat.Text += "(es wird kein Master-Mute durchgeführt, der Prozessor stoppt und der DAC müsste in der Zeit des Flash Erase den aktuellen Wert als Gleichstrompegel bekommen)" & vbNewLine & vbNewLine
            Send_Data_Flash_Sub_Commnd(5, 8) '759ms, DAC_Loop_Time_Error_cnt (8)
        ElseIf (sender Is Me.B_Save_Single_Preset) Then
            Me.TB_MiniFloat.Text = "Save Single Preset: " & vbNewLine & vbNewLine
            Dim N As Integer
            ' Versuche zu konvertieren
            If G_MasterRENBELIX > -1 Then
                If IsNumeric(TB_Preset_Nr.Text) = True Then
                    N = CInt(TB_Preset_Nr.Text) 'ist sicher geprüft, dass nur IsNumeric im Textfeld steht
                    ' Saves one preset, number N, with N limited to 1 to 20. Store_N_Presets takes
                    ' the count first and the start number second.
                    If (N >= 1) And (N <= 20) Then
                        Store_N_Presets(1, N) '220ms / ohne pre HID_Clear_OutputReport_Buffer() 226ms
                    Else
                        Me.TB_MiniFloat.Text = "! Wert muss zwischen 1 und 20 liegen: " & Me.TB_Preset_Nr.Text
                    End If
                Else
                    ' Falls Konvertierung fehlschlägt
                    Me.TB_MiniFloat.Text = "! kein numerischer Wert: " & Me.TB_Preset_Nr.Text
                End If
            Else
                Me.TB_MiniFloat.Text = "! no RENBELIX detected"
            End If
        ElseIf (sender Is Me.B_Save_N_Presets) Then
            Me.TB_MiniFloat.Text = "Save N Presets: " & vbNewLine & vbNewLine
            Dim N As Integer
            ' Versuche zu konvertieren
            If G_MasterRENBELIX > -1 Then
                If IsNumeric(TB_N.Text) = True Then
                    N = CInt(TB_N.Text) 'ist sicher geprüft, dass nur IsNumeric im Textfeld steht
                    ' Stores N presets starting at preset 1. No upper limit on N is checked here.
                    If (N >= 1) Then
                        Store_N_Presets(N, 1) '220ms / ohne pre HID_Clear_OutputReport_Buffer() 226ms
                    Else
                        Me.TB_MiniFloat.Text = "! Wert muss größer 1 sein: " & Me.TB_N.Text
                    End If
                Else
                    ' Falls Konvertierung fehlschlägt
                    Me.TB_MiniFloat.Text = "! kein numerischer Wert: " & Me.TB_N.Text
                End If
            Else
                Me.TB_MiniFloat.Text = "! no RENBELIX detected"
            End If
        ElseIf (sender Is Me.B_Erase_RecordNr) Then
            Me.TB_MiniFloat.Text = "Erase RecordNr: " & vbNewLine
            Dim Value As Integer
            HID_Clear_OutputReport_Buffer()
            ' If the text does not parse, nothing is sent and only the heading is shown. A parsed
            ' record number goes into byte 6.
            Dim result As Boolean = Integer.TryParse(Me.TB_Preset_Nr.Text, Value)
            If (result = True) Then
                MyOutputReportBuffer(6) = Value
                Send_Data_Flash_Sub_Commnd(7, 0) 'Erase Record
            End If
        ElseIf (sender Is Me.B_Clear_Timer) Then
            ' Resets the min/max delta-time tracking for entries 0 to 3.
            Delta_Time_Min_Max_Reset(0)
            Delta_Time_Min_Max_Reset(1)
            Delta_Time_Min_Max_Reset(2)
            Delta_Time_Min_Max_Reset(3)
        End If
    End Sub

    ''' <summary>
    ''' Sends data flash sub-command 1 and decodes the reply. Bytes 1-4 hold the page 1 start, 5-8
    ''' the page 2 start and 9-12 the page length. Bytes 13-14 and 15-16 hold the two page headers,
    ''' and bytes 21-24 and 25-28 the page end addresses. All output is appended, so callers clear
    ''' the text box first or let the status follow their own output.
    ''' </summary>
    Private Sub Get_Data_Flash_Status()
        If G_MasterRENBELIX > -1 Then
            MyOutputReportBuffer(5) = 1 'x1; Status Information
            If HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Data_Flash, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) = True Then
                Dim Page_1_H_16, Page_2_H_16 As UInt16
                Dim Page_1_Start, Page_1_End As UInt32
                Dim Page_2_Start, Page_2_End As UInt32
                Dim Page_Length As UInt32
                Try
                    Me.TB_MiniFloat.Text += "Data Flash Status:" & vbNewLine
                    Me.TB_MiniFloat.Text += "---------------------------" & vbNewLine & vbNewLine
                    Page_1_Start = BitConverter.ToUInt32(MyInputReportBuffer, 1)
                    Me.TB_MiniFloat.Text += Page_1_Start.ToString("X8") & " - Page 1 Start Address" & vbNewLine

                    Page_2_Start = BitConverter.ToUInt32(MyInputReportBuffer, 5)
                    Me.TB_MiniFloat.Text += Page_2_Start.ToString("X8") & " - Page 2 Start Address" & vbNewLine

                    Page_Length = BitConverter.ToUInt32(MyInputReportBuffer, 9)
                    Me.TB_MiniFloat.Text += Page_Length.ToString("X8") & " - Page Length" & vbNewLine
                    Me.TB_MiniFloat.Text += vbNewLine


                    Page_1_H_16 = BitConverter.ToUInt16(MyInputReportBuffer, 13)
                    Me.TB_MiniFloat.Text += Page_1_H_16.ToString("X4") & " - Page 1 Header" & vbNewLine
                    ' A header of 0 means the page is in use and its fill level is shown. FFFF
                    ' means empty, and any other header is reported as invalid. For example, start
                    ' 1000, end 1800 and length 2000 (hex) give 800/2000 = 25%.
                    If Page_1_H_16 = 0 Then
                        Page_1_End = BitConverter.ToUInt32(MyInputReportBuffer, 21)
                        Me.TB_MiniFloat.Text += Page_1_End.ToString("X8") & " - Page 1 End, Used: " & Math.Round(((Page_1_End - Page_1_Start) / Page_Length) * 100, 1) & "%" & vbNewLine
                    ElseIf Page_1_H_16 = 65535 Then
                        Me.TB_MiniFloat.Text += "Page 1 empty" & vbNewLine
                    Else
                        Me.TB_MiniFloat.Text += "Page 1 invalid Header !" & vbNewLine
                    End If
                    Me.TB_MiniFloat.Text += vbNewLine


                    Page_2_H_16 = BitConverter.ToUInt16(MyInputReportBuffer, 15)
                    Me.TB_MiniFloat.Text += Page_2_H_16.ToString("X4") & " Page 2 Header" & vbNewLine
                    If Page_2_H_16 = 0 Then
                        Page_2_End = BitConverter.ToUInt32(MyInputReportBuffer, 25)
                        Me.TB_MiniFloat.Text += Page_2_End.ToString("X8") & " Page 2 End, Used: " & Math.Round(((Page_2_End - Page_2_Start) / Page_Length) * 100, 1) & "%" & vbNewLine
                    ElseIf Page_2_H_16 = 65535 Then
                        Me.TB_MiniFloat.Text += "Page 2 empty" & vbNewLine
                    Else
                        Me.TB_MiniFloat.Text += "Page 2 invalid Header !" & vbNewLine
                    End If
                    Me.TB_MiniFloat.Text += vbNewLine
                    ' The operation time sits at bytes 61-64 of the same reply, see Print_Time.
                    Print_Time()
                Catch ex As Exception
                    Me.TB_MiniFloat.Text += "! Error: " & ex.Message
                End Try
            End If
        Else
            Me.TB_MiniFloat.Text += "! no RENBELIX detected"
        End If
    End Sub

    ''' <summary>
    ''' Holds the reported time in seconds, as the unit choice in Print_Time shows.
    ''' </summary>
    Dim Time_ms As Single
    Private Sub Print_Time()
        'Time
        Time_ms = BitConverter.ToSingle(MyInputReportBuffer, 61)
        ' Picks the unit from the size of the value. Above 0.1 it prints seconds to 3 decimals,
        ' above 0.001 milliseconds and above 0.000001 microseconds. 0.0234 prints as 23.4 ms, and
        ' values of 0.000001 or less, or negative, print nothing.
        If Time_ms > 0.1 Then
            Me.TB_MiniFloat.Text += "-> Time: " & System.Math.Round(Time_ms, 3) & " sec" & vbNewLine & vbNewLine
        ElseIf Time_ms > 0.001 Then
            Me.TB_MiniFloat.Text += "-> Time: " & System.Math.Round(Time_ms * 1000, 1) & " ms" & vbNewLine & vbNewLine
        ElseIf Time_ms > 0.000001 Then
            Me.TB_MiniFloat.Text += "-> Time: " & System.Math.Round(Time_ms * 1000 * 1000, 1) & " us" & vbNewLine & vbNewLine
        End If
    End Sub

    ''' <summary>
    ''' Sub-command 6: byte 6 holds the count and byte 7 the first preset number. Reply bytes 1-2
    ''' hold the return code, where 0 means no error, and byte 3 holds how many presets were stored.
    ''' The time and a fresh flash status follow. An exception replaces the whole text with the
    ''' error.
    ''' </summary>
    Private Sub Store_N_Presets(N As Integer, Start As Integer)
        MyOutputReportBuffer(5) = 6 'x06; Store FilterSet Preset
        MyOutputReportBuffer(6) = N
        MyOutputReportBuffer(7) = Start
        If HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Data_Flash, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) = True Then
            Try
                Dim Return_Code As UInt16
                Return_Code = BitConverter.ToUInt16(MyInputReportBuffer, 1)
                Me.TB_MiniFloat.Text += Return_Code.ToString("X4") & vbNewLine
                Me.TB_MiniFloat.Text += IIf(Return_Code = 0, "no error", "error") & vbNewLine & vbNewLine
                Me.TB_MiniFloat.Text += "gespeicherte Presets: " & MyInputReportBuffer(3) & vbNewLine & vbNewLine
                Print_Time()
                Get_Data_Flash_Status()
            Catch ex As Exception
                Me.TB_MiniFloat.Text = "! Error: " & ex.Message
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only byte 5 is written here. Parameter bytes the caller placed earlier, such as the ramp
    ''' time or record number in byte 6, are sent unchanged. No_error is the return code that counts
    ''' as success, and for sub-command 7 reply byte 5 holds the number of erased records.
    ''' </summary>
    Private Sub Send_Data_Flash_Sub_Commnd(sub_cmd As Integer, No_error As Integer)
        If G_MasterRENBELIX > -1 Then
            MyOutputReportBuffer(5) = sub_cmd 'data_flash_cmd
            'keine weiteren Parameter
            If HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Data_Flash, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) = True Then
                Dim Return_Code As UInt16
                Return_Code = BitConverter.ToUInt16(MyInputReportBuffer, 1)
                Me.TB_MiniFloat.Text += Return_Code.ToString("X4") & vbNewLine
                If (sub_cmd = 7) Then
                    Me.TB_MiniFloat.Text += vbNewLine & "Gelöschte Datensätze: " & MyInputReportBuffer(5) & vbNewLine & vbNewLine
                End If
                Me.TB_MiniFloat.Text += IIf(Return_Code = No_error, "no error", "error") & vbNewLine & vbNewLine
                Print_Time()
                Get_Data_Flash_Status()
            End If
        Else
            Me.TB_MiniFloat.Text = "no RENBELIX detected"
        End If
    End Sub

    ''' <summary>
    ''' Sends a series of values to device entry 0 as a single at byte 5 and reads back the single
    ''' the device returns at byte 5. Each pair is listed tab-separated. Any field that fails to
    ''' convert aborts the run before anything is sent, and a count of 0 or less leaves the text box
    ''' empty.
    ''' </summary>
    Private Sub MiniFloat()
        Dim MF_Return As Single
        Dim tmp_Start As Decimal
        Dim tmp_Step As Decimal
        Dim tmp_M As Decimal
        Dim Result As String = ""

        ReDim MyFeatureReport(256)
        ClearReportBuffer(MyFeatureReport)

        WriteCommandtofeatureBuffer(Commands.e_CMD_F_MiniFloat, 0, MyFeatureReport)

        Dim tmp_Count As Integer
        Try
            tmp_Start = CDec(TB_Start.Text)
            tmp_Step = CDec(TB_Step.Text)
            tmp_M = CDec(TB_Multiplikator.Text)
            tmp_Count = Convert.ToInt32(TB_Count.Text)
        Catch ex As Exception
            Me.TB_MiniFloat.Text = "! Error: " & ex.Message
            Exit Sub
        End Try

        For i As Integer = 1 To tmp_Count
            'tmp_Start -> conv Single -> Data
            Convert_SingleToBuffer(MyFeatureReport, Convert.ToSingle(tmp_Start), 5)

            ' These test commands always go to device entry 0, not to G_MasterRENBELIX.
            G_MyHid.SendFeatureReport(RENBELIX_Status(0).HID_Handle, MyFeatureReport)
            ' The reply overwrites MyFeatureReport. Each iteration then writes only bytes 5-8
            ' again.
            G_MyHid.GetFeatureReport(RENBELIX_Status(0).HID_Handle, MyFeatureReport)

            MF_Return = BitConverter.ToSingle(MyFeatureReport, 5)
            Result += Convert.ToSingle(tmp_Start) & vbTab & MF_Return & vbNewLine

            ' Each next value is (x + step) * M, computed in Decimal and converted to Single only
            ' when sent. Start 1, step 1 and M 2 give 1, 4, 10, 22.
            tmp_Start = tmp_Start + tmp_Step
            tmp_Start = tmp_Start * tmp_M

        Next
        Me.TB_MiniFloat.Text = Result

    End Sub

    ''' <summary>
    ''' Handles three scroll bars. Scaling sends its raw value in byte 5, amplitude sends a gain in
    ''' fractional 1.31 form, and SC_Value only redraws colours without sending anything.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles SB_Scaling.Scroll, SB_Amplitude.Scroll, SC_Value.Scroll
        Dim F_Value As Single
        ReDim MyFeatureReport(256)
        ClearReportBuffer(MyFeatureReport)
        If sender Is Me.SB_Scaling Then
            WriteCommandtofeatureBuffer(Commands.e_CMD_F_ChangeScaling, 0, MyFeatureReport) 'Scaling
            MyFeatureReport(5) = SB_Scaling.Value
            Me.TB_Scaling.Text = SB_Scaling.Value
            G_MyHid.SendFeatureReport(RENBELIX_Status(0).HID_Handle, MyFeatureReport)
        ElseIf sender Is Me.SB_Amplitude Then
            WriteCommandtofeatureBuffer(Commands.e_CMD_F_Change_Amplitude, 0, MyFeatureReport) 'Amplitude
            'Float muss als Singe in einen Buffer geschrieben werden. Laut Excel ist SingleToFractional32
            F_Value = 10 ^ (SB_Amplitude.Value / 10 / 20)

            ' The zero terms drop out, leaving F_Value * 2^31. A gain of 1.0 becomes 2147483648
            ' and 0.501 becomes about 1.076E9, which is then sent as a single.
            F_Value = (F_Value - 0) * (2147483648 * 1 - (0 * 2147483648)) / (1 - 0) + (0 * 2147483648)

            '2147483648 = das Komma vor der binären 31-Rechts
            Convert_SingleToBuffer(MyFeatureReport, Convert.ToSingle(F_Value), 5)
            G_MyHid.SendFeatureReport(RENBELIX_Status(0).HID_Handle, MyFeatureReport)
            ' Shows the amplitude in dB: scroll value -60 displays as -6.
            Me.TB_Amplitude.Text = SB_Amplitude.Value / 10
        ElseIf sender Is Me.SC_Value Then
            Init_Color_Main()
        End If

    End Sub

    ''' <summary>
    ''' Reads border colour and size from the text boxes and applies them via Init_Color_Sceme. The
    ''' refresh button stays orange while the scheme is rebuilt and turns white when done.
    ''' </summary>
    Private Sub Set_Parameter_Button()
        Me.B_Refresh.BackColor = Color.Orange
        ' The orange colour is painted before Init_Color_Sceme runs. A colour that cannot be
        ' read leaves the previous border colour in place.
        Application.DoEvents()

        Try
            Button_BorderColor = Color.FromArgb(CInt(TB_R.Text), CInt(TB_G.Text), CInt(TB_B.Text))
        Catch ex As Exception
            Me.TB_MiniFloat.Text = "! Error: " & ex.Message
        End Try
        ' Non-numeric border text gives a border size of 0.
        Button_BorderSize = CInt(IIf(IsNumeric(Me.TB_Button_Border.Text), Me.TB_Button_Border.Text, 0))
        Init_Color_Sceme()
        Me.B_Refresh.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Writes the same value to R, G and B, giving a grey, then applies it at once.
    ''' </summary>
    Private Sub HS_Color_Scroll(sender As Object, e As ScrollEventArgs) Handles HS_Color.Scroll
        Me.TB_R.Text = CStr(Me.HS_Color.Value)
        Me.TB_G.Text = CStr(Me.HS_Color.Value)
        Me.TB_B.Text = CStr(Me.HS_Color.Value)
        Set_Parameter_Button()
    End Sub

End Class
