' Packs preset parameters into the HID output report buffer `MyOutputReportBuffer` and sends them
' to the device, one report per pending input or channel. `Timer1_Send_Element__OLD` looks up a
' `Global_Values` entry and reads its handler. It walks the `SendInNr` and `SendChNr` pending
' flags, writes the header bytes 5, 59, 60, 62 and 63, calls the matching `Fill_` routine for the
' payload, then sends with `HID_Send_Command_and_Receive_with_Timeout`. The `Fill_` routines place
' values at fixed byte offsets, using four-byte helpers for Single and ULong values. Alongside sit
' a nesting counter for sync sections, curve redraw on change flags, and the mono pair test that
' decides which channel a filter link may pair with.
Option Explicit On

Imports System.Threading


Partial Public Module A_Communication


#Region "new"

#End Region


#Region "HIGH-Level used Constants"
#End Region


#Region "old"

#Region "UpDown"
#End Region

#Region "UpDown_Shadow"
#End Region

#Region "G_SoftUpdate "
#End Region

#Region "G_FxLink"

#Region "Sync"

    ''' <summary>
    ''' Increments `Sync_ongoing_cnt`, and writes the count to debug output when a section was
    ''' already open on entry, which shows nesting. Each call must be matched by one call to
    ''' `Austritt`, or the count stays raised.
    ''' </summary>
    Public Sub Eintritt()
        If Sync_ongoing_cnt > 0 Then
            Debug.WriteLine(Sync_ongoing_cnt)
        End If
        Sync_ongoing_cnt = Sync_ongoing_cnt + 1
    End Sub

    ''' <summary>
    ''' Decrements the shared counter and logs any count still above zero, so only the outermost
    ''' exit is silent.
    ''' </summary>
    Public Sub Austritt()
        Sync_ongoing_cnt = Sync_ongoing_cnt - 1
        If Sync_ongoing_cnt > 0 Then
            Debug.WriteLine(Sync_ongoing_cnt)
        End If
    End Sub


    ''' <summary>
    ''' Each change flag is cleared before its redraw. If both flags are set, the same redraw runs
    ''' twice.
    ''' </summary>
    Public Sub Sync3()

        If Courves_changed Then
            Courves_changed = False
            Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_selected)
        End If

        If Courves_changed_OnOff Then
            Courves_changed_OnOff = False
            Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(Main_Graph_AoA, Draw_style_e.e_draw_selected)
        End If

    End Sub


    ''' <summary>
    ''' Returns True when the two channels are routed to the two halves of an input pair (bits 1/2,
    ''' 3/4, 5/6 or 7/8, in either order) and that pair's Mono flag is set. It also returns True
    ''' when both routings are equal, or when `G_RENBELIX23_or_single_Input` is set. Example: ChA
    ''' routing `eInRouting_00000100`, ChB `eInRouting_00001000` and `Mono34` True gives True. With
    ''' `Mono34` False and different routings it gives False.
    ''' </summary>
    Private Function Get_Mono_State(ChA As Integer, ChB As Integer) As Boolean

        Dim Answer As Boolean

        Answer = CBool(IIf(Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_00000001 And Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_00000010 And Preset(0).Mono12, True, False) Or
                       IIf(Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_00000001 And Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_00000010 And Preset(0).Mono12, True, False) Or
                       IIf(Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_00000100 And Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_00001000 And Preset(0).Mono34, True, False) Or
                       IIf(Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_00000100 And Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_00001000 And Preset(0).Mono34, True, False) Or
                       IIf(Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_00010000 And Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_00100000 And Preset(0).Mono56, True, False) Or
                       IIf(Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_00010000 And Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_00100000 And Preset(0).Mono56, True, False) Or
                       IIf(Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_01000000 And Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_10000000 And Preset(0).Mono78, True, False) Or
                       IIf(Preset(0).Ch(ChB).Routing = e_Routing.eInRouting_01000000 And Preset(0).Ch(ChA).Routing = e_Routing.eInRouting_10000000 And Preset(0).Mono78, True, False))

        ' Equal routing counts as linked even with every Mono flag off, e.g. both channels on
        ' `eInRouting_00000001`.
        Answer = Answer Or Convert.ToBoolean(Preset(0).Ch(ChA).Routing = Preset(0).Ch(ChB).Routing)


        ' With a single input, or on RENBELIX23, every pair counts as linked.
        If G_RENBELIX23_or_single_Input Then
            Answer = True
        End If


        Return Answer
    End Function


    ''' <summary>
    ''' Filter 6 pairs a channel with the one below it, filter 7 with the one above. Example:
    ''' ChNr=3, FiNr=7 gives ChA=3, ChB=4. Any other FiNr leaves ChB at 0, which fails the range
    ''' check, so both end at 0. Zero in both globals means no link. For FiNr 6, ChNr must be at
    ''' least 1, and for FiNr 7 at most 254, since CByte throws outside 0..255.
    ''' </summary>
    Public Sub Handle_G_FxLink_from_Overview(ChNr As Byte, FiNr As Byte)

        G_FxLink_ChA = 0
        G_FxLink_ChB = 0

        If FiNr = 6 Then
            G_FxLink_ChA = ChNr
            G_FxLink_ChB = CByte(ChNr - 1)

        ElseIf FiNr = 7 Then
            G_FxLink_ChA = ChNr
            G_FxLink_ChB = CByte(ChNr + 1)
        End If


        ' The partner must lie within 1..`G_NrOfAvailableChannels` and pass `Get_Mono_State`;
        ' otherwise the link is dropped.
        If G_FxLink_ChB >= 1 And G_FxLink_ChB <= G_NrOfAvailableChannels Then
            If Get_Mono_State(G_FxLink_ChA, G_FxLink_ChB) Then

            Else
                '   Error only prepared but shall not happen under normal circumstances
                G_FxLink_ChA = 0
                G_FxLink_ChB = 0
            End If
        Else
            '   Error only prepared but shall not happen under normal circumstances
            G_FxLink_ChA = 0
            G_FxLink_ChB = 0
        End If
        ' On RENBELIX23, filter 6 on channels 1 and 2 never links.
        If W_RC1_Funktionen.G_RENBELIX23 And FiNr = 6 And ChNr <= 2 Then

            G_FxLink_ChA = 0
            G_FxLink_ChB = 0
        End If
    End Sub


