' Stages single parameter changes from the editor into per-parameter slots that later code sends,
' either for one device through Sync1 and Sync2 or for a group of devices through Sync_Group.
' Sync1 needs _Sync1_once_ armed and _Do_Not_Sync_ off. It writes the Global_0 to Global_6
' selectors, decides whether an undo step is due, clears the arm and calls Sync2. Sync2 copies the
' selectors to their _Shadow twins and reads the current value from Preset(0) or the volume
' controls. It then passes that value to a Set_Global_Value_* helper, which fills Global_Values at
' the slot named by G_Detailed_Parameter_SyncFlags_shadow and raises something_to_send. Sync_Group
' writes the shadows directly, takes the value from its argument and fills Global_Values_Group
' instead, and because all of this is shared module state the selectors must be set before any
' value setter runs.
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports LANREVIO.W_Special_Setup_Save.S_Preset_Data
Imports LANREVIO.W_Special_Setup_Save.S_Preset_Description
Imports LANREVIO.A_Communication


Partial Public Module A_Communication


    Public G_FxLink_new As FxLink_te

    Public Const C_MenuOffset_Preset1To20_Project As Integer = 11
    Public Const C_MenuOffset_Preset1To20_RENBELIX As Integer = 21
    Public Const C_MenuOffset_Preset1To20_Factory As Integer = 5 'FirstFactoryPresetPos

    Public G_NrOfPresetsOnRENBELIX As Byte
    Public G_Main_InNr As Integer
    Public G_Main_ChNr As Integer
    Public Global_0_Group_Nr As Integer
    Public Global_0_RENBELIX_Nr As Integer
    ''' <summary>
    ''' Selectors come in plain and _Shadow pairs. Sync1 writes the plain ones and Sync2 copies them
    ''' across, while Sync_Group writes the shadows directly. The single-device setters read the
    ''' plain handler and parameter, and the group setters read the shadows.
    ''' </summary>
    Public Global_1_InputOrChannel As IoC_te
    Public Global_1_InputOrChannel_Shadow As IoC_te

    Public Global_2_InputOrChannel_Nr As IoC_Nr_te
    Public Global_2_InputOrChannel_Nr_Shadow As IoC_Nr_te
    Public Global_3_Param_Handler As Param_Handler_te
    Public Global_3_Param_Handler_Shadow As Param_Handler_te
    Public Global_4_Index As Index_e = Index_e.e_Index_1
    Public Global_4_Index_Shadow As Index_e = Index_e.e_Index_1
    Public Global_5_Parameter_13 As OLD_RENBELIX_Parameter_13_te
    Public Global_5_Parameter_13_Shadow As OLD_RENBELIX_Parameter_13_te
    Public Global_6_Detailed_Parameter As Detailed_Parameter_te
    Public Global_6_Detailed_Parameter_Shadow As Detailed_Parameter_te
    Public Global_7_LinkBits As eChLinkBits
    Public Global_7_LinkBits_Shadow As eChLinkBits
    Public Global_7_LinkNr As Integer
    Public Global_In_LinkNr As Integer
    Public Global_In_LinkNr_Shadow As Integer
    Public Global_In_LinkBits As eChLinkBits = eChLinkBits.eChLinkBit________
    Public Global_In_LinkBits_Shadow As eChLinkBits
    Public Global_In_LinkNr_from As Integer
    Public Global_In_LinkNr_to As Integer

    Public Global_Ch_LinkNr As Integer
    Public Global_Ch_LinkNr_Shadow As Integer
    Public Global_Ch_LinkBits As eChLinkBits = eChLinkBits.eChLinkBit________
    Public Global_Ch_LinkBits_Shadow As eChLinkBits
    Public Global_Ch_LinkNr_from As Integer
    Public Global_Ch_LinkNr_to As Integer

    ''' <summary>
    ''' G_RemoteControlOn_F gates every single-device setter. G_OverRule_RCon_F lets exactly one
    ''' write through while remote control is off, because that write clears it.
    ''' </summary>
    Public G_RemoteControlOn_F As Boolean
    Public G_OverRule_RCon_F As Boolean
    Public G_SendRequest_ongoing_F As Boolean
    Public G_SendRequest As Boolean
    Public G_SoftUpdate_F As Boolean
    Public G_Do_not_Show_Values_F As Boolean
    Public G_SoftUpdate_F_Shadow As Boolean

    ''' <summary>
    ''' Names the staging slot. The setters index with the _shadow copy, which Sync2 and Sync_Group
    ''' point at the current detailed parameter.
    ''' </summary>
    Public G_Detailed_Parameter_SyncFlags As Detailed_Parameter_te
    Public G_Detailed_Parameter_SyncFlags_shadow As Detailed_Parameter_te
    Public G_Detailed_Parameter_SyncFlags_shadow_umgebogen As Detailed_Parameter_te
    ''' <summary>
    ''' Undo request: Sync1 sets it to eNext or eSame, and Sync2 hands it to AddPresetToUndo and
    ''' resets it to eNothing.
    ''' </summary>
    Public G_Make_Undo As A_Undo.eUndoPosition

    Public Timer1_Send_ongoing_F As Boolean
    Public ReadOrWriteAllInputsAndChannels_F As Boolean

    Public Last_Used_Command As Commands

    Public G_FxLink_ChA As Byte
    Public G_FxLink_ChB As Byte


    Private Const OutOffSet As Integer = 5 'Hardware -> Ch1 = 5 usw    
    Public Sync_ongoing_F As Boolean
    Public Sync1_ongoing_F As Boolean
    Public Sync2_ongoing_F As Boolean


    Public Sync2_f As Boolean
    ''' <summary>Fc and gain of an EQ go together in the slot e_In_EQ_Fc_Gain / e_Ch_EQ_Fc_Gain (Set_Global_Value_Single).</summary>
    Public G_EQ_Single_Fc_Gain As Boolean
    ''' <summary>Param_Limit (factory visible/locked limits) is applied (A_Factory_Param_Limit).</summary>
    Public G_Factory_Setting_Translation_F As Boolean
    Public G_Show_Values As Boolean
    ''' <summary>RENBELIX23 and single-input units get their fixed routing (Fill_InputRouting, Read_InputRouting).</summary>
    Public F_Fixes_Routing As Boolean

    ''' <summary>
    ''' Holds the input or channel number that the running Sync1 has claimed, plus the element and
    ''' detailed parameter it staged. Sync2 resets the number to e_IoC_Nr_nothing, which frees the
    ''' claim.
    ''' </summary>
    Private Initiate_IoC_Nr As IoC_Nr_te
    Private Initiate_Ele_Nr As Index_e
    Private Initiate_DPa_Nr As Detailed_Parameter_te
    Public FW_Update_ongoing As Boolean
    Public FW_Update_RENBELIXNr As Integer
    Public FW_Update_Model As RENBELIX_Model_Nr_e

    Private Sync_ongoing_cnt As Integer
    ''' <summary>
    ''' One mark per input and per channel number, with indices 0 to 8. Sync1 stores 1 for the
    ''' number it stages, so a larger number throws IndexOutOfRangeException.
    ''' </summary>
    Private SendInNr(8) As Byte
    Private SendChNr(8) As Byte

    ''' <summary>
    ''' Raised by the setters whenever they write a slot: the plain flag for Global_Values, the
    ''' _Group flag for Global_Values_Group.
    ''' </summary>
    Public something_to_send As Boolean
    Public something_to_send_Group As Boolean
    Private Courves_changed As Boolean
    Private Courves_changed_OnOff As Boolean
    Private Courves_changed_OnOff_Bank As Boolean

    Public In_Nr_changed As Integer
    Public Ch_Nr_changed As Integer
    Public In_Fi_OnOff_changed As Integer
    Public Ch_Fi_OnOff_changed As Integer
    Public In_Fi_OnOff_changed_Bank As Integer
    Public Ch_Fi_OnOff_changed_Bank As Integer


    ''' <summary>
    ''' On a device with the old link order, Konvert_LinkNr maps link number 0 to 3, 1 to 1, 2 to 0
    ''' and 3 to 2 by indexing this table.
    ''' </summary>
    Private LinkNr_Convert_Table As Integer() = {3, 1, 0, 2}

    ''' <summary>
    ''' Returns the link number in the order the master device expects. The number passes through
    ''' unchanged when the master's status has d_Bit_new_Link_Order, otherwise it is translated
    ''' through LinkNr_Convert_Table; for example, 2 gives 0.
    ''' </summary>
    Private Function Konvert_LinkNr(ByVal GlobalLinkNr As Integer) As Integer
        Dim RetVal As Integer = 0

        ' With no master RENBELIX (G_MasterRENBELIX of -1 or lower) the result is always 0. It is also 0 for
        ' numbers above 3 on a device using the old link order.
        If A_HID.G_MasterRENBELIX > -1 Then
            If A_HID.RENBELIX_Status(A_HID.G_MasterRENBELIX).d_Bit_new_Link_Order Then
                RetVal = GlobalLinkNr
            ElseIf GlobalLinkNr <= 3 Then
                RetVal = LinkNr_Convert_Table(GlobalLinkNr)
            Else
                Dim cc As Integer = 1
            End If
        End If
        Return RetVal
    End Function

    ''' <summary>
    ''' Stages one parameter change for a group into Global_Values_Group. Value is converted
    ''' according to the detailed parameter and passed to the _Group setters, which always write and
    ''' take handler and parameter from the shadows filled here.
    ''' </summary>
    Public Sub Sync_Group(ByVal Group_Nr As Integer, _
                       ByVal _3_Param_Handler As Param_Handler_te, _
                       ByVal _1_IoC As IoC_te, _
                       ByVal _2_IoC_Nr As IoC_Nr_te, _
                       ByVal _5_Parameter As OLD_RENBELIX_Parameter_13_te, _
                       ByVal _4_Index As Index_e, _
                       ByVal _6_Detailed_Parameter As Detailed_Parameter_te, _
                       ByVal Value As Object, _
                           ByVal _Group_Control_Base As Group_Control_Base)
        ' A set _Sync1_once_ marks the first change since the arm, so the group setup is flagged
        ' modified once. The flag is cleared at the end of every call, whether or not anything was
        ' staged.
        If _Sync1_once_ Then
            Set_G_Modified_Group_Setup(True, _Group_Control_Base)
        End If
        ' Nothing is staged while _Do_Not_Sync_ is set or group control is off.
        If Not _Do_Not_Sync_ And G_Group_Control_OnOff Then
            Global_0_Group_Nr = Group_Nr
            Global_1_InputOrChannel_Shadow = _1_IoC
            Global_2_InputOrChannel_Nr_Shadow = _2_IoC_Nr
            Global_3_Param_Handler_Shadow = _3_Param_Handler
            Global_4_Index_Shadow = _4_Index
            Global_5_Parameter_13_Shadow = _5_Parameter
            Global_6_Detailed_Parameter_Shadow = _6_Detailed_Parameter
            ' Both sync flags point at the detailed parameter, so the _Group setters write into
            ' Global_Values_Group at that index, which must lie within 0 to 50.
            G_Detailed_Parameter_SyncFlags = Global_6_Detailed_Parameter_Shadow
            G_Detailed_Parameter_SyncFlags_shadow = Global_6_Detailed_Parameter_Shadow
            If G_Group_Control_OnOff Then

                ' Value's real type depends on the parameter: a number or Boolean for plain
                ' values, and an S_Filter_Set for EQ Fc, gain and type and for HPF or LPF type. A
                ' parameter not listed here stages nothing but still raises
                ' something_to_send_Group.
                Select Case (_6_Detailed_Parameter)
                    Case Detailed_Parameter_te.e_In_Source
                        Set_Global_Value_Char_Group(CByte(Value))
                    Case Detailed_Parameter_te.e_In_EncVol_Volume
                        System.Diagnostics.Debug.WriteLine("Volume (e_In_EncVol_Volume): Group Nr: " & CStr(Global_0_Group_Nr) & _
                                                    " , IoC:" & CStr(_1_IoC) & _
                                                    " , IoC Nr:" & CStr(_2_IoC_Nr) & _
                                                    " , :")
                        Set_Global_Value_Single_Group(CSng(Value), 0, 0, 0)
                    Case Detailed_Parameter_te.e_In_EncVol_Volume_with_Link
                        System.Diagnostics.Debug.WriteLine("Volume (e_In_EncVol_Volume_with_Link): Group Nr: " & CStr(Global_0_Group_Nr) & _
                                                    " , IoC:" & CStr(_1_IoC) & _
                                                    " , IoC Nr:" & CStr(_2_IoC_Nr) & _
                                                    " , :")
                        Set_Global_Value_Single_Group(CSng(Value), 0, 0, 0)
                    Case Detailed_Parameter_te.e_Ch_Mute_OnOff
                        Set_Global_Value_Bool_Group(CBool(Value))
                        G_SoftUpdate_F = True
                    Case Detailed_Parameter_te.e_Ch_Gain
                        G_SoftUpdate_F = True
                        Courves_changed = True

                        ' Value arrives in tenths, so 35 is staged as 3.5.
                        Set_Global_Value_Single_Group(CSng(Value / 10), 0, 0, 0)

                    Case Detailed_Parameter_te.e_Ch_Phase
                        Set_Global_Value_Char_Group(CByte(Value))
                        G_SoftUpdate_F = True
                    Case Detailed_Parameter_te.e_Ch_Routing
                        Set_Global_Value_Short_Group(CUShort(Value))
                    Case Detailed_Parameter_te.e_In_EncVol_Mute_with_Link
                        Set_Global_Value_Bool_Group(CBool(Value))
                    Case Detailed_Parameter_te.e_Ch_Delay_OnOff
                        Set_Global_Value_Bool_Group(CBool(Value))
                    Case Detailed_Parameter_te.e_In_Delay_OnOff
                        Set_Global_Value_Bool_Group(CBool(Value))
                    Case Detailed_Parameter_te.e_In_Delay_ms, Detailed_Parameter_te.e_Ch_Delay_ms
                        Set_Global_Value_Single_Group(CSng(Value), 0, 0, 0)
                    Case Detailed_Parameter_te.e_Ch_HPF_Fc, Detailed_Parameter_te.e_Ch_LPF_Fc
                        Set_Global_Value_Single_Group(CSng(Value), 0, 0, 0)
                        G_SoftUpdate_F = True
                    Case Detailed_Parameter_te.e_In_EQ_Fc, Detailed_Parameter_te.e_In_EQ_Gain, Detailed_Parameter_te.e_Ch_EQ_Fc, Detailed_Parameter_te.e_Ch_EQ_Gain
                        Dim Filter_Set As S_Filter_Set
                        G_SoftUpdate_F = True
                        Filter_Set = CType(Value, S_Filter_Set)
                        ' Fc and gain of the filter always go together in the second and third
                        ' single arguments, with the first left at 0, whichever of the two
                        ' changed.
                        Set_Global_Value_Single_Group(0, CSng(Filter_Set.Fc____Single), CSng(Filter_Set.Gain__Single), 0)
                    Case Detailed_Parameter_te.e_In_EQ_Q, Detailed_Parameter_te.e_Ch_EQ_Q
                        Set_Global_Value_Single_Group(CSng(Value), 0, 0, 0)
                        G_SoftUpdate_F = True

                    Case Detailed_Parameter_te.e_Ch_HPF_Type, Detailed_Parameter_te.e_Ch_LPF_Type
                        Dim Filter_Set As S_Filter_Set
                        Filter_Set = CType(Value, S_Filter_Set)
                        ' Slope goes in the third single argument. The char setter runs after it,
                        ' so the slot ends with Type e_Char and the type index in MyChar.
                        Set_Global_Value_Single_Group(0, 0, CSng(Filter_Set.Slope__Index), 0)
                        Set_Global_Value_Char_Group(CByte(Filter_Set.Type___Index))

                    Case Detailed_Parameter_te.e_In_EQ_Type, Detailed_Parameter_te.e_Ch_EQ_Type
                        Dim Filter_Set As S_Filter_Set
                        Filter_Set = CType(Value, S_Filter_Set)
                        ' Fc, gain and Q are staged together with the type, so the device gets a
                        ' complete filter when the type changes; again the char setter runs last.
                        Set_Global_Value_Single_Group(0, CSng(Filter_Set.Fc____Single), CSng(Filter_Set.Gain__Single), CSng(Filter_Set.Q_____Single))
                        Set_Global_Value_Char_Group(CByte(Filter_Set.Type___Index))
                    Case Detailed_Parameter_te.e_In_EQ_OnOff, Detailed_Parameter_te.e_Ch_EQ_OnOff
                        Set_Global_Value_Bool_Group(CBool(Value))
                    Case Detailed_Parameter_te.e_Ch_HPF_Slope, Detailed_Parameter_te.e_Ch_LPF_Slope
                        Set_Global_Value_Single_Group(CSng(Value), 0, 0, 0)
                    Case Detailed_Parameter_te.e_Ch_Limiter_OnOff
                        Set_Global_Value_Bool_Group(CBool(Value))
                    Case Detailed_Parameter_te.e_Ch_Limiter_Threshold, Detailed_Parameter_te.e_Ch_Limiter_Attack, Detailed_Parameter_te.e_Ch_Limiter_Release, Detailed_Parameter_te.e_Ch_Limiter_Fc
                        Set_Global_Value_Single_Group(CSng(Value), 0, 0, 0)
                End Select

                something_to_send_Group = True
            End If
        End If
        _Sync1_once_ = False
    End Sub
    Public Sub Set_Do_Not_Sync_(ByVal state As Boolean)
        _Do_Not_Sync_ = state
    End Sub

    ''' <summary>
    ''' Stages a change for one device. When armed by _Sync1_once_ and not blocked by _Do_Not_Sync_,
    ''' it records which parameter of which input or channel changed, then calls Sync2, which reads
    ''' the value itself. Otherwise it only sets and clears the ongoing flags.
    ''' </summary>
    Public Sub Sync1(ByVal _3_Param_Handler As Param_Handler_te, _
                       ByVal _1_IoC As IoC_te, _
                       ByVal _2_IoC_Nr As IoC_Nr_te, _
                       ByVal _5_Parameter As OLD_RENBELIX_Parameter_13_te, _
                       ByVal _4_Index As Index_e, _
                       ByVal _6_Detailed_Parameter As Detailed_Parameter_te)


        If RC1.Debug_Write_FunctionNames Then System.Diagnostics.Debug.WriteLine("FUNCTION: Sync")

        If Sync_ongoing_F Then
            Dim cc As Integer = 1
        End If
        Dim aktInputNr As Integer = RC1.UC_Overview1.Mouse_ChNr
        Dim aktFilterNr As Integer = RC1.UC_Overview1.Mouse_FiNr
        ' Sync_ongoing_F and Sync1_ongoing_F stay True until the end of this call, including the
        ' time spent in Sync2.
        Sync_ongoing_F = True
        Sync1_ongoing_F = True
        If G_Timer1_ongoing_F Then
            Dim cc As Integer = 1
        End If
        If Sync2_ongoing_F Then
            Dim cc As Integer = 1
        End If

        If Not _Do_Not_Sync_ And _Sync1_once_ Then

            ' The link and view buttons are refreshed only when the side switches between input
            ' and channel.
            If Not Global_1_InputOrChannel = _1_IoC Then
                Global_1_InputOrChannel = _1_IoC
                RC1.HandleLinkAndViewButtons()
            End If
            ' A negative RENBELIX number falls back to the master RENBELIX. IIf evaluates both branches,
            ' which is harmless here because both are plain reads.
            Global_0_RENBELIX_Nr = IIf(Global_0_RENBELIX_Nr >= 0, Global_0_RENBELIX_Nr, A_HID.G_MasterRENBELIX)

            Global_2_InputOrChannel_Nr = _2_IoC_Nr
            If Initiate_DPa_Nr = _6_Detailed_Parameter Then
                Dim cc As Integer = 1
            End If
            ' The first caller claims the input or channel number in Initiate_IoC_Nr until Sync2
            ' releases it. A call for another number while the claim is held stages nothing new,
            ' yet Sync2 below still runs with the selectors already staged.
            If Initiate_IoC_Nr = IoC_Nr_te.e_IoC_Nr_nothing Or _
                Initiate_IoC_Nr = _2_IoC_Nr Then
                Global_1_InputOrChannel_Shadow = _1_IoC
                Global_2_InputOrChannel_Nr_Shadow = _2_IoC_Nr
                ' Only IoC and its number go to the shadows here. Handler, index, parameter and
                ' detailed parameter stay in the plain globals until Sync2 copies them.
                Global_3_Param_Handler = _3_Param_Handler
                Global_4_Index = _4_Index
                Global_5_Parameter_13 = _5_Parameter
                Global_6_Detailed_Parameter = _6_Detailed_Parameter

                Initiate_IoC_Nr = _2_IoC_Nr
                Initiate_Ele_Nr = _4_Index
                Initiate_DPa_Nr = _6_Detailed_Parameter

                G_Detailed_Parameter_SyncFlags = Global_6_Detailed_Parameter

                Select Case _1_IoC
                    Case IoC_te.e_In
                        ' Stores 1 for this input number. The mark is set for any input, but the
                        ' undo decision below only for the main input.
                        SendInNr(_2_IoC_Nr) = Convert.ToByte(False) + 1
                        If _2_IoC_Nr = G_Main_InNr Then
                            ' No undo decision is made while a graph mouse button is held, so a
                            ' drag keeps whatever G_Make_Undo already holds. For example, a first
                            ' gain change on channel 2 gives eNext, and later gain changes on
                            ' channel 2 give eSame.
                            If Not UC_Graph_Module.G_Mouse_Button_Pressed Then
                                ' A new undo position is requested when IoC, handler, parameter or
                                ' number differs from the last recorded change, and that change
                                ' becomes the new reference. A repeat of the same target reuses
                                ' the current position.
                                If Not _1_IoC = A_Undo.Undo_G_IoC Or Not _3_Param_Handler = A_Undo.Undo_GlobalS Or Not _5_Parameter = A_Undo.Undo_GlobalP Or Not _2_IoC_Nr = A_Undo.Undo_IoChNr Then
                                    G_Make_Undo = A_Undo.eUndoPosition.eNext
                                    A_Undo.Undo_GlobalS = _3_Param_Handler
                                    A_Undo.Undo_GlobalP = _5_Parameter
                                    A_Undo.Undo_IoChNr = _2_IoC_Nr
                                    A_Undo.Undo_G_IoC = _1_IoC
                                Else
                                    G_Make_Undo = A_Undo.eUndoPosition.eSame
                                End If
                            End If
                        End If

                    Case IoC_te.e_Ch
                        ' For channels, both the SendChNr mark and the undo decision require the
                        ' main channel.
                        If _2_IoC_Nr = G_Main_ChNr Then
                            SendChNr(_2_IoC_Nr) = Convert.ToByte(False) + 1
                            If Not UC_Graph_Module.G_Mouse_Button_Pressed Then
                                If Not _1_IoC = A_Undo.Undo_G_IoC Or Not _3_Param_Handler = A_Undo.Undo_GlobalS Or Not _5_Parameter = A_Undo.Undo_GlobalP Or Not _2_IoC_Nr = A_Undo.Undo_IoChNr Then
                                    G_Make_Undo = A_Undo.eUndoPosition.eNext
                                    A_Undo.Undo_GlobalS = _3_Param_Handler
                                    A_Undo.Undo_GlobalP = _5_Parameter
                                    A_Undo.Undo_IoChNr = _2_IoC_Nr
                                    A_Undo.Undo_G_IoC = _1_IoC
                                Else
                                    G_Make_Undo = A_Undo.eUndoPosition.eSame
                                End If
                            End If

                        End If

                End Select
            Else
                Dim cc As Integer = 1
            End If
            ' Clearing the arm before Sync2 means any Sync1 started from within Sync2's work finds
            ' it unarmed and stages nothing.
            _Sync1_once_ = False
            Sync2_f = True
            Sync2()

        End If
        Sync1_ongoing_F = False
        Sync_ongoing_F = False
    End Sub
    ''' <summary>
    ''' Second half of Sync1: copies the staged globals to the shadows the Timer1 senders read,
    ''' stages the new value (from Preset(0), the encoder values from the volume window) in
    ''' Global_Values, records the undo step and lets Sync3 redraw the curves.
    ''' </summary>
    Public Sub Sync2()
        Sync2_ongoing_F = True
        Global_3_Param_Handler_Shadow = Global_3_Param_Handler
        Global_4_Index_Shadow = Global_4_Index
        Global_5_Parameter_13_Shadow = Global_5_Parameter_13
        Global_6_Detailed_Parameter_Shadow = Global_6_Detailed_Parameter
        Global_7_LinkBits_Shadow = Global_7_LinkBits
        Global_In_LinkNr_Shadow = Global_In_LinkNr
        Global_Ch_LinkNr_Shadow = Global_Ch_LinkNr
        G_SoftUpdate_F_Shadow = G_SoftUpdate_F
        ' The setters below index Global_Values with this shadow, so it must be set before the
        ' Select.
        G_Detailed_Parameter_SyncFlags_shadow = Global_6_Detailed_Parameter
        ' Nr selects the input or channel in Preset(0) and must be a valid index of .In or .Ch for
        ' the parameter at hand.
        Dim Nr As Integer = Global_2_InputOrChannel_Nr
        With Preset(0)
            Select Case Global_6_Detailed_Parameter
                Case Detailed_Parameter_te.e_In_Mono_12_OnOff : Set_Global_Value_Bool(.Mono12)
                Case Detailed_Parameter_te.e_In_Mono_34_OnOff : Set_Global_Value_Bool(.Mono34)
                Case Detailed_Parameter_te.e_In_Mono_56_OnOff : Set_Global_Value_Bool(.Mono56)
                Case Detailed_Parameter_te.e_In_Mono_78_OnOff : Set_Global_Value_Bool(.Mono78)
                Case Detailed_Parameter_te.e_In_Source : Set_Global_Value_Char(.In(Nr).Input_Source)
                Case Detailed_Parameter_te.e_In_Delay_OnOff : Set_Global_Value_Bool(.In(Nr).Delay.Delay_OnOff)
                Case Detailed_Parameter_te.e_In_Delay_ms : Set_Global_Value_Single(.In(Nr).Delay.ms_Value)
                Case Detailed_Parameter_te.e_In_EQ_OnOff : Set_Global_Value_Bool(.In(Nr).EQ_Bank_OnOff)
                Case Detailed_Parameter_te.e_Ch_Routing : Set_Global_Value_Short(.Ch(Nr).Routing)
                Case Detailed_Parameter_te.e_Ch_Mute_OnOff : Set_Global_Value_Bool(.Ch(Nr).Channel_OnOff)
                Case Detailed_Parameter_te.e_Ch_Gain : Set_Global_Value_Single(.Ch(Nr).Channel__Gain)
                Case Detailed_Parameter_te.e_Ch_Phase : Set_Global_Value_Bool(.Ch(Nr).Channel_Phase)
                Case Detailed_Parameter_te.e_Ch_EQ_OnOff : Set_Global_Value_Bool(.Ch(Nr).EQ_Bank_OnOff)
                Case Detailed_Parameter_te.e_Ch_Limiter_OnOff : Set_Global_Value_Bool(.Ch(Nr).Limiter.Limiter_OnOff)
                Case Detailed_Parameter_te.e_Ch_Limiter_Threshold : Set_Global_Value_Single(.Ch(Nr).Limiter.Threshold__dB)
                Case Detailed_Parameter_te.e_Ch_Limiter_Attack : Set_Global_Value_Single(.Ch(Nr).Limiter.Attack_____ms)
                Case Detailed_Parameter_te.e_Ch_Limiter_Release : Set_Global_Value_Single(.Ch(Nr).Limiter.Release____ms)
                Case Detailed_Parameter_te.e_Ch_Limiter_Fc : Set_Global_Value_Single(.Ch(Nr).Limiter.CutOff_____Hz)
                Case Detailed_Parameter_te.e_Ch_Delay_OnOff : Set_Global_Value_Bool(.Ch(Nr).Delay.Delay_OnOff)
                Case Detailed_Parameter_te.e_Ch_Delay_ms : Set_Global_Value_Single(.Ch(Nr).Delay.ms_Value)
                ' The staged value is the negation of the master device's current
                ' Volume_Encoder_OnOff, so this parameter toggles it. G_MasterRENBELIX must be a
                ' valid index here.
                Case Detailed_Parameter_te.e_In_EncVol_OnOff : Set_Global_Value_Bool(Not RENBELIX_Status(G_MasterRENBELIX).Volume_Encoder_OnOff)
                Case Detailed_Parameter_te.e_In_EncVol_Volume : Set_Global_Value_Single(W_Volume.TB_Volume(Nr).My_dB)
                Case Detailed_Parameter_te.e_In_EncVol_Mute : Set_Global_Value_Bool(G_Mute_Checked)
                Case Detailed_Parameter_te.e_In_EncVol_Combine : Set_Global_Value_Char(W_Volume.Combine_Index)
                Case Detailed_Parameter_te.e_In_EncVol_toggle_MasterMute : Set_Global_Value_Bool(RC1.CB_std_MasterMute_Volume.Checked)
                ' The To ranges follow the numeric order of Detailed_Parameter_te, so adding a
                ' member inside one of these ranges changes what this case catches.
                Case Detailed_Parameter_te.e_In_EQ_Type To Detailed_Parameter_te.e_In_EQ_Q, Detailed_Parameter_te.e_Ch_HPF_Type To Detailed_Parameter_te.e_Ch_LPF_Fc,
                     Detailed_Parameter_te.e_Ch_EQ_Type To Detailed_Parameter_te.e_Ch_EQ_Q, Detailed_Parameter_te.e_Ch_HPF_OnOff, Detailed_Parameter_te.e_Ch_LPF_OnOff
                    ' Global_4_Index then picks the filter within the chosen array, which must
                    ' hold that index.
                    Dim FS() As S_Filter_Set = If(Global_1_InputOrChannel_Shadow = IoC_te.e_In, .In(Nr).Filter_Set, .Ch(Nr).Filter_Set)
                    With FS(Global_4_Index)
                        ' As in Sync_Group: type = singles plus the type as char, Fc/gain of an EQ together.
                        Select Case Global_6_Detailed_Parameter
                            Case Detailed_Parameter_te.e_In_EQ_Type, Detailed_Parameter_te.e_Ch_EQ_Type : Set_Global_Value_Single(0, .Fc____Single, .Gain__Single, .Q_____Single)
                            Case Detailed_Parameter_te.e_Ch_HPF_Type, Detailed_Parameter_te.e_Ch_LPF_Type : Set_Global_Value_Single(0, 0, .Slope__Index, 0)
                            Case Detailed_Parameter_te.e_In_EQ_Q, Detailed_Parameter_te.e_Ch_EQ_Q : Set_Global_Value_Single(.Q_____Single)
                            Case Detailed_Parameter_te.e_Ch_HPF_Fc, Detailed_Parameter_te.e_Ch_LPF_Fc : Set_Global_Value_Single(.Fc____Single)
                            Case Detailed_Parameter_te.e_Ch_HPF_Slope, Detailed_Parameter_te.e_Ch_LPF_Slope : Set_Global_Value_Single(.Slope__Index)
                            Case Detailed_Parameter_te.e_Ch_HPF_OnOff, Detailed_Parameter_te.e_Ch_LPF_OnOff : Set_Global_Value_Bool(.Filter_OnOff)
                            ' Parameters not matched above, such as EQ Fc or gain, land here and
                            ' stage Fc in the second and gain in the third single argument.
                            Case Else : Set_Global_Value_Single(0, .Fc____Single, .Gain__Single, 0)
                        End Select
                        Select Case Global_6_Detailed_Parameter
                            Case Detailed_Parameter_te.e_In_EQ_Type, Detailed_Parameter_te.e_Ch_EQ_Type, Detailed_Parameter_te.e_Ch_HPF_Type, Detailed_Parameter_te.e_Ch_LPF_Type
                                ' A filter that is switched off is staged with type Bypass instead
                                ' of its stored type index. The singles staged above still carry
                                ' its stored values.
                                Set_Global_Value_Char(IIf(.Filter_OnOff, .Type___Index, FilterType_Index_e.Bypass))
                        End Select
                    End With
            End Select
        End With
        ' Devices without the detailed-parameter bit (Timer1_Send_Element__OLD) get these in the channel filter block.
        Select Case Global_3_Param_Handler
            Case Param_Handler_te.e_Ch_Routing, Param_Handler_te.e_Ch_Mute, Param_Handler_te.e_Ch_Gain, Param_Handler_te.e_Ch_Phase, Param_Handler_te.e_Ch_HPF, Param_Handler_te.e_Ch_LPF
                ' Only the handler of the slot just filled is replaced; the value and flags staged
                ' above stay.
                Global_Values(Global_6_Detailed_Parameter).Param_Handler_13 = Param_Handler_te.e_Ch_Mute_Gain_Phase
        End Select
        If G_Make_Undo <> A_Undo.eUndoPosition.eNothing Then
            ' AddPresetToUndo receives eNext or eSame as decided in Sync1, and the request is
            ' reset so it is used only once.
            AddPresetToUndo(G_Make_Undo)
            G_Make_Undo = A_Undo.eUndoPosition.eNothing
        End If
        ' Volume changes neither mark the working preset modified nor flag the curves for redraw.
        If Global_3_Param_Handler <> Param_Handler_te.e_In_Volume Then
            WorkingPresetModified_F = True
            Courves_changed = True
        End If
        ' The next Sync1 may claim any input or channel again.
        Initiate_IoC_Nr = IoC_Nr_te.e_IoC_Nr_nothing
        Sync2_ongoing_F = False
        Sync2_f = False
    End Sub
    ''' <summary>
    ''' Stages a mute change for one encoder input without going through Sync1. It sets the
    ''' selectors by hand and uses G_OverRule_RCon_F to force the write even when remote control is
    ''' off. The Boolean lands in the e_In_EncVol_Mute slot, with RENBELIXNr selecting the device
    ''' and MuteNr the input.
    ''' </summary>
    Public Sub Set_Encoder_Mute(ByVal RENBELIXNr As Integer, ByVal MuteNr As Integer, ByVal Mute_OnOff As Boolean)

        G_OverRule_RCon_F = True
        G_Detailed_Parameter_SyncFlags_shadow = Detailed_Parameter_te.e_In_EncVol_Mute
        Global_0_RENBELIX_Nr = RENBELIXNr
        Global_1_InputOrChannel_Shadow = IoC_te.e_In
        Global_2_InputOrChannel_Nr_Shadow = MuteNr
        Global_3_Param_Handler = Param_Handler_te.e_In_Volume
        Global_5_Parameter_13 = OLD_RENBELIX_Parameter_13_te.eParamInVolume
        G_Do_not_Show_Values_F = False
        G_SoftUpdate_F = False
        ' The setter reads the plain Global_3 and Global_5 values set just above, so they must be
        ' assigned first.
        Set_Global_Value_Bool(Mute_OnOff)

        something_to_send = True
    End Sub
    ''' <summary>
    ''' Writes to the Global_Values slot named by G_Detailed_Parameter_SyncFlags_shadow only when
    ''' remote control is on or the one-shot override is set; the first write clears the override.
    ''' The Boolean is stored as a char, 1 for True and 0 for False, together with the plain
    ''' handler, the parameter and the soft-update and show flags current at call time.
    ''' </summary>
    Private Sub Set_Global_Value_Bool(ByVal MyBool As Boolean)

        If G_RemoteControlOn_F Or G_OverRule_RCon_F Then
            G_OverRule_RCon_F = False


            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Type = Global_Values_e.e_Char
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).MyChar = Convert.ToByte(MyBool)

            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Param_Handler_13 = Global_3_Param_Handler
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).SoftUpdate_F = G_SoftUpdate_F

            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Do_not_Show_Values_F = G_Do_not_Show_Values_F
            something_to_send = True

        End If

    End Sub
    ''' <summary>
    ''' Group twin of Set_Global_Value_Bool: it writes unconditionally, to Global_Values_Group, and
    ''' takes handler and parameter from the _Shadow globals that Sync_Group filled.
    ''' </summary>
    Private Sub Set_Global_Value_Bool_Group(ByVal MyBool As Boolean)


        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Type = Global_Values_e.e_Char
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).MyChar = Convert.ToByte(MyBool)

        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Param_Handler_13 = Global_3_Param_Handler_Shadow
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13_Shadow
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).SoftUpdate_F = G_SoftUpdate_F

        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Do_not_Show_Values_F = G_Do_not_Show_Values_F
        something_to_send_Group = True


    End Sub
    ''' <summary>
    ''' Same gate and one-shot override as Set_Global_Value_Bool, storing MyChar unchanged.
    ''' </summary>
    Private Sub Set_Global_Value_Char(ByVal MyChar As Byte)

        If G_RemoteControlOn_F Or G_OverRule_RCon_F Then
            G_OverRule_RCon_F = False


            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Type = Global_Values_e.e_Char
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).MyChar = MyChar

            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Param_Handler_13 = Global_3_Param_Handler
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).SoftUpdate_F = G_SoftUpdate_F

            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Do_not_Show_Values_F = G_Do_not_Show_Values_F
            something_to_send = True

        End If

    End Sub
    ''' <summary>
    ''' Unconditional group write of a char, reading handler and parameter from the shadows.
    ''' </summary>
    Private Sub Set_Global_Value_Char_Group(ByVal MyChar As Byte)

        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Type = Global_Values_e.e_Char
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).MyChar = MyChar

        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Param_Handler_13 = Global_3_Param_Handler_Shadow
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13_Shadow
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).SoftUpdate_F = G_SoftUpdate_F

        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Do_not_Show_Values_F = G_Do_not_Show_Values_F
        something_to_send_Group = True


    End Sub
    ''' <summary>
    ''' Same gate and one-shot override as the other single-device setters. It records Type e_Short
    ''' with the value in MyShort, which Sync2 uses for channel routing.
    ''' </summary>
    Private Sub Set_Global_Value_Short(ByVal MyShort As UShort)

        If G_RemoteControlOn_F Or G_OverRule_RCon_F Then
            G_OverRule_RCon_F = False


            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Type = Global_Values_e.e_Short
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).MyShort = MyShort

            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Param_Handler_13 = Global_3_Param_Handler
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13
            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).SoftUpdate_F = G_SoftUpdate_F

            Global_Values(G_Detailed_Parameter_SyncFlags_shadow).Do_not_Show_Values_F = G_Do_not_Show_Values_F
            something_to_send = True

        End If

    End Sub
    ''' <summary>
    ''' Unconditional group write of a UShort, as used by Sync_Group for channel routing.
    ''' </summary>
    Private Sub Set_Global_Value_Short_Group(ByVal MyShort As UShort)


        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Type = Global_Values_e.e_Short
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).MyShort = MyShort

        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Param_Handler_13 = Global_3_Param_Handler_Shadow
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13_Shadow
        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).SoftUpdate_F = G_SoftUpdate_F

        Global_Values_Group(G_Detailed_Parameter_SyncFlags_shadow).Do_not_Show_Values_F = G_Do_not_Show_Values_F
        something_to_send_Group = True

    End Sub

    ''' <summary>
    ''' Staging slots, 51 in each array (indices 0 to 50), indexed by detailed parameter.
    ''' Global_Values holds single-device changes and Global_Values_Group holds group changes.
    ''' </summary>
    Public Global_Values(50) As Global_Value_ts
    Public Global_Values_Group(50) As Global_Value_ts


    ''' <summary>
    ''' Index 0 of both name lists is "nothing", so real entries start at 1.
    ''' </summary>
    Public s_FPT As String() = New String() {"nothing", "Fc", "Gain", "Q", "Type", "Channel_Gain"}
    Public s_Filter_Name As String() = New String() {"nothing", "EQ1", "EQ2", "EQ3", "EQ4", "EQ5", "LPF", "HPF"}

    ''' <summary>
    ''' Parameter names, each padded with spaces to the same width.
    ''' </summary>
    Public Detailed_Parameter_str As String() = { _
    "e_Detailed_Param_Nothing             ", _
    "e_In_Mono_12_OnOff                   ", _
    "e_In_Mono_34_OnOff                   ", _
    "e_In_Mono_56_OnOff                   ", _
    "e_In_Mono_78_OnOff                   ", _
    "e_In_Delay_OnOff                     ", _
    "e_In_Delay_ms                        ", _
    "e_In_EQ_OnOff                        ", _
    "e_In_EQ_Type                         ", _
    "e_In_EQ_Fc                           ", _
    "e_In_EQ_Gain                         ", _
    "e_In_EQ_Q                            ", _
    "e_Ch_Routing                         ", _
    "e_Ch_Mute_OnOff                      ", _
    "e_Ch_Gain                            ", _
    "e_Ch_Phase                           ", _
    "e_Ch_HPF_Type                        ", _
    "e_Ch_HPF_Slope                       ", _
    "e_Ch_HPF_Fc                          ", _
    "e_Ch_LPF_Type                        ", _
    "e_Ch_LPF_Slope                       ", _
    "e_Ch_LPF_Fc                          ", _
    "e_Ch_EQ_OnOff                        ", _
    "e_Ch_EQ_Type                         ", _
    "e_Ch_EQ_Fc                           ", _
    "e_Ch_EQ_Gain                         ", _
    "e_Ch_EQ_Q                            ", _
    "e_Ch_Limiter_OnOff                   ", _
    "e_Ch_Limiter_Threshold               ", _
    "e_Ch_Limiter_Attack                  ", _
    "e_Ch_Limiter_Release                 ", _
    "e_Ch_Limiter_Fc                      ", _
    "e_Ch_Delay_OnOff                     ", _
    "e_Ch_Delay_ms                        ", _
    "e_In_Flex_Delay_ms                   ", _
    "e_Ch_Flex_Delay_ms                   ", _
    "e_In_Factory_Delay                   ", _
    "e_In_EQ_Fc_Gain                      ", _
    "e_Ch_EQ_Fc_Gain                      ", _
    "max_Detailed_Parameter               "}

    Public G_NrOf_UserPresets As Integer

    Public Generator_Commands_from_Timer As Generator_Commands_e

    Private MyCnt As Integer

    Public Const xd_pos_IoC_te As Integer = 0
    Public Const xd_pos_IOC_Nr_te As Integer = 4
    Public Const xd_pos_Param_Handler_te As Integer = 8
    Public Const xd_pos_Fast_Transfer_te As Integer = 15
    Public Const xd_pos_Index_te As Integer = 16
    Public Const xd_pos_InVisible As Integer = 22
    Public Const xd_pos_IsLocked As Integer = 23
    Public Const xd_pos_Detailed_Parameter_te As Integer = 24

    Public ChartVar_FilterNrLast As Integer

    Public Preset_Parameter As Preset_Parameter_ts
    ''' <summary>
    ''' One-shot arm for Sync1: Sync1 works only while it is True and clears it when it does.
    ''' Sync_Group uses it to flag the group setup modified and clears it on every call, while Sync1
    ''' leaves it armed when _Do_Not_Sync_ is True.
    ''' </summary>
    Public _Sync1_once_ As Boolean

End Module
