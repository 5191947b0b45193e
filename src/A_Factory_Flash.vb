''' <summary>
''' The factory flash of a RENBELIX (Manufacturer Edition) and the project's factory setup G_Project.
''' Besides the delays (A_Factory_Flash_Delays) and the factory presets (A_Factory_Setup) the flash
''' holds one byte stream, read and written with e_CMD_Stream_in_Factory_Flash in the layout of the
''' delay command &amp;H7B47F203: byte 5 = 4 read / 2 write, byte 6 = first 8-byte record,
''' byte 7 = 4 records; written data from byte 9, read data from reply byte 5, reply byte 1 = 0 ok.
''' Stream bytes 0..1023 are the parameter limits (A_Factory_Param_Limit), from C_Setup on the setup:
''' +0/+4/+8 Flags A/B/C (UInt32), +12 supplier ID (4 bytes), +16 welcome text by the user allowed (1),
''' +20 four welcome lines of 20 bytes, +100 project reference (60 bytes). Erased flash reads &amp;HFF.
''' </summary>
Public Module A_Factory_Flash

    Public Enum Preset_Handling_e As Integer
        No_Storage = 0
        Store_All = 1
    End Enum

    Public Structure Factory_Flags_te
        Public Flags_A As UInt32
        Public Flags_B As UInt32
        Public Flags_C As UInt32
    End Structure

    ''' <summary>
    ''' The factory setup of the open project, stored in the project file (A_Files.vb).
    ''' </summary>
    Public Structure Project_te
        Public Delay_Max_In_ms() As Single
        Public Delay_Max_Ch_ms() As Single
        Public Welcome_Text_Factory() As String
        Public Welcome_Text_User_allowed As Boolean
        Public Preset_Handling As Preset_Handling_e
        Public Datum As String
        Public Author As String
        Public Memo As String
        Public Factory_Flags As Factory_Flags_te
    End Structure

    Public G_Project As Project_te

    Public Const C_Setup As Integer = C_Length_of_Param_Limit
    Public MyStream(C_Setup + 160 - 1) As Byte

    ''' <summary>
    ''' Reads (Sub_Function 4) or writes (2) the stream records First to Last of MyStream, 4 at a time.
    ''' </summary>
    Friend Function Factory_Stream(ByVal Sub_Function As Byte, ByVal RENBELIXNr As Integer, ByVal First As Integer, ByVal Last As Integer) As Boolean
        For Record As Integer = First To Last Step 4
            HID_Clear_OutputReport_Buffer() : HID_Clear_InputReport_Buffer()
            MyOutputReportBuffer(5) = Sub_Function
            MyOutputReportBuffer(6) = Record
            MyOutputReportBuffer(7) = 4
            If Sub_Function = 2 Then Array.Copy(MyStream, Record * 8, MyOutputReportBuffer, 9, 32)
            If Not HID_Send_Command_and_Receive_with_Timeout(Commands.e_CMD_Stream_in_Factory_Flash, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False) OrElse MyInputReportBuffer(1) <> 0 Then Return False
            If Sub_Function = 4 Then Array.Copy(MyInputReportBuffer, 5, MyStream, Record * 8, 32)
        Next
        Return True
    End Function

    Friend Function Get_Stream_Text(ByVal Pos As Integer, ByVal Len As Integer) As String
        If MyStream(Pos) = 255 Then Return ""
        Return System.Text.Encoding.Default.GetString(MyStream, Pos, Len).Replace(vbNullChar, "")
    End Function

    Friend Sub Set_Stream_Text(ByVal Text As String, ByVal Pos As Integer, ByVal Len As Integer)
        Dim Bytes As Byte() = System.Text.Encoding.Default.GetBytes(Text)
        Array.Clear(MyStream, Pos, Len)
        Array.Copy(Bytes, 0, MyStream, Pos, Math.Min(Bytes.Length, Len))
    End Sub

    ''' <summary>
    ''' Called during the status read of a RENBELIX: its factory delays, stream (setup and parameter
    ''' limits) and PIN state. The factory presets follow later (A_Factory_Setup); Set_Global_Flags
    ''' takes the master's state into the G_Factory_ flags.
    ''' </summary>
    Public Sub Load_Factory_Flash(ByVal RENBELIXNr As Integer)
        With RENBELIX_Status(RENBELIXNr)
            .Factory_Flash__NOT_EMPTY = False

            Load_Factory_Delays_from_Factory_Flash_to_RENBELIX_Status(RENBELIXNr)

            For Pos As Integer = 0 To MyStream.Length - 1 : MyStream(Pos) = 255 : Next
            If .d_Bit_Feature_available_Factory_Flags_Pin_Reference Or .d_Bit_Feature_available_Factory_Welcome_Text_and_User Or .d_Bit_Feature_available_Factory_Param_Limit Then
                If Not Factory_Stream(4, RENBELIXNr, 0, MyStream.Length \ 8 - 1) Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Factory Flash: Load Stream")
            End If
            .Factory_Flags_A = BitConverter.ToUInt32(MyStream, C_Setup)
            .Factory_Flags_B = BitConverter.ToUInt32(MyStream, C_Setup + 4)
            .Factory_Flags_C = BitConverter.ToUInt32(MyStream, C_Setup + 8)
            .Preset_Access_Factory = .Factory_Flags_A And 3
            .stored_in_Factory_Flash__Welcome_Text = MyStream(C_Setup + 16) <> 255
            .Welcome_Text_User_allowed = MyStream(C_Setup + 16) = 1
            For Line As Integer = 0 To 3
                .Welcome_Text_Factory(Line) = Get_Stream_Text(C_Setup + 20 + Line * 20, 20)
            Next
            .Factory_Project_Reference = Get_Stream_Text(C_Setup + 100, 60)
            Get_Factory_Param_Limit_from_Stream(RENBELIXNr, MyStream)

            .Factory_Flash__NOT_EMPTY = .Factory_Flash__NOT_EMPTY Or MyStream.Any(Function(B) B <> 255)
            If .d_Bit_Feature_available_Factory_Flags_Pin_Reference Then .Factory_Flash__NOT_EMPTY = .Factory_Flash__NOT_EMPTY Or Not Verify_Factory_Pin(RENBELIXNr, "")
        End With
    End Sub

End Module
