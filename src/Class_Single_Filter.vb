''' <summary>
''' Holds one filter or EQ band of an input or channel, and keeps three copies of its settings in
''' step: its own private fields, the matching Filter_Set entry in L_Preset_sFI, and the
''' communication layer in A_Communication. Each parameter setter follows the same path. It returns
''' early if nothing changed, marks the band and the input or channel in the shared change bitmasks,
''' then clamps or checks the value. It writes the value to the preset, then calls Sync1 for a
''' single filter, or Sync_Group plus a graph redraw when Is_Group is set. Init_xxx_Me must run
''' before any setter.
''' </summary>
Public Class Class_Single_Filter

    '--------------------------------------------

    Public Filter_OnOff_Changed As Boolean

    ''' <summary>
    ''' Chooses between the In and Ch arrays of the preset and between the In_ and Ch_ change
    ''' bitmasks; a value other than e_In or e_Ch falls through every Select and changes neither.
    ''' </summary>
    Public IoC As A_Communication.IoC_te      'In / Ch
    ''' <summary>
    ''' One-based number of the input or channel: it indexes L_Preset_sFI.In or .Ch directly, and
    ''' IoCNr - 1 is its bit in the change masks, so IoCNr 1 sets bit 0 and IoCNr 3 sets bit 2
    ''' (value 4).
    ''' </summary>
    Public IoCNr As Integer                       'In- od Ch-Nummer
    ''' <summary>
    ''' Preset the setters write into; it must be assigned before any setter runs, since every
    ''' setter dereferences it.
    ''' </summary>
    Public L_Preset_sFI As A_FilterRoutines.S_Preset

    ''' <summary>
    ''' Group_Nr is not read in this class; group calls take the number from
    ''' _Group_Control_Base.Group_Nr instead.
    ''' </summary>
    Public Group_Nr As Integer
    ''' <summary>
    ''' When True, every setter writes to slot 1 of the preset arrays instead of slot IoCNr, sends
    ''' through Sync_Group and redraws the group graph.
    ''' </summary>
    Public Is_Group As Boolean '------------   Nur oder Gruppe ----------------
    ''' <summary>
    ''' Needed only when Is_Group is True; the group paths read its Group_Nr and call its
    ''' Draw_Graph, so it must be set first.
    ''' </summary>
    Public _Group_Control_Base As Group_Control_Base

    '----------------------------------------------------------------------

    Public MeName As String

    ''' <summary>
    ''' Public backing field of Fc____Single; assigning it directly bypasses clamping, preset update
    ''' and sending.
    ''' </summary>
    Public _Fc____Single As Decimal
    ''' <summary>
    ''' Fallback limits, overwritten by every accepted Fc change from FC_Max and FC_min of the
    ''' preset's Ch slot when those are above zero.
    ''' </summary>
    Public Fc_Maximum As Decimal = 20000 'falls kein Parameter definiert ist
    Public Fc_Minimum As Decimal = 20

    ''' <summary>
    ''' Clamped to Gain_Minimum..Gain_Maximum by the Gain setter and by Single_Filter__limit_Values.
    ''' </summary>
    Private _Gain__Single As Decimal
    Public Gain_Maximum As Decimal
    Public Gain_Minimum As Decimal

    ''' <summary>
    ''' Checked against Q_Minimum..Q_Maximum; the setter rejects out-of-range values instead of
    ''' clamping them.
    ''' </summary>
    Private _Q_____Single As Decimal
    Public Q_Maximum As Decimal
    Public Q_Minimum As Decimal

    ''' <summary>
    ''' Decimal places per value; this class only stores them and does not round with them.
    ''' </summary>
    Public Fc_DecimalPlaces As Integer = 0
    Public Gain_DecimalPlaces As Integer = 1
    Public Q_DecimalPlaces As Integer = 1

    '-----------Filter EQ----------------------------

    Public EQ_Type_Changed As Boolean

    ''' <summary>
    ''' Band number within the input or channel; it indexes Filter_Set and its bit (1 &lt;&lt; FiNr)
    ''' marks the band in the change masks, so a band with value 2 sets bit value 4. e_Index_7 and
    ''' e_Index_6 are treated as the high-pass and low-pass bands in the group paths.
    ''' </summary>
    Public FiNr As A_Communication.Index_e
    ''' <summary>
    ''' Picks the filter branch (high or low pass, chosen by Durchlassbereich) or the EQ branch when
    ''' a single filter is sent.
    ''' </summary>
    Public Filter_or_EQ As A_FilterRoutines.Filter_or_EQ_e
    Public Durchlassbereich As A_FilterRoutines.Durchlassbereich_e


    '------------- private -------------------
    Private _Filter_OnOff As Boolean
    ''' <summary>
    ''' Kept as Integer and cast to FilterType_Index_e on read; it is the index into
    ''' A_Filterkurven.FilterEQ_Names.
    ''' </summary>
    Private _Type___Index As Integer
    Private _Type____Name As String
    ''' <summary>
    ''' Capped at 3 when the maximum-slope setting in A_HID is 24.
    ''' </summary>
    Private _Slope__Index As Integer '0, 1, 2, 3
    Private _Slope___Name As String

    ''' <summary>
    ''' These three codes are fields shared by the Fc, Q, Gain and Slope setters; each group path
    ''' sets them just before Sync_Group, and a path that matches no Case sends whatever the
    ''' previous call left in them.
    ''' </summary>
    Private Param_Handler As A_Communication.Param_Handler_te
    Private OLD_RENBELIX_Parameter_13 As A_Communication.OLD_RENBELIX_Parameter_13_te
    Private Detailed_Parameter As A_Communication.Detailed_Parameter_te

    ''' <summary>
    ''' Scratch copies of the group number and on/off state, overwritten on each group change.
    ''' </summary>
    Private GNr As Integer
    Private OnOff As Boolean

    '--------------------------------------------

    Public Property Filter_OnOff As Boolean
        Get
            Return _Filter_OnOff
        End Get
        Set(value As Boolean)
            ' An unchanged value clears the changed flag and sends nothing.
            If _Filter_OnOff = value Then
                Filter_OnOff_Changed = False
            Else
                ' Marks both the band and the input or channel as changed, by OR so earlier marks
                ' stay set until code elsewhere clears them; e.g. FiNr 1 and IoCNr 2 on a channel
                ' add 2 to Ch_Fi_OnOff_changed and 2 to Ch_Nr_changed.
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Communication.In_Fi_OnOff_changed = A_Communication.In_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.In_Nr_changed = A_Communication.In_Nr_changed Or (1 << (IoCNr - 1))
                    Case A_Communication.IoC_te.e_Ch
                        A_Communication.Ch_Fi_OnOff_changed = A_Communication.Ch_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.Ch_Nr_changed = A_Communication.Ch_Nr_changed Or (1 << (IoCNr - 1))
                End Select

                ' Stored before the preset write and sync so that anything reading this object
                ' during them already sees the new state.
                _Filter_OnOff = value
                ' Group path: the preset keeps group data in slot 1, so slot 1 is written
                ' regardless of IoCNr.
                If Is_Group Then 'alle Filter der Gruppe sollen auch den gleichen Typ erhalten

                    Dim vTypeIndex As A_FilterRoutines.FilterType_Index_e

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            L_Preset_sFI.In(1).Filter_Set(FiNr).Filter_OnOff = value
                            vTypeIndex = L_Preset_sFI.In(1).Filter_Set(FiNr).Type___Index
                            OnOff = L_Preset_sFI.In(1).Filter_Set(FiNr).Filter_OnOff

                        Case A_Communication.IoC_te.e_Ch
                            L_Preset_sFI.Ch(1).Filter_Set(FiNr).Filter_OnOff = value
                            vTypeIndex = L_Preset_sFI.Ch(1).Filter_Set(FiNr).Type___Index
                            OnOff = L_Preset_sFI.Ch(1).Filter_Set(FiNr).Filter_OnOff
                    End Select

                    ' Group number is read from the control base, not from the Group_Nr field of
                    ' this class.
                    GNr = _Group_Control_Base.Group_Nr

                    If OnOff = False Then
                        vTypeIndex = A_FilterRoutines.FilterType_Index_e.Bypass
                    End If

                    ' High-pass and low-pass bands are always sent with the Ch handler and the Ch
                    ' slot-1 filter set; only the EQ bands branch on IoC.
                    Select Case FiNr
                        Case A_Communication.Index_e.e_Index_7 ' === Filter High
                            A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_Ch_HPF, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeHP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_HPF_Type, L_Preset_sFI.Ch(1).Filter_Set(FiNr), _Group_Control_Base)

                        Case A_Communication.Index_e.e_Index_6 ' Filter Low
                            A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_Ch_LPF, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeTP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_LPF_Type, L_Preset_sFI.Ch(1).Filter_Set(FiNr), _Group_Control_Base)

                        Case Else
                            ' go to the three EQ
                            Select Case IoC
                                Case A_Communication.IoC_te.e_In
                                    A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_In_EQ, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_In_EQ_Type, L_Preset_sFI.In(1).Filter_Set(FiNr), _Group_Control_Base)

                                Case A_Communication.IoC_te.e_Ch
                                    A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_Ch_EQ, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_EQ_Type, L_Preset_sFI.Ch(1).Filter_Set(FiNr), _Group_Control_Base)

                            End Select
                    End Select

                    ' Redraws the group curve once after the sync, so the graph shows the new
                    ' state.
                    _Group_Control_Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
                Else

                    ' Single path: writes the slot of this input or channel, then sends only that
                    ' one through Sync1.
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            L_Preset_sFI.In(IoCNr).Filter_Set(FiNr).Filter_OnOff = value
                        Case A_Communication.IoC_te.e_Ch
                            L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).Filter_OnOff = value
                    End Select

                    ' Set only on the single path; the group path leaves this flag as it was.
                    Filter_OnOff_Changed = True
                    ' Filters are routed by pass band, EQs by In or Ch; a filter with a pass band
                    ' other than high or low is stored in the preset but not sent.
                    Select Case Filter_or_EQ
                        Case A_FilterRoutines.Filter_or_EQ_e.e_Filter
                            Select Case Durchlassbereich
                                Case A_FilterRoutines.Durchlassbereich_e.e_HiPass
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_HPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeHP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_HPF_Type)
                                Case A_FilterRoutines.Durchlassbereich_e.e_LoPass
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_LPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeTP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_LPF_Type)


                                Case Else
                                    'not in use in case filter
                            End Select

                        Case A_FilterRoutines.Filter_or_EQ_e.e_EQ
                            Select Case IoC
                                Case A_Communication.IoC_te.e_In
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_In_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_In_EQ_Type)
                                Case A_Communication.IoC_te.e_Ch
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_EQ_Type)
                            End Select
                    End Select

                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter is empty, so assignments are ignored; the name only changes through Type___Index
    ''' or Init_xxx_Me. Other members compare it as a string, so it must match the entries of
    ''' FilterEQ_Names exactly.
    ''' </summary>
    Public Property Type____Name As String   'HiPass, LoPass, Shelv Lo, Shelv Hi, Bell, VariQ lo, VariQ hi
        Get

            Return _Type____Name
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>
    ''' Changing the type also renames the band, resets the Q and Gain ranges and clamps both values
    ''' before anything is sent.
    ''' </summary>
    Public Property Type___Index As A_FilterRoutines.FilterType_Index_e
        Get
            Return CType(_Type___Index, A_FilterRoutines.FilterType_Index_e)
        End Get
        Set(value As A_FilterRoutines.FilterType_Index_e)
            ' Same value: nothing is marked, stored or sent.
            If _Type___Index = value Then
            Else

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Communication.In_Fi_OnOff_changed = A_Communication.In_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.In_Nr_changed = A_Communication.In_Nr_changed Or (1 << (IoCNr - 1))
                    Case A_Communication.IoC_te.e_Ch
                        A_Communication.Ch_Fi_OnOff_changed = A_Communication.Ch_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.Ch_Nr_changed = A_Communication.Ch_Nr_changed Or (1 << (IoCNr - 1))
                End Select

                ' Order matters: the name is derived from the index,
                ' Single_Filter__Set_Min_Max_Values picks ranges from the name, and
                ' Single_Filter__limit_Values clamps with those ranges. Swapping the calls would
                ' clamp against the old type's limits.
                _Type___Index = value

                _Type____Name = A_Filterkurven.FilterEQ_Names(value)

                ' A type not listed there keeps the ranges of the previous type; e.g. Bell to
                ' VariQ Lo gives Q 0.7..7 but leaves Gain at -15..15.
                Single_Filter__Set_Min_Max_Values()  'append 26.2.22
                ' Clamps the preset copy before the new type is written and synced, so the device
                ' never receives the type with values outside its range.
                Single_Filter__limit_Values()

                ' Group path: type goes to slot 1; OnOff is read back but not passed on here.
                If Is_Group Then 'alle Filter der Gruppe sollen auch den gleichen Typ erhalten

                    GNr = _Group_Control_Base.Group_Nr

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            L_Preset_sFI.In(1).Filter_Set(FiNr).Type___Index = value
                            OnOff = L_Preset_sFI.In(1).Filter_Set(FiNr).Filter_OnOff
                        Case A_Communication.IoC_te.e_Ch
                            L_Preset_sFI.Ch(1).Filter_Set(FiNr).Type___Index = value
                            OnOff = L_Preset_sFI.Ch(1).Filter_Set(FiNr).Filter_OnOff
                    End Select

                    Select Case FiNr
                        Case A_Communication.Index_e.e_Index_7
                            A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_Ch_HPF, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeHP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_HPF_Type, L_Preset_sFI.Ch(1).Filter_Set(FiNr), _Group_Control_Base)

                        Case A_Communication.Index_e.e_Index_6
                            A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_Ch_LPF, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeTP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_LPF_Type, L_Preset_sFI.Ch(1).Filter_Set(FiNr), _Group_Control_Base)

                        Case Else
                            Select Case IoC
                                Case A_Communication.IoC_te.e_In
                                    A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_In_EQ, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_In_EQ_Type, L_Preset_sFI.In(1).Filter_Set(FiNr), _Group_Control_Base)

                                Case A_Communication.IoC_te.e_Ch
                                    A_Communication.Sync_Group(GNr, A_Communication.Param_Handler_te.e_Ch_EQ, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_EQ_Type, L_Preset_sFI.Ch(1).Filter_Set(FiNr), _Group_Control_Base)
                            End Select
                    End Select

                    _Group_Control_Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
                Else

                    ' Single path mirrors the Filter_OnOff setter: store in slot IoCNr, then Sync1
                    ' with the type parameter codes.
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            L_Preset_sFI.In(IoCNr).Filter_Set(FiNr).Type___Index = value
                        Case A_Communication.IoC_te.e_Ch
                            L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).Type___Index = value
                    End Select

                    Select Case Filter_or_EQ
                        Case A_FilterRoutines.Filter_or_EQ_e.e_Filter
                            Select Case Durchlassbereich
                                Case A_FilterRoutines.Durchlassbereich_e.e_HiPass
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_HPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeHP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_HPF_Type)
                                Case A_FilterRoutines.Durchlassbereich_e.e_LoPass
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_LPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeTP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_LPF_Type)
                                Case Else
                                    'not in use in case filter
                            End Select

                        Case A_FilterRoutines.Filter_or_EQ_e.e_EQ
                            Select Case IoC
                                Case A_Communication.IoC_te.e_In
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_In_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_In_EQ_Type)

                                Case A_Communication.IoC_te.e_Ch
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQType, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_EQ_Type)
                            End Select

                        ' No send when Filter_or_EQ is neither filter nor EQ; the preset still
                        ' holds the new type.
                        Case Else 'nicht EQ und kein Filter

                    End Select
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' Frequency setter; the value is clamped, not rejected.
    ''' </summary>
    Public Property Fc____Single As Decimal
        Get
            Return _Fc____Single
        End Get
        Set(value As Decimal)
            ' EQ_Type_Changed forces the whole path to run even for an unchanged value, so a type
            ' switch can resend Fc; it is not reset here.
            If EQ_Type_Changed Or _Fc____Single <> value Then

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Communication.In_Fi_OnOff_changed = A_Communication.In_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.In_Nr_changed = A_Communication.In_Nr_changed Or (1 << (IoCNr - 1))
                    Case A_Communication.IoC_te.e_Ch
                        A_Communication.Ch_Fi_OnOff_changed = A_Communication.Ch_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.Ch_Nr_changed = A_Communication.Ch_Nr_changed Or (1 << (IoCNr - 1))
                End Select

                ' Limits come from the preset's Ch slot for this IoCNr; a limit of zero or less
                ' falls back to the defaults, e.g. FC_min 0 and FC_Max 0 give the range 20..20000.
                Fc_Minimum = IIf(L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).FC_min > 0, L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).FC_min, 20)
                Fc_Maximum = IIf(L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).FC_Max > 0, L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).FC_Max, 20000)

                ' Worked example with range 20..20000: 10 becomes 20, 25000 becomes 20000, 1000
                ' stays. IIf evaluates both branches and returns Object, converted back to
                ' Decimal.
                value = IIf(value < Fc_Minimum, Fc_Minimum, value)
                value = IIf(value > Fc_Maximum, Fc_Maximum, value)

                _Fc____Single = value

                ' Slot 1 for a group, slot IoCNr otherwise, matching the slots the other setters
                ' use.
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        L_Preset_sFI.In(If(Is_Group, 1, IoCNr)).Filter_Set(FiNr).Fc____Single = value
                    Case A_Communication.IoC_te.e_Ch
                        L_Preset_sFI.Ch(If(Is_Group, 1, IoCNr)).Filter_Set(FiNr).Fc____Single = value
                End Select

                If Is_Group Then

                    ' Starts as the Ch slot-1 filter set; only the In EQ case replaces it with the
                    ' In slot-1 set.
                    Dim vFilterSet As A_FilterRoutines.S_Filter_Set = L_Preset_sFI.Ch(1).Filter_Set(FiNr)

                    Select Case Filter_or_EQ
                        Case A_FilterRoutines.Filter_or_EQ_e.e_Filter
                            Select Case Durchlassbereich
                                Case A_FilterRoutines.Durchlassbereich_e.e_HiPass
                                    Param_Handler = A_Communication.Param_Handler_te.e_Ch_HPF
                                    OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeHP
                                    Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_HPF_Fc
                                Case A_FilterRoutines.Durchlassbereich_e.e_LoPass
                                    Param_Handler = A_Communication.Param_Handler_te.e_Ch_LPF
                                    OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTypeTP
                                    Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_LPF_Fc
                            End Select
                            ' Filter bands send the clamped frequency itself, while EQ bands below
                            ' send the whole filter set.
                            A_Communication.Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13, FiNr, Detailed_Parameter, _Fc____Single, _Group_Control_Base)

                        Case A_FilterRoutines.Filter_or_EQ_e.e_EQ
                            Select Case IoC
                                Case A_Communication.IoC_te.e_In
                                    Param_Handler = A_Communication.Param_Handler_te.e_In_EQ
                                    OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQ_Fc
                                    Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_In_EQ_Fc
                                    vFilterSet = L_Preset_sFI.In(1).Filter_Set(FiNr)
                                Case A_Communication.IoC_te.e_Ch
                                    Param_Handler = A_Communication.Param_Handler_te.e_Ch_EQ
                                    OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQ_Fc
                                    Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_EQ_Fc
                            End Select
                            ' Sends the EQ frequency for the whole group, then the graph is
                            ' redrawn.
                            A_Communication.Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13, FiNr, Detailed_Parameter, vFilterSet, _Group_Control_Base)
                    End Select

                    _Group_Control_Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
                Else

                    ' When A_Evaluation.EVAL_Compare_Fc_and_Gain is on, the new frequency is also
                    ' shown in the FcNew field of the Data form.
                    If A_Evaluation.EVAL_Compare_Fc_and_Gain Then My.Forms.Data.FcNew.Text = CStr(value)

                    Select Case Filter_or_EQ
                        Case A_FilterRoutines.Filter_or_EQ_e.e_Filter
                            Select Case Durchlassbereich
                                Case A_FilterRoutines.Durchlassbereich_e.e_HiPass
                                    ' A_FilterRoutines._Do_Not_Sync_ suppresses sending for high-
                                    ' and low-pass bands only; the preset is already updated. EQ
                                    ' frequencies below are always sent.
                                    If Not A_FilterRoutines._Do_Not_Sync_ Then
                                        ' ChartVar_FilterNrLast records which filter was last
                                        ' changed: 7 for high pass, 6 for low pass.
                                        A_Communication.ChartVar_FilterNrLast = 7
                                        A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_HPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterHP_Fc, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_HPF_Fc)
                                    End If
                                Case A_FilterRoutines.Durchlassbereich_e.e_LoPass
                                    If Not A_FilterRoutines._Do_Not_Sync_ Then
                                        A_Communication.ChartVar_FilterNrLast = 6
                                        A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_LPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterTP_Fc, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_LPF_Fc)
                                    End If
                            End Select

                        Case A_FilterRoutines.Filter_or_EQ_e.e_EQ
                            Select Case IoC
                                Case A_Communication.IoC_te.e_In
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_In_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQ_Fc, FiNr, A_Communication.Detailed_Parameter_te.e_In_EQ_Fc)
                                Case A_Communication.IoC_te.e_Ch
                                    A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQ_Fc, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_EQ_Fc)
                            End Select
                    End Select
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Q setter; unlike Fc and Gain, an out-of-range value is dropped.
    ''' </summary>
    Public Property Q_____Single As Decimal
        Get
            Return _Q_____Single
        End Get
        Set(value As Decimal)
            ' EQ_Type_Changed forces the send even when Q is unchanged.
            If EQ_Type_Changed Or _Q_____Single <> value Then

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Communication.In_Fi_OnOff_changed = A_Communication.In_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.In_Nr_changed = A_Communication.In_Nr_changed Or (1 << (IoCNr - 1))
                    Case A_Communication.IoC_te.e_Ch
                        A_Communication.Ch_Fi_OnOff_changed = A_Communication.Ch_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.Ch_Nr_changed = A_Communication.Ch_Nr_changed Or (1 << (IoCNr - 1))
                End Select

                ' The change bits are already set above, so a rejected value still marks the band
                ' as changed. E.g. Bell range 0.5..20: 25 is ignored and _Q_____Single keeps its
                ' old value.
                If value >= Q_Minimum And value <= Q_Maximum Then

                    _Q_____Single = value

                    ' Q is sent only with EQ parameter codes, on both the group and the single
                    ' path.
                    If Is_Group Then

                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                L_Preset_sFI.In(1).Filter_Set(FiNr).Q_____Single = value
                            Case A_Communication.IoC_te.e_Ch
                                L_Preset_sFI.Ch(1).Filter_Set(FiNr).Q_____Single = value
                        End Select

                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                Param_Handler = A_Communication.Param_Handler_te.e_In_EQ
                                OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQQ
                                Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_In_EQ_Q
                            Case A_Communication.IoC_te.e_Ch
                                Param_Handler = A_Communication.Param_Handler_te.e_Ch_EQ
                                OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQQ
                                Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_EQ_Q
                        End Select
                        ' The group path sends the Q value itself, not the filter set as the Gain
                        ' group path does.
                        A_Communication.Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13, FiNr, Detailed_Parameter, value, _Group_Control_Base)

                        _Group_Control_Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
                    Else

                        ' Single path writes slot IoCNr, then sends with the In or Ch EQ Q codes.
                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                L_Preset_sFI.In(IoCNr).Filter_Set(FiNr).Q_____Single = value
                            Case A_Communication.IoC_te.e_Ch
                                L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).Q_____Single = value
                        End Select

                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                A_Communication.Sync1(A_Communication.Param_Handler_te.e_In_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQQ, FiNr, A_Communication.Detailed_Parameter_te.e_In_EQ_Q)
                            Case A_Communication.IoC_te.e_Ch
                                A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQQ, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_EQ_Q)
                        End Select
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps the stored Q onto an index in the table that belongs to the current type name; the
    ''' setter is empty, so the index cannot be written back.
    ''' </summary>
    Public Property Q_Index As Integer       ' used for data valueboxes, not for graph

        Get
            Dim i As Integer = 0

            ' The comparison is by type name, so a name that differs from these strings by spacing
            ' or case falls to the default.
            Select Case _Type____Name
                Case "Bell"
                    i = A_Seuerelemente.ConvertValueToIndex(_Q_____Single, A_Seuerelemente.Table_Q, UBound(A_Seuerelemente.Table_Q))
                Case "Notch"
                    i = A_Seuerelemente.ConvertValueToIndex(_Q_____Single, A_Seuerelemente.Table_Q_Notch, UBound(A_Seuerelemente.Table_Q_Notch))
                Case "VariQ Lo", "VariQ Hi"
                    i = A_Seuerelemente.ConvertValueToIndex(_Q_____Single, A_Seuerelemente.Array_VariQ, UBound(A_Seuerelemente.Array_VariQ))
                Case Else
                    ' Types without a Q table, such as plain filters and shelves, always report
                    ' index 1.
                    i = 1
            End Select

            Return i
        End Get
        Set(value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' Gain setter; the value is clamped to the range set for the current type.
    ''' </summary>
    Public Property Gain__Single As Decimal
        Get
            Return _Gain__Single
        End Get
        Set(value As Decimal)
            ' EQ_Type_Changed forces the send even when the gain is unchanged.
            If EQ_Type_Changed Or _Gain__Single <> value Then

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Communication.In_Fi_OnOff_changed = A_Communication.In_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.In_Nr_changed = A_Communication.In_Nr_changed Or (1 << (IoCNr - 1))
                    Case A_Communication.IoC_te.e_Ch
                        A_Communication.Ch_Fi_OnOff_changed = A_Communication.Ch_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.Ch_Nr_changed = A_Communication.Ch_Nr_changed Or (1 << (IoCNr - 1))
                End Select

                ' Worked example for Bell (-15..15): 18 becomes 15 and -20 becomes -15; for Notch
                ' (-100..0) a positive gain becomes 0.
                value = IIf(value < Gain_Minimum, Gain_Minimum, value)
                value = IIf(value > Gain_Maximum, Gain_Maximum, value)

                _Gain__Single = value

                ' Group path stores gain in slot 1 of In or Ch, then sends the whole slot-1 filter
                ' set.
                If Is_Group Then

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            L_Preset_sFI.In(1).Filter_Set(FiNr).Gain__Single = value
                        Case A_Communication.IoC_te.e_Ch
                            L_Preset_sFI.Ch(1).Filter_Set(FiNr).Gain__Single = value
                    End Select

                    ' Defaults to the Ch slot-1 set; the In case replaces it with the In slot-1
                    ' set.
                    Dim vFilterSet As A_FilterRoutines.S_Filter_Set = L_Preset_sFI.Ch(1).Filter_Set(FiNr)

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            Param_Handler = A_Communication.Param_Handler_te.e_In_EQ
                            OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQGaindB
                            Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_In_EQ_Gain
                            vFilterSet = L_Preset_sFI.In(1).Filter_Set(FiNr)
                        Case A_Communication.IoC_te.e_Ch
                            Param_Handler = A_Communication.Param_Handler_te.e_Ch_EQ
                            OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQGaindB
                            Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_EQ_Gain
                    End Select
                    A_Communication.Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler, IoC, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13, FiNr, Detailed_Parameter, vFilterSet, _Group_Control_Base)

                    _Group_Control_Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)
                Else

                    ' Single path writes slot IoCNr, then sends with the EQ gain codes.
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            L_Preset_sFI.In(IoCNr).Filter_Set(FiNr).Gain__Single = value
                        Case A_Communication.IoC_te.e_Ch
                            L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).Gain__Single = value
                    End Select

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            A_Communication.Sync1(A_Communication.Param_Handler_te.e_In_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQGaindB, FiNr, A_Communication.Detailed_Parameter_te.e_In_EQ_Gain)
                        Case A_Communication.IoC_te.e_Ch
                            A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_EQ, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamEQGaindB, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_EQ_Gain)
                    End Select
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same mapping as Q_Index but for gain, with tables for Bell and Notch only; other types give
    ''' 1 and the setter is empty.
    ''' </summary>
    Public Property Gain_Index As Integer   'not used anymore

        Get
            Dim i As Integer = 0

            Select Case _Type____Name
                Case "Bell"
                    i = A_Seuerelemente.ConvertValueToIndex(_Gain__Single, A_Seuerelemente.Table_GaindB, UBound(A_Seuerelemente.Table_GaindB))
                Case "Notch"
                    i = A_Seuerelemente.ConvertValueToIndex(_Gain__Single, A_Seuerelemente.Table_GaindB_Notch, UBound(A_Seuerelemente.Table_GaindB_Notch))
                Case Else
                    i = 1
            End Select

            Return i
        End Get
        Set(value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' The setter is empty; the name changes only with Slope__Index.
    ''' </summary>
    Public Property Slope___Name As String  '12 dB/oct or 6 ...
        Get

            Return _Slope___Name
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>
    ''' Slope applies to the high- and low-pass bands; both paths write the Ch array whatever IoC
    ''' is.
    ''' </summary>
    Public Property Slope__Index As A_FilterRoutines.Slope_Index_e   '0, 1, 2, 3
        Get
            Return CType(_Slope__Index, A_FilterRoutines.Slope_Index_e)
        End Get
        Set(value As A_FilterRoutines.Slope_Index_e)

            ' With the maximum-slope setting at 24, any index above 3 is cut to e_24dB before the
            ' comparison, so a request above the cap on a band already at the cap does nothing.
            If A_HID.Settings_RENBELIX_Max_Slope = 24 Then ' maximaler Wert ist 3 = 24 dB/Oct
                If value > 3 Then value = A_FilterRoutines.Slope_Index_e.e_24dB
            End If

            ' Same index: no marking, storing or sending.
            If _Slope__Index = value Then
            Else
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Communication.In_Fi_OnOff_changed = A_Communication.In_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.In_Nr_changed = A_Communication.In_Nr_changed Or (1 << (IoCNr - 1))
                    Case A_Communication.IoC_te.e_Ch
                        A_Communication.Ch_Fi_OnOff_changed = A_Communication.Ch_Fi_OnOff_changed Or (1 << FiNr)
                        A_Communication.Ch_Nr_changed = A_Communication.Ch_Nr_changed Or (1 << (IoCNr - 1))
                End Select

                _Slope__Index = value

                ' Slope_Names is indexed by the slope enum, so a new slope value needs a matching
                ' name entry.
                _Slope___Name = A_Filterkurven.Slope_Names(value)
                If Is_Group Then ' nur Filter of the group

                    ' Group slope always goes to the Ch slot 1 and is sent as Ch.
                    L_Preset_sFI.Ch(1).Filter_Set(FiNr).Slope__Index = value

                    ' Only e_Index_7 and e_Index_6 set the parameter codes; this path expects FiNr
                    ' to be one of them.
                    Select Case FiNr
                        Case A_Communication.Index_e.e_Index_7
                            Param_Handler = A_Communication.Param_Handler_te.e_Ch_HPF
                            OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterOrderHP
                            Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_HPF_Slope
                        Case A_Communication.Index_e.e_Index_6
                            Param_Handler = A_Communication.Param_Handler_te.e_Ch_LPF
                            OLD_RENBELIX_Parameter_13 = A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterOrderTP
                            Detailed_Parameter = A_Communication.Detailed_Parameter_te.e_Ch_LPF_Slope
                    End Select
                    ' Sends the slope index value itself for the group, followed by one graph
                    ' redraw.
                    A_Communication.Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler, A_Communication.IoC_te.e_Ch, A_Communication.IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13, FiNr, Detailed_Parameter, value, _Group_Control_Base)

                    _Group_Control_Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, FiNr)

                Else ' single filter

                    ' Single path writes Ch slot IoCNr and sends by pass band; a band that is
                    ' neither high nor low pass is stored but not sent.
                    L_Preset_sFI.Ch(IoCNr).Filter_Set(FiNr).Slope__Index = value
                    Select Case Durchlassbereich
                        Case A_FilterRoutines.Durchlassbereich_e.e_HiPass
                            A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_HPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterOrderHP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_HPF_Slope)
                        Case A_FilterRoutines.Durchlassbereich_e.e_LoPass
                            A_Communication.Sync1(A_Communication.Param_Handler_te.e_Ch_LPF, IoC, IoCNr, A_Communication.OLD_RENBELIX_Parameter_13_te.eParamFilterOrderTP, FiNr, A_Communication.Detailed_Parameter_te.e_Ch_LPF_Slope)
                    End Select

                End If
            End If
        End Set
    End Property

    ' ============== Limiting ===============

    Private Sub Limit(ByRef Value As Single, min As Single, max As Single)
        ' Clamps in place through ByRef, so callers pass the field itself.
        If Value < min Then Value = min
        If Value > max Then Value = max
    End Sub

    ''' <summary>
    ''' Clamps Q and Gain to the current ranges, both in this object and in the preset slot of this
    ''' filter (slot 1 for a group, slot IoCNr otherwise). Call
    ''' Single_Filter__Set_Min_Max_Values first so the ranges fit the type.
    ''' </summary>
    Public Sub Single_Filter__limit_Values()
        ' prüfen, ob die Values abhängig sind vom Filtertyp

        Limit(_Q_____Single, Q_Minimum, Q_Maximum)
        ' Clamps the private copies first, then the preset copy below, so the object and the
        ' preset agree after a type change.
        Limit(_Gain__Single, Gain_Minimum, Gain_Maximum)

        ' Slot 1 for a group and slot IoCNr otherwise, the same slots the setters write.
        Select Case IoC
            Case A_Communication.IoC_te.e_In
                Limit(L_Preset_sFI.In(If(Is_Group, 1, IoCNr)).Filter_Set(FiNr).Q_____Single, Q_Minimum, Q_Maximum)
            Case A_Communication.IoC_te.e_Ch
                Limit(L_Preset_sFI.Ch(If(Is_Group, 1, IoCNr)).Filter_Set(FiNr).Q_____Single, Q_Minimum, Q_Maximum)
        End Select
        Select Case IoC
            Case A_Communication.IoC_te.e_In
                Limit(L_Preset_sFI.In(If(Is_Group, 1, IoCNr)).Filter_Set(FiNr).Gain__Single, Gain_Minimum, Gain_Maximum)
            Case A_Communication.IoC_te.e_Ch
                Limit(L_Preset_sFI.Ch(If(Is_Group, 1, IoCNr)).Filter_Set(FiNr).Gain__Single, Gain_Minimum, Gain_Maximum)
        End Select

        ' Only Linkwitz, Butterworth and Bessel have their slope capped here. The cap changes the
        ' private field only, with no change marks, preset write or sync.
        Select Case _Type____Name
            Case "Linkwitz", "Butterworth", "Bessel"

                If A_HID.Settings_RENBELIX_Max_Slope = 24 Then ' maximaler Wert ist 3 = 24 dB/Oct
                    If _Slope__Index > 3 Then _Slope__Index = 3
                End If

            Case Else
        End Select


    End Sub

    ''' <summary>
    ''' Sets Q and Gain ranges from the current type name; it must run after _Type____Name is
    ''' updated. Names not listed keep the previous ranges.
    ''' </summary>
    Public Sub Single_Filter__Set_Min_Max_Values()
        Select Case _Type____Name

            ' Bell ranges match the defaults set in Init_xxx_Me.
            Case "Bell"
                Q_Minimum = 0.5
                Q_Maximum = 20

                Gain_Minimum = -15
                Gain_Maximum = 15
            ' Notch gain only cuts: the range is -100..0.
            Case "Notch"
                Q_Minimum = 1
                Q_Maximum = 30
                Gain_Minimum = -100
                Gain_Maximum = 0

            ' Shelves set only gain; Q keeps the range of the previous type.
            Case "Shelv Lo 12", "Shelv Hi 12", "Shelv Lo 6", "Shelv Hi 6"
                Gain_Minimum = -15
                Gain_Maximum = 15
            ' VariQ sets only Q; gain keeps the range of the previous type.
            Case "VariQ Lo", "VariQ Hi"
                Q_Minimum = 0.7
                Q_Maximum = 7
        End Select


    End Sub

    ''' <summary>
    ''' Must run before any setter: it fixes which preset slot and change bits this band uses and
    ''' sets a starting type and ranges. It sets the private fields directly, so nothing is marked,
    ''' stored in the preset or sent.
    ''' </summary>
    Public Sub Init_xxx_Me(_IoCNr As A_Communication.IoC_Nr_te, _FiNr As A_Communication.Index_e, _Filter_or_EQ As A_FilterRoutines.Filter_or_EQ_e, _IoC As A_Communication.IoC_te)

        ' IoC and IoCNr choose the preset array and slot and the change bits of all later calls.
        IoC = _IoC
        IoCNr = _IoCNr
        Filter_or_EQ = _Filter_or_EQ
        FiNr = _FiNr

        ' Default name, replaced below for filters and EQs; for any other Filter_or_EQ the index
        ' stays as it was while the name becomes entry 0.
        _Type____Name = A_Filterkurven.FilterEQ_Names(0)
        ' Filters start at type index 0, EQs at type index 5, each with the matching name from
        ' FilterEQ_Names.
        Select Case Filter_or_EQ
            Case A_FilterRoutines.Filter_or_EQ_e.e_Filter
                _Type___Index = 0
                _Type____Name = A_Filterkurven.FilterEQ_Names(0)
            Case A_FilterRoutines.Filter_or_EQ_e.e_EQ
                _Type___Index = 5
                _Type____Name = A_Filterkurven.FilterEQ_Names(5)
        End Select

        ' Bell ranges are set whatever the starting type is, since
        ' Single_Filter__Set_Min_Max_Values is not called here; the next type change replaces
        ' them.
        Q_Minimum = 0.5 ' für Bell
        Q_Maximum = 20
        Gain_Minimum = -15
        Gain_Maximum = 15

    End Sub


End Class
