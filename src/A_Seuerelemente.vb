' Holds the value tables and default values for presets, copies parts of one preset into another,
' and loads a preset into the main graph's controls. Init__ReDim_Presets must run first: it sizes
' each preset's inputs and channels 0 to 8 (index 0 unused) and stamps their filter slots, and
' only then can Default_Preset and the In_/Ch_ default routines fill values into them. In a
' channel, Filter_Set slots 1 to 5 are EQ bands, slot 6 the low-pass and slot 7 the high-pass; in
' an input, slots 1 to 7 are all EQ bands. The Preset_to_Array routines copy a preset into an
' Array_of_Arrays_C, and Preset_to_Array__fix_to_Main_Graph uses them for the main graph and then
' redraws. TrackbarHandler and Handle_CheckedChanged_and_Password keep module-level state
' (DeltaShadow, Do_Not_Execute) between UI events.
Option Explicit On

Module A_Seuerelemente

    ''' <summary>
    ''' Pending mouse-wheel step. TrackbarHandler adds it to the value once and then resets it to 0;
    ''' while it is 0 the trackbar position itself is taken as the value.
    ''' </summary>
    Public DeltaShadow As Single
    ''' <summary>
    ''' Re-entry guard for Handle_CheckedChanged_and_Password. It is set only while that function
    ''' flips a check box back, so the CheckedChanged event this raises passes straight through.
    ''' </summary>
    Private Do_Not_Execute As Boolean

    ''' <summary>
    ''' Ascending Q steps, 40 entries: 0.7 to 0.98 in 0.02 steps, then to 2.5 in 0.1 steps, then to
    ''' 7.0 in 0.5 steps. Like the other tables here, it maps a value to a position through
    ''' ConvertValueToIndex, with MaxIndex 39.
    ''' </summary>
    Public Array_VariQ() As Single = {0.7F, 0.72F, 0.74F, 0.76F, 0.78F, 0.8F, 0.82F, 0.84F, 0.86F, 0.88F, 0.9F, 0.92F, 0.94F, 0.96F, 0.98F, 1.0F, 1.1F, 1.2F, 1.3F, 1.4F, 1.5F, 1.6F, 1.7F, 1.8F, 1.9F, 2.0F, 2.1F, 2.2F, 2.3F, 2.4F, 2.5F, 3.0F, 3.5F, 4.0F, 4.5F, 5.0F, 5.5F, 6.0F, 6.5F, 7.0F}
    ''' <summary>
    ''' Ascending Q steps, 46 entries from 0.5 to 20, finer at the low end; MaxIndex for
    ''' ConvertValueToIndex is 45.
    ''' </summary>
    Public Table_Q() As Single = {0.5F, 0.6F, 0.7F, 0.8F, 0.9F, 1.0F, 1.1F, 1.2F, 1.3F, 1.4F, 1.5F, 1.6F, 1.7F, 1.8F, 1.9F, 2.0F, 2.1F, 2.2F, 2.3F, 2.4F, 2.5F, 3.0F, 3.5F, 4.0F, 4.5F, 5.0F, 5.5F, 6.0F, 6.5F, 7.0F, 7.5F, 8.0F, 8.5F, 9.0F, 9.5F, 10.0F, 11.0F, 12.0F, 13.0F, 14.0F, 15.0F, 16.0F, 17.0F, 18.0F, 19.0F, 20.0F}
    ''' <summary>
    ''' 22 ascending Q steps for notch filters: 1 to 20, then 25 and 30.
    ''' </summary>
    Public Table_Q_Notch() As Single = {1.0F, 2.0F, 3.0F, 4.0F, 5.0F, 6.0F, 7.0F, 8.0F, 9.0F, 10.0F, 11.0F, 12.0F, 13.0F, 14.0F, 15.0F, 16.0F, 17.0F, 18.0F, 19.0F, 20.0F, 25.0F, 30.0F}
    ''' <summary>
    ''' 51 ascending gain steps in dB from -15 to +15, 0.5 dB apart between -9.5 and +10 and 1 dB
    ''' apart outside that; index 25 is 0 dB.
    ''' </summary>
    Public Table_GaindB() As Single = {-15.0F, -14.0F, -13.0F, -12.0F, -11.0F, -10.0F, -9.5F, -9.0F, -8.5F, -8.0F, -7.5F, -7.0F, -6.5F, -6.0F, -5.5F, -5.0F, -4.5F, -4.0F, -3.5F, -3.0F, -2.5F, -2.0F, -1.5F, -1.0F, -0.5F, 0.0F, 0.5F, 1.0F, 1.5F, 2.0F, 2.5F, 3.0F, 3.5F, 4.0F, 4.5F, 5.0F, 5.5F, 6.0F, 6.5F, 7.0F, 7.5F, 8.0F, 8.5F, 9.0F, 9.5F, 10.0F, 11.0F, 12.0F, 13.0F, 14.0F, 15.0F}
    ''' <summary>
    ''' 11 ascending gain steps for notch filters, from -100 dB up to 0 dB at index 10.
    ''' </summary>
    Public Table_GaindB_Notch() As Single = {-100.0F, -60.0F, -40.0F, -20.0F, -18.0F, -15.0F, -12.0F, -9.0F, -6.0F, -3.0F, 0.0F}

    ''' <summary>
    ''' Default crossover frequencies per channel layout. FcNChHi feeds the high-pass (slot 7) and
    ''' FcNChLo the low-pass (slot 6) of channel ChNr from entry ChNr - 1, so each table needs
    ''' exactly N entries. In the 4-channel tables each channel's high-pass equals the next
    ''' channel's low-pass, giving bands of 3000-20000, 800-3000, 100-800 and 20-100 Hz.
    ''' </summary>
    Private Fc1ChHi() As Single = {1000.0F}
    Private Fc1ChLo() As Single = {1000.0F}
    Private Fc2ChHi() As Single = {800.0F, 20.0F}
    Private Fc2ChLo() As Single = {20000.0F, 800.0F}
    ''' <summary>
    ''' The 3-channel layout has two table pairs; Ch_HPF_Default and Ch_LPF_Default pick one by the
    ''' number of inputs (1 or 2).
    ''' </summary>
    Private Fc3Ch1InHi() As Single = {3000.0F, 100.0F, 20.0F}
    Private Fc3Ch1InLo() As Single = {20000.0F, 3000.0F, 100.0F}
    Private Fc3Ch2InHi() As Single = {20000.0F, 100.0F, 20.0F}
    Private Fc3Ch2InLo() As Single = {20000.0F, 200.0F, 100.0F}
    Private Fc4ChHi() As Single = {3000.0F, 800.0F, 100.0F, 20.0F}
    Private Fc4ChLo() As Single = {20000.0F, 3000.0F, 800.0F, 100.0F}
    Private Fc6ChLo() As Single = {1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F}
    Private Fc6ChHi() As Single = {1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F}
    Private Fc8ChLo() As Single = {1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F}
    Private Fc8ChHi() As Single = {1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F, 1000.0F}

    ''' <summary>
    ''' Default centre frequencies of the seven input EQ bands; entry i - 1 goes to Filter_Set(i).
    ''' </summary>
    Public Default_Fc_InEQ() As Single = {60.0F, 250.0F, 750.0F, 1500.0F, 4500.0F, 9000.0F, 14000.0F}
    ''' <summary>
    ''' Default centre frequencies of the five channel EQ bands; entry i - 1 goes to Filter_Set(i).
    ''' Slots 6 and 7 are the crossover filters and take no value from here.
    ''' </summary>
    Public Default_Fc_ChEQ() As Single = {75.0F, 500.0F, 3000.0F, 6000.0F, 12000.0F}

    ''' <summary>
    ''' Returns the first index from 0 to MaxIndex whose element is at least Value, so Array must be
    ''' ascending and MaxIndex no higher than its upper bound. A value between two steps rounds up:
    ''' 0.75 in Array_VariQ stops at index 3 (0.76). A value above the element at MaxIndex finds
    ''' nothing and falls through to 0, the same index as the smallest step.
    ''' </summary>
    Public Function ConvertValueToIndex(ByVal Value As Single,
                                        ByRef Array() As Single,
                                        ByVal MaxIndex As Long) As Long

        Dim l_Index As Long

        For l_Index = 0 To MaxIndex
            '--- check if current element is equal or greater than Value
            If Array(l_Index) >= Value Then
                Return l_Index
            End If
        Next l_Index

        Return 0

    End Function

    ''' <summary>
    ''' Keeps a trackbar and its Single value in step, writing the value back through ByRef. With a
    ''' pending DeltaShadow, the value moves by that step and is clamped to the trackbar range.
    ''' Without one, the value is read from the trackbar position.
    ''' </summary>
    Sub TrackbarHandler(ByRef TrackBar As TrackBar,
                        ByRef Value As Single)

        'Deltashadow is used to increment/decrement (e.g. +0.5 use mouse/wheel)
        If DeltaShadow <> 0 Then
            Value += DeltaShadow 'input/value = current trackbar.value + mousewheel action
            ' Clamping writes the limit into both the control and Value, so a step past the end
            ' lands exactly on it: 9.5 plus a step of 1 with Maximum 10 gives 10.
            If Value >= TrackBar.Maximum Then
                TrackBar.Value = TrackBar.Maximum
                Value = TrackBar.Maximum
            ElseIf Value <= TrackBar.Minimum Then
                TrackBar.Value = TrackBar.Minimum
                Value = TrackBar.Minimum
            Else
                DeltaShadow = 0
                ' The trackbar holds only integers, so CInt rounds the value for the control while
                ' Value keeps the fraction. For example, 4.0 plus a step of 0.5 gives Value 4.5
                ' and a trackbar position of 4, because CInt rounds halves to even.
                TrackBar.Value = CInt(Value)
            End If
        Else
            Value = TrackBar.Value
        End If
        ' Each call uses up the pending step, so one wheel action moves the value only once even
        ' if the handler runs again.
        DeltaShadow = 0

    End Sub

    ''' <summary>
    ''' Sizes and labels every preset array before any default or copy routine touches them: Preset
    ''' and Preset_Backup entries 0 to 20, and Undo_Presets entries 0 to 19, which must already
    ''' exist in those counts. In and Ch are sized 0 to 8 and Filter_Set 0 to 7, and the loops fill
    ''' only from index 1 up, so slot 0 stays unused throughout.
    ''' </summary>
    Public Sub Init__ReDim_Presets()

        Dim idxPreset As Integer

        '-----------------------------------
        'Init- und ReDim Presets

        For idxPreset = 0 To 20
            'Name setzen
            A_Filterkurven.Preset(idxPreset).Preset_Nr = idxPreset
            ' The D2 format pads the number to two digits, so preset 7 becomes "0_20_Preset_07".
            A_Filterkurven.Preset(idxPreset).Preset_Name_Origin = "0_20_Preset_" & idxPreset.ToString("D2")
            'Inputs und Channels ReDimen
            ReDim A_Filterkurven.Preset(idxPreset).In(8)
            For l_idxInput As Integer = 1 To 8
                ReDim A_Filterkurven.Preset(idxPreset).In(l_idxInput).Filter_Set(7)
                ' Each input's slots 1 to 7 are stamped as input EQ bands, with their input number
                ' and band number.
                For l_idxIndex As Integer = 1 To 7
                    A_Filterkurven.Preset(idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_In
                    A_Filterkurven.Preset(idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxInput, A_Communication.IoC_Nr_te)
                    A_Filterkurven.Preset(idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
                Next l_idxIndex
            Next l_idxInput
            ReDim A_Filterkurven.Preset(idxPreset).Ch(8)
            For l_idxChannel As Integer = 1 To 8
                ReDim A_Filterkurven.Preset(idxPreset).Ch(l_idxChannel).Filter_Set(7)
                ' Channel slots are stamped only for 1 to 5; slots 6 and 7, the crossover filters,
                ' are sized but not stamped.
                For l_idxIndex As Integer = 1 To 5
                    A_Filterkurven.Preset(idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_Ch
                    A_Filterkurven.Preset(idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxChannel, A_Communication.IoC_Nr_te)
                    A_Filterkurven.Preset(idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
                Next l_idxIndex
            Next l_idxChannel
            ' PointLabelA and PointLabelB are sized for the presets and the undo presets; the
            ' backup loop below does not size them.
            ReDim A_Filterkurven.Preset(idxPreset).PointLabelA(2)
            ReDim A_Filterkurven.Preset(idxPreset).PointLabelB(2)
        Next idxPreset

        ' This loop runs one fewer time than the other two and covers undo slots 0 to 19.
        For l_idxPreset As Integer = 0 To 20 - 1
            'Name setzen
            A_Undo.Undo_Presets(l_idxPreset).Preset_Nr = l_idxPreset
            A_Undo.Undo_Presets(l_idxPreset).Preset_Name_Origin = "0_20_Undo_Preset_" & l_idxPreset.ToString("D2")
            'Inputs und Channels ReDimen
            ReDim A_Undo.Undo_Presets(l_idxPreset).In(8)
            For l_idxInput As Integer = 1 To 8
                ReDim A_Undo.Undo_Presets(l_idxPreset).In(l_idxInput).Filter_Set(7)
                For l_idxIndex As Integer = 1 To 7
                    A_Undo.Undo_Presets(l_idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_In
                    A_Undo.Undo_Presets(l_idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxInput, A_Communication.IoC_Nr_te)
                    A_Undo.Undo_Presets(l_idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
                Next l_idxIndex
            Next l_idxInput
            ReDim A_Undo.Undo_Presets(l_idxPreset).Ch(8)
            For l_idxChannel As Integer = 1 To 8
                ReDim A_Undo.Undo_Presets(l_idxPreset).Ch(l_idxChannel).Filter_Set(7)
                For l_idxIndex As Integer = 1 To 5
                    A_Undo.Undo_Presets(l_idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_Ch
                    A_Undo.Undo_Presets(l_idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxChannel, A_Communication.IoC_Nr_te)
                    A_Undo.Undo_Presets(l_idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
                Next l_idxIndex
            Next l_idxChannel
            ReDim A_Undo.Undo_Presets(l_idxPreset).PointLabelA(2)
            ReDim A_Undo.Undo_Presets(l_idxPreset).PointLabelB(2)
        Next l_idxPreset

        For idxPreset = 0 To 20
            'Name setzen
            A_Filterkurven.Preset_Backup(idxPreset).Preset_Nr = idxPreset
            A_Filterkurven.Preset_Backup(idxPreset).Preset_Name_Origin = "0_20_Backup_Preset_" & idxPreset.ToString("D2")
            'Inputs und Channels ReDimen
            ReDim A_Filterkurven.Preset_Backup(idxPreset).In(8)
            For l_idxInput As Integer = 1 To 8
                ReDim A_Filterkurven.Preset_Backup(idxPreset).In(l_idxInput).Filter_Set(7)
                For l_idxIndex As Integer = 1 To 7
                    A_Filterkurven.Preset_Backup(idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_In
                    A_Filterkurven.Preset_Backup(idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxInput, A_Communication.IoC_Nr_te)
                    A_Filterkurven.Preset_Backup(idxPreset).In(l_idxInput).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
                Next l_idxIndex
            Next l_idxInput
            ReDim A_Filterkurven.Preset_Backup(idxPreset).Ch(8)
            For l_idxChannel As Integer = 1 To 8
                ReDim A_Filterkurven.Preset_Backup(idxPreset).Ch(l_idxChannel).Filter_Set(7)
                For l_idxIndex As Integer = 1 To 5
                    A_Filterkurven.Preset_Backup(idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_Ch
                    A_Filterkurven.Preset_Backup(idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxChannel, A_Communication.IoC_Nr_te)
                    A_Filterkurven.Preset_Backup(idxPreset).Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
                Next l_idxIndex
            Next l_idxChannel
        Next idxPreset

    End Sub

    ''' <summary>
    ''' Gives a single preset the same In/Ch layout and slot stamps as Init__ReDim_Presets, leaving
    ''' its number, names and point labels alone. ReDim without Preserve discards any earlier filter
    ''' data, so call this before filling in values.
    ''' </summary>
    Public Sub Redim_Preset(ByRef l_Preset As A_FilterRoutines.S_Preset)

        'Inputs und Channels ReDimen
        ReDim l_Preset.In(8)
        For l_idxInput As Integer = 1 To 8
            ReDim l_Preset.In(l_idxInput).Filter_Set(7)
            For l_idxIndex As Integer = 1 To 7
                l_Preset.In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_In
                l_Preset.In(l_idxInput).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxInput, A_Communication.IoC_Nr_te)
                l_Preset.In(l_idxInput).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
            Next l_idxIndex
        Next l_idxInput
        ReDim l_Preset.Ch(8)
        For l_idxChannel As Integer = 1 To 8
            ReDim l_Preset.Ch(l_idxChannel).Filter_Set(7)
            For l_idxIndex As Integer = 1 To 5
                l_Preset.Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC = A_Communication.IoC_te.e_Ch
                l_Preset.Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterEQ_IoC_Nr = CType(l_idxChannel, A_Communication.IoC_Nr_te)
                l_Preset.Ch(l_idxChannel).Filter_Set(l_idxIndex).FilterIndex = CType(l_idxIndex, A_Communication.Index_e)
            Next l_idxIndex
        Next l_idxChannel

    End Sub

    ''' <summary>
    ''' Resets presets 1 to 20 to defaults for the available input and channel counts; preset 0 is
    ''' left as it is.
    ''' </summary>
    Public Sub Init__Default_Preset_1_to_20()

        For i As Integer = 1 To 20
            ' G_NrOfAvailableInputs and G_NrOfAvailableChannels drive the routing and crossover
            ' table choices, so they must hold the device's counts before this runs.
            Default_Preset(A_Filterkurven.Preset(i), A_Filterkurven.G_NrOfAvailableInputs, A_Filterkurven.G_NrOfAvailableChannels)
        Next i

    End Sub

    ''' <summary>
    ''' The counts come back through the ByRef parameters l_NrofIn and l_NrofCh.
    ''' </summary>
    Public Sub Get_NrofIaC_from_RENBELIXNr(ByVal RENBELIXNr As Integer,
                                      ByVal RENBELIX_Model_Nr As A_Communication.RENBELIX_Model_Nr_e,
                                      ByRef l_NrofIn As Integer,
                                      ByRef l_NrofCh As Integer)

        Dim l_Param1 As Single
        Dim l_Param2 As Single
        Dim l_Param3 As Single

        ' A RENBELIXNr of 0 or more reads the counts that device reports. Otherwise the counts are
        ' derived from the model number, and the three extra outputs are discarded.
        If RENBELIXNr > -1 Then
            ' RENBELIXNr indexes A_HID.RENBELIX_Status directly, so it must lie within that array.
            l_NrofIn = A_HID.RENBELIX_Status(RENBELIXNr).NrOfIn
            l_NrofCh = A_HID.RENBELIX_Status(RENBELIXNr).NrOfCh
        Else
            If Not IsNothing(RENBELIX_Model_Nr) Then
                W_RC1_Funktionen.Get_NrOf_IaC_from_RENBELIX_Model_Nr(RENBELIX_Model_Nr, l_NrofIn, l_NrofCh, l_Param1, l_Param2, l_Param3)
            Else
                Debug.WriteLine("RENBELIX Model not definned!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets a preset to the empty state: counts from the arguments, name "-empty-", not
    ''' protected, no mono pairs. All eight inputs and all eight channels are reset whatever NrofIn
    ''' and NrofCh are, and every channel gets Channel_OnOff False because MuteOn is passed as
    ''' False. The In and Ch arrays must already be sized by Init__ReDim_Presets or Redim_Preset.
    ''' </summary>
    Public Sub Default_Preset(ByRef l_Preset As A_FilterRoutines.S_Preset,
                              ByVal NrofIn As Integer,
                              ByVal NrofCh As Integer)

        l_Preset.NrofIn = NrofIn
        l_Preset.NrofCh = NrofCh
        l_Preset.Preset_Name = "-empty-"
        l_Preset.Description = ""
        l_Preset.PresetProtected = False
        l_Preset.Mono12 = False
        l_Preset.Mono34 = False
        l_Preset.Mono56 = False
        l_Preset.Mono78 = False

        For i As Integer = 1 To 8
            In_Default(l_Preset, CByte(i))
        Next i
        For i As Integer = 1 To 8
            Ch_Default(l_Preset, NrofIn, NrofCh, CByte(i), False)
        Next i

    End Sub

    ''' <summary>
    ''' Sets the seven input EQ bands to switched-off bell filters with Q 1 and 0 dB gain at the
    ''' Default_Fc_InEQ frequencies, and switches the bank off.
    ''' </summary>
    Public Sub In_EQ_Default(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal InNr As Byte)

        l_Preset.In(InNr).EQ_Bank_OnOff = False
        For i As Integer = 1 To 7
            l_Preset.In(InNr).Filter_Set(i).Q_____Single = 1D
            l_Preset.In(InNr).Filter_Set(i).Gain__Single = 0D
            l_Preset.In(InNr).Filter_Set(i).Filter_OnOff = False
            l_Preset.In(InNr).Filter_Set(i).C_Style = A_FilterRoutines.Filter_or_EQ_e.e_EQ
            l_Preset.In(InNr).Filter_Set(i).Type___Index = A_FilterRoutines.FilterType_Index_e.Bell
            ' The frequency table starts at 0 while bands start at 1, so band 1 gets 60 Hz and
            ' band 7 gets 14000 Hz.
            l_Preset.In(InNr).Filter_Set(i).Fc____Single = CDec(Default_Fc_InEQ(i - 1))
        Next i

    End Sub

    Public Sub In_Delay_Default(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal InNr As Byte)

        l_Preset.In(InNr).Delay.Delay_OnOff = False
        l_Preset.In(InNr).Delay.ms_Value = 0D

    End Sub

    Public Sub In_Default(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal InNr As Byte)

        ' IIf picks the source from the lowest bit of InNr: odd inputs (1, 3, 5, 7) get Left and
        ' even ones get Right. IIf evaluates both branches and returns Object, hence the CInt.
        l_Preset.In(InNr).Input_Source = CInt(IIf(InNr And 1, Class_Source.Source_e.Left, Class_Source.Source_e.Right))
        l_Preset.In(InNr).Input_is_used = False
        In_EQ_Default(l_Preset, InNr)
        In_Delay_Default(l_Preset, InNr)

    End Sub

    ''' <summary>
    ''' Sets one channel's input routing from the layout; the shifts build a value with one bit per
    ''' input, bit 0 for input 1. The branches are tested in order, so a one-input device always
    ''' takes the first branch, even when NrofCh is twice NrofIn.
    ''' </summary>
    Public Sub Ch_Routing_Default(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal NrofIn As Integer, ByVal NrofCh As Integer, ByVal ChNr As Integer)

        If NrofIn = 1 Then
            l_Preset.Ch(ChNr).Routing = A_FilterRoutines.e_Routing.eInRouting_00000001
        ElseIf NrofIn = 2 And NrofCh = 3 Then
            ' With 2 inputs and 3 channels the routing equals the channel number: channel 1 gets 1
            ' (input 1), channel 2 gets 2 (input 2), and channel 3 gets 3, which sets both bits
            ' and so both inputs.
            l_Preset.Ch(ChNr).Routing = CType(CByte(ChNr), A_FilterRoutines.e_Routing)
        ElseIf NrofIn = NrofCh Then
            ' One input per channel: channel 3 gets 1 << 2 = 4, which is input 3.
            l_Preset.Ch(ChNr).Routing = CType(CByte(1 << (ChNr - 1)), A_FilterRoutines.e_Routing)
        ElseIf NrofIn * 2 = NrofCh Then
            ' Two channels per input: (ChNr - 1) >> 1 maps channels 1 and 2 to input 1 and
            ' channels 3 and 4 to input 2, so channel 4 gets 1 << 1 = 2.
            l_Preset.Ch(ChNr).Routing = CType(CByte(1 << ((ChNr - 1) >> 1)), A_FilterRoutines.e_Routing)
        Else
            ' Any other combination, such as 2 inputs with 6 channels, leaves the routing as it
            ' was and shows the message. Default_Preset calls this for all eight channels, so the
            ' message can appear up to eight times.
            MsgBox("Fehler Routing")
        End If

    End Sub

    ''' <summary>
    ''' Sets the routing of channels 1 to NrofCh in one call. When G_RENBELIX23 is set, a fixed
    ''' three-channel routing is used, with channel 3 on both inputs.
    ''' </summary>
    Public Sub Ch_Routing_Default_old(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal NrofIn As Integer, ByVal NrofCh As Integer)

        If NrofIn = 1 Then

            For i As Integer = 1 To NrofCh
                l_Preset.Ch(i).Routing = A_FilterRoutines.e_Routing.eInRouting_00000001
            Next i

        ElseIf G_RENBELIX23 Then

            l_Preset.Ch(1).Routing = A_FilterRoutines.e_Routing.eInRouting_00000001
            l_Preset.Ch(2).Routing = A_FilterRoutines.e_Routing.eInRouting_00000010
            l_Preset.Ch(3).Routing = A_FilterRoutines.e_Routing.eInRouting_0011

        ElseIf NrofIn = NrofCh Then

            For i As Integer = 1 To NrofCh
                l_Preset.Ch(i).Routing = CType(CByte(1 << (i - 1)), A_FilterRoutines.e_Routing)
            Next i

        Else

            ' Input i feeds channels 2i - 1 and 2i; for example, input 2 feeds channels 3 and 4.
            For i As Integer = 1 To NrofIn
                l_Preset.Ch((i - 1) * 2 + 1).Routing = CType(CByte(1 << (i - 1)), A_FilterRoutines.e_Routing)
                l_Preset.Ch((i - 1) * 2 + 2).Routing = CType(CByte(1 << (i - 1)), A_FilterRoutines.e_Routing)
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Works like In_EQ_Default but on the channel's five EQ bands; slots 6 and 7 are set by
    ''' Ch_LPF_Default and Ch_HPF_Default.
    ''' </summary>
    Public Sub Ch_EQ_Default(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal ChNr As Byte)

        l_Preset.Ch(ChNr).EQ_Bank_OnOff = False
        For i As Integer = 1 To 5
            l_Preset.Ch(ChNr).Filter_Set(i).Q_____Single = 1D
            l_Preset.Ch(ChNr).Filter_Set(i).Gain__Single = 0D
            l_Preset.Ch(ChNr).Filter_Set(i).Filter_OnOff = False
            l_Preset.Ch(ChNr).Filter_Set(i).C_Style = A_FilterRoutines.Filter_or_EQ_e.e_EQ
            l_Preset.Ch(ChNr).Filter_Set(i).Type___Index = A_FilterRoutines.FilterType_Index_e.Bell
            l_Preset.Ch(ChNr).Filter_Set(i).Fc____Single = CDec(Default_Fc_ChEQ(i - 1))
        Next i

    End Sub

    ''' <summary>
    ''' Resets the channel high-pass in Filter_Set(7). The cutoff comes from the table for the
    ''' layout (e.g. 4 channels, channel 2: Fc4ChHi(1) = 800 Hz); the rest is a switched-off 18 dB
    ''' Butterworth high-pass with Q 1 and 0 dB gain.
    ''' </summary>
    Public Sub Ch_HPF_Default(ByRef l_Preset As A_FilterRoutines.S_Preset,
                              ByVal NrofIn As Integer,
                              ByVal NrofCh As Integer,
                              ByVal ChNr As Byte)

        ' The tables below hold exactly NrofCh entries indexed by ChNr - 1, so this guard keeps
        ' the lookup in range. Channels above NrofCh take the 8-channel value: a slot left at 0 Hz
        ' is refused filter by filter when a file is opened (Check_if_Fc_is_within_limits).
        If ChNr > NrofCh Then NrofCh = 8
        If ChNr <= NrofCh Then
            Select Case NrofCh

                Case 1
                    l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CDec(Fc1ChHi(ChNr - 1))
                Case 2
                    l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CDec(Fc2ChHi(ChNr - 1))
                Case 3
                    ' For three channels, only NrofIn 1 or 2 selects a table; any other input
                    ' count leaves the cutoff unchanged.
                    Select Case NrofIn
                        Case 1
                            l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CDec(Fc3Ch1InHi(ChNr - 1))
                        Case 2
                            l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CDec(Fc3Ch2InHi(ChNr - 1))
                    End Select
                Case 4
                    l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CDec(Fc4ChHi(ChNr - 1))
                Case 6
                    l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CDec(Fc6ChHi(ChNr - 1))
                Case 8
                    l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = CDec(Fc8ChHi(ChNr - 1))
            End Select
            ' The check sees 0 when no case matched on a slot that never got a cutoff, for example
            ' NrofCh 5 or 7 on a freshly sized preset.
            If l_Preset.Ch(ChNr).Filter_Set(7).Fc____Single = 0 Then MsgBox("FC Error HPF")
        End If

        ' These fields are set whether or not the table lookup ran.
        l_Preset.Ch(ChNr).Filter_Set(7).Q_____Single = 1D
        l_Preset.Ch(ChNr).Filter_Set(7).Gain__Single = 0D
        l_Preset.Ch(ChNr).Filter_Set(7).Filter_OnOff = False
        l_Preset.Ch(ChNr).Filter_Set(7).C_Style = A_FilterRoutines.Filter_or_EQ_e.e_Filter
        l_Preset.Ch(ChNr).Filter_Set(7).C_HiLo = A_FilterRoutines.Durchlassbereich_e.e_HiPass
        l_Preset.Ch(ChNr).Filter_Set(7).Type___Index = A_FilterRoutines.FilterType_Index_e.Butterworth
        l_Preset.Ch(ChNr).Filter_Set(7).Slope__Index = A_FilterRoutines.Slope_Index_e.e_18dB

    End Sub

    ''' <summary>
    ''' Mirrors Ch_HPF_Default for the low-pass in Filter_Set(6), using the FcNChLo tables. With 4
    ''' channels, channel 2 gets 3000 Hz, which matches channel 1's high-pass.
    ''' </summary>
    Public Sub Ch_LPF_Default(ByRef l_Preset As A_FilterRoutines.S_Preset,
                              ByVal NrofIn As Integer,
                              ByVal NrofCh As Integer,
                              ByVal ChNr As Byte)

        ' Same guard as in Ch_HPF_Default: channel 5 of a 2-channel device is looked up in the
        ' 8-channel table and gets 1000 Hz.
        If ChNr > NrofCh Then NrofCh = 8
        If ChNr <= NrofCh Then
            Select Case NrofCh
                Case 1
                    l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CDec(Fc1ChLo(ChNr - 1))
                Case 2
                    l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CDec(Fc2ChLo(ChNr - 1))
                Case 3

                    Select Case NrofIn
                        Case 1
                            l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CDec(Fc3Ch1InLo(ChNr - 1))
                        Case 2
                            l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CDec(Fc3Ch2InLo(ChNr - 1))
                    End Select

                Case 4
                    l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CDec(Fc4ChLo(ChNr - 1))
                Case 6
                    l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CDec(Fc6ChLo(ChNr - 1))
                Case 8
                    l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = CDec(Fc8ChLo(ChNr - 1))
            End Select
            If l_Preset.Ch(ChNr).Filter_Set(6).Fc____Single = 0 Then MsgBox("FC Error LPF")
        End If

        l_Preset.Ch(ChNr).Filter_Set(6).Q_____Single = 1D
        l_Preset.Ch(ChNr).Filter_Set(6).Gain__Single = 0D
        l_Preset.Ch(ChNr).Filter_Set(6).Filter_OnOff = False
        l_Preset.Ch(ChNr).Filter_Set(6).C_Style = A_FilterRoutines.Filter_or_EQ_e.e_Filter
        l_Preset.Ch(ChNr).Filter_Set(6).C_HiLo = A_FilterRoutines.Durchlassbereich_e.e_LoPass
        l_Preset.Ch(ChNr).Filter_Set(6).Type___Index = A_FilterRoutines.FilterType_Index_e.Butterworth
        l_Preset.Ch(ChNr).Filter_Set(6).Slope__Index = A_FilterRoutines.Slope_Index_e.e_18dB

    End Sub

    Public Sub Ch_MuteGainPhase_Default(ByRef l_Preset As A_FilterRoutines.S_Preset,
                                        ByVal ChNr As Byte,
                                        ByVal MuteOn As Boolean)

        'MuteOn -> Fader & Mute On
        'MuteOff -> Fader & Mute Off

        l_Preset.Ch(ChNr).Channel_OnOff = MuteOn
        l_Preset.Ch(ChNr).Channel__Gain = 0D
        l_Preset.Ch(ChNr).Channel_Phase = False

    End Sub

    Public Sub Ch_Delay_Default(ByRef l_Preset As A_FilterRoutines.S_Preset, ByVal ChNr As Byte)

        l_Preset.Ch(ChNr).Delay.Delay_OnOff = False
        l_Preset.Ch(ChNr).Delay.ms_Value = 0D

    End Sub

    ''' <summary>
    ''' Attack 5 ms, release 20 ms, threshold 0 dB and cutoff 0 Hz are fixed; only the on/off state
    ''' comes from the caller.
    ''' </summary>
    Public Sub Ch_Limiter_Default(ByRef l_Preset As A_FilterRoutines.S_Preset,
                                  ByVal ChNr As Byte,
                                  ByVal OnOff As Boolean)

        l_Preset.Ch(ChNr).Limiter.Attack_____ms = 5D
        l_Preset.Ch(ChNr).Limiter.Release____ms = 20D
        l_Preset.Ch(ChNr).Limiter.Threshold__dB = 0D
        l_Preset.Ch(ChNr).Limiter.Limiter_OnOff = OnOff
        l_Preset.Ch(ChNr).Limiter.CutOff_____Hz = 0D

    End Sub


    ''' <summary>
    ''' Resets every part of one channel: routing, mute/gain/phase, crossover slots 7 and 6, EQ
    ''' slots 1 to 5, delay, and finally the limiter, which is always switched off. Each step writes
    ''' its own fields, so no step depends on another having run first.
    ''' </summary>
    Public Sub Ch_Default(ByRef l_Preset As A_FilterRoutines.S_Preset,
                          ByVal NrofIn As Integer,
                          ByVal NrofCh As Integer,
                          ByVal ChNr As Byte,
                          ByVal MuteOn As Boolean)

        l_Preset.Ch(ChNr).Channel_is_used = False

        Ch_Routing_Default(l_Preset, NrofIn, NrofCh, ChNr)
        Ch_MuteGainPhase_Default(l_Preset, ChNr, MuteOn)
        Ch_HPF_Default(l_Preset, NrofIn, NrofCh, ChNr)
        Ch_LPF_Default(l_Preset, NrofIn, NrofCh, ChNr)
        Ch_EQ_Default(l_Preset, ChNr)
        Ch_Delay_Default(l_Preset, ChNr)
        Ch_Limiter_Default(l_Preset, ChNr, False)

    End Sub

