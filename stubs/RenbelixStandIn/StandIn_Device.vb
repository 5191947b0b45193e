' Stand-in for the RENBELIX device: the device and its firmware are not rebuilt. This is a plain stand-in
' that keeps a device state in memory and answers the commands the way LANREVIO's own code reads them
' (shared/DEVICE.md; byte positions from src/A_HID.2.vb, A_Communication*.vb, A_User_Flash.vb,
' A_Factory_Flash_Delays.vb, W_RC1_Funktionen.vb, UserC_Volume.vb). q = request, r = reply, both 65
' bytes with byte 0 the report ID and 1..64 the payload.
Imports System.Text

Public Class Device

    ' Command codes as the program sends them (Commands enum in src/A_Communication.7.vb and the literals
    ' of its callers).
    Public Enum Cmd As Integer
        GetStatus = &HB54FAFD7 : GetTimeStamp = &H4D591740 : ReadJumper = &H4D591750
        GetSetID = &H4D591747 : GetSetName = &H4D591748 : RCon = &H4D591746 : DoMute = &H4D591751
        Get_Set_RC1_IP = &H4D591753 : Read_MAC_application = &H79A65631 : Read_MAC = &H4D591755
        GetLevels = &H4D591721 : GetLevels_Input = &H4D592721 : GetLevels_Channel = &H4D593721
        GetDCMono = &H4D591743 : SetDCMono = &H4D591744 : SetDCMonoConfirm = &H4D591745
        GetDCNewEQ_OnOff = &H4D59172C : SetDCNewEQ_OnOff = &H4D59172D : SetDCNewEQ_OnOffConfirm = &H4D59172E
        GetDCNewEQ_Coe = &H4D59173C : SetDCNewEQ_Coe = &H4D59173D : SetDCNewEQ_SingleCoeConfirm = &H4D59173F
        GetDCInDelay = &H4D591726 : SetDCInDelay = &H4D591727 : SetDCInDelayConfirm = &H4D591728
        GetDCFilter = &H4D591709 : SetDCFilter = &H4D59170B : SetDCFilterConfirm = &H4D59170F
        SetDCInputRoutingConfirm = &H4D591715 : SyncFc = &H4D591729
        GetDCChDelay = &H4D591717 : SetDCChDelay = &H4D591718 : SetDCChDelayConfirm = &H4D591719
        GetDCLimiter = &H4D59171A : SetDCLimiter = &H4D59171B : SetDCLimiterConfirm = &H4D59171C
        GetDCPresetName = &H4D59170D : SetDCPresetName = &H4D59170E : Transfer_Parameter = &H78C0E49F
        GetDCPreset = &H4D591711 : SetDCPreset = &H4D591712 : SetDCPresetNr = &H4D591713
        ParameterChangeHandler = &H4D591714 : SetStartupPreset = &H4D591716 : JustSetStartupPreset = &H4D591742
        SetPresetName = &H4D591741 : Clear_Preset = &H4D591780 : StoreAllPresets = &H4D591762
        SetAndLoadStartupPreset = &H4D591761 : Verify_Preset = &H7B8031C3
        SaveDCPresetToFlashROM = &H4D59172A : SaveDCPresetToFlashROM_PresetName = &H4D591760
        Erase_FactoryPresets = &H4D59172B : FactoryDefault = &H4D59171E : SetPassword = &H4D591720
        Load_Store_User_Flash = &H7567330D : User_Delay = &H7567330C : Factory_Delays = &H7B47F203
        Generator = &H11111114 : Encoder_Volume = &H7F72E0FD
        ConfirmKeyShortPress = &H4D59171F : MakeReset = &H9933AE02 : GotoBootloader = &H4683DB6A
        Factory_Stream = &H7351EE9C : Factory_Pin = &H7D9274B1
    End Enum

    ' Write command (and its old "Confirm" twin) -> the read command whose reply shows what it stored.
    Private Shared ReadOnly ReadOf As New Dictionary(Of Cmd, Cmd) From {
        {Cmd.SetDCMono, Cmd.GetDCMono}, {Cmd.SetDCMonoConfirm, Cmd.GetDCMono},
        {Cmd.SetDCInDelay, Cmd.GetDCInDelay}, {Cmd.SetDCInDelayConfirm, Cmd.GetDCInDelay},
        {Cmd.SetDCFilter, Cmd.GetDCFilter}, {Cmd.SetDCFilterConfirm, Cmd.GetDCFilter}, {Cmd.SetDCInputRoutingConfirm, Cmd.GetDCFilter},
        {Cmd.SetDCChDelay, Cmd.GetDCChDelay}, {Cmd.SetDCChDelayConfirm, Cmd.GetDCChDelay},
        {Cmd.SetDCLimiter, Cmd.GetDCLimiter}, {Cmd.SetDCLimiterConfirm, Cmd.GetDCLimiter}}
    ' Model numbers of RENBELIX_Model_Nr_e with their input/channel counts; the version string carries
    ' the number minus one as ".NN." (A_File.5.vb:339-386, e.g. 808 = 23 -> ".16.").
    Private Shared ReadOnly Models As String() = ("2.2STD:1:2:2 2.2PRO:2:2:2 2.4PRO:3:2:4 4.4PRO:4:4:4 22e:5:2:2 1.1STD:9:1:1 1.1PRO:10:1:1 " &
        "1.2STD:11:1:2 1.3STD:12:1:3 1.2PRO:13:1:2 1.4PRO:14:1:4 2.3STD:15:2:3 2.3PRO:16:2:3 303:18:3:3 306:19:3:6 606:20:6:6 " &
        "404:21:4:4 408:22:4:8 808:23:8:8").Split(" "c)
    Public Const Base_Port As Integer = 13669

    Public IP(3), MAC(5), Name(15), BoundIP(3) As Byte, Model, ID, Group As Byte, NrIn, NrCh, Connections As Integer
    Public Note As String
    Private Ver As String
    Private Sets As New Dictionary(Of String, Dictionary(Of String, Byte()))   ' "DC", "LP" (local preset), "U1".."U21", "F1"..
    Private UF As New Dictionary(Of String, Byte())                             ' user flash texts "table/index/kind"
    Private FD As New Dictionary(Of Integer, Byte())                            ' factory delay entries (word + Single)
    Private ReadOnly Default_Delay_ms As Single() = {10, 5}                     ' default delay per input, per channel (factory delays qb5 5)
    Private FS As Byte() = Enumerable.Repeat(CByte(255), 1184).ToArray, FPin(3) As Byte   ' factory stream (A_Factory_Flash.vb), factory PIN
    Private DP As New Dictionary(Of UInteger, Byte())                           ' every detailed-parameter write, by address word
    Private Password As Byte() = Encoding.ASCII.GetBytes("0000"), Pw_Requested As Boolean
    Private PowerOn, Remote_On, Group_On, Preset_Access, Gen_Sine, Gen_Noise As Byte, PowerOn_FP As Boolean
    Private Gen_Freq As Single = 1000, Gen_Factor As Single = 0.1778, EncVol(8) As Single, EncMute(8) As Byte
    ' Feature bytes rb28..rb32 of ReadJumper (A_HID.2.vb:1682-1730): bargraph, names, detailed parameter, LAN,
    ' welcome text | generator, group control, encoder volume | factory delays, user preset access | no factory model.
    Private ReadOnly Features As Byte() = {1 + 4 + 16 + 64 + 128, 16 + 32 + 64, 1 + 128, 255, 0}

    Public Sub New(l_IP As Net.IPAddress, l_Model As String, l_ID As Byte, l_Name As String, l_Group As Byte)
        IP = l_IP.GetAddressBytes : ID = l_ID : Group = l_Group
        MAC = New Byte() {0, 0, 0, &HE, IP(2), IP(3)}              ' prefix 00:00:00:0 (A_HID.vb MAC_1st_part), 5 digits of its own
        Dim m = l_Model.ToUpper.Replace("RENBELIX", "").Replace("_", "").Replace(".", "")
        Dim f = Models.First(Function(x) x.Split(":"c)(0).ToUpper.Replace(".", "") = m Or x.Split(":"c)(1) = m).Split(":"c)
        Model = f(1) : NrIn = f(2) : NrCh = f(3)
        Ver = "a1." & (Model - 1).ToString("X2") & ".3F"    ' 'F' = version 1.4; ".3" = application at 0x10000
        Dim nb = Encoding.UTF8.GetBytes(l_Name.PadRight(16))
        Array.Copy(nb, Name, 16)
        UF("4/0/2") = Text16("RENBELIX") : UF("4/1/2") = Text16(f(0))
        Init_Sound_Data()
    End Sub

    Private Function Text16(s As String) As Byte()
        Dim b(15) As Byte
        Dim t = Encoding.UTF8.GetBytes(s)
        Array.Copy(t, b, Math.Min(16, t.Length))
        Return b
    End Function

    ''' <summary>The 65-byte page (laid out as the read reply) of a read command; reads do not add pages.</summary>
    Private Function Pg(S As Dictionary(Of String, Byte()), c As Cmd, line As Integer, idx As Integer, band As Integer, Optional Add As Boolean = True) As Byte()
        Dim k = String.Format("{0:X8}/{1}/{2}/{3}", CInt(c), line, idx, band)
        If S.ContainsKey(k) Then Return S(k)
        If Add Then S(k) = New Byte(64) {} : Return S(k)
        Return New Byte(64) {}
    End Function

    Private Shared Sub PutF(b As Byte(), pos As Integer, v As Single)
        BitConverter.GetBytes(v).CopyTo(b, pos)
    End Sub

    Private Shared Function Clone(S As Dictionary(Of String, Byte())) As Dictionary(Of String, Byte())
        Return S.ToDictionary(Function(kv) kv.Key, Function(kv) CType(kv.Value.Clone, Byte()))
    End Function

    ''' <summary>CRC-32 (poly 0x04C11DB7, MSB first, start 0xFFFFFFFF) over a set's sound pages, name excluded.</summary>
    Private Shared Function CRC(S As Dictionary(Of String, Byte())) As UInteger
        Dim c As UInteger = &HFFFFFFFFUI
        For Each k In S.Keys.Where(Function(x) Not x.StartsWith("4D59170D")).OrderBy(Function(x) x, StringComparer.Ordinal)
            For Each b In Encoding.ASCII.GetBytes(k).Concat(S(k))
                c = c Xor (CUInt(b) << 24)
                For i = 1 To 8
                    c = If((c And &H80000000UI) <> 0, (c << 1) Xor &H4C11DB7UI, c << 1)
                Next
            Next
        Next
        Return c
    End Function

    ''' <summary>Initial device state of the sound data: channels on, routed, filters and EQ bands off, local preset = DC.</summary>
    Private Sub Init_Sound_Data()
        Dim DC As New Dictionary(Of String, Byte())
        Dim Fc As Single() = {100, 250, 630, 1600, 4000, 10000, 16000}
        Sets.Clear() : Sets("DC") = DC
        For n = 0 To 7
            For b = 1 To If(n < NrIn, 7, 0) : PutF(Pg(DC, Cmd.GetDCNewEQ_Coe, 0, n, b), 5, Fc(b - 1)) : PutF(Pg(DC, Cmd.GetDCNewEQ_Coe, 0, n, b), 9, 1) : Next
            If n >= NrCh Then Continue For
            For b = 1 To 5 : PutF(Pg(DC, Cmd.GetDCNewEQ_Coe, 1, n, b), 5, Fc(b - 1)) : PutF(Pg(DC, Cmd.GetDCNewEQ_Coe, 1, n, b), 9, 1) : Next
            Dim f = Pg(DC, Cmd.GetDCFilter, 0, n, 0)
            f(4) = 3 : f(5) = 3 : f(7) = CByte(1 << (n Mod NrIn)) : PutF(f, 9, 20000) : PutF(f, 13, 20)   ' rb1 0 = not muted; LPF Fc rb9, HPF Fc rb13
            Dim l = Pg(DC, Cmd.GetDCLimiter, 0, n, 0)
            PutF(l, 5, 10) : PutF(l, 9, 100) : PutF(l, 21, 20)
        Next
        Encoding.ASCII.GetBytes("default    ").CopyTo(Pg(DC, Cmd.GetDCPresetName, 0, 0, 0), 1)
        Sets("LP") = Clone(DC)
    End Sub

    ''' <summary>The ≥62-byte UDP reply to "GTIP"/"LACK" (L_Ethernet.vb:142-187).</summary>
    Public Function Discovery() As Byte()
        Dim b(61) As Byte
        Encoding.ASCII.GetBytes("LIVE").CopyTo(b, 0) : MAC.CopyTo(b, 4) : IP.CopyTo(b, 10)
        b(14) = 255 : b(26) = Base_Port And 255 : b(27) = Base_Port >> 8 : b(35) = Group
        BoundIP.CopyTo(b, 38) : b(42) = Model : b(43) = ID : Name.CopyTo(b, 44) : b(61) = If(Connections > 0, 1, 0)
        Return b
    End Function

    Public Sub Check_Out()
        BoundIP = New Byte(3) {}
    End Sub

    ''' <summary>Handles one request; Nothing = the program expects no reply (A_HID.vb:456-491 sends those).</summary>
    Public Function Handle(q As Byte()) As Byte()
        Dim c As Cmd = BitConverter.ToInt32(q, 1), r(64) As Byte, ix As Integer = q(5) And 127
        Dim S = Sets(If(q(5) >= 128, "LP", "DC")), DC = Sets("DC")
        Note = ""
        ' Sent by HID_Send_Command_LAN, which reads no reply (as is SetAndLoadStartupPreset qb5 = 1, below).
        If c = Cmd.ConfirmKeyShortPress Or c = Cmd.MakeReset Or c = Cmd.GotoBootloader Then Return Nothing
        Select Case c
            Case Cmd.GetStatus
                r(1) = 2 : Encoding.ASCII.GetBytes("b1.04.03").CopyTo(r, 6) : Encoding.ASCII.GetBytes(Ver).CopyTo(r, 15)
                r(24) = &H13 : r(25) = &H4 : r(26) = 1 : r(27) = &H10                 ' DevID 0x413, RevID 0x1001
                Password.CopyTo(r, 55) : r(59) = If(Pw_Requested, 1, 0) : r(64) = CByte((NrIn - 1) * 16 + NrCh - 1)
            Case Cmd.GetTimeStamp : Encoding.ASCII.GetBytes("150124-1200").CopyTo(r, 1)
            Case Cmd.ReadJumper : Features.CopyTo(r, 28)
            Case Cmd.GetSetID
                If q(5) = 1 Then ID = q(6) : Note = "ID=" & ID Else r(6) = ID : r(7) = &H55
            Case Cmd.GetSetName
                If q(5) = 1 Then Array.Copy(q, 6, Name, 0, 16) : Note = "Name='" & Encoding.UTF8.GetString(Name) & "'" Else Name.CopyTo(r, 1) : r(17) = &H55
            Case Cmd.RCon
                If q(8) = &H88 And q(9) = &HAB Then Group_On = q(6) : BitConverter.GetBytes(CRC(DC)).CopyTo(r, 9) Else Remote_On = q(6)
                r(1) = &H55 : Note = If(q(8) = &H88, "group control ", "remote control ") & If(q(6) = 1, "on", "off")
            Case Cmd.DoMute
                If q(5) = 3 Then Dim f = Pg(DC, Cmd.GetDCFilter, 0, q(6), 0) : f(1) = If(f(1) = 0, 1, 0) : Note = "channel " & q(6) + 1 & " mute=" & f(1)
            Case Cmd.Get_Set_RC1_IP
                Select Case q(5)
                    Case 1 : Array.Copy(q, 9, BoundIP, 0, 4) : Note = "bound to " & String.Join(".", BoundIP)
                    Case 0 : BoundIP.CopyTo(r, 9)
                    Case 2 : r(6) = 3 : r(7) = Group : r(9) = Base_Port And 255 : r(10) = Base_Port >> 8
                End Select
            Case Cmd.Read_MAC_application, Cmd.Read_MAC
                r(5) = MAC(5) : r(6) = MAC(4) : r(7) = MAC(3) : Array.Copy(MAC, 3, r, 8, 3) : Array.Copy(r, 5, r, 21, 3)
                r(37) = 1 : r(38) = Group : r(39) = 3 : IP.CopyTo(r, 41) : r(45) = Base_Port And 255 : r(46) = Base_Port >> 8
            Case Cmd.GetLevels : r(53) = 1                                              ' digital volume, no potentiometers
            Case Cmd.GetLevels_Input, Cmd.GetLevels_Channel : Levels(r, c = Cmd.GetLevels_Input)
            Case Cmd.Encoder_Volume : Encoder_Volume(q, r)
            ' ---- read all / write all: per-command pages, index qb5 (+128 = local preset) ----
            Case Cmd.GetDCMono, Cmd.GetDCInDelay, Cmd.GetDCFilter, Cmd.GetDCChDelay, Cmd.GetDCLimiter
                Array.Copy(Pg(S, c, 0, If(c = Cmd.GetDCMono, 0, ix), 0, False), 1, r, 1, 64)
            Case Cmd.GetDCPresetName
                Array.Copy(Pg(S, c, 0, 0, 0, False), 1, r, 1, 12) : r(21) = PowerOn : r(22) = If(PowerOn_FP, 2, 0)
            Case Cmd.GetDCNewEQ_OnOff : r(1) = Pg(S, c, q(7), ix, 0, False)(1)
            Case Cmd.GetDCNewEQ_Coe
                For k = 0 To Math.Min(CInt(q(8)), 4) - 1 : Array.Copy(Pg(S, c, q(7), ix, q(9) + 1 + k, False), 1, r, 1 + 16 * k, 16) : Next
            Case Cmd.SetDCMono, Cmd.SetDCInDelay, Cmd.SetDCFilter, Cmd.SetDCChDelay, Cmd.SetDCLimiter
                Array.Copy(q, 6, Pg(S, ReadOf(c), 0, If(c = Cmd.SetDCMono, 0, ix), 0), 1, 52)   ' qb6.. -> rb1..
            Case Cmd.SetDCMonoConfirm, Cmd.SetDCInDelayConfirm, Cmd.SetDCFilterConfirm, Cmd.SetDCInputRoutingConfirm, Cmd.SetDCChDelayConfirm, Cmd.SetDCLimiterConfirm
                Array.Copy(q, 6, Pg(DC, ReadOf(c), 0, If(c = Cmd.SetDCMonoConfirm, 0, q(59)), 0), 1, 52)   ' old path: line in qb59
            Case Cmd.SetDCNewEQ_OnOff, Cmd.SetDCNewEQ_OnOffConfirm
                Pg(If(c = Cmd.SetDCNewEQ_OnOff, S, DC), Cmd.GetDCNewEQ_OnOff, q(7), If(c = Cmd.SetDCNewEQ_OnOff, ix, q(59)), 0)(1) = q(9)
            Case Cmd.SetDCNewEQ_Coe, Cmd.SetDCNewEQ_SingleCoeConfirm
                For k = 0 To Math.Min(CInt(q(8)), 3) - 1                                      ' qb10+16k -> band rb1..16
                    Array.Copy(q, 10 + 16 * k, Pg(If(c = Cmd.SetDCNewEQ_Coe, S, DC), Cmd.GetDCNewEQ_Coe, q(7), If(c = Cmd.SetDCNewEQ_Coe, ix, q(59)), q(9) + 1 + k), 1, 16)
                Next
            Case Cmd.SyncFc : Array.Copy(q, 9, Pg(DC, Cmd.GetDCFilter, 0, q(7), 0), 9, 8)
            Case Cmd.SetDCPresetName : Array.Copy(q, 6, Pg(S, Cmd.GetDCPresetName, 0, 0, 0), 1, 12)
            Case Cmd.Transfer_Parameter : Detailed_Parameter(q)
            ' ---- presets ----
            Case Cmd.GetDCPreset
                Dim k = If(q(6) = 1, "F", "U") & q(5)
                If Sets.ContainsKey(k) Then Sets("LP") = Clone(Sets(k)) : Note = k & " -> local preset" Else r(1) = 1
            Case Cmd.SetDCPreset                                ' a protected preset (name rb12 0x80) keeps its sound data: rb1 4 (eError_Save_Preset)
                If Sets.ContainsKey("U" & ix) AndAlso Pg(Sets("U" & ix), Cmd.GetDCPresetName, 0, 0, 0, False)(12) = &H80 AndAlso CRC(Sets("U" & ix)) <> CRC(Sets("LP")) Then
                    r(1) = 4 : Note = "U" & ix & " is protected, not overwritten"
                Else
                    Sets("U" & ix) = Clone(Sets("LP")) : BitConverter.GetBytes(CRC(Sets("LP"))).CopyTo(r, 5) : Note = "local preset -> U" & ix
                End If
            Case Cmd.SetDCPresetNr, Cmd.SetStartupPreset, Cmd.JustSetStartupPreset
                PowerOn = q(5) : PowerOn_FP = q(6) <> 0 : r(7) = &H55 : Note = "power-on preset " & PowerOn
            Case Cmd.SetPresetName
                Dim k = "U" & (q(17) + 1)
                If Encoding.ASCII.GetString(q, 6, 7) = "-empty-" Then
                    Sets.Remove(k) : Note = k & " cleared"
                ElseIf Sets.ContainsKey(k) Then
                    Array.Copy(q, 6, Pg(Sets(k), Cmd.GetDCPresetName, 0, 0, 0), 1, 11)
                End If
            Case Cmd.Clear_Preset
                If q(8) = &H55 Then Sets.Remove("U" & q(9)) : Note = "U" & q(9) & " cleared"
                Note &= " used bits " & (q(5) + q(6) * 256 + q(7) * 65536).ToString("X6")
            Case Cmd.SetAndLoadStartupPreset
                If q(5) = 1 Then
                    PowerOn = q(6) : If Sets.ContainsKey("U" & q(6)) Then Sets("DC") = Clone(Sets("U" & q(6)))
                    Return Nothing
                ElseIf q(5) = 2 Then
                    If PowerOn > 0 And Not Sets.ContainsKey("U" & PowerOn) Then r(1) = &H10
                    BitConverter.GetBytes(CRC(DC)).CopyTo(r, 9)
                End If
            Case Cmd.ParameterChangeHandler : BitConverter.GetBytes(CRC(DC)).CopyTo(r, 9)
            Case Cmd.Verify_Preset
                Dim T = If(q(6) = 0, DC, If(Sets.ContainsKey("U" & q(6)), Sets("U" & q(6)), Nothing))
                If T Is Nothing Then
                    r(1) = &H10
                Else
                    Dim crc_T = CRC(T) : BitConverter.GetBytes(crc_T).CopyTo(r, 9)
                    If q(5) = 1 Then r(3) = If(crc_T = BitConverter.ToUInt32(q, 9), &HAA, &H55) Else If CRC(Sets("LP")) <> crc_T Then r(1) = &H50
                End If
            Case Cmd.SaveDCPresetToFlashROM : Sets("F" & q(6)) = Clone(Sets("LP")) : r(1) = 8
            Case Cmd.SaveDCPresetToFlashROM_PresetName
                If Not Sets.ContainsKey("F" & q(6)) Then Sets("F" & q(6)) = New Dictionary(Of String, Byte())
                Array.Copy(q, 11, Pg(Sets("F" & q(6)), Cmd.GetDCPresetName, 0, 0, 0), 1, 11) : r(1) = 8
            Case Cmd.Erase_FactoryPresets
                For Each k In Sets.Keys.Where(Function(x) x.StartsWith("F")).ToList : Sets.Remove(k) : Next
                r(1) = 8
            Case Cmd.StoreAllPresets
            Case Cmd.FactoryDefault
                For Each k In Sets.Keys.Where(Function(x) x.StartsWith("U")).ToList : Sets.Remove(k) : Next
                Init_Sound_Data() : PowerOn = 0 : UF.Keys.Where(Function(x) Not x.EndsWith("/2")).ToList.ForEach(Sub(x) UF.Remove(x))
                r(1) = 8
            Case Cmd.SetPassword
                If q(5) = &H20 Then Pw_Requested = False Else Array.Copy(q, 6, Password, 0, 4) : Pw_Requested = True
                Note = "password " & If(Pw_Requested, "set", "erased")
            Case Cmd.Load_Store_User_Flash : User_Flash(q, r)
            Case Cmd.User_Delay
                For Each e In FD.Values
                    Dim w = BitConverter.ToUInt32(e, 0), nr = (w >> 4) And 15
                    If nr > 0 And ((w >> 24) = 34 And q(5) = 2 Or (w >> 24) = 35 And q(5) = 3) Then Array.Copy(e, 4, r, 5 + nr * 4, 4)
                Next
            Case Cmd.Factory_Delays : Factory_Delays(q, r)
            Case Cmd.Factory_Stream                                                    ' qb5 4 read / 2 write, qb6 first 8-byte record, 4 records
                If q(5) = 2 Then Array.Copy(q, 9, FS, q(6) * 8, 32) : Note = "factory stream records " & q(6) & "-" & q(6) + 3 Else Array.Copy(FS, q(6) * 8, r, 5, 32)
            Case Cmd.Factory_Pin                                                       ' qb5 0 verify, 1 set, 2 erase all factory flash; PIN qb6-9
                If q(5) = 1 Then
                    Array.Copy(q, 6, FPin, 0, 4) : Note = "factory PIN set"
                ElseIf Not q.Skip(6).Take(4).SequenceEqual(FPin) Then
                    r(1) = 1
                ElseIf q(5) = 2 Then
                    FS = Enumerable.Repeat(CByte(255), 1184).ToArray : FPin = New Byte(3) {} : FD.Clear()
                    For Each k In Sets.Keys.Where(Function(x) x.StartsWith("F")).ToList : Sets.Remove(k) : Next
                    Note = "factory flash erased"
                End If
            Case Cmd.Generator
                If q(6) >= 2 And q(6) <= 4 Then Gen_Freq = BitConverter.ToSingle(q, 17) : Gen_Factor = BitConverter.ToSingle(q, 21)
                If q(6) = 2 Then Gen_Sine = Gen_Sine Xor 1
                If q(6) = 3 Then Gen_Noise = Gen_Noise Xor 1
                If q(6) = 5 Then Gen_Sine = 0 : Gen_Noise = 0
                PutF(r, 1, Gen_Freq) : PutF(r, 5, Gen_Factor * 2147483648.0F) : r(63) = Gen_Noise : r(64) = Gen_Sine
                Note = String.Format("generator {0} Hz, factor {1}, sine {2}, noise {3}", Gen_Freq, Gen_Factor, Gen_Sine, Gen_Noise)
            Case Else
                Note = "UNKNOWN command, answered with zeros"
        End Select
        Return r
    End Function

    ''' <summary>0x78C0E49F: address word qb5-8 (IoC, IoC_Nr, handler, index, parameter), Singles qb9/13/17/21,
    ''' integer qb25-28 (A_Communication.4.vb:60-178, values as Sync2 stages them, A_Communication.vb:407-447).</summary>
    Private Sub Detailed_Parameter(q As Byte())
        Dim w = BitConverter.ToUInt32(q, 5), n As Integer = (w >> 4) And 15, p As Integer = w >> 24, band As Integer = (w >> 16) And 255
        Dim i = n - 1, ch = q(25), DC = Sets("DC")
        DP(w And &HFFFF7FFFUI) = q.Skip(9).Take(24).ToArray()
        Note = String.Format("parameter {0} {1}{2} index {3}: {4} / {5} / {6} / {7}, int {8}", p, If((w And 15) = 1, "In", "Ch"), n, band,
                             BitConverter.ToSingle(q, 9), BitConverter.ToSingle(q, 13), BitConverter.ToSingle(q, 17), BitConverter.ToSingle(q, 21), BitConverter.ToInt32(q, 25))
        If n = 0 And p > 4 Then Return
        Select Case p
            Case 1 To 4 : Dim m = Pg(DC, Cmd.GetDCMono, 0, 0, 0) : m(1) = (m(1) And Not (1 << (p - 1))) Or ((ch And 1) << (p - 1))
            Case 46 : Dim m = Pg(DC, Cmd.GetDCMono, 0, 0, 0) : m(1) = (m(1) And Not (3 << 2 * i)) Or ((ch And 3) << 2 * i)
            Case 5, 6 : If p = 5 Then Pg(DC, Cmd.GetDCInDelay, 0, i, 0)(1) = ch Else Array.Copy(q, 9, Pg(DC, Cmd.GetDCInDelay, 0, i, 0), 5, 4)
            Case 7, 22 : Pg(DC, Cmd.GetDCNewEQ_OnOff, If(p = 7, 0, 1), i, 0)(1) = ch
            Case 8 To 11, 37, 23 To 26, 38
                Dim b = Pg(DC, Cmd.GetDCNewEQ_Coe, If(p < 12 Or p = 37, 0, 1), i, band)
                Select Case p
                    Case 8, 23 : b(1) = ch : Array.Copy(q, 13, b, 5, 4) : Array.Copy(q, 21, b, 9, 4) : Array.Copy(q, 17, b, 13, 4)
                    Case 11, 26 : Array.Copy(q, 9, b, 9, 4)
                    Case Else : Array.Copy(q, 13, b, 5, 4) : Array.Copy(q, 17, b, 13, 4)
                End Select
            Case 12 To 21, 47, 48
                Dim f = Pg(DC, Cmd.GetDCFilter, 0, i, 0)
                Select Case p
                    Case 12 : f(7) = ch
                    Case 13 : f(1) = ch
                    Case 14 : Array.Copy(q, 9, f, 17, 4)
                    Case 15 : f(6) = ch
                    Case 16, 19 : f(If(p = 16, 3, 2)) = ch : f(If(p = 16, 5, 4)) = CByte(BitConverter.ToSingle(q, 17))   ' type, slope: HPF (Filter_Set 7) rb3/5/13, LPF (6) rb2/4/9
                    Case 17, 20 : f(If(p = 17, 5, 4)) = CByte(BitConverter.ToSingle(q, 9))
                    Case 18, 21 : Array.Copy(q, 9, f, If(p = 18, 13, 9), 4)
                    Case 47, 48 : f(50 - p) = If(ch = 0, 0, If(f(50 - p) = 0, 1, f(50 - p)))
                End Select
            Case 27 To 31
                Dim l = Pg(DC, Cmd.GetDCLimiter, 0, i, 0)
                If p = 27 Then l(1) = ch Else Array.Copy(q, 9, l, Choose(p - 27, 17, 5, 9, 21), 4)
            Case 32, 33 : If p = 32 Then Pg(DC, Cmd.GetDCChDelay, 0, i, 0)(1) = ch Else Array.Copy(q, 9, Pg(DC, Cmd.GetDCChDelay, 0, i, 0), 5, 4)
            Case 40, 44 : EncVol(n) = BitConverter.ToSingle(q, 9)
            Case 41, 45 : EncMute(n) = ch
            Case 43 : For k = 1 To 8 : EncMute(k) = ch : Next                               ' master mute (RC1 CB_std_MasterMute_Volume)
        End Select
    End Sub

    ''' <summary>Encoder volume (W_RC1_Funktionen.vb:272-299, W_Group_Control_Funktionen.vb:1830-2080): qb6 mode 0/1 read,
    ''' 1 with a speed at qb57 or 3 writes volumes qb9+4n (111 = keep), 2/3 mutes qb47+n (2 = keep).</summary>
    Private Sub Encoder_Volume(q As Byte(), r As Byte())
        For n = 1 To 8
            Dim v = BitConverter.ToSingle(q, 5 + 4 * n)
            If (q(6) = 3 Or q(6) = 1 And BitConverter.ToSingle(q, 57) <> 0) And v <> 111 Then EncVol(n) = v
            If (q(6) = 2 Or q(6) = 3) And q(46 + n) <> 2 Then EncMute(n) = q(46 + n)
            PutF(r, 5 + 4 * n, EncVol(n)) : r(46 + n) = EncMute(n)
        Next
    End Sub

    ''' <summary>Level meters (UserC_Volume.vb:41-69): 8 bytes per input/channel, a slow sine per input.</summary>
    Private Sub Levels(r As Byte(), Inputs As Boolean)
        Dim t = Environment.TickCount / 1000.0, DC = Sets("DC")
        Dim InLevel = Function(n As Integer) If(EncMute(n) <> 0, -200, -24 + 18 * Math.Sin(0.6 * t + 1.3 * n) + EncVol(n))
        For n = 1 To If(Inputs, NrIn, NrCh)
            Dim k = 1 + 8 * (n - 1), dB As Double = -200
            If Inputs Then
                dB = InLevel(n)
            Else
                Dim f = Pg(DC, Cmd.GetDCFilter, 0, n - 1, 0, False), l = Pg(DC, Cmd.GetDCLimiter, 0, n - 1, 0, False), thr = BitConverter.ToSingle(l, 17)
                For i = 1 To NrIn
                    If ((f(7) >> (i - 1)) And 1) = 1 Then dB = Math.Max(dB, InLevel(i) + BitConverter.ToSingle(f, 17))
                Next
                If f(1) <> 0 Then dB = -200                                           ' muted (Channel_OnOff)
                If l(1) <> 0 Then
                    r(k + 7) = 2 : r(k + 6) = CInt(Math.Max(-128, Math.Min(127, thr))) And 255
                    If dB > thr Then BitConverter.GetBytes(CShort(Math.Max(-32000, (thr - dB) * 100))).CopyTo(r, k + 4) : dB = thr
                End If
            End If
            If dB > 0 Then r(k + 7) = r(k + 7) Or 1
            If dB > -150 Then BitConverter.GetBytes(CUInt(Math.Min(4294967295.0, 2147483648.0 * 10 ^ (dB / 20)))).CopyTo(r, k)
        Next
    End Sub

    ''' <summary>User flash 0x7567330D (A_User_Flash.vb): qb5 2 read / 1 write / 0x55,0xAA,0x88 commit; qb6 table
    ''' (1 inputs, 2 channels, 4 welcome, 5 preset access), qb7 entry, qb8 welcome kind, text from qb9 / rb2, rb1 length.</summary>
    Private Sub User_Flash(q As Byte(), r As Byte())
        Dim k = q(6) & "/" & q(7) & "/" & If(q(6) = 4, Math.Max(1, CInt(q(8))), 0)
        If q(5) = 2 Then
            If q(6) = 5 Then r(9) = Preset_Access
            If q(6) = 4 Then r(1) = 16 : r(64) = 4                  ' 4 lines of 16 characters
            If UF.ContainsKey(k) Then r(1) = 16 : UF(k).CopyTo(r, 2)
        ElseIf q(5) = 1 Then
            If q(6) = 5 Then Preset_Access = q(9) Else UF(k) = q.Skip(9).Take(16).ToArray()
            Note = "user flash " & k & " = " & If(q(6) = 5, q(9).ToString, "'" & Encoding.UTF8.GetString(UF(k)).TrimEnd(Chr(0)) & "'")
        End If
    End Sub

    ''' <summary>Factory delays 0x7B47F203 (A_Factory_Flash_Delays.vb): qb5 1 check, 2 write qb7 entries from qb6,
    ''' 3 finalize, 4 read 4 entries from qb6 (rb5+8k), 5 defaults (rb9 per input, rb13 per channel), 6 done; rb2 1 = stored, 2 = none.</summary>
    Private Sub Factory_Delays(q As Byte(), r As Byte())
        Select Case q(5)
            Case 2 : For k = 0 To Math.Min(CInt(q(7)), 4) - 1 : FD(q(6) + k) = q.Skip(9 + 8 * k).Take(8).ToArray() : Next
            Case 4
                For k = 0 To 3
                    If FD.ContainsKey(q(6) + k) Then FD(q(6) + k).CopyTo(r, 5 + 8 * k) Else BitConverter.GetBytes(UInteger.MaxValue).CopyTo(r, 5 + 8 * k)
                Next
            Case 5 : PutF(r, 9, Default_Delay_ms(0)) : PutF(r, 13, Default_Delay_ms(1))
        End Select
        r(2) = If(FD.Count > 0, 1, 2)
    End Sub

End Class
