' Reads and writes a RENBELIX's mono, input and channel settings and its preset names over HID.
' Each step fills the shared MyOutputReportBuffer, sends one command through
' HID_Send_Command_and_Receive_with_Timeout, and decodes fixed byte positions of the shared
' MyInputReportBuffer into an S_Preset. ReadOrWriteAllInputsAndChannels is the entry point: it
' pauses Timer1, waits for any transfer in flight, then runs the mono, input and channel steps in
' that order. Each All_ routine loops over the 1-based items and sets byte 5 (zero-based item
' index plus the DC_or_Preset adder) and byte 59 (zero-based item index) before the per-item
' routines send their commands. Both buffers are module-wide, so a reply must be decoded before
' the next command overwrites it.
Partial Public Module A_Communication

	Function ReadBothMono(ByRef l_Preset As S_Preset, ByVal RENBELIXNr As Integer)
		'----------------------------------------------
		'Erweitert 220307 
		'----------------------------------------------
		Dim p As Integer

		' G_Input_Source decides how reply byte 1 is read: either as per-input source values
		' passed to Get_Input_Source, or as four mono-pair bits. Byte 5 of the output report must
		' already be set by the caller (All_Mono_read does this).
		If G_Input_Source = True Then
			If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCMono, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
			p = l_Preset.NrofIn
			For i = 1 To p
				l_Preset.In(i).Input_Source = Get_Input_Source(i, MyInputReportBuffer(1))
			Next
		Else
			If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCMono, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
			' Bits 0 to 3 give the pairs 1/2, 3/4, 5/6 and 7/8; for example, byte 1 = &H5 sets
			' Mono12 and Mono56 and clears Mono34 and Mono78.
			l_Preset.Mono12 = Convert.ToBoolean(MyInputReportBuffer(1) And &H1)
			l_Preset.Mono34 = Convert.ToBoolean(MyInputReportBuffer(1) And &H2)
			l_Preset.Mono56 = Convert.ToBoolean(MyInputReportBuffer(1) And &H4)
			l_Preset.Mono78 = Convert.ToBoolean(MyInputReportBuffer(1) And &H8)
		End If
		Return True
	End Function

	Function One_In_read_EQ_NEW(ByRef l_Preset As S_Preset, ByVal InNr As Integer, ByVal RENBELIXNr As Integer)
		' Bytes 7 and 8 are sent with the on/off request; the channel version sends 1 and 5 here
		' instead.
		MyOutputReportBuffer(7) = 0
		MyOutputReportBuffer(8) = 7
		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCNewEQ_OnOff, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
		' Any nonzero byte counts as on. The three ReadEQ calls then run in order and stop at the
		' first failure, so later filter sets keep whatever values they held before.
		l_Preset.In(InNr).EQ_Bank_OnOff = (MyInputReportBuffer(1) <> 0)

		'read Ch
		If Not ReadEQ(A_Communication.eLineType.eInput, l_Preset.In(InNr).Filter_Set, 1, 3, RENBELIXNr) Then Return False
		If Not ReadEQ(A_Communication.eLineType.eInput, l_Preset.In(InNr).Filter_Set, 4, 3, RENBELIXNr) Then Return False

		'Einstelungen für die Klangentzerrung lesen
		If Not ReadEQ(A_Communication.eLineType.eInput, l_Preset.In(InNr).Filter_Set, 7, 1, RENBELIXNr) Then Return False
		Return True
	End Function

	Function One_In_read_Delay(ByRef l_Preset As S_Preset, ByVal InNr As Integer, ByVal RENBELIXNr As Integer)
		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCInDelay, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
		' ToBoolean is true for any nonzero byte 1. The delay follows as a Single in bytes 5 to 8;
		' a NaN or infinite value makes the Decimal conversion throw OverflowException.
		l_Preset.In(InNr).Delay.Delay_OnOff = BitConverter.ToBoolean(MyInputReportBuffer, 1)
		l_Preset.In(InNr).Delay.ms_Value = CType(BitConverter.ToSingle(MyInputReportBuffer, 5), Decimal)
		Return True
	End Function

	''' <summary>
	''' Both reads use the selector bytes 5 and 59 set by All_In_read__fix_to_Main_Graph. If the EQ
	''' read fails, the delay is not read.
	''' </summary>
	Function One_In_read_NEW(ByRef l_Preset As S_Preset, ByVal InNr As Integer, ByVal RENBELIXNr As Integer)

		'read EQ Bank 1 und 2
		If Not One_In_read_EQ_NEW(l_Preset, InNr, RENBELIXNr) Then Return False

		If Not One_In_read_Delay(l_Preset, InNr, RENBELIXNr) Then Return False

		Return True
	End Function


	'Beim dritten Preset Table Punkt gibt die Matrix Routing (RENBELIX Daten) aus.

	Private Function Boundaries_Routing(ByVal ChNr As Integer, ByVal NrofCh As Integer, ByVal value As Byte) As e_Routing

		Dim MaxValue As Integer

		' The largest valid routing is the mask with one bit per channel; for example, NrofCh = 4
		' gives 2^4 - 1 = 15.
		MaxValue = CInt(2 ^ NrofCh - 1)

		' An out-of-range value falls back to routing only to the channel's own bit. The shift
		' binds after the subtraction, so ChNr = 3 gives 1 << 2 = 4.
		If CInt(value) < 0 Or CInt(value) > MaxValue Then
			Return CType(1 << ChNr - 1, e_Routing)
		Else
			Return CType(value, e_Routing)
		End If

	End Function

	Private Function Boundaries_Slope(ByVal value As Byte) As Long
		Dim Max As Integer

		Max = &H7
		' Slope indices 0 to 7 pass through unchanged; anything above 7, for example 9, becomes
		' the fallback index 3.
		If value < 0 Or value > Max Then
			Return 3
		Else
			Return value
		End If

	End Function

	Private Function Read_InputRouting(ByRef l_Preset As S_Preset, ByVal ChNr As Integer, ByVal l_Routing As Byte) As e_Routing
		Dim NrofCh As Integer
		Dim Return_Routing As e_Routing

		NrofCh = l_Preset.NrofCh
		' The device's routing byte is first clamped by Boundaries_Routing.
		Return_Routing = Boundaries_Routing(ChNr, NrofCh, l_Routing)

		'Falls vorhanden, das Routing aus dem Preset (Dafault_Routing als Default) verwenden.
		Select Case l_Preset.Preset_Nr
			' Only for preset number 0 with F_Fixes_Routing set is the device value replaced by
			' the routing stored in the global Preset(0) for this channel; every other case keeps
			' the clamped device value.
			Case 0
				If F_Fixes_Routing = True Then
					Return_Routing = Preset(l_Preset.Preset_Nr).Ch(ChNr).Routing
				End If

			Case Else

		End Select

		Return Return_Routing
	End Function

	Function One_Ch_read_Filter(ByRef l_Preset As S_Preset, ByVal ChNr As Integer, ByVal RENBELIXNr As Integer)
		'Hinweis: die Temp Daten für dan PW erfolgt im Parent

		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCFilter, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False

		' Reply layout: byte 1 channel on, 2 and 3 high-pass and low-pass type, 4 and 5 their
		' slopes, 6 phase, 7 routing. Singles follow at 9 (high-pass Fc), 13 (low-pass Fc) and 17
		' (gain).
		l_Preset.Ch(ChNr).Channel_OnOff = (MyInputReportBuffer(1) <> 0)
		l_Preset.Ch(ChNr).Channel_Phase = (MyInputReportBuffer(6) <> 0)
		l_Preset.Ch(ChNr).Channel__Gain = CType(BitConverter.ToSingle(MyInputReportBuffer, 17), Decimal)
		l_Preset.Ch(ChNr).Routing = Read_InputRouting(l_Preset, ChNr, MyInputReportBuffer(7))

		'AC_HP filter_Set(6) 
		'AD_TP filter_Set(7)
		l_Preset.Ch(ChNr).Filter_Set(6).Filter_OnOff = Convert.ToBoolean(MyInputReportBuffer(2))
		' The type byte also carries the on/off state: 0 means off and stores Butterworth as the
		' type, while a nonzero value such as 2 switches the filter on and stores type 2.
		l_Preset.Ch(ChNr).Filter_Set(7).Filter_OnOff = Convert.ToBoolean(MyInputReportBuffer(3))
		l_Preset.Ch(ChNr).Filter_Set(6).Type___Index = CByte(IIf(MyInputReportBuffer(2) = 0, FilterType_Index_e.Butterworth, MyInputReportBuffer(2)))
		l_Preset.Ch(ChNr).Filter_Set(7).Type___Index = CByte(IIf(MyInputReportBuffer(3) = 0, FilterType_Index_e.Butterworth, MyInputReportBuffer(3)))
		l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CType(BitConverter.ToSingle(MyInputReportBuffer, 9), Decimal)
		Check_if_Fc_is_within_limits(l_Preset.Ch(ChNr).Filter_Set(6))
		l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CType(BitConverter.ToSingle(MyInputReportBuffer, 13), Decimal)
		Check_if_Fc_is_within_limits(l_Preset.Ch(ChNr).Filter_Set(7))
		' Slopes are clamped to 0 to 7 after both Fc values are stored.
		l_Preset.Ch(ChNr).Filter_Set(6).Slope__Index = Boundaries_Slope(MyInputReportBuffer(4))
		l_Preset.Ch(ChNr).Filter_Set(7).Slope__Index = Boundaries_Slope(MyInputReportBuffer(5))

		Return True
	End Function


	Function One_Ch_read_EQ_NEW(ByRef l_Preset As S_Preset, ByVal ChNr As Integer, ByVal RENBELIXNr As Integer)

		'read EQ Bank 1
		MyOutputReportBuffer(7) = 1
		' These differ from the input version's 0 and 7 and must be set before the on/off request
		' is sent.
		MyOutputReportBuffer(8) = 5
		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCNewEQ_OnOff, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
		l_Preset.Ch(ChNr).EQ_Bank_OnOff = (MyInputReportBuffer(1) <> 0)

		'read Ch
		If Not ReadEQ(A_Communication.eLineType.eChannel, l_Preset.Ch(ChNr).Filter_Set, 1, 3, RENBELIXNr) Then Return False

		' The second ReadEQ runs only if the first succeeds; after a failure, the remaining filter
		' sets keep their earlier values.
		If Not ReadEQ(A_Communication.eLineType.eChannel, l_Preset.Ch(ChNr).Filter_Set, 4, 2, RENBELIXNr) Then Return False

		Return True
	End Function

	Function One_Ch_read_Delay(ByRef l_Preset As S_Preset, ByVal ChNr As Integer, ByVal RENBELIXNr As Integer)

		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCChDelay, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
		' The layout matches the input delay reply: an on/off byte at 1 and a Single in bytes 5 to
		' 8.
		l_Preset.Ch(ChNr).Delay.Delay_OnOff = BitConverter.ToBoolean(MyInputReportBuffer, 1)
		l_Preset.Ch(ChNr).Delay.ms_Value = CType(BitConverter.ToSingle(MyInputReportBuffer, 5), Decimal)
		Return True
	End Function

	Function One_Ch_read_Limiter(ByRef l_Preset As S_Preset, ByVal ChNr As Integer, ByVal RENBELIXNr As Integer)

		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCLimiter, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
		l_Preset.Ch(ChNr).Limiter.Limiter_OnOff = Convert.ToBoolean(MyInputReportBuffer(1))
		l_Preset.Ch(ChNr).Limiter.Attack_____ms = CType(BitConverter.ToSingle(MyInputReportBuffer, 5), Decimal)
		l_Preset.Ch(ChNr).Limiter.Release____ms = CType(BitConverter.ToSingle(MyInputReportBuffer, 9), Decimal)
		l_Preset.Ch(ChNr).Limiter.Threshold__dB = CType(BitConverter.ToSingle(MyInputReportBuffer, 17), Decimal)
		' The cut-off Single is read at the offset held in C_MenuOffset_Preset1To20_RENBELIX
		' rather than at a literal position; byte 13 is not read here.
		l_Preset.Ch(ChNr).Limiter.CutOff_____Hz = CType(BitConverter.ToSingle(MyInputReportBuffer, C_MenuOffset_Preset1To20_RENBELIX), Decimal)
		Return True
	End Function

	''' <summary>
	''' Filter, EQ, delay and limiter are read in this order on the selector bytes set by
	''' All_Ch_read. The first failure returns False and leaves the remaining parts of this channel
	''' unread.
	''' </summary>
	Function One_Ch_read_NEW(ByRef l_Preset As S_Preset, ByVal ChNr As Integer, ByVal RENBELIXNr As Integer)

		'gain Slope Routing
		If Not One_Ch_read_Filter(l_Preset, ChNr, RENBELIXNr) Then Return False

		'read EQ Bank 1
		If Not One_Ch_read_EQ_NEW(l_Preset, ChNr, RENBELIXNr) Then Return False

		'read Delay
		If Not One_Ch_read_Delay(l_Preset, ChNr, RENBELIXNr) Then Return False

		'read Limiter
		If Not One_Ch_read_Limiter(l_Preset, ChNr, RENBELIXNr) Then Return False
		Return True
	End Function

	''' <summary>
	''' Read Write Mono
	''' </summary>
	''' <param name="l_Preset"></param>
	''' <returns></returns>
	Function All_Mono_read(ByRef l_Preset As S_Preset, ByVal Adder As DC_or_Preset, ByVal RENBELIXNr As Integer) As Boolean
		' For mono, byte 5 carries only the adder, with no item index added.
		MyOutputReportBuffer(5) = CByte(Adder) ' DC_or_Preset.eDC
		If Not ReadBothMono(l_Preset, RENBELIXNr) Then Return False
		Return True
	End Function

	Function All_In_read__fix_to_Main_Graph(ByRef l_Preset As S_Preset, ByVal Adder As DC_or_Preset, ByVal RENBELIXNr As Integer) As Boolean
		Dim NrofIn As Integer

		NrofIn = l_Preset.NrofIn
		' For input 3, byte 59 becomes 2 and byte 5 becomes 2 plus the adder. When reading the
		' live DC data, each input is copied into Main_Graph_AoA as soon as it arrives, so a later
		' failure leaves the earlier inputs already copied.
		For i = 1 To NrofIn
			MyOutputReportBuffer(59) = CByte(i - 1)
			MyOutputReportBuffer(5) = CByte(i - 1 + Adder)
			If Not One_In_read_NEW(l_Preset, i, RENBELIXNr) Then Return False
			If Adder = A_Communication.DC_or_Preset.eDC Then In_Preset_to_Array(Main_Graph_AoA, l_Preset, i)
		Next
		Return True
	End Function

	'*****************************************************
	'* Write Channel and Input settings                 
	'*****************************************************
	Sub Output_Statusbar_PresetName(PresetName As String)
		Dim temp_Presetnr_MFstring As String
		Dim temp_Presetnr_FPstring As String

		' A label for LastUsed 5, a factory preset, a modified state and the name "Rock" reads
		' "RENBELIX Preset f5: Rock (modified)". For preset 0 it reads "RENBELIX Preset f: default
		' settings (modified)".
		temp_Presetnr_MFstring = ""
		temp_Presetnr_MFstring = ""
		If G_PresetNr_MF = True Then temp_Presetnr_MFstring = " (modified)"
		temp_Presetnr_FPstring = CStr(IIf(G_PresetNr_FP = True, "f", ""))

		RC1.TSS_PresetName.ToolTipText = CStr(IIf(G_PresetNr_FP = True, "Factory Presets", ""))
		If G_PresetNr_LastUsed_Preset <> 0 Then
			RC1.TSS_PresetName.Text = "RENBELIX Preset " & temp_Presetnr_FPstring & G_PresetNr_LastUsed_Preset & ": " + PresetName + temp_Presetnr_MFstring
		Else
			RC1.TSS_PresetName.Text = "RENBELIX Preset " & temp_Presetnr_FPstring & ": default settings" & temp_Presetnr_MFstring
		End If

	End Sub


	''' <summary>
	''' Die RENBELIX liefert den Voreinstellungsnamen (allen Presets) zusammen mit der Vorgabenummer aus. 
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>

	Function GetPresetName_From_InBuff() As String
		' Bytes 1 to 11 hold the name and trailing spaces are trimmed. As a side effect, the
		' global PresetNr_Protected is set, true only when byte 12 is exactly &H80, and
		' All_Ch_read copies it right after this call.
		Dim RetStr As String
		'Das 12. Beichen ist das Passwortflag
		RetStr = ""
		For i = 0 To 10
			RetStr &= Convert.ToChar(MyInputReportBuffer(1 + i))
		Next
		PresetNr_Protected = CBool(IIf(MyInputReportBuffer(12) = &H80, True, False))
		Return RetStr.TrimEnd(" "c)
	End Function

	Function GetRENBELIXName_From_InBuff() As String
		Dim RetStr As String

		RetStr = ""
		' The name length is xd_pos_Fast_Transfer_te + 1 characters starting at byte 1, the same
		' count that Write_RENBELIX_Name_To_OutBuf writes.
		For i = 0 To xd_pos_Fast_Transfer_te
			RetStr &= Convert.ToChar(MyInputReportBuffer(1 + i))
		Next
		Return RetStr.TrimEnd(" "c)
	End Function

	Function All_Ch_read(ByRef l_Preset As S_Preset, ByVal Adder As DC_or_Preset, ByVal RENBELIXNr As Integer, ByVal UPorFP As PresetType) As Boolean
		Dim NrofCh As Integer

		MyOutputReportBuffer(5) = CByte(Adder)

		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetDCPresetName, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False

		' A local preset read leaves the global preset numbers and flags unchanged; otherwise bit
		' 1 of byte xd_pos_InVisible gives the factory flag and bit 2 gives the modified flag. For
		' example, &H6 sets both.
		If Adder <> DC_or_Preset.eLocal_Preset Then
			G_PresetNr_LastUsed_Preset = MyInputReportBuffer(C_MenuOffset_Preset1To20_RENBELIX)
			G_PresetNr_PowerOn_Preset = G_PresetNr_LastUsed_Preset
			G_PresetNr_FP = Convert.ToBoolean((MyInputReportBuffer(xd_pos_InVisible) And &H2) >> 1)
			G_PresetNr_MF = Convert.ToBoolean((MyInputReportBuffer(xd_pos_InVisible) And &H4) >> 2)
		End If

		'display name
		l_Preset.Preset_Name = GetPresetName_From_InBuff()
		' This must follow GetPresetName_From_InBuff, which sets PresetNr_Protected from the same
		' reply.
		l_Preset.PresetProtected = PresetNr_Protected
		'display description
		l_Preset.Description = ""

		NrofCh = l_Preset.NrofCh
		For i = 1 To NrofCh
			' The addressing matches the input loop. When reading DC data, each channel is copied
			' into Main_Graph_AoA as it arrives.
			MyOutputReportBuffer(59) = CByte(i - 1)
			MyOutputReportBuffer(5) = CByte(i - 1 + Adder)
			If Not One_Ch_read_NEW(l_Preset, i, RENBELIXNr) Then Return False
			If Adder = DC_or_Preset.eDC Then Ch_Preset_to_Array(Main_Graph_AoA, l_Preset, i)
		Next
		Return True
	End Function

	Private Function All_Mono_write(ByRef l_Preset As S_Preset, ByVal Adder As DC_or_Preset, ByVal RENBELIXNr As Integer) As Boolean
		MyOutputReportBuffer(5) = CByte(Adder)
		If One_Mono_write(l_Preset, RENBELIXNr) = False Then Return False
		Return True
	End Function

	Private Function All_In_write(ByRef l_Preset As S_Preset, ByVal Adder As DC_or_Preset, ByVal RENBELIXNr As Integer) As Boolean
		Dim NrofIn As Integer

		NrofIn = l_Preset.NrofIn
		For i = 1 To NrofIn
			' The write loop mirrors the input read: byte 5 is the zero-based index plus the adder
			' and byte 59 is the zero-based index.
			MyOutputReportBuffer(5) = CByte(i - 1 + Adder)
			MyOutputReportBuffer(59) = CByte(i - 1)
			If One_In_write_NEW(l_Preset, i, RENBELIXNr) = False Then Return False
		Next
		Return True
	End Function


	''' <summary>
	''' Die Name hat 11 Buchstanden.
	''' Das 12. Buchstaben gibt mit 1 0x80 das schützen der presets an.
	''' Ist das 12, Byte 0, dan darf die Vorgabe neu geschrieben werden.
	''' </summary>
	''' <param name="Name"></param>
	''' <param name="Offset2">Es können 17 Names Byteweise übertragen werden.</param>
	''' <remarks></remarks>
	Sub Write_Preset_Name_To_OutBuf(ByVal Name As String, ByVal PresetProtected As Boolean, Optional Offset2 As Integer = 0)
		'Offset2 wird benutzt, um in dieser Sub das Übetragen mehrerer benamungen zu ermöglichen.
		'Sowie das Rückübertragen der Mono Prüfsummen
		Dim B() As Byte
		ReDim B(4)

		' A Nothing name is sent as 11 spaces.
		If IsNothing(Name) Then Name = ""

		B = A_Communication.TextStringToByteArray(Name)
		' The name is padded with spaces (&H20) or cut to exactly 11 bytes starting at byte 6 +
		' Offset2. For example, "Live" fills bytes 6 to 9 and spaces fill bytes 10 to 16.
		For i = 0 To 10
			If i <= UBound(B) Then
				MyOutputReportBuffer(6 + i + Offset2) = CByte(B(i))
			Else
				MyOutputReportBuffer(6 + i + Offset2) = &H20
			End If
		Next
		'Das 12. Beichen ist das Passwortflag
		If Offset2 = 0 Then
			' Only the first name (Offset2 = 0) writes the protect flag into byte 17, directly
			' after its 11 name bytes.
			If PresetProtected = True Then
				MyOutputReportBuffer(17) = &H80
			Else
				MyOutputReportBuffer(17) = 0
			End If
		End If
	End Sub

	Sub Write_RENBELIX_Name_To_OutBuf(ByVal Name As String)

		Dim B() As Byte
		ReDim B(4)
		B = A_Communication.TextStringToByteArray(Name)
		' This uses the same padding as preset names but writes xd_pos_Fast_Transfer_te + 1 bytes
		' from byte 6 and no protect flag.
		For i = 0 To xd_pos_Fast_Transfer_te
			If i <= UBound(B) Then
				MyOutputReportBuffer(6 + i) = CByte(B(i))
			Else
				MyOutputReportBuffer(6 + i) = &H20
			End If
		Next
	End Sub


	''' <summary>
	''' Die Presetnummer wird als Index an die DC_Shadow übertragen um die Vorgabe nummer zu berücksichtigen.
	''' </summary>
	''' <param name="l_Preset"></param>
	''' <remarks></remarks>
	Function Send_PresetName_to_DC_Shadow(ByRef l_Preset As S_Preset, ByVal PresetName As String, ByVal PresetProtected As Boolean, ByVal Adder As DC_or_Preset, ByVal RENBELIXNr As Integer) As Boolean
		Dim MeinPresetNr As Integer

		' The buffer is cleared before the name is written so the clear cannot erase it.
		HID_Clear_OutputReport_Buffer_5_52()
		If Adder = A_Communication.DC_or_Preset.eDC Then MeinPresetNr = 1 ' DC

		'der name für die DC_Shadow definieren
		Write_Preset_Name_To_OutBuf(PresetName, PresetProtected, 0)
		MeinPresetNr = l_Preset.Preset_Nr
		' Byte 5 addresses the preset as its number plus the adder. Unlike the reads, which skip
		' the password check, this command is sent with e_CheckPW.
		MyOutputReportBuffer(5) = CByte(MeinPresetNr + Adder)

		'der name für die DC_Shadow transferieren 
		If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCPresetName, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False) = False Then Return False
		Return True
	End Function


	Private Function All_Ch_write(ByRef l_Preset As S_Preset, ByVal Adder As DC_or_Preset, ByVal RENBELIXNr As Integer) As Boolean
		Dim NrofCh As Integer

		NrofCh = l_Preset.NrofCh

		' The preset name is sent before any channel data; if it fails, no channel is written.
		If Send_PresetName_to_DC_Shadow(l_Preset, l_Preset.Preset_Name, l_Preset.PresetProtected, Adder, RENBELIXNr) = False Then Return False

		For i = 1 To NrofCh
			' The whole output report is cleared for each channel before the selector bytes are
			' set, so nothing left over from the previous channel's commands is sent again.
			HID_Clear_OutputReport_Buffer()
			MyOutputReportBuffer(5) = CByte(i - 1 + Adder)
			MyOutputReportBuffer(59) = CByte(i - 1)
			If One_Ch_write_NEW(l_Preset, i, RENBELIXNr) = False Then Return False
		Next
		Return True
	End Function

	''' <summary>
	''' Darf nur aus 1 Instanz aufgerufen werden!!!! RC Or Matrix
	''' Es ist das SYNC Problem, das verhindert, dass es von mehreren Instanzen aus gleichzeitig aufgerufen wird.
	''' Sobald das verfolgen des Problems gelöst ist, wird der Code oft Umgeschrieben.
	''' </summary>
	''' <param name="l_Preset"></param>
	''' <returns></returns>
	Function ReadOrWriteAllInputsAndChannels(ByRef l_Preset As S_Preset, ByVal RENBELIXNr As Integer, ByVal Direction As Long, ByVal System As System_e) As Boolean
		Dim Timer1_wasStopped As Boolean

		Dim b As Boolean = True

		' A second call made while one is running only logs and returns the default False. The
		' flag is set before the DoEvents loop because DoEvents lets UI events run, and those
		' could start another call.
		If ReadOrWriteAllInputsAndChannels_F = True Then
			Debug.WriteLine("~~~~~~~~~~ ReadOrWriteAllInputsAndChannels: Verriegelung gegen doppeltes Aufrufen hat zugeschlagen")
		Else
			Try
				ReadOrWriteAllInputsAndChannels_F = True
				' Whether Timer1 was running is remembered so it is restarted only in that case.
				Timer1_wasStopped = RC1.Wait_Timer1_finished_and_Stop

				' This waits until no single command exchange is in flight, since all commands
				' share the same buffers.
				While A_SendCommandAndReceiveWithTimeout_ongoing_F = True
					Application.DoEvents()
				End While

				If G_NrOfConnectedDSCs > 0 Then
					' A negative RENBELIXNr transfers nothing and returns the default False.
					If RENBELIXNr > -1 Then
						DoNotDrawFilterCourves_F = True

						' Mono, then inputs, then channels. Each step runs only if the one before
						' it succeeded. Any other Direction value transfers nothing, yet still
						' returns True when a RENBELIX is connected.
						Select Case Direction
							Case 0 'READ
								' Syncing is suspended for the whole read and switched off again
								' after the Select, whichever branch ran.
								A_Communication.Set_Do_Not_Sync_(True)
								If b = True Then b = All_Mono_read(l_Preset, A_Communication.DC_or_Preset.eDC, RENBELIXNr)
								If b = True Then b = All_In_read__fix_to_Main_Graph(l_Preset, A_Communication.DC_or_Preset.eDC, RENBELIXNr)
								If b = True Then b = All_Ch_read(l_Preset, A_Communication.DC_or_Preset.eDC, RENBELIXNr, PresetType.UserPreset)
								A_Communication.Set_Do_Not_Sync_(False)

							Case 1 'WRITE
								If b = True Then b = All_Mono_write(l_Preset, A_Communication.DC_or_Preset.eDC, RENBELIXNr)
								If b = True Then b = All_In_write(l_Preset, A_Communication.DC_or_Preset.eDC, RENBELIXNr)
								If b = True Then b = All_Ch_write(l_Preset, A_Communication.DC_or_Preset.eDC, RENBELIXNr)

						End Select
						Set_Do_Not_Sync_(False)
						DoNotDrawFilterCourves_F = False 'allow to draw

						' Graphs are redrawn and the overview refreshed only for the RC system
						' after a fully successful read.
						If System = System_e.RC Then
							If b = True Then
								Select Case Direction
									Case 0 'READ
										'Damit die Übersicht gelöschte Gain auch einzeichnet
										Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_all)
										RC1.UC_Overview1.OnDrawRouting = True 'löse (im RC) ein fördernz des daiagramms aus.
										RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
										RC1.UC_Overview1.Reopen_Small_Windows("all")

									Case 1 'WRITE
								End Select
							End If
						End If
						If b = True Then ReadOrWriteAllInputsAndChannels = True
					End If
				Else
					'Nichts gelesen, da 0 Renbelix 
					ReadOrWriteAllInputsAndChannels = False
				End If

			Catch ex As Exception
				Debug.WriteLine("Exception in 'Public Function ReadOrWriteAllInputsAndChannels': Timer1 wurde angehalten, aber wahrscheinlich nicht mehr gestartet")
				Set_Do_Not_Sync_(False)
				DoNotDrawFilterCourves_F = False 'allow to draw
			End Try

			' These two lines run after the Try block on both the normal and the exception path,
			' so the timer restart and the release of the re-entry flag also happen after an
			' exception.
			If Timer1_wasStopped = True Then RC1.T_Timer1_Send_Start()
			ReadOrWriteAllInputsAndChannels_F = False

		End If
	End Function

	Function ShowErrorEE() As Boolean
		Dim ErrorCodeLong As Long
		Dim ErrorCode_String As String

		' The error code is little-endian: byte 1 is the low byte and byte 2 the high byte. For
		' example, &H34 and &H12 give "EEPROM Error: 0x1234". A code of 0 returns True without a
		' dialog.
		ErrorCodeLong = MyInputReportBuffer(2) * &H100 + MyInputReportBuffer(1)
		ErrorCode_String = ""

		If ErrorCodeLong <> 0 Then
			ErrorCode_String = "EEPROM Error: 0x" + String.Format("{0:X4}", ErrorCodeLong)
			DWL_old(ErrorCode_String)
			myDialog_Info.MyMsgBox(ErrorCode_String, MsgBoxStyle.OkOnly, "EEPROM Error", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12.0F, "px")
			RC1.TSS_Global_Status.Text = "EEPROM Error: 0x" + String.Format("{0:X4}", ErrorCodeLong)
			Application.DoEvents()

			Return False
		Else
			Return True
		End If


	End Function


	Function Get_Firmware_Date(ByVal value As String) As DateTime
		Dim minute As Integer = 1
		Dim hour As Integer = 1
		Dim day As Integer = 1
		Dim month As Integer = 1
		Dim year As Integer = 1990

		Try
			' Fixed 1-based positions are used: day 1–2, month 3–4, two-digit year 5–6, hour 8–9,
			' minute 10–11; character 7 is skipped. For example, "150322_1430" gives 15 March
			' 2022, 14:30.
			Integer.TryParse(Mid$(value, 10, 2), minute)
			Integer.TryParse(Mid$(value, 8, 2), hour)
			Integer.TryParse(Mid$(value, 1, 2), day)
			Integer.TryParse(Mid$(value, 3, 2), month)
			Integer.TryParse(Mid$(value, 5, 2), year)
			' A failed TryParse sets its field to 0, not to the initial 1. A day or month of 0
			' then makes the DateTime constructor below throw outside this Try, which
			' Get_Firmware_from_Buffer catches and turns into False.
			year += 2000

		Catch ex As Exception
			minute = 1
			hour = 1
			day = 1
			month = 1
			year = 2020

			Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: Firmware Date konnte nicht aufgelöst werden: " & value)
		End Try
		Return New DateTime(year, month, day, hour, minute, 0)
	End Function

	Function Get_Firmware_from_Buffer(ByVal RENBELIXNr As Integer) As Boolean
		Try
			If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetTimeStamp, RENBELIXNr, Check_InCh.Check_In_Or_Ch, PWCheck_e.e_SkipPWCheck, False) = False Then Return False
			RENBELIX_Status(RENBELIXNr).Application_Firmware_String = ""
			' The timestamp is the 11 characters in bytes 1 to 11.
			For i = 0 To 10
				RENBELIX_Status(RENBELIXNr).Application_Firmware_String &= Convert.ToChar(MyInputReportBuffer(1 + i))
			Next
			RENBELIX_Status(RENBELIXNr).Application_Firmware_Date = Get_Firmware_Date(RENBELIX_Status(RENBELIXNr).Application_Firmware_String)
			' The version suffix is appended after the date is parsed, giving, for example,
			' "150322_1430 v" followed by the Application_Version_double value.
			RENBELIX_Status(RENBELIXNr).Application_Firmware_String &= " v" & CStr(RENBELIX_Status(RENBELIXNr).Application_Version_double)
			Return True

		Catch ex As Exception
			Return False
		End Try

	End Function

End Module