'-------------------------------------------------------------------------------------------------------------------

    Public Sub Ch_Routing_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                          ByVal P As A_FilterRoutines.S_Preset,
                                          ByVal ChNr As Integer)


        ' The Preset_to_Array routines only read P; each copies one part of a preset into the
        ' matching control object of l_AoA.
        l_AoA.Array_Ch_Routing__(ChNr).Routing_without_Group_Handling = P.Ch(ChNr).Routing

    End Sub

    Public Sub Ch_GainMutePhase_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                                ByVal P As A_FilterRoutines.S_Preset,
                                                ByVal ChNr As Integer)


        l_AoA.Array_Ch_GainPhase(ChNr).Channel_OnOff = P.Ch(ChNr).Channel_OnOff
        ' The control takes the gain scaled by 10, so a preset gain of -3.5 becomes -35.
        l_AoA.Array_Ch_GainPhase(ChNr).Gain_10____dB = CSng(P.Ch(ChNr).Channel__Gain * 10)
        l_AoA.Array_Ch_GainPhase(ChNr).Phase___OnOff = P.Ch(ChNr).Channel_Phase

    End Sub

    ''' <summary>
    ''' Copies one filter slot. C_Style decides what else is copied: crossover filters take cutoff
    ''' and slope, EQ bands take centre frequency, Q and gain. Any other C_Style value copies only
    ''' on/off and type.
    ''' </summary>
    Public Sub Ch_Single_EQFilter_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                                  ByVal P As A_FilterRoutines.S_Preset,
                                                  ByVal ChNr As Integer,
                                                  ByVal FiNr As Integer)

        l_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(FiNr).Filter_OnOff = P.Ch(ChNr).Filter_Set(FiNr).Filter_OnOff
        l_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(FiNr).Type___Index = P.Ch(ChNr).Filter_Set(FiNr).Type___Index

        Select Case P.Ch(ChNr).Filter_Set(FiNr).C_Style

            Case A_FilterRoutines.Filter_or_EQ_e.e_Filter

                l_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(FiNr).Fc____Single = P.Ch(ChNr).Filter_Set(FiNr).Fc____Single
                l_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(FiNr).Slope__Index = P.Ch(ChNr).Filter_Set(FiNr).Slope__Index

            Case A_FilterRoutines.Filter_or_EQ_e.e_EQ

                l_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(FiNr).Fc____Single = P.Ch(ChNr).Filter_Set(FiNr).Fc____Single
                l_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(FiNr).Q_____Single = P.Ch(ChNr).Filter_Set(FiNr).Q_____Single
                l_AoA.Array_Ch_EQ_Filter(ChNr).P_Class_Single_Filter(FiNr).Gain__Single = P.Ch(ChNr).Filter_Set(FiNr).Gain__Single

        End Select

    End Sub

    ''' <summary>
    ''' Copies slots Fi_from to Fi_To of one channel. The EQ bank switch is copied only when the
    ''' range starts at 1, so a call for just the crossover slots, such as 6 to 7, leaves the
    ''' control's bank switch alone.
    ''' </summary>
    Public Sub Ch_EQFilter_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                           ByVal P As A_FilterRoutines.S_Preset,
                                           ByVal ChNr As Integer,
                                           ByVal Fi_from As Integer,
                                           ByVal Fi_To As Integer)

        If Fi_from = 1 Then l_AoA.Array_Ch_EQ_Filter(ChNr).EQ_Bank_OnOff = P.Ch(ChNr).EQ_Bank_OnOff

        For i As Integer = Fi_from To Fi_To
            Ch_Single_EQFilter_Preset_to_Array(l_AoA, P, ChNr, i)
        Next i

    End Sub

    Public Sub Ch_Delay_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                        ByVal P As A_FilterRoutines.S_Preset,
                                        ByVal ChNr As Integer)

        l_AoA.Array_Ch_Delay____(ChNr).Delay_OnOff_with_sync = P.Ch(ChNr).Delay.Delay_OnOff
        l_AoA.Array_Ch_Delay____(ChNr).Delay_ms = P.Ch(ChNr).Delay.ms_Value

    End Sub

    Public Sub Ch_Limiter_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                          ByVal P As A_FilterRoutines.S_Preset,
                                          ByVal ChNr As Integer)

        l_AoA.Array_Ch_Limiter__(ChNr).Limiter_OnOff = P.Ch(ChNr).Limiter.Limiter_OnOff
        l_AoA.Array_Ch_Limiter__(ChNr).Threshold__dB = CSng(P.Ch(ChNr).Limiter.Threshold__dB)
        l_AoA.Array_Ch_Limiter__(ChNr).Attack_____ms = CSng(P.Ch(ChNr).Limiter.Attack_____ms)
        l_AoA.Array_Ch_Limiter__(ChNr).Release____ms = CSng(P.Ch(ChNr).Limiter.Release____ms)
        l_AoA.Array_Ch_Limiter__(ChNr).CutOff_____Hz = CSng(P.Ch(ChNr).Limiter.CutOff_____Hz)

    End Sub

    ''' <summary>
    ''' Copies all seven input bands field by field without checking C_Style; the slope is not
    ''' copied.
    ''' </summary>
    Public Sub In_EQ_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                     ByVal P As A_FilterRoutines.S_Preset,
                                     ByVal InNr As Integer)

        l_AoA.Array_In_EQ____(InNr).EQ_Bank_OnOff = P.In(InNr).EQ_Bank_OnOff

        For i As Integer = 1 To 7
            l_AoA.Array_In_EQ____(InNr).P_Class_Single_Filter(i).Type___Index = P.In(InNr).Filter_Set(i).Type___Index
            l_AoA.Array_In_EQ____(InNr).P_Class_Single_Filter(i).Filter_OnOff = P.In(InNr).Filter_Set(i).Filter_OnOff
            l_AoA.Array_In_EQ____(InNr).P_Class_Single_Filter(i).Fc____Single = P.In(InNr).Filter_Set(i).Fc____Single
            l_AoA.Array_In_EQ____(InNr).P_Class_Single_Filter(i).Q_____Single = P.In(InNr).Filter_Set(i).Q_____Single
            l_AoA.Array_In_EQ____(InNr).P_Class_Single_Filter(i).Gain__Single = P.In(InNr).Filter_Set(i).Gain__Single
        Next i

    End Sub

    Public Sub In_Source_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                         ByVal P As A_FilterRoutines.S_Preset,
                                         ByVal InNr As Integer)

        l_AoA.Array_In_Source(InNr).Source = P.In(InNr).Input_Source

    End Sub

    Public Sub In_Delay_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                        ByVal P As A_FilterRoutines.S_Preset,
                                        ByVal InNr As Integer)

        l_AoA.Array_In_Delay_(InNr).Delay_OnOff_with_sync = P.In(InNr).Delay.Delay_OnOff
        l_AoA.Array_In_Delay_(InNr).Delay_ms = P.In(InNr).Delay.ms_Value

    End Sub

    Public Sub In_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                  ByVal P As A_FilterRoutines.S_Preset,
                                  ByVal InNr As Integer)

        In_Source_Preset_to_Array(l_AoA, P, InNr)
        In_EQ_Preset_to_Array(l_AoA, P, InNr)
        In_Delay_Preset_to_Array(l_AoA, P, InNr)

    End Sub

    Public Sub Ch_Preset_to_Array(ByVal l_AoA As Array_of_Arrays_C,
                                  ByVal P As A_FilterRoutines.S_Preset,
                                  ByVal ChNr As Integer)

        Ch_Routing_Preset_to_Array(l_AoA, P, ChNr)
        Ch_GainMutePhase_Preset_to_Array(l_AoA, P, ChNr)
        ' The range 1 to 7 covers the crossover filters as well as the EQ bands.
        Ch_EQFilter_Preset_to_Array(l_AoA, P, ChNr, 1, 7)
        Ch_Delay_Preset_to_Array(l_AoA, P, ChNr)
        Ch_Limiter_Preset_to_Array(l_AoA, P, ChNr)

    End Sub

    ''' <summary>
    ''' Loads preset PresetNr into the main graph's controls and redraws. Only the available inputs
    ''' and channels are copied; controls above those counts keep their values.
    ''' </summary>
    Public Sub Preset_to_Array__fix_to_Main_Graph(ByVal PresetNr As Integer)

        If RC1.Debug_Write_FunctionNames = True Then Debug.WriteLine("FUNCTION: Send_PresetToSteuerelemente: " & CStr(PresetNr))

        ' The do-not-sync flag stays raised for the whole copy and is cleared before the redraw.
        ' Code added between the two calls must not leave the sub early, or the flag stays set.
        A_Communication.Set_Do_Not_Sync_(True)

        For i As Integer = 1 To A_Filterkurven.G_NrOfAvailableInputs
            In_Preset_to_Array(W_RC1_Funktionen.Main_Graph_AoA, A_Filterkurven.Preset(PresetNr), i)
        Next i

        For i As Integer = 1 To A_Filterkurven.G_NrOfAvailableChannels
            Ch_Preset_to_Array(W_RC1_Funktionen.Main_Graph_AoA, A_Filterkurven.Preset(PresetNr), i)
        Next i

        A_Communication.Set_Do_Not_Sync_(False)
        Debug.WriteLine("DRAW GRAPH: Call from 'Preset_to_Array__fix_to_Main_Graph'")
        ' The redraw uses the freshly filled controls; the routing overview and the mute state are
        ' refreshed after it.
        A_Filterkurven.Draw_Affected_Input_Channel_and_Sum_Courves_and_Show(W_RC1_Funktionen.Main_Graph_AoA, A_Filterkurven.Draw_style_e.e_draw_all)
        RC1.UC_Overview1.OnDrawRouting = True
        RC1.UC_Overview1.My_Refresh_Overview(True)
        W_RC1_Funktionen.CheckMute()

    End Sub

    Public Sub Main_Change_Model_Steuerelemente_set_Max_Slope()

        If RC1.Debug_Write_FunctionNames = True Then Debug.WriteLine("FUNCTION: Steuerelemente_set_Max_Slope")

        For i As Integer = 1 To 8

        Next i

    End Sub

    ''' <summary>
    ''' Refreshes the delay limits of all eight input and all eight channel delay controls,
    ''' regardless of the device's counts.
    ''' </summary>
    Public Sub Main_Change_Model_Steuerelemente_set_Max_Delay()

        If RC1.Debug_Write_FunctionNames = True Then Debug.WriteLine("FUNCTION: Steuerelemente_set_Max_Delay")

        For i As Integer = 1 To 8
            W_RC1_Funktionen.Main_Graph_AoA.Array_In_Delay_(i).SetMaxDistance_Class()
        Next i

        For i As Integer = 1 To 8
            W_RC1_Funktionen.Main_Graph_AoA.Array_Ch_Delay____(i).SetMaxDistance_Class()
        Next i

    End Sub

    ''' <summary>
    ''' Sets the threshold limit of all eight channel limiters to 15.
    ''' </summary>
    Public Sub Main_Change_Model_Steuerelemente_Set_Max_Limiter()

        If RC1.Debug_Write_FunctionNames = True Then Debug.WriteLine("FUNCTION: Steuerelemente_Set_Max_Limiter")

        For i As Integer = 1 To 8
            W_RC1_Funktionen.Main_Graph_AoA.Array_Ch_Limiter__(i).SetMaxThreshold(15)
        Next i

    End Sub

    ''' <summary>
    ''' Copies input InNrfrom of Pfrom to input InNrto of Pto. The index arguments come destination
    ''' first, the reverse of the preset arguments. C_Style is not copied, so the destination slot
    ''' keeps its own kind.
    ''' </summary>
    Public Sub CopyInputEQ(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal InNrto As Long, ByVal InNrfrom As Long)

        Pto.In(InNrto).EQ_Bank_OnOff = Pfrom.In(InNrfrom).EQ_Bank_OnOff
        For i As Integer = 1 To 7
            Pto.In(InNrto).Filter_Set(i).Filter_OnOff = Pfrom.In(InNrfrom).Filter_Set(i).Filter_OnOff
            Pto.In(InNrto).Filter_Set(i).Type___Index = Pfrom.In(InNrfrom).Filter_Set(i).Type___Index
            Pto.In(InNrto).Filter_Set(i).Fc____Single = Pfrom.In(InNrfrom).Filter_Set(i).Fc____Single
            Pto.In(InNrto).Filter_Set(i).Q_____Single = Pfrom.In(InNrfrom).Filter_Set(i).Q_____Single
            Pto.In(InNrto).Filter_Set(i).Gain__Single = Pfrom.In(InNrfrom).Filter_Set(i).Gain__Single
            Pto.In(InNrto).Filter_Set(i).Slope__Index = Pfrom.In(InNrfrom).Filter_Set(i).Slope__Index
        Next i

    End Sub


    Public Sub CopyInputDelay(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal InNrto As Long, ByVal InNrfrom As Long)

        Pto.In(InNrto).Delay.Delay_OnOff = Pfrom.In(InNrfrom).Delay.Delay_OnOff
        Pto.In(InNrto).Delay.ms_Value = Pfrom.In(InNrfrom).Delay.ms_Value

    End Sub

    ''' <summary>
    ''' Copies source, EQ and delay of one input; Input_is_used is not copied.
    ''' </summary>
    Public Sub CopyInput(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal InNrto As Long, ByVal InNrfrom As Long)

        Pto.In(InNrto).Input_Source = Pfrom.In(InNrfrom).Input_Source
        CopyInputEQ(Pfrom, Pto, InNrto, InNrfrom)
        CopyInputDelay(Pfrom, Pto, InNrto, InNrfrom)

    End Sub

    ''' <summary>
    ''' Copies all five limiter fields; as in every Copy routine here, the index arguments come
    ''' destination first.
    ''' </summary>
    Public Sub CopyChannelLimiter(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal ChNrto As Integer, ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).Limiter.Limiter_OnOff = Pfrom.Ch(ChNrfrom).Limiter.Limiter_OnOff
        Pto.Ch(ChNrto).Limiter.Threshold__dB = Pfrom.Ch(ChNrfrom).Limiter.Threshold__dB
        Pto.Ch(ChNrto).Limiter.Attack_____ms = Pfrom.Ch(ChNrfrom).Limiter.Attack_____ms
        Pto.Ch(ChNrto).Limiter.Release____ms = Pfrom.Ch(ChNrfrom).Limiter.Release____ms
        Pto.Ch(ChNrto).Limiter.CutOff_____Hz = Pfrom.Ch(ChNrfrom).Limiter.CutOff_____Hz

    End Sub

    Public Sub CopyChannelDelay(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal ChNrto As Integer, ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).Delay.Delay_OnOff = Pfrom.Ch(ChNrfrom).Delay.Delay_OnOff
        Pto.Ch(ChNrto).Delay.ms_Value = Pfrom.Ch(ChNrfrom).Delay.ms_Value

    End Sub

    ''' <summary>
    ''' Copies the high-pass slot 7; C_Style and C_HiLo keep their destination values, as they do in
    ''' CopyChannelLPF and CopyChannelEQ.
    ''' </summary>
    Public Sub CopyChannelHPF(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal ChNrto As Integer, ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).Filter_Set(7).Filter_OnOff = Pfrom.Ch(ChNrfrom).Filter_Set(7).Filter_OnOff
        Pto.Ch(ChNrto).Filter_Set(7).Type___Index = Pfrom.Ch(ChNrfrom).Filter_Set(7).Type___Index
        Pto.Ch(ChNrto).Filter_Set(7).Fc____Single = Pfrom.Ch(ChNrfrom).Filter_Set(7).Fc____Single
        Pto.Ch(ChNrto).Filter_Set(7).Q_____Single = Pfrom.Ch(ChNrfrom).Filter_Set(7).Q_____Single
        Pto.Ch(ChNrto).Filter_Set(7).Gain__Single = Pfrom.Ch(ChNrfrom).Filter_Set(7).Gain__Single
        Pto.Ch(ChNrto).Filter_Set(7).Slope__Index = Pfrom.Ch(ChNrfrom).Filter_Set(7).Slope__Index

    End Sub

    Public Sub CopyChannelLPF(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal ChNrto As Integer, ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).Filter_Set(6).Filter_OnOff = Pfrom.Ch(ChNrfrom).Filter_Set(6).Filter_OnOff
        Pto.Ch(ChNrto).Filter_Set(6).Type___Index = Pfrom.Ch(ChNrfrom).Filter_Set(6).Type___Index
        Pto.Ch(ChNrto).Filter_Set(6).Fc____Single = Pfrom.Ch(ChNrfrom).Filter_Set(6).Fc____Single
        Pto.Ch(ChNrto).Filter_Set(6).Q_____Single = Pfrom.Ch(ChNrfrom).Filter_Set(6).Q_____Single
        Pto.Ch(ChNrto).Filter_Set(6).Gain__Single = Pfrom.Ch(ChNrfrom).Filter_Set(6).Gain__Single
        Pto.Ch(ChNrto).Filter_Set(6).Slope__Index = Pfrom.Ch(ChNrfrom).Filter_Set(6).Slope__Index

    End Sub

    ''' <summary>
    ''' Copies the EQ bank switch and bands 1 to 5; crossover slots 6 and 7 are copied by
    ''' CopyChannelLPF and CopyChannelHPF.
    ''' </summary>
    Public Sub CopyChannelEQ(ByRef Pfrom As A_FilterRoutines.S_Preset, ByRef Pto As A_FilterRoutines.S_Preset, ByVal ChNrto As Integer, ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).EQ_Bank_OnOff = Pfrom.Ch(ChNrfrom).EQ_Bank_OnOff
        For i As Integer = 1 To 5
            Pto.Ch(ChNrto).Filter_Set(i).Filter_OnOff = Pfrom.Ch(ChNrfrom).Filter_Set(i).Filter_OnOff
            Pto.Ch(ChNrto).Filter_Set(i).Type___Index = Pfrom.Ch(ChNrfrom).Filter_Set(i).Type___Index
            Pto.Ch(ChNrto).Filter_Set(i).Fc____Single = Pfrom.Ch(ChNrfrom).Filter_Set(i).Fc____Single
            Pto.Ch(ChNrto).Filter_Set(i).Q_____Single = Pfrom.Ch(ChNrfrom).Filter_Set(i).Q_____Single
            Pto.Ch(ChNrto).Filter_Set(i).Gain__Single = Pfrom.Ch(ChNrfrom).Filter_Set(i).Gain__Single
            Pto.Ch(ChNrto).Filter_Set(i).Slope__Index = Pfrom.Ch(ChNrfrom).Filter_Set(i).Slope__Index
        Next i

    End Sub

    ''' <summary>
    ''' Copies gain and phase but not Channel_OnOff, so gain can be copied without changing the mute
    ''' state.
    ''' </summary>
    Public Sub CopyChannelGainPhase(ByRef Pfrom As A_FilterRoutines.S_Preset,
                                     ByRef Pto As A_FilterRoutines.S_Preset,
                                     ByVal ChNrto As Integer,
                                     ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).Channel_Phase = Pfrom.Ch(ChNrfrom).Channel_Phase
        Pto.Ch(ChNrto).Channel__Gain = Pfrom.Ch(ChNrfrom).Channel__Gain

    End Sub

    Public Sub CopyChannelRouting(ByRef Pfrom As A_FilterRoutines.S_Preset,
                                  ByRef Pto As A_FilterRoutines.S_Preset,
                                  ByVal ChNrto As Integer,
                                  ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).Routing = Pfrom.Ch(ChNrfrom).Routing

    End Sub

    ''' <summary>
    ''' Copies a whole channel: mute state and routing directly, then gain/phase, EQ, both crossover
    ''' filters, delay and limiter. Channel_is_used is not copied.
    ''' </summary>
    Public Sub CopyChannel(ByRef Pfrom As A_FilterRoutines.S_Preset,
                           ByRef Pto As A_FilterRoutines.S_Preset,
                           ByVal ChNrto As Integer,
                           ByVal ChNrfrom As Integer)

        Pto.Ch(ChNrto).Channel_OnOff = Pfrom.Ch(ChNrfrom).Channel_OnOff
        Pto.Ch(ChNrto).Routing = Pfrom.Ch(ChNrfrom).Routing

        CopyChannelGainPhase(Pfrom, Pto, ChNrto, ChNrfrom)
        CopyChannelEQ(Pfrom, Pto, ChNrto, ChNrfrom)
        CopyChannelLPF(Pfrom, Pto, ChNrto, ChNrfrom)
        CopyChannelHPF(Pfrom, Pto, ChNrto, ChNrfrom)
        CopyChannelDelay(Pfrom, Pto, ChNrto, ChNrfrom)
        CopyChannelLimiter(Pfrom, Pto, ChNrto, ChNrfrom)

    End Sub

    ''' <summary>
    ''' Copies names, wizard type, flags, and all eight inputs and channels from Source to
    ''' Destination. Destination keeps its own Preset_Nr, Preset_Name_Origin, NrofIn, NrofCh and
    ''' point labels.
    ''' </summary>
    Public Sub ClonePreset(ByRef Source As A_FilterRoutines.S_Preset, ByRef Destination As A_FilterRoutines.S_Preset)
        Destination.Preset_Name = Source.Preset_Name
        Destination.Description = Source.Description

        Destination.WizardType = Source.WizardType

        Destination.PresetProtected = Source.PresetProtected
        Destination.Mono12 = Source.Mono12
        Destination.Mono34 = Source.Mono34
        Destination.Mono56 = Source.Mono56
        Destination.Mono78 = Source.Mono78

        For i As Integer = 1 To 8
            CopyInput(Source, Destination, i, i)

        Next i

        For i As Integer = 1 To 8
            CopyChannel(Source, Destination, i, i)
        Next i

    End Sub

    ''' <summary>
    ''' Called from a CheckedChanged handler; returns True only if the password check passes. On
    ''' failure the box is flipped back, which raises CheckedChanged again; Do_Not_Execute makes
    ''' that nested call return False at once, without a second password check.
    ''' </summary>
    Public Function Handle_CheckedChanged_and_Password(ByVal sender As Object) As Boolean
        If Not Do_Not_Execute Then
            If A_Password.Handle_Password(A_Communication.e_Password.Verify_if_RC_on, A_HID.G_MasterRENBELIX, True) Then
                '---- Password ok -> do 
                Handle_CheckedChanged_and_Password = True
            Else
                Do_Not_Execute = True
                ' sender is late-bound, so it must be a control that has a checked property.
                sender.checked = Not sender.checked
                Do_Not_Execute = False
            End If
        End If
    End Function

End Module