#End Region
    ''' <summary>
    ''' Any Fc below 20 or above 20000 is reset to 20, so 25000 also becomes 20. `CoeSet` is ByRef,
    ''' so the caller's filter set itself is changed. The message box reply is not used.
    ''' </summary>
    Public Sub Check_if_Fc_is_within_limits(ByRef CoeSet As S_Filter_Set)

        Dim MsgBoxReply As Integer

        If CoeSet.Fc____Single < 20 Or CoeSet.Fc____Single > 20000 Then

            '   If coeset is illegal, an SD-card that was used in previous software version might have been inserted by shock.

            MsgBoxReply = MsgBox("Fc error, corrected: " _
                        & "IoC Nr: " & CoeSet.FilterEQ_IoC_Nr & ", " _
                        & "Label: " & CoeSet.Lable _
                        , MsgBoxStyle.OkOnly)
            CoeSet.Fc____Single = 20
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The bytes depend on `Encoding.Default`, which varies with runtime and system, so characters
    ''' outside that encoding may not come back unchanged. `str` is ByRef but is not modified.
    ''' </summary>
    Public Function TextStringToByteArray(ByRef str As String) As Byte()

        Dim encoding = System.Text.Encoding.Default
        Return encoding.GetBytes(str)

    End Function

    ''' <summary>
    ''' Writes the low 32 bits in little-endian order at `off`; bits above 31 are dropped. Example:
    ''' &amp;H12345678 gives bytes 78 56 34 12 at off..off+3.
    ''' </summary>
    Public Sub Convert_LongToByteArray(Value As ULong, off As Integer)

        MyOutputReportBuffer(0 + off) = CByte((Value >> 0) And &HFF)
        MyOutputReportBuffer(1 + off) = CByte((Value >> 8) And &HFF)
        MyOutputReportBuffer(2 + off) = CByte((Value >> 16) And &HFF)
        MyOutputReportBuffer(3 + off) = CByte((Value >> 24) And &HFF)

    End Sub


    ''' <summary>
    ''' Reverses `Convert_LongToByteArray` on the input buffer. The sum is built in Double via `^`
    ''' and then converted. All values up to 4294967295 are exact in Double, so the result is exact.
    ''' Example: bytes 78 56 34 12 give &amp;H12345678.
    ''' </summary>
    Public Function Convert_ByteArray_2_UInt32(off As Integer) As ULong
        Dim Value As ULong
        Value = (MyInputReportBuffer(0 + off) * 2 ^ 0 +
                    MyInputReportBuffer(1 + off) * 2 ^ 8 +
                    MyInputReportBuffer(2 + off) * 2 ^ 16 +
                    MyInputReportBuffer(3 + off) * 2 ^ 24)
        Return Value
    End Function


    ''' <summary>
    ''' When no buffer is given, it writes into `MyOutputReportBuffer`; otherwise into the passed
    ''' array. Byte order is the one `BitConverter` uses on this machine. `Off` must fit an Integer
    ''' and leave four bytes of room in the target.
    ''' </summary>
    Public Sub Convert_SingleToByteArray(ByVal Value As Single, ByVal Off As Long, Optional Buffer As Byte() = Nothing)


        If IsNothing(Buffer) Then
            Buffer = MyOutputReportBuffer


        End If

        Dim bytes() As Byte
        bytes = BitConverter.GetBytes(Convert.ToSingle(Value))

        Buffer(CInt(Off + 0)) = bytes(0)
        Buffer(CInt(Off + 1)) = bytes(1)
        Buffer(CInt(Off + 2)) = bytes(2)
        Buffer(CInt(Off + 3)) = bytes(3)

    End Sub
    ''' <summary>
    ''' Same as `Convert_SingleToByteArray`, but the buffer is required and comes first.
    ''' </summary>
    Public Sub Convert_SingleToBuffer(ByVal buffer As Byte(), ByVal Value As Single, ByVal Off As Long)


        Dim bytes() As Byte
        bytes = BitConverter.GetBytes(Convert.ToSingle(Value))

        buffer(CInt(Off + 0)) = bytes(0)
        buffer(CInt(Off + 1)) = bytes(1)
        buffer(CInt(Off + 2)) = bytes(2)
        buffer(CInt(Off + 3)) = bytes(3)

    End Sub
    ''' <summary>
    ''' Builds the linked-Fc report. Byte 7 holds the main channel (zero-based), byte 6 holds
    ''' `G_FxLink_new`, and the Fc of filter sets 6 and 7 go at offsets 9 and 13. Unlike the other
    ''' `Fill_` routines it does not call `HID_Clear_OutputReport_Buffer_5_52`, so unwritten bytes
    ''' keep earlier contents. Byte 8 changes only when `ChartVar_FilterNrLast` is 6 or 7.
    ''' </summary>
    Private Sub Fill_SyncFC(ByRef l_Preset As S_Preset, ChNr As Integer)

        ' Byte 7 comes from `G_Main_ChNr`, not from `ChNr`; `G_Main_ChNr` must be at least 1 or
        ' CByte throws.
        MyOutputReportBuffer(7) = CByte(G_Main_ChNr - 1)
        '   Bei Faders: LR-, C-, LRS-, LS, RS
        '   wird der Fx dummerweise auf die Kanalbuchse mit eingespielt, da diese auch leer sein könnte.
        '   Somit wird der Fx entweder oben unter a) od unten unter b) eingetragen.


        Select Case ChartVar_FilterNrLast
            Case 7
                '   die Y-Fader Kurve ist oben eingetragen, also hört man auch oben den LC-Fader
                MyOutputReportBuffer(8) = 5
                '   der LS-Fader in der Y-Fader-Kurve
            Case 6
                '   die Y-Fader Kurve ist unten eingetragen, also hört man auch unten den LC-Fader
                MyOutputReportBuffer(8) = 6
                '   der RS-Fader in der X-Fader-Kurve
        End Select

        ' `G_FxLink_new` must be within 0..255, since the value passes through CUShort and then
        ' CByte.
        MyOutputReportBuffer(6) = CByte(CUShort(G_FxLink_new))

        Convert_SingleToByteArray(Convert.ToSingle(l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single), off:=9)
        Convert_SingleToByteArray(Convert.ToSingle(l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single), off:=13)


    End Sub

    ''' <summary>
    ''' Input banks use byte 7 = 0 and byte 8 = 7, while `Fill_Ch_EQ_OnOff` uses 1 and 5 for the
    ''' same report.
    ''' </summary>
    Private Sub Fill_In_EQ_OnOff(ByRef l_Preset As S_Preset, InNr As Integer)

        HID_Clear_OutputReport_Buffer_5_52()

        MyOutputReportBuffer(7) = 0
        MyOutputReportBuffer(8) = 7
        MyOutputReportBuffer(9) = Convert.ToByte(l_Preset.In(InNr).EQ_Bank_OnOff)

    End Sub

    ''' <summary>
    ''' Sends `Anzahl` consecutive filter sets starting at `Start`. Each set fills a slot of
    ''' `xd_pos_Index_te` bytes: type at 10, Fc at 14, Q at 18 and gain at `xd_pos_InVisible`, each
    ''' shifted by the slot offset. Example: Anzahl=1, Start=3 writes byte 9 = 2 and reads
    ''' `Filter_Set(3)` into slot 0. `Start` must be at least 1.
    ''' </summary>
    Private Sub Fill_In_EQ(ByRef l_Preset As S_Preset, InNr As Integer, Anzahl As Byte, Start As Byte)
        HID_Clear_OutputReport_Buffer_5_52()

        MyOutputReportBuffer(7) = 0
        MyOutputReportBuffer(8) = Anzahl    '   page nr
        MyOutputReportBuffer(9) = CByte(Start - 1) '   index to knob; shall not leave the limits of "23"

        For Pagenr = 1 To Anzahl
            With l_Preset.In(InNr).Filter_Set(Pagenr + Start - 1)
                '   Pagenr - 1 is Index of parameter, 0..4 for In and Ch ; 0..20 for Out and Fx

                MyOutputReportBuffer(10 + (Pagenr - 1) * xd_pos_Index_te) = IIf(.Filter_OnOff, .Type___Index, FilterType_Index_e.Bypass)
                ' A filter that is switched off is sent with type Bypass, while its Fc, Q and gain
                ' are still sent.
                Convert_SingleToByteArray(CSng(.Fc____Single), off:=14 + (Pagenr - 1) * xd_pos_Index_te)
                Convert_SingleToByteArray(CSng(.Q_____Single), off:=18 + (Pagenr - 1) * xd_pos_Index_te)
                Convert_SingleToByteArray(CSng(.Gain__Single), off:=xd_pos_InVisible + (Pagenr - 1) * xd_pos_Index_te)
            End With

        Next

    End Sub

    ''' <summary>
    ''' Byte 6 carries the on/off state and the delay in ms sits at offset 10; bytes 7..9 are zero.
    ''' </summary>
    Private Sub Fill_In_Delay(ByRef l_Preset As S_Preset, InNr As Integer)

        HID_Clear_OutputReport_Buffer_5_52()

        MyOutputReportBuffer(6) = Convert.ToByte(l_Preset.In(InNr).Delay.Delay_OnOff)
        MyOutputReportBuffer(7) = 0 '   based lvl (0), gain,q,fc (1)
        MyOutputReportBuffer(8) = 0 '   page nr
        MyOutputReportBuffer(9) = 0 '   index to knob; shall not leave the limits of "23"
        Convert_SingleToByteArray(Convert.ToSingle(l_Preset.In(InNr).Delay.ms_Value), off:=10)

    End Sub

    ''' <summary>
    ''' Gives each input two bits: InNr 1 uses bits 0-1, InNr 2 bits 2-3, and so on. Example:
    ''' InNr=3, Source=2 ORs 2&lt;&lt;4 = &amp;H20 into the byte. It only ORs, so bits already set
    ''' in `Source_Byte` stay set. A source value above 3 spills into the next input's bits, and
    ''' InNr above 4 pushes bits past bit 7, which makes CByte throw.
    ''' </summary>
    Public Sub Set_Input_Source(InNr As Integer, Source As Class_Source.Source_e, ByRef Source_Byte As Byte)

        Source_Byte = CByte(Source_Byte Or (CInt(Source) << ((InNr - 1) << 1)))

    End Sub

    ''' <summary>
    ''' Byte 6 has two formats: per-input source bits when `G_Input_Source` is set, otherwise one
    ''' bit per mono pair. Passing `MyOutputReportBuffer(6)` ByRef lets `Set_Input_Source` update
    ''' the array element directly.
    ''' </summary>
    Private Sub Fill_Mono(ByRef l_Preset As S_Preset)
        HID_Clear_OutputReport_Buffer_5_52()

        If G_Input_Source Then

            For Scan_In = 1 To l_Preset.NrofIn
                Set_Input_Source(Scan_In, l_Preset.In(Scan_In).Input_Source, MyOutputReportBuffer(6))
            Next
        Else

            ' `Mono12` is bit 0 through `Mono78` at bit 3; e.g. `Mono12` and `Mono56` set give
            ' &B0101 = 5.
            MyOutputReportBuffer(6) =
                    CByte(Convert.ToByte(l_Preset.Mono12) Or
                          (Convert.ToByte(l_Preset.Mono34) << 1) Or
                          (Convert.ToByte(l_Preset.Mono56) << 2) Or
                          (Convert.ToByte(l_Preset.Mono78) << 3))

        End If

    End Sub

    Private Function Fill_InputRouting(ByRef l_Preset As S_Preset, ChNr As Integer) As Byte

        Dim b As Integer = l_Preset.NrofIn
        ' Keeps only the lowest `NrofIn` bits of the channel routing. Example: NrofIn=2 and
        ' routing &B0110 give &B10.
        Dim Answer As Byte

        '   8 RENBELIX -> max 3
        Answer = CByte(l_Preset.Ch(ChNr).Routing And ((1 << b) - 1))

        '   RENBELIX-23 Fix Routing: 000, 001, 010, DIF --> 000, 001, 010, 011
        If F_Fixes_Routing Then
            If G_RENBELIX23 Then


                ' RENBELIX23 routing is fixed per channel, and channel 3 gets both inputs (&B11).
                ' Channels beyond 3 keep the masked routing.
                Select Case ChNr
                    Case 1
                        Answer = &B1
                    Case 2
                        Answer = &B10
                    Case 3
                        Answer = &B11

                End Select
            Else
                ' With one input, the routing is forced to input 1 even if the masked value was 0.
                If b = 1 Then Answer = &B1
            End If

        End If

        Return Answer

    End Function


    ''' <summary>
    ''' Builds the channel filter report. Byte 6 holds on/off, the phase byte sits at
    ''' `C_MenuOffset_Preset1To20_Project`, byte 12 holds routing and gain is at 22. Filter set 6
    ''' puts type, slope and Fc at 7, 9 and 14; filter set 7 puts them at 8, 10 and 18.
    ''' </summary>
    Private Sub Fill_Ch_Filter(ByRef l_Preset As S_Preset, ChNr As Integer)

        HID_Clear_OutputReport_Buffer_5_52()

        With l_Preset.Ch(ChNr)
            MyOutputReportBuffer(6) = Convert.ToByte(.Channel_OnOff)
            MyOutputReportBuffer(C_MenuOffset_Preset1To20_Project) = Convert.ToByte(.Channel_Phase)
            MyOutputReportBuffer(12) = Fill_InputRouting(l_Preset, ChNr)

            Convert_SingleToByteArray(CSng(.Channel__Gain), off:=22)

        End With

        With l_Preset.Ch(ChNr).Filter_Set(6)
            MyOutputReportBuffer(7) = IIf(.Filter_OnOff, .Type___Index, FilterType_Index_e.Bypass)
            MyOutputReportBuffer(9) = CByte(.Slope__Index)

            Convert_SingleToByteArray(CSng(.Fc____Single), off:=14)

        End With

        With l_Preset.Ch(ChNr).Filter_Set(7)
            MyOutputReportBuffer(8) = IIf(.Filter_OnOff, .Type___Index, FilterType_Index_e.Bypass)
            MyOutputReportBuffer(10) = CByte(.Slope__Index)

            Convert_SingleToByteArray(CSng(.Fc____Single), off:=18)

        End With

        '   For internal use: Compare Values in Software
        If EVAL_SendCOEtoPC Then
            ' Debug display of the filter 6 Fc. `DoEvents` lets the form repaint, but also lets
            ' other queued UI events run before the send.
            My.Forms.Data.RichTextBox3.Text = "Filter" & vbCrLf & vbCrLf
            My.Forms.Data.RichTextBox3.Text &= "Fc: " & l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single & vbCrLf & vbCrLf : Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Byte 7 = 1 marks a channel, against 0 in `Fill_In_EQ_OnOff`.
    ''' </summary>
    Private Sub Fill_Ch_EQ_OnOff(ByRef l_Preset As S_Preset, ChNr As Integer)

        HID_Clear_OutputReport_Buffer_5_52()

        MyOutputReportBuffer(7) = 1
        MyOutputReportBuffer(8) = 5
        MyOutputReportBuffer(9) = Convert.ToByte(l_Preset.Ch(ChNr).EQ_Bank_OnOff)

    End Sub
    ''' <summary>
    ''' Same slot layout and rules as `Fill_In_EQ`, but it reads from the channel and sets byte 7 to
    ''' 1.
    ''' </summary>
    Private Sub Fill_Ch_EQ(ByRef l_Preset As S_Preset, ChNr As Integer, Anzahl As Byte, Start As Byte)

        HID_Clear_OutputReport_Buffer_5_52()

        MyOutputReportBuffer(7) = 1
        MyOutputReportBuffer(8) = Anzahl    '   page nr
        MyOutputReportBuffer(9) = CByte(Start - 1) '   index to knob; shall not leave the limits of "23"

        For Pagenr = 1 To Anzahl

            With l_Preset.Ch(ChNr).Filter_Set(Pagenr + Start - 1)

                MyOutputReportBuffer(10 + (Pagenr - 1) * xd_pos_Index_te) = IIf(.Filter_OnOff, .Type___Index, FilterType_Index_e.Bypass)

                Convert_SingleToByteArray(CSng(.Fc____Single), off:=14 + (Pagenr - 1) * xd_pos_Index_te)
                Convert_SingleToByteArray(CSng(.Q_____Single), off:=18 + (Pagenr - 1) * xd_pos_Index_te)
                Convert_SingleToByteArray(CSng(.Gain__Single), off:=xd_pos_InVisible + (Pagenr - 1) * xd_pos_Index_te)

            End With
        Next


    End Sub

    ''' <summary>
    ''' Same byte layout as `Fill_In_Delay`: on/off at 6, zeros at 7..9 and ms at 10.
    ''' </summary>
    Private Sub Fill_Ch_Delay(ByRef l_Preset As S_Preset, ChNr As Integer)
        HID_Clear_OutputReport_Buffer_5_52()

        With l_Preset.Ch(ChNr).Delay

            MyOutputReportBuffer(6) = Convert.ToByte(.Delay_OnOff)
            MyOutputReportBuffer(7) = 0 '    unused
            MyOutputReportBuffer(8) = 0 '   based lvl (0), gain,q,fc (1)
            MyOutputReportBuffer(9) = 0 '   page nr
            Convert_SingleToByteArray(Convert.ToSingle(.ms_Value), off:=10)

        End With
    End Sub

    ''' <summary>
    ''' Writes on/off at 6, then attack, release, threshold and cutoff at 10, 14, 22 and 26; bytes
    ''' 18..21 are left as cleared.
    ''' </summary>
    Private Sub Fill_Ch_Limiter(ByRef l_Preset As S_Preset, ChNr As Integer)


        HID_Clear_OutputReport_Buffer_5_52()

        With l_Preset.Ch(ChNr).Limiter
            MyOutputReportBuffer(6) = Convert.ToByte(.Limiter_OnOff)
            Convert_SingleToByteArray(CSng(.Attack_____ms), off:=10)
            Convert_SingleToByteArray(CSng(.Release____ms), off:=14)
            Convert_SingleToByteArray(CSng(.Threshold__dB), off:=22)
            Convert_SingleToByteArray(CSng(.CutOff_____Hz), off:=26)

        End With

    End Sub

