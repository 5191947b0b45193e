''' <summary>
''' Moves per-input and per-channel delay values between the host and a device's factory flash.
''' Every exchange uses HID command &amp;H7B47F203, with the sub-command in byte 5 of the shared
''' output report and the reply read from the shared input report. Each step clears both buffers
''' before filling them. Loading asks for the default delays and status, then pages through the
''' stored records four at a time into RENBELIX_Status. Storing works on G_MasterRENBELIX only: it
''' checks that the flash is empty, writes the input blocks and then the channel blocks, finalizes,
''' and sends a closing sub-command, and each step runs only if the previous one succeeded. The
''' trailing constants convert delays between milliseconds, samples, meters and feet.
''' </summary>
Public Module A_Factory_Flash_Delays
    ''' <summary>
    ''' Values match the status byte the device returns in MyInputReportBuffer(2), and also the
    ''' value stored in e_Factory_Delays_Status.
    ''' </summary>
    Public Enum FD_Status_e
        e_no_status_available = 0
        e_factory_delays_available_in_factory_flash = 1
        e_no_delays_available = 2
        e_CRC_Flash_Error = 3
        e_IoC_outside_bounds = 4
        e_error_during_storing = 5
    End Enum

    ''' <summary>
    ''' Fills Default_Delay_per_In_ms/Ch_ms and the Factory_Delay_In_ms/Ch_ms arrays of the given
    ''' device, then records the resulting status and flags. The defaults are zeroed first, so they
    ''' stay 0 whenever the device is not asked.
    ''' </summary>
    Public Function Load_Factory_Delays_from_Factory_Flash_to_RENBELIX_Status(ByVal RENBELIXNr As Integer) As Boolean
        Dim Read_Factory_Delays_Flag As Boolean
        ' This one flag gates every later step and is also the return value.
        Read_Factory_Delays_Flag = True
        Dim Factory_Delays_Status As FD_Status_e = FD_Status_e.e_no_status_available

        Dim ULong_Value As ULong
        Dim Single_Value As Single
        Dim Param_Handler As Param_Handler_te, Index As Index_e, Detailed_Parameter As Detailed_Parameter_te
        Dim IoC_Nr As Integer, IoC As Integer

        '# Defaults
        RENBELIX_Status(RENBELIXNr).Default_Delay_per_In_ms = 0 : RENBELIX_Status(RENBELIXNr).Default_Delay_per_Ch_ms = 0

        ' If either condition fails, no request is sent, the status stays e_no_status_available
        ' and the flag keeps its initial True.
        If G_Factory_Flash_with_Model_matches And RENBELIX_Status(RENBELIXNr).d_Bit_Feature_available_Factory_Delays Then
            HID_Clear_OutputReport_Buffer() : HID_Clear_InputReport_Buffer()
            '# Default Delays
            If Read_Factory_Delays_Flag Then
                ' Sub-command 5 returns the status in byte 2 and two Singles at bytes 9 and 13,
                ' which are the default input and channel delays.
                MyOutputReportBuffer(5) = 5
                Read_Factory_Delays_Flag = HID_Send_Command_and_Receive_with_Timeout(&H7B47F203, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

                If Read_Factory_Delays_Flag Then
                    ' The flag is cleared so that only status 1 continues to the paging loop. For
                    ' status 2, status 3 or an unknown value, the defaults just read are still
                    ' kept.
                    Read_Factory_Delays_Flag = False
                    RENBELIX_Status(RENBELIXNr).Default_Delay_per_In_ms = BitConverter.ToSingle(MyInputReportBuffer, 9)
                    RENBELIX_Status(RENBELIXNr).Default_Delay_per_Ch_ms = BitConverter.ToSingle(MyInputReportBuffer, 13)
                    ' The reply byte is converted implicitly to the enum, so an unknown code is
                    ' still stored as its raw number.
                    Factory_Delays_Status = MyInputReportBuffer(2)
                    If MyInputReportBuffer(2) = FD_Status_e.e_no_delays_available Then
                        Debug_WriteLine_MESSAGE_WITH_FILTER("INFO: Load_Factory_Delays_from_Factory_Flash: no Factory Delays vorhanden")
                    ElseIf MyInputReportBuffer(2) = FD_Status_e.e_CRC_Flash_Error Then
                        Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Load_Factory_Delays_from_Factory_Flash: CRC der Factory Delays falsch")
                    ElseIf MyInputReportBuffer(2) = FD_Status_e.e_factory_delays_available_in_factory_flash Then
                        Read_Factory_Delays_Flag = True
                    Else
                        Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Load_Factory_Delays_from_Factory_Flash: unknown error")
                    End If
                End If
            End If

            '# Read all Factory- Delays
            If Read_Factory_Delays_Flag Then
                HID_Clear_OutputReport_Buffer() : HID_Clear_InputReport_Buffer()
                ' Sub-command 4 reads stored delay records, and byte 7 asks for four of them per
                ' request.
                MyOutputReportBuffer(5) = 4
                MyOutputReportBuffer(7) = 4 '# always read 4 Values for Inputs and Channels

                Dim Input_Nr As Integer = 0
                Dim No_more_Delays As Boolean = False

                Do
                    ' Byte 6 is the first record index of the page, for example Input_Nr = 2
                    ' requests records 8 to 11.
                    MyOutputReportBuffer(6) = Input_Nr * 4
                    Read_Factory_Delays_Flag = HID_Send_Command_and_Receive_with_Timeout(&H7B47F203, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
                    If Read_Factory_Delays_Flag Then

                        ' A key of all ones in the first record slot marks the end of the stored
                        ' records, so the loop stops without touching any array.
                        ULong_Value = Convert_ByteArray_2_UInt32(5)
                        If ULong_Value = &HFFFFFFFFUL Then
                            '#No more Delays available
                            No_more_Delays = True
                        Else
                            For IoC_Nr_Dummy = 0 To 3
                                ' Each record takes 8 bytes: a 32-bit key at 5 + 8k followed by
                                ' its Single at 9 + 8k. For example, slot k = 3 reads its key at
                                ' byte 29 and its value at byte 33. Slots whose key is all ones
                                ' are skipped.
                                ULong_Value = Convert_ByteArray_2_UInt32(5 + IoC_Nr_Dummy * 8)
                                If ULong_Value <> &HFFFFFFFFUL Then

                                    ' Splits the key into IoC_Nr, Detailed_Parameter and the other
                                    ' fields. IoC_Nr is 1-based and is stored at index IoC_Nr - 1,
                                    ' so it must lie within 1 to NrOfIn or 1 to NrOfCh.
                                    Convert_Uint32_2_Detailed_Parameter(ULong_Value, IoC, IoC_Nr, Param_Handler, Index, Detailed_Parameter)
                                    Single_Value = BitConverter.ToSingle(MyInputReportBuffer, 9 + IoC_Nr_Dummy * 8)

                                    Select Case Detailed_Parameter
                                        Case Detailed_Parameter_te.e_In_Flex_Delay_ms
                                            If IoC_Nr > 0 And IoC_Nr <= RENBELIX_Status(RENBELIXNr).NrOfIn Then
                                                RENBELIX_Status(RENBELIXNr).Factory_Delay_In_ms(IoC_Nr - 1) = Single_Value
                                            Else
                                                Read_Factory_Delays_Flag = False
                                            End If
                                            ' Exit For leaves the slot loop, and the cleared flag
                                            ' also ends the Do loop.
                                            If Read_Factory_Delays_Flag = False Then System.Diagnostics.Debug.WriteLine("Load_Factory_Delays_from_Factory_Flash: Error: Input-IoC_Nr outside bounds: " & CStr(IoC_Nr)) : Exit For
                                        Case Detailed_Parameter_te.e_Ch_Flex_Delay_ms
                                            If IoC_Nr > 0 And IoC_Nr <= RENBELIX_Status(RENBELIXNr).NrOfCh Then
                                                RENBELIX_Status(RENBELIXNr).Factory_Delay_Ch_ms(IoC_Nr - 1) = Single_Value
                                            Else
                                                Read_Factory_Delays_Flag = False
                                            End If
                                            If Read_Factory_Delays_Flag = False Then System.Diagnostics.Debug.WriteLine("Load_Factory_Delays_from_Factory_Flash: Error: Channel-IoC_Nr outside bounds: " & CStr(IoC_Nr)) : Exit For
                                        Case Else
                                            ' Any parameter other than an input or channel delay
                                            ' is treated as corrupt data, and loading stops.
                                            Read_Factory_Delays_Flag = False : System.Diagnostics.Debug.WriteLine("Load_Factory_Delays_from_Factory_Flash: Error: Detailed_Parameter wrong: " & CStr(Detailed_Parameter)) : Exit For
                                    End Select
                                End If
                            Next
                            ' The page index advances only when the first slot held a record. A
                            ' page with trailing all-ones slots is therefore followed by one more
                            ' request, whose first slot then ends the loop.
                            Input_Nr += 1
                        End If
                    Else
                        ' A failed transfer ends the loop, and the flag returned by the send is
                        ' already False.
                        No_more_Delays = True
                    End If
                Loop While Not No_more_Delays And Read_Factory_Delays_Flag
                ' Any failure while paging, whether transport, range or parameter, is reported as
                ' e_CRC_Flash_Error.
                If Read_Factory_Delays_Flag = False Then Factory_Delays_Status = FD_Status_e.e_CRC_Flash_Error
            End If

            If Read_Factory_Delays_Flag Then System.Diagnostics.Debug.WriteLine("SUCCESS: Factory Flash: Load Delays")
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("INFO: Feature Factory Delays not available")
        End If

        RENBELIX_Status(RENBELIXNr).e_Factory_Delays_Status = Factory_Delays_Status
        ' The right-hand comparison is evaluated first, so the field receives True only for status
        ' 1.
        RENBELIX_Status(RENBELIXNr).stored_in_Factory_Flash__Delays = Factory_Delays_Status = FD_Status_e.e_factory_delays_available_in_factory_flash

        ' OR keeps a NOT_EMPTY already set by another part of the factory flash.
        RENBELIX_Status(RENBELIXNr).Factory_Flash__NOT_EMPTY = RENBELIX_Status(RENBELIXNr).Factory_Flash__NOT_EMPTY Or RENBELIX_Status(RENBELIXNr).stored_in_Factory_Flash__Delays
        Return Read_Factory_Delays_Flag
    End Function

    ''' <summary>
    ''' Writes G_Project.Delay_Max_In_ms and Delay_Max_Ch_ms to the master device's factory flash
    ''' and mirrors them into its RENBELIX_Status. The status is set to "available" up front and is
    ''' replaced by e_error_during_storing if any step fails.
    ''' </summary>
    Public Function Store_Factory_Delays_from_Project_to_Factory_Flash_and_transfer_to_RENBELIX_Status() As Boolean
        Dim Store_Factory_Delays_ok As Boolean = True

        RENBELIX_Status(G_MasterRENBELIX).e_Factory_Delays_Status = FD_Status_e.e_factory_delays_available_in_factory_flash
        ' Starts at 0 and keeps counting across the input and channel sections, so the channel
        ' records follow the input records. For example, 6 inputs and 8 channels give input blocks
        ' at 0 (4) and 4 (2), then channel blocks at 6 (4) and 10 (4).
        Dim Flash_Offset As Integer
        Dim Factory_Flash_Status As FD_Status_e
        '#-------------------------------------------
        '# Prüfen ob Factory Flash 'Leer' ist
        '#-------------------------------------------
        If Store_Factory_Delays_ok = True Then
            HID_Clear_InputReport_Buffer() : HID_Clear_OutputReport_Buffer()

            ' Sub-command 1 reports an error code in byte 1 and the flash status in byte 2.
            MyOutputReportBuffer(5) = 1 '# Factory Flash Check
            Store_Factory_Delays_ok = HID_Send_Command_and_Receive_with_Timeout(&H7B47F203, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
            If Store_Factory_Delays_ok Then
                Factory_Flash_Status = MyInputReportBuffer(2)
                If Factory_Flash_Status = FD_Status_e.e_factory_delays_available_in_factory_flash Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Factory Flash not empty at '0x0803FF00' to store Delays")

                ' Writing proceeds only with a zero error code and status e_no_delays_available,
                ' so stored delays or a CRC error both block the write.
                If MyInputReportBuffer(1) <> 0 Or Factory_Flash_Status <> FD_Status_e.e_no_delays_available Then Store_Factory_Delays_ok = False
            End If
        End If

        '#-------------------------------------------
        '# Schreiben der Daten
        '#-------------------------------------------
        Dim Dummy As Integer

        If Store_Factory_Delays_ok Then
            Dim Ch_Nr As Integer = 0

            HID_Clear_InputReport_Buffer() : HID_Clear_OutputReport_Buffer()

            ' Sub-command 2 writes the records placed in the report.
            MyOutputReportBuffer(5) = 2
            '# Write Data
            Select Case A_Filterkurven.G_NrOfAvailableInputs
                Case 1 To 4
                    Dummy = 0      '# MyOutputReportBuffer(6) = 0
                Case 5 To 8
                    Dummy = 1      '# MyOutputReportBuffer(6) = 0, 4
                Case Else
                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: illegal loop_count from Available Inputs: " & CStr(A_Filterkurven.G_NrOfAvailableInputs))
            End Select

            For Input_Nr_Block = 0 To Dummy
                Dim Byte_Offset As Integer = 0
                ' Gives the number of records in this block, for example 6 inputs give 4 in block
                ' 0 and 2 in block 1.
                Dim LoopCount_2_Filterdata As Integer = A_Filterkurven.G_NrOfAvailableInputs - (Input_Nr_Block * 4)
                If LoopCount_2_Filterdata > 4 Then LoopCount_2_Filterdata = 4

                For Input_Nr_in_Block = 0 To LoopCount_2_Filterdata - 1
                    ' Ch_Nr runs across the blocks as a 0-based index into the project and status
                    ' arrays, while the key gets the 1-based number.
                    If Ch_Nr < A_Filterkurven.G_NrOfAvailableInputs Then
                        ' Builds the same key format that the loader splits with
                        ' Convert_Uint32_2_Detailed_Parameter.
                        Dim ULong_Value As ULong = Get_Detailed_Parameter(IoC_te.e_no_In_or_Ch, Input_Nr_Block * 4 + Input_Nr_in_Block + 1, 0, 0, Detailed_Parameter_te.e_In_Flex_Delay_ms)
                        ' The records are packed from byte 9 in 8-byte pairs: the key first, then
                        ' the Single.
                        Convert_LongToByteArray(ULong_Value, 9 + Byte_Offset) : Byte_Offset += 4
                        Convert_SingleToByteArray(A_Factory_Flash.G_Project.Delay_Max_In_ms(Ch_Nr), 9 + Byte_Offset, Nothing) : Byte_Offset += 4
                        ' Updates the status array directly, so it matches the flash without
                        ' reading it back.
                        RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_In_ms(Ch_Nr) = A_Factory_Flash.G_Project.Delay_Max_In_ms(Ch_Nr)
                        Ch_Nr += 1
                    End If
                Next
                ' Byte 7 carries the record count and byte 6 the starting record offset in flash.
                MyOutputReportBuffer(7) = LoopCount_2_Filterdata
                MyOutputReportBuffer(6) = Flash_Offset : Flash_Offset += LoopCount_2_Filterdata
                If Store_Factory_Delays_ok = True Then Store_Factory_Delays_ok = HID_Send_Command_and_Receive_with_Timeout(&H7B47F203, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

                ' A nonzero device error code aborts the remaining blocks.
                If MyInputReportBuffer(1) <> 0 Then Store_Factory_Delays_ok = False : Exit For
            Next
            If Store_Factory_Delays_ok = False Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Flash error during storing Input Delays")
        End If

        If Store_Factory_Delays_ok Then
            ' The index restarts at 0 because the channel arrays are separate from the input
            ' arrays.
            Dim Ch_Nr As Integer = 0

            HID_Clear_OutputReport_Buffer() : HID_Clear_InputReport_Buffer()
            MyOutputReportBuffer(5) = 2
            '# Write Data
            Select Case A_Filterkurven.G_NrOfAvailableChannels
                ' The block count comes from the channel count, using the same 1-to-4 and 5-to-8
                ' split as the inputs.
                Case 1 To 4
                    Dummy = 0      '# MyOutputReportBuffer(6) = 0
                Case 5 To 8
                    Dummy = 1      '# MyOutputReportBuffer(6) = 0, 4
                Case Else
                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: illegal loop_count from Available Channels: " & CStr(A_Filterkurven.G_NrOfAvailableChannels))
            End Select

            For Ch_Nr_Block = 0 To Dummy
                Dim Byte_Offset As Integer = 0
                ' Gives the number of records in this block, for example 8 channels give 4 records
                ' in each of the two blocks.
                Dim LoopCount_2_Filterdata As Integer = A_Filterkurven.G_NrOfAvailableChannels - (Ch_Nr_Block * 4)
                If LoopCount_2_Filterdata > 4 Then LoopCount_2_Filterdata = 4

                For Ch_Nr_in_Block = 0 To LoopCount_2_Filterdata - 1
                    If Ch_Nr < A_Filterkurven.G_NrOfAvailableChannels Then
                        ' Builds the key with the channel-delay parameter, so the loader places
                        ' this record in Factory_Delay_Ch_ms.
                        Dim ULong_Value As ULong = Get_Detailed_Parameter(IoC_te.e_no_In_or_Ch, Ch_Nr_Block * 4 + Ch_Nr_in_Block + 1, 0, 0, Detailed_Parameter_te.e_Ch_Flex_Delay_ms)
                        Convert_LongToByteArray(ULong_Value, 9 + Byte_Offset) : Byte_Offset += 4
                        Convert_SingleToByteArray(A_Factory_Flash.G_Project.Delay_Max_Ch_ms(Ch_Nr), 9 + Byte_Offset, Nothing) : Byte_Offset += 4
                        ' Mirrors the stored channel delay into the status array.
                        RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_Ch_ms(Ch_Nr) = A_Factory_Flash.G_Project.Delay_Max_Ch_ms(Ch_Nr)
                        Ch_Nr += 1
                    End If
                Next
                MyOutputReportBuffer(7) = LoopCount_2_Filterdata
                ' Continues the record offset from where the input blocks ended.
                MyOutputReportBuffer(6) = Flash_Offset : Flash_Offset += LoopCount_2_Filterdata
                If Store_Factory_Delays_ok = True Then Store_Factory_Delays_ok = HID_Send_Command_and_Receive_with_Timeout(&H7B47F203, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

                ' A nonzero device error code aborts the remaining channel blocks.
                If MyInputReportBuffer(1) <> 0 Then Store_Factory_Delays_ok = False : Exit For
            Next
            If Store_Factory_Delays_ok = False Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Flash error during storing Channel Delays")
        End If

        '#-------------------------------------------
        '# Finish storing data
        '#-------------------------------------------
        If Store_Factory_Delays_ok = True Then
            HID_Clear_OutputReport_Buffer() : HID_Clear_InputReport_Buffer()

            ' Sub-command 3 finalizes the write. The device must answer with a zero error code and
            ' status 1, otherwise the store counts as failed.
            MyOutputReportBuffer(5) = 3
            Store_Factory_Delays_ok = HID_Send_Command_and_Receive_with_Timeout(&H7B47F203, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

            If Store_Factory_Delays_ok Then
                If MyInputReportBuffer(1) <> 0 Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Flash error during finalizing storing Delays to Factory Flash")
                Factory_Flash_Status = MyInputReportBuffer(2)
                If Factory_Flash_Status <> FD_Status_e.e_factory_delays_available_in_factory_flash Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: CRC error during finalizing storing Delays to Factory Flash")
                If MyInputReportBuffer(1) <> 0 Or Factory_Flash_Status <> FD_Status_e.e_factory_delays_available_in_factory_flash Then Store_Factory_Delays_ok = False
            End If
        End If

        '#-------------------------------------------
        '# Clear Input Report Buffer
        '#-------------------------------------------
        If Store_Factory_Delays_ok = True Then
            HID_Clear_OutputReport_Buffer() : HID_Clear_InputReport_Buffer()

            ' Sub-command 6 runs only after a successful finalize. Only the transport result of
            ' the send is checked.
            MyOutputReportBuffer(5) = 6
            Store_Factory_Delays_ok = HID_Send_Command_and_Receive_with_Timeout(&H7B47F203, G_MasterRENBELIX, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)
        End If

        If Store_Factory_Delays_ok = False Then
            RENBELIX_Status(G_MasterRENBELIX).e_Factory_Delays_Status = FD_Status_e.e_error_during_storing
        Else
            ' On this path the finalize step has confirmed status 1, so the stored flag is set to
            ' True.
            RENBELIX_Status(G_MasterRENBELIX).stored_in_Factory_Flash__Delays = Factory_Flash_Status = FD_Status_e.e_factory_delays_available_in_factory_flash

            RENBELIX_Status(G_MasterRENBELIX).Factory_Flash__NOT_EMPTY = RENBELIX_Status(G_MasterRENBELIX).Factory_Flash__NOT_EMPTY Or RENBELIX_Status(G_MasterRENBELIX).stored_in_Factory_Flash__Delays

            System.Diagnostics.Debug.WriteLine("SUCCESS: 'Store_Factory_Delays_to_Factory_Flash'")
        End If

        Return Store_Factory_Delays_ok
    End Function

    ''' <summary>
    ''' Runs the store, then updates the model controls while the password flag is temporarily
    ''' unlocked, and finally refreshes the overview whatever the result.
    ''' </summary>
    Public Function Store_Factory_Delays_from_Project_to_Factory_Flash() As Boolean
        Debug_WriteLine_MESSAGE_WITH_FILTER("TODO: Funktion zusammenlegen 'Store_Factory_Delays_from_Project_to_Factory_Flash' - 'Store_Factory_Delays_from_Project_to_Factory_Flash_and_transfer_to_RENBELIX_Status'")

        Dim Store_Factory_Delays_ok As Boolean = Store_Factory_Delays_from_Project_to_Factory_Flash_and_transfer_to_RENBELIX_Status()
        '#-------------------------------------------
        '# previous_Flag for unlock password is stored to restore at the end of form
        '#-------------------------------------------
        Dim previous_Flag As Boolean = RENBELIX_Status(G_MasterRENBELIX).Password_is_unlocked
        ' Forced to True around the control update, and restored to its previous value even when
        ' storing failed.
        RENBELIX_Status(G_MasterRENBELIX).Password_is_unlocked = True

        If Store_Factory_Delays_ok Then
            ' The global flag and the max-delay controls are updated only after a fully successful
            ' store.
            G_Factory_stored_in_Flash_Delays_F = True
            Main_Change_Model_Steuerelemente_set_Max_Delay()
        End If
        RENBELIX_Status(G_MasterRENBELIX).Password_is_unlocked = previous_Flag

        '#-------------------------------------------
        '# Refresh View
        '#-------------------------------------------
        RC1.UC_Overview1.My_Refresh_Overview(True)

        Return Store_Factory_Delays_ok
    End Function

    ''' <summary>
    ''' The derived constants follow from the others. ms2feet = ms2meter × meter2feet, S2ms = 1 /
    ''' ms2sample, S2meter = ms2meter / 48 and S2feet = ms2feet / 48.
    ''' </summary>
    Public Const ms2meter As Decimal = 0.343
    Public Const ms2feet As Decimal = 1.1253280839895D
    Public Const ms2sample As Decimal = 48

    Public Const meter2feet As Decimal = 3.28083989501312D
    Public Const S2feet As Decimal = 0.0234443350831146D
    Public Const S2meter As Decimal = 0.00714583333333333D
    Public Const S2ms As Decimal = 0.0208333333333333D
End Module
