' Drives the LAN page of the tool: each button or check box click fills the shared A_HID output
' report buffer, sends one command through A_HID, and reads the answer from the shared input
' report buffer into the form's controls. Byte 5 of the output buffer carries a sub-mode for the
' command (0, 1 or 2), and reply data starts at byte 6 or later. Get_Set_PHY_Config and
' Socket_Status turn reply bytes into check box states and readable text, and Flash_Bootloader
' packs three 32-bit block values into a request and reports the device's CRC result. Because the
' buffers are shared, each request must be fully written before its send call, and each reply read
' before the next send.
Imports System.Threading

Public Class L_LAN
    ''' <summary>
    ''' Public so that other code can read it; in this class it is set only from
    ''' CB_Mute_Volume_Polling in CB_Click.
    ''' </summary>
    Public F_LAN_Mute_Volume_Polling As Boolean = False
    ''' <summary>
    ''' BlockCnt, BlockAdr and BlockCrc are sent by Flash_Bootloader as three 4-byte fields of its
    ''' request.
    ''' </summary>
    Private BlockCnt As UInteger
    Private BlockAdr As UInteger
    Private BlockCrc As UInteger

    ''' <summary>
    ''' Only the mute/volume polling box triggers an action here; the four PHY boxes just keep their
    ''' checked state, which B_PHY_Set reads when it builds its request.
    ''' </summary>
    Private Sub CB_Click(sender As Object, e As EventArgs) Handles CB_100_10.Click, CB_Auto_Manual.Click, CB_Full_Half.Click, CB_SW_HW.Click, CB_Mute_Volume_Polling.Click
        If (sender Is CB_SW_HW) Then
        ElseIf (sender Is CB_Auto_Manual) Then
        ElseIf (sender Is CB_100_10) Then
        ElseIf (sender Is CB_Full_Half) Then

        ElseIf (sender Is CB_Mute_Volume_Polling) Then
            F_LAN_Mute_Volume_Polling = CB_Mute_Volume_Polling.Checked
        End If
    End Sub
    Private Sub Get_Set_PHY_Config()
        ' The caller must already have put the mode in output byte 5 (0 reads, 2 resets). On
        ' success, reply bytes 6 to 9 set the four PHY boxes, and any nonzero byte means checked.
        If A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_Get_Set_PHY, A_HID.G_MasterRENBELIX, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False) Then
            CB_SW_HW.Checked = Convert.ToBoolean(A_HID.MyInputReportBuffer(6))
            CB_Auto_Manual.Checked = Convert.ToBoolean(A_HID.MyInputReportBuffer(7))
            CB_100_10.Checked = Convert.ToBoolean(A_HID.MyInputReportBuffer(8))
            CB_Full_Half.Checked = Convert.ToBoolean(A_HID.MyInputReportBuffer(9))

            Dim bLink As Boolean = Convert.ToBoolean(A_HID.MyInputReportBuffer(10))
            Dim bSpeed As Byte = A_HID.MyInputReportBuffer(11)
            ' The speed is shown in binary without padding, so a speed byte of 5 with a link byte
            ' of 1 gives "Get 101, Link ON".
            B_PHY_Get.Text = "Get " & Convert.ToString(bSpeed, 2) & IIf(bLink, ", Link ON", ", Link OFF")
        Else
            ' On failure the check boxes keep their previous states; only the button text shows
            ' the error.
            B_PHY_Get.Text = " ERROR: Get"
        End If

    End Sub

    Private Sub B_Click(sender As Object, e As EventArgs) Handles Button1.Click, B_Get_Socket_Info.Click, B_PHY_Get.Click, B_PHY_Set.Click, B_RENBELIX_to_disconnect_TCP_Server.Click, B_reset_W5500.Click, B_Send_TCP_to_Server.Click, B_TCP_Client_connect.Click, Kill_RC1.Click, B_PHY_Reset.Click
        ' Each branch picks its command by sender. The WIZ5500 command uses byte 5 = 1 to
        ' disconnect and 0 to reset.
        If (sender Is B_RENBELIX_to_disconnect_TCP_Server) Then
            A_HID.HID_Clear_OutputReport_Buffer()
            A_HID.MyOutputReportBuffer(5) = 1
            A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_WIZ5500, A_HID.G_MasterRENBELIX, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False)
        ElseIf (sender Is B_PHY_Reset) Then
            ' Mode 2 is passed through byte 5 to the same exchange used for reading, so the boxes
            ' are refreshed from the reply that follows the reset.
            A_HID.MyOutputReportBuffer(5) = 2
            Get_Set_PHY_Config()
        ElseIf (sender Is B_PHY_Get) Then
            A_HID.MyOutputReportBuffer(5) = 0
            Get_Set_PHY_Config()
        ElseIf (sender Is B_PHY_Set) Then
            A_HID.HID_Clear_OutputReport_Buffer()
            ' Mode 1 writes the four box states as 0 or 1 into bytes 6 to 9, the same positions
            ' that Get_Set_PHY_Config reads from the reply.
            A_HID.MyOutputReportBuffer(5) = 1

            A_HID.MyOutputReportBuffer(6) = Convert.ToByte(CB_SW_HW.Checked)
            A_HID.MyOutputReportBuffer(7) = Convert.ToByte(CB_Auto_Manual.Checked)

            A_HID.MyOutputReportBuffer(8) = Convert.ToByte(CB_100_10.Checked)
            A_HID.MyOutputReportBuffer(9) = Convert.ToByte(CB_Full_Half.Checked)
            ' The result of the send is not used, so the boxes and button text are not refreshed
            ' after a set.
            If A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_Get_Set_PHY, A_HID.G_MasterRENBELIX, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False) Then

            End If
        ElseIf (sender Is B_reset_W5500) Then

            A_HID.HID_Clear_OutputReport_Buffer()
            A_HID.MyOutputReportBuffer(5) = 0
            A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_WIZ5500, A_HID.G_MasterRENBELIX, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False)

        ElseIf (sender Is B_Get_Socket_Info) Then
            TB_Socket_Info.Text = ""
            ' DoEvents lets the cleared text box repaint before the thread blocks in the sleep and
            ' the HID exchange.
            Application.DoEvents()

            Thread.Sleep(100)

            A_HID.HID_Clear_OutputReport_Buffer()
            A_HID.MyOutputReportBuffer(5) = 0

            ' A failed exchange exits before any decoding, leaving only the error text in the box.
            If Not A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.e_CMD_Get_Socket_Info, A_HID.G_MasterRENBELIX, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False) Then
                TB_Socket_Info.Text = "ERROR: Get Socket Info"
                Exit Sub
            End If

            ' in byte 11  AA_W5500_Socket0_MR
            ' in byte 12  AA_W5500_Socket1_MR
            ' in byte 13  AA_W5500_Socket2_MR
            ' in byte 14  AA_W5500_Socket3_MR
            ' in byte 15  AA_W5500_Socket4_MR
            ' in byte 16  AA_W5500_Socket0_CR
            ' in byte 17  AA_W5500_Socket1_CR
            ' in byte 18  AA_W5500_Socket2_CR
            ' in byte 19  AA_W5500_Socket3_CR
            ' in byte 20  AA_W5500_Socket4_CR
            ' in byte 21  AA_W5500_Socket0_SR
            ' in byte 22  AA_W5500_Socket1_SR
            ' in byte 23  AA_W5500_Socket2_SR
            ' in byte 24  AA_W5500_Socket3_SR
            ' in byte 25  AA_W5500_Socket4_SR

            TB_Socket_Info.Text += Socket_Status(A_HID.MyInputReportBuffer(11), A_HID.MyInputReportBuffer(16), A_HID.MyInputReportBuffer(21)) & vbCrLf
            TB_Socket_Info.Text += Socket_Status(A_HID.MyInputReportBuffer(12), A_HID.MyInputReportBuffer(17), A_HID.MyInputReportBuffer(22)) & vbCrLf
            TB_Socket_Info.Text += Socket_Status(A_HID.MyInputReportBuffer(13), A_HID.MyInputReportBuffer(18), A_HID.MyInputReportBuffer(23)) & vbCrLf
            TB_Socket_Info.Text += Socket_Status(A_HID.MyInputReportBuffer(14), A_HID.MyInputReportBuffer(19), A_HID.MyInputReportBuffer(24)) & vbCrLf
            TB_Socket_Info.Text += Socket_Status(A_HID.MyInputReportBuffer(15), A_HID.MyInputReportBuffer(20), A_HID.MyInputReportBuffer(25)) & vbCrLf
            ' Byte 26 is decoded with its own table. A value that is not listed leaves the name
            ' empty, so only the number is shown, for example "5: ".
            Dim a As String = ""
            Select Case A_HID.MyInputReportBuffer(26)
                Case &H0 : a = "SOCK_CLOSED"
                Case &H13 : a = "SOCK_INIT"
                Case &H14 : a = "SOCK_LISTEN"
                Case &H15 : a = "SOCK_SYNSENT"
                Case &H16 : a = "SOCK_SYNRECV"
                Case &H17 : a = "SOCK_ESTABLISHED"
                Case &H18 : a = "SOCK_FIN_WAIT"
                Case &H1A : a = "SOCK_CLOSING"
                Case &H1B : a = "SOCK_TIME_WAIT"
                Case &H1C : a = "SOCK_CLOSE_WAIT"
                Case &H1D : a = "SOCK_LAST_ACK"
                Case &H22 : a = "SOCK_UDP"
                Case &H42 : a = "SOCK_MACRAW"
            End Select
            TB_Socket_Info.Text += A_HID.MyInputReportBuffer(26) & ": " & a
        ElseIf (sender Is Button1) Then
            Debug.WriteLine("Debug.WriteLine")
            Console.WriteLine("Console.WriteLine")
            Console.ReadLine()

            Trace.WriteLine("Trace.WriteLine")


        ElseIf (sender Is B_Send_TCP_to_Server) Then
            ' Sends the go-to-bootloader command through the LAN send routine, with argument 0.
            A_HID.HID_Send_Command_LAN(A_Communication.Commands.eCMD_GotoBootloader, 0, A_HID.PWCheck_e.e_CheckPW)
        ElseIf (sender Is B_TCP_Client_connect) Then
            ' The client is disconnected first, so that connect always starts a new connection for
            ' client 0.
            L_RC1_TCP_Client.RC1_TCP_Client_Disconnect(0)
            L_RC1_TCP_Client.RC1_TCP_Client_Connect(0)

        ElseIf (sender Is Kill_RC1) Then
            RC1.Close()

        End If

    End Sub

    Private Function Socket_Status(MR As Byte, CR As Byte, SR As Byte) As String
        Dim a As String = "MR: "
        ' Only the low four bits of MR are compared, so MR = &H21 gives &H1 and the text "TCP
        ' Socket". Low-nibble values other than 0, 1, 2 and 4 add nothing after "MR: ".
        Select Case MR And &HF
            Case &H4 : a = a & "MACRAW"
            Case &H2 : a = a & "UDP Socket"
            Case &H1 : a = a & "TCP Socket"
            Case &H0 : a = a & "Socket closed"
        End Select
        a = a & ", SR: "
        Select Case SR
            Case &H0 : a = a & "Socket Closed"
            Case &H13 : a = a & "Socket Init"
            Case &H14 : a = a & "Socket Listen"
            Case &H17 : a = a & "Socket Established"
            Case &H1C : a = a & "Socket Close Wait"
            Case &H22 : a = a & "Socket UPD"
            Case &H42 : a = a & "Socket MACRAW"
            Case &H15 : a = a & "SYNSENT"
            Case &H16 : a = a & "SYNRECV"
            Case &H18 : a = a & "SIN_WAIT"
            Case &H1A : a = a & "CLOSING"
            Case &H1B : a = a & "TIME_WAIT"
            Case &H1D : a = a & "LAST_ACK"
            ' An unlisted SR is shown in decimal, so &H30 gives "Unknown Status: 48".
            Case Else : a = a & "Unknown Status: " & SR
        End Select
        Return a
    End Function

    Private Sub Flash_Bootloader()
        A_HID.HID_Clear_OutputReport_Buffer()

        ' BitConverter writes each value in the machine's byte order, which is little-endian on
        ' usual Windows hardware. The address, count and CRC fill bytes 5–8, 9–12 and 13–16.
        Dim j As Byte() = BitConverter.GetBytes(BlockAdr)
        Array.Copy(j, 0, A_HID.MyOutputReportBuffer, 5, 4)
        Dim l As Byte() = BitConverter.GetBytes(BlockCnt)
        Array.Copy(l, 0, A_HID.MyOutputReportBuffer, 9, 4)
        Dim d As Byte() = BitConverter.GetBytes(BlockCrc)
        Array.Copy(d, 0, A_HID.MyOutputReportBuffer, 13, 4)
        ' The send's return value is not used; the result is read from input byte 1. Codes 1 and 2
        ' raise messages, and any other value passes silently.
        A_HID.HID_Send_Command_and_Receive_with_Timeout(A_Communication.Commands.eCMD_Flash_Bootloader, A_HID.G_MasterRENBELIX, A_HID.Check_InCh.do_not_check, A_HID.PWCheck_e.e_CheckPW, False)
        If (A_HID.MyInputReportBuffer(1) = &H1) Then         'D: Checksumme Werte errechnen lassen und überprüfen
            MsgBox("Bootloader korrupt: CRC Fehler 1")
        ElseIf (A_HID.MyInputReportBuffer(1) = &H2) Then
            MsgBox("Bootloader korrupt: CRC Fehler 2")
        End If

    End Sub


End Class