#Region "Index"

    Public Enum Index_e As Integer
        e_Index_0 = &B0

        e_Index_1 = &B1
        e_Index_2 = &B10
        e_Index_3 = &B11
        e_Index_4 = &B100
        e_Index_5 = &B101
        ''' <summary>
        ''' e_Index_e is the same value as e_Index_0.
        ''' </summary>
        e_Index_n = &B110
        e_Index_e = e_Index_0
        ''' <summary>
        ''' `e_Index_6` and `e_Index_n` both equal 6, so turning the value 6 back into a name cannot
        ''' tell them apart.
        ''' </summary>
        e_Index_6 = 6
        e_Index_7 = 7
        e_Index_8 = 8
        e_Index_9 = 9
        e_Index_10 = 10
        e_Index_11 = 11
        e_Index_12 = 12
        e_Index_13 = 13
        e_Index_14 = 14
        e_Index_15 = 15
    End Enum

#End Region

#Region "Timer"

    '************************************
    '   Timer.1
    '************************************

    Private Function Timer1_Send_Element__OLD(RENBELIXNr As Integer, Detailed_Parameter As Detailed_Parameter_te) As Boolean

        '   Rueckgabewert: false, wenn abbruch
        Timer1_Send_Element__OLD = True


        ' Sends one pending parameter to every input or channel flagged in `SendInNr` or
        ' `SendChNr`. It returns False as soon as a send fails, and stops there. Entries not yet
        ' reached keep their pending flag.
        Dim Param_Handler As Param_Handler_te
        Dim OLD_RENBELIX_Parameter As OLD_RENBELIX_Parameter_13_te


        ' The handler and old parameter come from the `Global_Values` entry. That entry is reset
        ' at the end, so each entry is used by one call only.
        Param_Handler = Global_Values(Detailed_Parameter).Param_Handler_13
        OLD_RENBELIX_Parameter = Global_Values(Detailed_Parameter).OLD_RENBELIX_Parameter_13

        '************************************
        '   MONO
        '************************************
        If Param_Handler = Param_Handler_te.e_In_Mono_Source Then


            ' Byte 63 is set before `Fill_Mono` fills byte 6.
            MyOutputReportBuffer(63) = CByte(OLD_RENBELIX_Parameter)          '   old parameters now stored in Global_.. struct

            Fill_Mono(Preset(0))
            Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
                                   HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCMonoConfirm, RENBELIXNr,
                                     Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

            '************************************
            '   All other Parameter (Inputs, Ch, Out, Fx)  
            '************************************
        Else
            '~~~~~~~~~~~~~~~~~~~~~~
            '   INPUTS
            '~~~~~~~~~~~~~~~~~~~~~~

            For Input As Integer = 1 To G_NrOfAvailableInputs
                ' A nonzero `SendInNr` entry holds `Start`+1, and 0 means nothing is pending. The
                ' entry is cleared before the send, so a failed send does not leave it pending.
                If SendInNr(Input) > 0 And Timer1_Send_Element__OLD Then

                    ' A On a continuing Timer.1 execution, no need to refill the buffer; it is still there.
                    Dim Start As Byte
                    ' Byte 5, set below, packs several fields: Input-1, plus the soft-update flag
                    ' ×4, plus `Global_4_Index_Shadow` ×16, plus `Start` ×128. Example: Input 2,
                    ' soft update on, index 1, Start 1 gives 1+4+16+128 = 149. Byte 62 is written
                    ' twice, and only the second value, with the link number in the high nibble,
                    ' is sent.
                    Start = CByte(SendInNr(Input) - 1)
                    SendInNr(Input) = 0

                    '   Index_SetBank                       [.]
                    MyOutputReportBuffer(59) = CByte(Input - 1)

                    '   Index_st                            [.]
                    '   Index_SetBank
                    '   LRLink , Routing
                    MyOutputReportBuffer(60) = CByte(Global_7_LinkBits_Shadow And &HFF)

                    '   Value_Byte0                         [..]
                    MyOutputReportBuffer(62) = CByte((Global_7_LinkBits_Shadow >> 8) And &HFF)

                    '   LinkChNr, Index, Start, Focus
                    '~~~~~~~~~~ updown BEGIN ~~~~~~~~~~~~~~
                    MyOutputReportBuffer(5) = CByte(Input - 1 _
                                       + (CInt(Global_4_Index_Shadow) * (2 ^ 4)) _
                                       + (Start * (2 ^ 7)) _
                                       + (Convert.ToByte(G_SoftUpdate_F_Shadow) * (2 ^ 2)))
                    '~~~~~~~~~~ updown END ~~~~~~~~~~~~~~


                    '   Value_Byte0                         [..]
                    MyOutputReportBuffer(62) = CByte((Global_7_LinkBits_Shadow + (Global_In_LinkNr_Shadow * (2 ^ 4))) And &HFF)

                    '   Detailed_Parameter
                    MyOutputReportBuffer(63) = CByte(OLD_RENBELIX_Parameter)          '   old parameters now stored in Global_.. struct

                    ' Bit 7 of byte 63 marks an input that is not the one in the main view.
                    ' OLD_RENBELIX_Parameter must be below &H80, or the addition exceeds a byte and
                    ' throws.
                    If G_Main_InNr <> Input Then MyOutputReportBuffer(63) += &H80

                    ' The result is already True here because of the check above. Each send then
                    ' ANDs its own success into it.
                    Timer1_Send_Element__OLD = True

                    ' For a handler not listed here, nothing is sent, although the pending entry
                    ' has already been cleared.
                    Select Case Param_Handler
                        Case Param_Handler_te.e_In_Delay
                            Fill_In_Delay(Preset(0), Input)
                            Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
                           HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCInDelayConfirm, RENBELIXNr,
                             Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                        Case Param_Handler_te.e_In_EQ
                            ' The EQ slot start comes from `Global_4_Index`, while header byte 5
                            ' uses `Global_4_Index_Shadow`.
                            Fill_In_EQ(Preset(0), Input, 1, Global_4_Index)
                            Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
                       HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_SingleCoeConfirm, RENBELIXNr,
                         Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                            If EVAL_WINDOW.Compare_BiQuad_d Then EVAL_WINDOW.Compare_BiQuad(Param_Handler_te.e_In_EQ)


                        Case Param_Handler_te.e_In_EQ_On_Off
                            Fill_In_EQ_OnOff(Preset(0), Input)
                            Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
              HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_OnOffConfirm, RENBELIXNr,
                Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)


                    End Select

                    ' Leaves the input loop on the first failure. Later inputs keep their pending
                    ' flags.
                    If Timer1_Send_Element__OLD Then
                    Else
                        Exit For
                    End If
                End If
            Next Input

            ' Channels are processed only if every pending input was sent successfully.
            If Timer1_Send_Element__OLD Then


                '~~~~~~~~~~~~~~~~~~~~~~
                '   OUTPUTS
                '~~~~~~~~~~~~~~~~~~~~~~
                For Ch = 1 To G_NrOfAvailableChannels
                    If SendChNr(Ch) > 0 Then

                        ' A On a continuing Timer.1 execution, no need to refill the buffer; it is still there.
                        Dim Start As Byte
                        ' `Start` and the header bytes are built exactly as in the input loop,
                        ' with `Ch` in place of `Input`.
                        Start = CByte(SendChNr(Ch) - 1)
                        SendChNr(Ch) = 0

                        '   Index_SetBank                       [.]
                        MyOutputReportBuffer(59) = CByte(Ch - 1)


                        '   Index_st                            [.]
                        '   Index_SetBank
                        '   LRLink , Routing
                        MyOutputReportBuffer(60) = CByte(Global_7_LinkBits_Shadow And &HFF)


                        '   Value_Byte0                         [..]
                        MyOutputReportBuffer(62) = CByte((Global_7_LinkBits_Shadow >> 8) And &HFF)


                        '   LinkChNr, Index, Start, Focus
                        MyOutputReportBuffer(5) = CByte(Ch - 1 _
                                           + (CInt(Global_4_Index_Shadow) * (2 ^ 4)) _
                                           + (Start * (2 ^ 7)) _
                                           + (Convert.ToByte(G_SoftUpdate_F_Shadow) * (2 ^ 2)))


                        '   Value_Byte0                         [..]
                        MyOutputReportBuffer(62) = CByte((Global_7_LinkBits_Shadow + (Global_Ch_LinkNr_Shadow * (2 ^ 4))) And &HFF)

                        '   Detailed_Parameter
                        MyOutputReportBuffer(63) = CByte(OLD_RENBELIX_Parameter)          '   old parameters now stored in Global_.. struct
                        ' Same bit 7 marker as for inputs: `OLD_RENBELIX_Parameter` must be below
                        ' &H80, or the addition throws.
                        If G_Main_ChNr <> Ch Then MyOutputReportBuffer(63) += &H80
                        '   don't imagine an gain to Ch. but it's a dangerous state if it oscillates, triggered by high and low input signal in the GUI
                        '   low parameter value start shall be harmless.


                        Select Case Param_Handler

                            Case Param_Handler_te.e_Ch_Delay
                                Fill_Ch_Delay(Preset(0), Ch)
                                Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
               HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCChDelayConfirm, RENBELIXNr,
                 Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                            ' All these link handlers and mute/gain/phase send the full channel
                            ' filter report with the same command.
                            Case Param_Handler_te.e_ChLinkAF, Param_Handler_te.e_InLinkAF, Param_Handler_te.e_InLinkBC, Param_Handler_te.e_InLinkBF, Param_Handler_te.e_InLinkCF, Param_Handler_te.e_Ch_Mute_Gain_Phase
                                Fill_Ch_Filter(Preset(0), Ch)
                                Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
               HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCFilterConfirm, RENBELIXNr,
                 Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                                If EVAL_WINDOW.Compare_BiQuad_d Then EVAL_WINDOW.Compare_BiQuad(Param_Handler_te.e_Ch_Mute_Gain_Phase)

                            ' Sends the same filter report, but as an input routing command.
                            Case Param_Handler_te.e_ChLinkAC
                                Fill_Ch_Filter(Preset(0), Ch)
                                Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
               HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCInputRoutingConfirm, RENBELIXNr,
                 Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                            Case Param_Handler_te.e_Ch_EQ
                                Fill_Ch_EQ(Preset(0), Ch, 1, Global_4_Index)
                                Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
                       HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_SingleCoeConfirm, RENBELIXNr,
                         Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)
                                If EVAL_WINDOW.Compare_BiQuad_d Then EVAL_WINDOW.Compare_BiQuad(Param_Handler_te.e_Ch_EQ)



                            Case Param_Handler_te.e_Ch_EQ_On_Off
                                Fill_Ch_EQ_OnOff(Preset(0), Ch)
                                Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
              HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCNewEQ_OnOffConfirm, RENBELIXNr,
                Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                            Case Param_Handler_te.e_Ch_Limiter
                                Fill_Ch_Limiter(Preset(0), Ch)
                                Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
                       HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SetDCLimiterConfirm, RENBELIXNr,
                         Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                            Case Param_Handler_te.e_ChLinkFc
                                ' `Fill_SyncFC` takes its Fc values from `Ch`, but byte 7 from
                                ' `G_Main_ChNr`.
                                Fill_SyncFC(Preset(0), Ch)
                                Timer1_Send_Element__OLD = Timer1_Send_Element__OLD And
             HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_SyncFc, RENBELIXNr,
                 Check_InCh.Check_In_Or_Ch, PWCheck_e.e_CheckPW, False)

                        End Select

                        '~~~~~~~~~~~~~~~~~~~~~~~
                        '   Ebene 3: Sum House after fill_Ch has been performed
                        '~~~~~~~~~~~~~~~~~~~~~~~

                        If EVAL_Compare_Fc_and_Gain Then Compare_Fc_and_Gain_A(CByte(Ch))
                        ' Both evaluation hooks run after the send for every pending channel,
                        ' before success is checked.
                        If EVAL_SendCOEtoPC Then SendCOEtoPC_A(CByte(Ch))


                        ' Leaves the channel loop on the first failure. Later channels keep their
                        ' pending flags.
                        If Timer1_Send_Element__OLD Then
                        Else
                            Exit For
                        End If
                    End If


                Next

            End If

        End If

        '   Outside of "Inputs and Channels"
        Global_Values(Detailed_Parameter).Type = Global_Values_e.e_no_type
        '~~~~~~~~~~~~~ Array Data ~~~~~~~~~
        Global_Values(Detailed_Parameter).MySingle = 0.0!
        ' The `Global_Values` entry is reset whether or not the sends succeeded.
        Global_Values(Detailed_Parameter).MySingle_F = 0.0!
        Global_Values(Detailed_Parameter).MySingle_G_S = 0.0!
        Global_Values(Detailed_Parameter).MySingle_Q = 0.0!
        Global_Values(Detailed_Parameter).MyLong = 0
        Global_Values(Detailed_Parameter).MyShort = 0
        Global_Values(Detailed_Parameter).MyChar = 0

        '   Values to be REMOVED
        Global_Values(Detailed_Parameter).Param_Handler_13 = 0
        ' Handler 0 and parameter 0 are left for the next call that reads this entry.
        Global_Values(Detailed_Parameter).OLD_RENBELIX_Parameter_13 = 0


    End Function

#End Region

#Region "GetDeskpopParameter"
    ''' <summary>
    ''' Packs five fields into one UInteger by addition: IoC in bits 0-3, IoC_Nr ×16, Param_Handler
    ''' ×256, Index ×65536 and Detailed_Parameter ×2^24. Example: 1, 2, 3, 4, 5 gives
    ''' 1+32+768+262144+83886080 = 84149025. A field wider than its slot adds into the next one, and
    ''' a `Detailed_Parameter` of 256 or more makes CUInt throw.
    ''' </summary>
    Public Function Get_Detailed_Parameter(IoC As IoC_te, IoC_Nr As IoC_Nr_te, Param_Handler As Param_Handler_te, Index As Index_e, Detailed_Parameter As Detailed_Parameter_te) As UInteger

        Get_Detailed_Parameter = CUInt(CInt(IoC) + (IoC_Nr * (2 ^ 4)) + (Param_Handler * (2 ^ 8)) + (Index * (2 ^ 16)) + (Detailed_Parameter * (2 ^ 24)))

    End Function


#End Region

#End Region


End Module
