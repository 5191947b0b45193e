Option Explicit On

Imports System.ComponentModel

Public Class Group_Setup_Filter
    Inherits Group_Control_Base

    Const Vorgabe = "1234567890"
    ''' <summary>
    ''' Bit flags: HPF is bit 0, LPF bit 1 and EQ bit 2, so the combined members are ORs of them
    ''' (HPF_LPF = 1 Or 2 = 3, HPF_LPF_EQ = 1 Or 2 Or 4 = 7). The code tests single parts with
    ''' (P_Filter_Arrangement And flag) &gt; 0, but its Select Case blocks match only the exact
    ''' values 1, 2, 3, 4 and 7.
    ''' </summary>
    Enum Filter_Arrangement_e
        HPF = 1
        LPF = 2
        EQ = 4
        HPF_LPF = 3
        HPF_LPF_EQ = 7
    End Enum

    ''' <summary>
    ''' With Draw_Graph, Draw_Graph redraws the curves and then updates the Fc text of the filter
    ''' named by FiNr; with FiNr_Changed it skips the redraw and does only the text update.
    ''' </summary>
    Enum Group_Filter_Command_e
        Draw_Graph = 1
        FiNr_Changed = 2
    End Enum

    ''' <summary>
    ''' Order used by the view button: Both, then Graph_Frequency (only without EQ) or Graph_only,
    ''' then Control_Only, then Both again. Size_Changed derives heights, visibility and minimum
    ''' height from the current value.
    ''' </summary>
    Enum View_e
        Both
        Graph_only
        Graph_Frequency
        Control_Only
    End Enum

    ''' <summary>
    ''' Created in Me_Load only when the arrangement has the HPF bit and left Nothing otherwise,
    ''' which is why most uses check IsNothing first.
    ''' </summary>
    Private WithEvents _UC_Group_HPF As UserC_Filter

    ''' <summary>
    ''' Created in Me_Load only when the arrangement has the LPF bit, otherwise Nothing.
    ''' </summary>
    Private WithEvents _UC_Group_LPF As UserC_Filter

    ''' <summary>
    ''' Created only when the EQ bit is set; it is built with 7 bands for an input and 5 for a
    ''' channel.
    ''' </summary>
    Private WithEvents _UC_EQ_Bank As UserC_PEQ_Bank

    ''' <summary>
    ''' Point at slot 7 and slot 6 of L_AoA's first channel EQ filter array, so the controls edit
    ''' the same objects the graph draws from.
    ''' </summary>
    Public P_Class_Single_Filter_HPF As Class_Single_Filter
    Public P_Class_Single_Filter_LPF As Class_Single_Filter

    ''' <summary>
    ''' Indexed by filter slot 0 to 7; slot 0 is never filled here. Slots 6 and 7 get the LPF and
    ''' HPF objects, and an EQ bank's band objects fill 1 to 5 (channel) or 1 to 7 (input). The
    ''' store, load and fill loops skip entries left Nothing.
    ''' </summary>
    Public P_Class_Single_Filter_PEQ(7) As Class_Single_Filter
    ''' <summary>
    ''' The input EQ array or the channel EQ filter array taken from L_AoA, depending on IoC;
    ''' Nothing unless the EQ bit is set.
    ''' </summary>
    Public P_Class_PEQ_Bank As Class_PEQ_Bank
    Public P_UserC_Graph As UserC_Graph

    ''' <summary>
    ''' Me_Load reads this to decide which controls to create and which header, minimum sizes and
    ''' Setup_ID to use, so it has to be set before loading.
    ''' </summary>
    Public P_Filter_Arrangement As Filter_Arrangement_e

    Public Size_before_Load As Integer = 20


    ''' <summary>
    ''' Stored presets, indexed by preset number 0 to C_Max_Nr_of_Presets, and for the filter arrays
    ''' first by filter slot 0 to 7. Me_Load seeds columns 1 to C_Max_Nr_of_Presets from the
    ''' defaults and leaves column 0 untouched; Fill_Presete reads the live filter objects instead
    ''' when PNr is 0.
    ''' </summary>
    Public Preset__Bank___OnOff(W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Boolean
    Public Preset__Filter_OnOff(7, W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Boolean
    Public Preset__Filter_Type_(7, W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As A_FilterRoutines.FilterType_Index_e
    Public Preset__Filter_Slope(7, W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As A_FilterRoutines.Slope_Index_e
    Public Preset__Filter_Fc___(7, W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single
    Public Preset__Filter_Gain_(7, W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single
    Public Preset__Filter_Q____(7, W_Group_Control_Funktionen.C_Max_Nr_of_Presets) As Single

    ''' <summary>
    ''' Set in Me_Load: an input group counts one input and a channel group two channels, the other
    ''' count staying 0. Both counts go to the HPF and LPF default routines and into L_xxx_Preset.
    ''' </summary>
    Private L_NrofIn As Integer
    Private L_NrofCh As Integer

    Private L_Parameters_Changed_F As Boolean
    ''' <summary>
    ''' Slot being set up in Me_Load: 7 while the HPF is built, then 6 for the LPF.
    ''' </summary>
    Private L_FiNr As Integer

    ''' <summary>
    ''' Holds the arrays, filter objects and graph that the curve routines draw from. Me_Load
    ''' creates it, and Draw_Graph, the mouse highlight and the scale buttons reach the graph
    ''' through it.
    ''' </summary>
    Private L_AoA As Array_of_Arrays_C

    ''' <summary>
    ''' Slot currently highlighted in the graph; MouseLeave sets it to -1, and it starts at 0.
    ''' </summary>
    Private L_Mouse_Enter_FiNr As Integer
    ''' <summary>
    ''' True only while B_View_MouseClick calls Size_Changed. It tells the layout to keep the graph
    ''' height and resize the panel around it, instead of fitting the graph into the given panel
    ''' height.
    ''' </summary>
    Private L_View_changed As Boolean

    ''' <summary>
    ''' Indexed by the numeric value of P_Filter_Arrangement, so entry 3 is "HPF / LPF" and entry 7
    ''' "HPF / LPF / EQ"; indexes 0, 5 and 6 match no arrangement member and stay empty.
    ''' </summary>
    Private L_Header_Text() As String = {"", "HPF", "LPF", "HPF / LPF", "EQ", "", "", "HPF / LPF / EQ"}
    ''' <summary>
    ''' Set by the load, clear and copy preset commands while they change many values, so any
    ''' Draw_Graph call in between returns at once; each command then draws once at the end.
    ''' </summary>
    Private Do_not_draw_Graph As Boolean

    ''' <summary>
    ''' Highlights a filter in the graph when the pointer enters its control. FiNr arrives as Object
    ''' and is compared and stored as a slot number, and a repeated enter for the slot already
    ''' highlighted does nothing.
    ''' </summary>
    Public Sub MouseEnter(FiNr As Object)
        If L_Mouse_Enter_FiNr <> FiNr Then
            L_Mouse_Enter_FiNr = FiNr
            L_AoA.Graph.Set_FilterEQ_Nr(FiNr)
            L_AoA.Graph.Set_EQ_Line_and_Lable_Attributes(FiNr, UserC_Graph.IsSelected_e.is_nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clears the highlight only when FiNr is the slot that entered last, so a leave reported late
    ''' for another control cannot remove a newer highlight; -1 then marks no selection.
    ''' </summary>
    Public Sub MouseLeave(FiNr As Object)
        If L_Mouse_Enter_FiNr = FiNr Then
            L_AoA.Graph.Clear_FilterEQ_Nr(FiNr)
            L_Mouse_Enter_FiNr = -1
            L_AoA.Graph.Set_EQ_Line_and_Lable_Attributes(-1, UserC_Graph.IsSelected_e.is_nothing)
        End If
    End Sub

    ''' <summary>
    ''' Maps the HPF control to slot 7 and the LPF control to slot 6, the slots Me_Load gives these
    ''' filters.
    ''' </summary>
    Private Sub UC_MouseEnter(sender As Object, e As EventArgs) Handles _UC_Group_HPF.MouseEnter, _UC_Group_LPF.MouseEnter
        If sender Is _UC_Group_HPF Then
            MouseEnter(7)
        ElseIf sender Is _UC_Group_LPF Then
            MouseEnter(6)
        End If
    End Sub

    Private Sub UC_MouseLeave(sender As Object, e As EventArgs) Handles _UC_Group_HPF.MouseLeave, _UC_Group_LPF.MouseLeave
    End Sub

    ''' <summary>
    ''' Draw_Graph calls this after every redraw; here it only passes the call on to the base class.
    ''' </summary>
    Public Overrides Sub Invalidate_CRCs()

        MyBase.Invalidate_CRCs()

        Exit Sub

    End Sub


    ''' <summary>
    ''' Writes this group's filter settings into the RENBELIX preset of group preset PNr, for input
    ''' or channel IoCNr depending on IoC. With PNr 0 the values come from the live filter objects,
    ''' otherwise from column PNr of the Preset__ arrays. For example, with PNr 2 and an HPF
    ''' present, .Ch(IoCNr).Filter_Set(7).Fc____Single receives Preset__Filter_Fc___(7, 2), and the
    ''' other five fields come from the same column.
    ''' </summary>
    Public Overrides Sub Fill_Presete(RENBELIX_List_Nr As Integer, PNr As Integer, IoCNr As A_Communication.IoC_Nr_te)
        ' The With block targets the entry of this list in group preset PNr, so .In and .Ch below
        ' address that entry's input and channel sets.
        With W_Group_Control_Presets.G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr)

            Dim P1_Set_Filter As Boolean = True

            Dim i_OnOff As Boolean
            Dim i_Slope As A_FilterRoutines.Slope_Index_e
            Dim i_Type As A_FilterRoutines.FilterType_Index_e
            Dim i_Fc As Single
            Dim i_Gain As Single
            Dim i_Q As Single

            ' Adds a trace line naming group, list and IoC when with_message is set.
            If with_message Then debug_string &= ", InCh Filter: Group: " & CStr(Group_Nr) & ", " & W_Group_Setup_Funktionen.RENBELIX_List_Name(RENBELIX_List_Nr) & ", IoC: " & CStr(IoCNr) & vbCrLf

            print_debug_string = True

            Select Case IoC
                Case A_Communication.IoC_te.e_In

                Case A_Communication.IoC_te.e_Ch

            End Select


            ' The bank on/off is written only for arrangements with the EQ bit, and it always
            ' comes from the live bank, including when PNr is not 0.
            If (P_Filter_Arrangement And Filter_Arrangement_e.EQ) > 0 Then

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        .In(IoCNr).EQ_Bank_OnOff = Me.P_Class_PEQ_Bank.EQ_Bank_OnOff
                    Case A_Communication.IoC_te.e_Ch
                        .Ch(IoCNr).EQ_Bank_OnOff = Me.P_Class_PEQ_Bank.EQ_Bank_OnOff
                End Select

                P1_Set_Filter = Me.P_Class_PEQ_Bank.EQ_Bank_OnOff

                If with_message And Me.P_Class_PEQ_Bank.EQ_Bank_OnOff Then
                    debug_string = debug_string & " -> Filter Bank: On/Off: " & CStr(Me.P_Class_PEQ_Bank.EQ_Bank_OnOff) & vbCrLf
                End If

            End If

            ' Slots whose filter object is Nothing are skipped, so a plain HPF group writes only
            ' slot 7 and a channel EQ writes only 1 to 5.
            For i = 1 To 7

                If Not IsNothing(P_Class_Single_Filter_PEQ(i)) Then

                    ' IIf evaluates both arguments, so the Preset__ arrays are read at column PNr
                    ' even when PNr is 0, and PNr must lie within 0 to C_Max_Nr_of_Presets. The
                    ' Object result is converted back to the variable's type on assignment.
                    i_OnOff = IIf(PNr = 0, P_Class_Single_Filter_PEQ(i).Filter_OnOff, Preset__Filter_OnOff(i, PNr))
                    i_Type = IIf(PNr = 0, P_Class_Single_Filter_PEQ(i).Type___Index, Preset__Filter_Type_(i, PNr))
                    i_Slope = IIf(PNr = 0, P_Class_Single_Filter_PEQ(i).Slope__Index, Preset__Filter_Slope(i, PNr))
                    i_Fc = IIf(PNr = 0, P_Class_Single_Filter_PEQ(i).Fc____Single, Preset__Filter_Fc___(i, PNr))
                    i_Gain = IIf(PNr = 0, P_Class_Single_Filter_PEQ(i).Gain__Single, Preset__Filter_Gain_(i, PNr))
                    i_Q = IIf(PNr = 0, P_Class_Single_Filter_PEQ(i).Q_____Single, Preset__Filter_Q____(i, PNr))

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            .In(IoCNr).Filter_Set(i).Filter_OnOff = i_OnOff
                            .In(IoCNr).Filter_Set(i).Type___Index = i_Type
                            .In(IoCNr).Filter_Set(i).Slope__Index = i_Slope
                            .In(IoCNr).Filter_Set(i).Fc____Single = i_Fc
                            .In(IoCNr).Filter_Set(i).Gain__Single = i_Gain
                            .In(IoCNr).Filter_Set(i).Q_____Single = i_Q
                        Case A_Communication.IoC_te.e_Ch
                            .Ch(IoCNr).Filter_Set(i).Filter_OnOff = i_OnOff
                            .Ch(IoCNr).Filter_Set(i).Type___Index = i_Type
                            .Ch(IoCNr).Filter_Set(i).Slope__Index = i_Slope
                            .Ch(IoCNr).Filter_Set(i).Fc____Single = i_Fc
                            .Ch(IoCNr).Filter_Set(i).Gain__Single = i_Gain
                            .Ch(IoCNr).Filter_Set(i).Q_____Single = i_Q
                    End Select

                    ' Only enabled filters are traced.
                    If with_message And i_OnOff Then
                        debug_string &= "    FiNr: " & CStr(i) & ", Filter: On/Off: " &
                            CStr(i_OnOff) &
                            ", Name: " & P_Class_Single_Filter_PEQ(i).Type____Name &
                            ", FC: " & CStr(i_Fc) & vbCrLf
                    End If

                End If
            Next

        End With
        Exit Sub

    End Sub

    ''' <summary>
    ''' Acts on the global G_Controls_Command after the base class has handled it. Preset numbers
    ''' come from the W_Group_Control_Presets globals: the active preset, the preset to clear, or
    ''' the source and target of a copy.
    ''' </summary>
    Public Overrides Sub Execute_Controls_Command()

        MyBase.Execute_Controls_Command()

        Select Case W_Group_Control_Funktionen.G_Controls_Command

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_fill_Preset_0
                Exit Sub

            ' Copies the live bank state and every existing filter object into column
            ' G_Group_Setup_Preset_Nr, then reports the change through Parameter_Changed.
            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Store_Preset

                If Not IsNothing(P_Class_PEQ_Bank) Then
                    Preset__Bank___OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_PEQ_Bank.EQ_Bank_OnOff
                End If

                For i = 1 To 7
                    If Not IsNothing(P_Class_Single_Filter_PEQ(i)) Then

                        Preset__Filter_OnOff(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Single_Filter_PEQ(i).Filter_OnOff
                        Preset__Filter_Type_(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Single_Filter_PEQ(i).Type___Index
                        Preset__Filter_Slope(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Single_Filter_PEQ(i).Slope__Index
                        Preset__Filter_Fc___(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Single_Filter_PEQ(i).Fc____Single
                        Preset__Filter_Gain_(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Single_Filter_PEQ(i).Gain__Single
                        Preset__Filter_Q____(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr) = P_Class_Single_Filter_PEQ(i).Q_____Single

                    End If
                Next

                Parameter_Changed()

                Exit Sub

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Load_Preset
                ' Preset 0 is never loaded; only numbered presets overwrite the live filters.
                If W_Group_Control_Presets.G_Group_Setup_Preset_Nr > 0 Then

                    ' Drawing stays off while the six properties of each filter are set. The
                    ' refreshes below make the controls show the new values, and one full redraw
                    ' follows.
                    Do_not_draw_Graph = True

                    If Not IsNothing(P_Class_PEQ_Bank) Then
                        P_Class_PEQ_Bank.EQ_Bank_OnOff = Preset__Bank___OnOff(W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                    End If

                    For i = 1 To 7

                        If Not IsNothing(P_Class_Single_Filter_PEQ(i)) Then

                            P_Class_Single_Filter_PEQ(i).Filter_OnOff = Preset__Filter_OnOff(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Type___Index = Preset__Filter_Type_(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Slope__Index = Preset__Filter_Slope(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Fc____Single = Preset__Filter_Fc___(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Gain__Single = Preset__Filter_Gain_(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Q_____Single = Preset__Filter_Q____(i, W_Group_Control_Presets.G_Group_Setup_Preset_Nr)

                        End If

                    Next

                    If Not IsNothing(_UC_Group_HPF) Then
                        _UC_Group_HPF.Refresh_Elements()
                    End If

                    If Not IsNothing(_UC_Group_LPF) Then
                        _UC_Group_LPF.Refresh_Elements()
                    End If

                    If Not IsNothing(_UC_EQ_Bank) Then
                        _UC_EQ_Bank.Refresh_Elements()
                    End If

                    Do_not_draw_Graph = False

                    ' FiNr 255 asks Draw_Graph for every filter slot of the arrangement.
                    Draw_Graph(Group_Filter_Command_e.Draw_Graph, 255)

                End If
                Exit Sub

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Group_Setup_Visible

                Visible = True
                Exit Sub

            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_Group_Setup_Konflikt


                Exit Sub

            ' Writes defaults into column G_Clear_Preset_Nr: HPF slot 7 Butterworth 18 dB at 100
            ' Hz and LPF slot 6 Butterworth 18 dB at 3000 Hz, each on with gain 0 and Q 1. EQ
            ' bands are switched off as bells with gain 0 and Q 1. When the cleared preset is the
            ' active one, the live filters are reset to the same values.
            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_clear_Preset
                Do_not_draw_Graph = True

                If (P_Filter_Arrangement And Filter_Arrangement_e.HPF) > 0 Then

                    Preset__Filter_OnOff(7, W_Group_Control_Presets.G_Clear_Preset_Nr) = True
                    Preset__Filter_Type_(7, W_Group_Control_Presets.G_Clear_Preset_Nr) = A_FilterRoutines.FilterType_Index_e.Butterworth
                    Preset__Filter_Slope(7, W_Group_Control_Presets.G_Clear_Preset_Nr) = A_FilterRoutines.Slope_Index_e.e_18dB
                    Preset__Filter_Fc___(7, W_Group_Control_Presets.G_Clear_Preset_Nr) = 100
                    Preset__Filter_Gain_(7, W_Group_Control_Presets.G_Clear_Preset_Nr) = 0
                    Preset__Filter_Q____(7, W_Group_Control_Presets.G_Clear_Preset_Nr) = 1

                    ' For the active preset the defaults also go into L_xxx_Preset and are pushed
                    ' into L_AoA, where the live filter object comes from, before the control is
                    ' refreshed. On and 100 Hz repeat what Me_Load sets.
                    If W_Group_Control_Presets.G_Clear_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then

                        A_Seuerelemente.Ch_HPF_Default(L_xxx_Preset, L_NrofIn, L_NrofCh, 1)

                        L_xxx_Preset.Ch(1).Filter_Set(7).Filter_OnOff = True
                        L_xxx_Preset.Ch(1).Filter_Set(7).Fc____Single = 100

                        A_Seuerelemente.Ch_Single_EQFilter_Preset_to_Array(L_AoA, L_xxx_Preset, 1, 7)
                        _UC_Group_HPF.Refresh_Elements()

                    End If

                End If

                If (P_Filter_Arrangement And Filter_Arrangement_e.LPF) > 0 Then

                    Preset__Filter_OnOff(6, W_Group_Control_Presets.G_Clear_Preset_Nr) = True
                    Preset__Filter_Type_(6, W_Group_Control_Presets.G_Clear_Preset_Nr) = A_FilterRoutines.FilterType_Index_e.Butterworth
                    Preset__Filter_Slope(6, W_Group_Control_Presets.G_Clear_Preset_Nr) = A_FilterRoutines.Slope_Index_e.e_18dB
                    Preset__Filter_Fc___(6, W_Group_Control_Presets.G_Clear_Preset_Nr) = 3000
                    Preset__Filter_Gain_(6, W_Group_Control_Presets.G_Clear_Preset_Nr) = 0
                    Preset__Filter_Q____(6, W_Group_Control_Presets.G_Clear_Preset_Nr) = 1

                    If W_Group_Control_Presets.G_Clear_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then

                        A_Seuerelemente.Ch_LPF_Default(L_xxx_Preset, L_NrofIn, L_NrofCh, 1)

                        L_xxx_Preset.Ch(1).Filter_Set(6).Filter_OnOff = True
                        L_xxx_Preset.Ch(1).Filter_Set(6).Fc____Single = 3000

                        A_Seuerelemente.Ch_Single_EQFilter_Preset_to_Array(L_AoA, L_xxx_Preset, 1, 6)
                        _UC_Group_LPF.Refresh_Elements()

                    End If

                End If


                ' Bands 1 to 7 for an input or 1 to 5 for a channel. Band i takes entry i - 1 of
                ' the default frequency table, so band 1 uses entry 0. The slope entries of the
                ' cleared column are left as they were.
                If (P_Filter_Arrangement And Filter_Arrangement_e.EQ) > 0 Then

                    Dim i_Filter_Set() As A_FilterRoutines.S_Filter_Set
                    Dim i_MaxFilterIndex As Integer

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            i_Filter_Set = L_xxx_Preset.In(1).Filter_Set
                            i_MaxFilterIndex = 7
                        Case A_Communication.IoC_te.e_Ch
                            i_Filter_Set = L_xxx_Preset.Ch(1).Filter_Set
                            i_MaxFilterIndex = 5
                    End Select

                    Preset__Bank___OnOff(W_Group_Control_Presets.G_Clear_Preset_Nr) = True

                    For i = 1 To i_MaxFilterIndex

                        Dim i_Fc As Single

                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                i_Fc = A_Seuerelemente.Default_Fc_InEQ(i - 1)
                            Case A_Communication.IoC_te.e_Ch
                                i_Fc = A_Seuerelemente.Default_Fc_ChEQ(i - 1)
                        End Select

                        Preset__Filter_OnOff(i, W_Group_Control_Presets.G_Clear_Preset_Nr) = False
                        Preset__Filter_Type_(i, W_Group_Control_Presets.G_Clear_Preset_Nr) = A_FilterRoutines.FilterType_Index_e.Bell
                        Preset__Filter_Fc___(i, W_Group_Control_Presets.G_Clear_Preset_Nr) = i_Fc
                        Preset__Filter_Gain_(i, W_Group_Control_Presets.G_Clear_Preset_Nr) = 0
                        Preset__Filter_Q____(i, W_Group_Control_Presets.G_Clear_Preset_Nr) = 1
                    Next


                    ' For the active preset the defaults routine rewrites L_xxx_Preset, and the
                    ' bank is switched on both there and in the live bank. The values are then
                    ' pushed into L_AoA before the EQ control is refreshed.
                    If W_Group_Control_Presets.G_Clear_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then
                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                A_Seuerelemente.In_EQ_Default(L_xxx_Preset, 1)
                            Case A_Communication.IoC_te.e_Ch
                                A_Seuerelemente.Ch_EQ_Default(L_xxx_Preset, 1)
                        End Select
                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                L_xxx_Preset.In(1).EQ_Bank_OnOff = True
                            Case A_Communication.IoC_te.e_Ch
                                L_xxx_Preset.Ch(1).EQ_Bank_OnOff = True
                        End Select
                        P_Class_PEQ_Bank.EQ_Bank_OnOff = True

                        Select Case IoC
                            Case A_Communication.IoC_te.e_In
                                A_Seuerelemente.In_EQ_Preset_to_Array(L_AoA, L_xxx_Preset, 1)
                            Case A_Communication.IoC_te.e_Ch
                                A_Seuerelemente.Ch_EQFilter_Preset_to_Array(L_AoA, L_xxx_Preset, 1, 1, 5)
                        End Select

                        _UC_EQ_Bank.Refresh_Elements()
                    End If
                End If

                ' Drawing is turned back on and the whole arrangement is drawn once, even when
                ' only a stored preset changed.
                Do_not_draw_Graph = False
                Draw_Graph(Group_Filter_Command_e.Draw_Graph, 255)

            ' Copies column G_Source_Preset_Nr to G_Target_Preset_Nr for each part of the
            ' arrangement. When the target is the active preset, the live filter objects take the
            ' source values directly and their controls are refreshed, so the screen matches the
            ' preset just written.
            Case W_Group_Control_Funktionen.G_Controls_Command_e.e_copy_Preset

                Do_not_draw_Graph = True

                If (P_Filter_Arrangement And Filter_Arrangement_e.HPF) > 0 Then
                    Preset__Filter_OnOff(7, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_OnOff(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Type_(7, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Type_(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Slope(7, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Slope(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Fc___(7, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Fc___(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Gain_(7, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Gain_(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Q____(7, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Q____(7, W_Group_Control_Presets.G_Source_Preset_Nr)

                    If W_Group_Control_Presets.G_Target_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then

                        P_Class_Single_Filter_PEQ(7).Filter_OnOff = Preset__Filter_OnOff(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(7).Type___Index = Preset__Filter_Type_(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(7).Slope__Index = Preset__Filter_Slope(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(7).Fc____Single = Preset__Filter_Fc___(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(7).Gain__Single = Preset__Filter_Gain_(7, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(7).Q_____Single = Preset__Filter_Q____(7, W_Group_Control_Presets.G_Source_Preset_Nr)

                        _UC_Group_HPF.Refresh_Elements()

                    End If
                End If

                If (P_Filter_Arrangement And Filter_Arrangement_e.LPF) > 0 Then
                    Preset__Filter_OnOff(6, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_OnOff(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Type_(6, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Type_(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Slope(6, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Slope(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Fc___(6, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Fc___(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Gain_(6, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Gain_(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Preset__Filter_Q____(6, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Q____(6, W_Group_Control_Presets.G_Source_Preset_Nr)

                    If W_Group_Control_Presets.G_Target_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then

                        P_Class_Single_Filter_PEQ(6).Filter_OnOff = Preset__Filter_OnOff(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(6).Type___Index = Preset__Filter_Type_(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(6).Slope__Index = Preset__Filter_Slope(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(6).Fc____Single = Preset__Filter_Fc___(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(6).Gain__Single = Preset__Filter_Gain_(6, W_Group_Control_Presets.G_Source_Preset_Nr)
                        P_Class_Single_Filter_PEQ(6).Q_____Single = Preset__Filter_Q____(6, W_Group_Control_Presets.G_Source_Preset_Nr)

                        _UC_Group_LPF.Refresh_Elements()

                    End If
                End If

                ' The EQ copy covers slots 1 to 7 for an input and 1 to 5 for a channel, matching
                ' the band count of the bank.
                If (P_Filter_Arrangement And Filter_Arrangement_e.EQ) > 0 Then

                    Dim i_MaxFilterIndex As Integer

                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            i_MaxFilterIndex = 7
                        Case A_Communication.IoC_te.e_Ch
                            i_MaxFilterIndex = 5
                    End Select

                    Preset__Bank___OnOff(W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Bank___OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)

                    For i = 1 To i_MaxFilterIndex
                        Preset__Filter_OnOff(i, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_OnOff(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                        Preset__Filter_Type_(i, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Type_(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                        Preset__Filter_Slope(i, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Slope(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                        Preset__Filter_Fc___(i, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Fc___(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                        Preset__Filter_Gain_(i, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Gain_(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                        Preset__Filter_Q____(i, W_Group_Control_Presets.G_Target_Preset_Nr) = Preset__Filter_Q____(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                    Next

                    If W_Group_Control_Presets.G_Target_Preset_Nr = W_Group_Control_Presets.G_Group_Setup_Preset_Nr Then

                        P_Class_PEQ_Bank.EQ_Bank_OnOff = Preset__Bank___OnOff(W_Group_Control_Presets.G_Source_Preset_Nr)

                        ' Me_Load filled slots 1 to i_MaxFilterIndex from the bank whenever the EQ
                        ' bit is set, so these entries exist here.
                        For i = 1 To i_MaxFilterIndex
                            P_Class_Single_Filter_PEQ(i).Filter_OnOff = Preset__Filter_OnOff(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Type___Index = Preset__Filter_Type_(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Slope__Index = Preset__Filter_Slope(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Fc____Single = Preset__Filter_Fc___(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Gain__Single = Preset__Filter_Gain_(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                            P_Class_Single_Filter_PEQ(i).Q_____Single = Preset__Filter_Q____(i, W_Group_Control_Presets.G_Source_Preset_Nr)
                        Next

                        _UC_EQ_Bank.Refresh_Elements()

                    End If
                End If

                Do_not_draw_Graph = False
                Draw_Graph(Group_Filter_Command_e.Draw_Graph, 255)

        End Select

    End Sub

    ''' <summary>
    ''' Returns without doing anything while _Do_Not_Sync_ is set or a preset command holds
    ''' Do_not_draw_Graph. For the Draw_Graph command it builds Redraw_Bits_EQ_Filter with one bit
    ''' per filter slot, draws and shows the input or channel curves, then clears the mask and
    ''' invalidates the CRCs. After that, for either command, a FiNr from 1 to 254 also refreshes
    ''' the Fc text of that filter's control.
    ''' </summary>
    Public Overrides Sub Draw_Graph(Command As Group_Filter_Command_e, FiNr As Integer)


        If Not _Do_Not_Sync_ And Not Do_not_draw_Graph Then
            Select Case Command
                Case Group_Filter_Command_e.Draw_Graph

                    Redraw_Bits_Ch = 1
                    Redraw_Bits_In = 1

                    ' FiNr 255 selects every slot of the arrangement. HPF gives 1 << 7 = 128, LPF
                    ' 1 << 6 = 64, HPF_LPF 128 Or 64 = 192, and an input EQ or HPF_LPF_EQ gives
                    ' 255 And &HFE = 254, bits 1 to 7. Bit 0, for slot 0, stays clear in every
                    ' case.
                    If FiNr = 255 Then

                        Select Case P_Filter_Arrangement

                            Case Filter_Arrangement_e.HPF
                                Redraw_Bits_EQ_Filter = 1 << 7

                            Case Filter_Arrangement_e.LPF
                                Redraw_Bits_EQ_Filter = 1 << 6

                            Case Filter_Arrangement_e.EQ
                                Select Case IoC
                                    Case A_Communication.IoC_te.e_In
                                        Redraw_Bits_EQ_Filter = 255 And &HFE
                                    Case A_Communication.IoC_te.e_Ch
                                        ' (255 >> 2) is 63, and 63 And &HFE is 62, which sets bits
                                        ' 1 to 5.
                                        Redraw_Bits_EQ_Filter = (255 >> 2) And &HFE
                                End Select

                            Case Filter_Arrangement_e.HPF_LPF
                                Redraw_Bits_EQ_Filter = (1 << 7) Or (1 << 6)

                            Case Filter_Arrangement_e.HPF_LPF_EQ
                                Redraw_Bits_EQ_Filter = 255 And &HFE
                        End Select

                    Else
                        ' A single slot sets only its own bit; FiNr 3, for example, gives 1 << 3 =
                        ' 8.
                        Redraw_Bits_EQ_Filter = 1 << FiNr
                    End If
                    ' The routine pair is chosen by L_AoA.IoC rather than by this panel's IoC.
                    Select Case L_AoA.IoC
                        Case A_Communication.IoC_te.e_In
                            A_Filterkurven.DrawInputCourves(L_AoA)
                            A_Filterkurven.ShowInCourves(L_AoA)
                        Case A_Communication.IoC_te.e_Ch
                            A_Filterkurven.DrawChannelCourves(L_AoA)
                            A_Filterkurven.ShowChCourves(L_AoA)
                    End Select
                    Redraw_Bits_EQ_Filter = 0
                    Invalidate_CRCs()
                Case Group_Filter_Command_e.FiNr_Changed

            End Select


            ' FiNr 255 and 0 skip the text update. For a channel, slot 7 goes to the HPF control,
            ' slot 6 to the LPF control and other slots to the EQ bank; for an input every slot
            ' belongs to the EQ bank.
            If FiNr <> 255 And FiNr > 0 Then
                Select Case IoC

                    Case A_Communication.IoC_te.e_In
                        _UC_EQ_Bank.Set_TB_Fc_Text(FiNr, True)

                    Case A_Communication.IoC_te.e_Ch
                        Select Case FiNr
                            Case 7
                                If Not IsNothing(_UC_Group_HPF) Then
                                    _UC_Group_HPF.Set_TB_Fc_text(True)
                                End If
                            Case 6
                                If Not IsNothing(_UC_Group_LPF) Then
                                    _UC_Group_LPF.Set_TB_Fc_text(True)
                                End If
                            Case Else
                                If Not IsNothing(_UC_EQ_Bank) Then
                                    _UC_EQ_Bank.Set_TB_Fc_Text(FiNr, True)
                                End If
                        End Select
                End Select
            End If
        End If  ' Do Not Sync

    End Sub

    Public Overrides Sub MyMouseWheel(Direction As Integer)
    End Sub

    Public Overrides Sub GC_On_activated()

        MyBase.GC_On_activated()
        Exit Sub

    End Sub

    Public Overrides Sub Call_from_Timer()
        MyBase.Call_from_Timer()
        Exit Sub

    End Sub

    Public Overrides Sub Refresh_Group_Nr()

        MyBase.Refresh_Group_Nr()

        Exit Sub


    End Sub

    ''' <summary>
    ''' Lays out the panel for size S in three passes. It first works out the height needed for
    ''' everything except the graph. It then gives the rest to the graph, or right after a view
    ''' change grows S around the current graph height. Last it places the controls and recomputes
    ''' S.Height from the final graph height. S is a structure passed by value, so the adjusted copy
    ''' is what reaches Set_Root_Size and the base class.
    ''' </summary>
    Public Overrides Sub Size_Changed(S As System.Drawing.Size)

        ' Width below which 30 pixels instead of 10 are reserved under the controls; it grows with
        ' the number of controls in the row, from 445 for a single filter up to 925 for HPF, LPF
        ' and EQ.
        Dim i_width_Limit As Integer = 445
        Dim i_Controls_Y As Integer

        Dim i_Height_Graph As Integer
        Dim i_in_visible As Boolean = True
        Dim i_graph_visible As Boolean = True
        Select Case P_Filter_Arrangement

            Case Filter_Arrangement_e.HPF
                ' In Graph_Frequency view the filter control's height is set to A_Colors.Get_Y of
                ' its Fc box, otherwise to that of its slope group box, so that view shows the
                ' control only down to the frequency field.
                _UC_Group_HPF.Height = IIf(Setup_View = View_e.Graph_Frequency, A_Colors.Get_Y(_UC_Group_HPF.TB_Fc), A_Colors.Get_Y(_UC_Group_HPF.GB_Slope))

            Case Filter_Arrangement_e.LPF
                _UC_Group_LPF.Height = IIf(Setup_View = View_e.Graph_Frequency, A_Colors.Get_Y(_UC_Group_LPF.TB_Fc), A_Colors.Get_Y(_UC_Group_LPF.GB_Slope))

            Case Filter_Arrangement_e.HPF_LPF
                i_width_Limit = 565
                _UC_Group_HPF.Height = IIf(Setup_View = View_e.Graph_Frequency, A_Colors.Get_Y(_UC_Group_HPF.TB_Fc), A_Colors.Get_Y(_UC_Group_HPF.GB_Slope))
                _UC_Group_LPF.Height = IIf(Setup_View = View_e.Graph_Frequency, A_Colors.Get_Y(_UC_Group_LPF.TB_Fc), A_Colors.Get_Y(_UC_Group_LPF.GB_Slope))

            Case Filter_Arrangement_e.EQ
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        i_width_Limit = 695
                    Case A_Communication.IoC_te.e_Ch
                        i_width_Limit = 555
                End Select

            Case Filter_Arrangement_e.HPF_LPF_EQ
                i_width_Limit = 925
                _UC_Group_HPF.Height = IIf(Setup_View = View_e.Graph_Frequency, A_Colors.Get_Y(_UC_Group_HPF.TB_Fc), A_Colors.Get_Y(_UC_Group_HPF.GB_Slope))
                _UC_Group_LPF.Height = IIf(Setup_View = View_e.Graph_Frequency, A_Colors.Get_Y(_UC_Group_LPF.TB_Fc), A_Colors.Get_Y(_UC_Group_LPF.GB_Slope))
        End Select

        Dim i_Control_Height As Integer
        Dim i_Fc_Control_Y As Integer

        ' The first existing control, in the order HPF, LPF, EQ bank, supplies the control height
        ' and Fc position used in every view below.
        If Not IsNothing(_UC_Group_HPF) Then
            i_Control_Height = _UC_Group_HPF.Height
            i_Fc_Control_Y = A_Colors.Get_Y(_UC_Group_HPF.TB_Fc)
        ElseIf Not IsNothing(_UC_Group_LPF) Then
            i_Control_Height = _UC_Group_LPF.Height
            i_Fc_Control_Y = A_Colors.Get_Y(_UC_Group_LPF.TB_Fc)
        ElseIf Not IsNothing(_UC_EQ_Bank) Then
            i_Control_Height = _UC_EQ_Bank.Height
            i_Fc_Control_Y = A_Colors.Get_Y(_UC_EQ_Bank.UC_Single_EQ(1).TB_Fc)
        End If

        ' i_Height_Graph is the height outside the graph: 25 above it (Me_Load places the graph at
        ' 25 + G_Distance), the spacing, the control part this view shows, and 30 or 10 pixels
        ' depending on width. With G_Distance 5, a control height of 150 and a width above the
        ' limit, Both gives 25 + 5 + 5 + 150 + 10 = 195.
        Select Case Setup_View

            Case View_e.Both
                i_Height_Graph = 25 + A_Colors.G_Distance + A_Colors.G_Distance + i_Control_Height + IIf(Width < i_width_Limit, 30, 10)

            Case View_e.Graph_only
                i_Height_Graph = 25 + A_Colors.G_Distance + 30

            Case View_e.Graph_Frequency
                i_Height_Graph = 25 + A_Colors.G_Distance + i_Fc_Control_Y + A_Colors.G_Distance + IIf(Width < i_width_Limit, 30, 10)

            Case View_e.Control_Only
                i_Height_Graph = 25 + A_Colors.G_Distance + i_Control_Height + IIf(Width < i_width_Limit, 30, 10)

        End Select

        ' After a view change the panel height follows the graph: S.Height becomes i_Height_Graph
        ' plus the current graph height, so the graph keeps its size. Otherwise the graph gets
        ' S.Height minus i_Height_Graph below.
        If L_View_changed Then
            S.Height = i_Height_Graph + P_UserC_Graph.Height
        End If

        ' In Control_Only view the graph's size is left alone and the graph is hidden further
        ' down.
        If Setup_View <> View_e.Control_Only Then

            P_UserC_Graph.Left = A_Colors.G_Distance
            P_UserC_Graph.Width = S.Width - A_Colors.G_Distance * 2
            P_UserC_Graph.Height = S.Height - i_Height_Graph
            P_UserC_Graph.Chart_Resize_and_Get_Fc_Pixel()

            ' Controls are placed G_Distance below this Get_Y value of the graph.
            i_Controls_Y = A_Colors.Get_Y(P_UserC_Graph)

        End If

        ' Control_Only starts the controls at y 25 where the graph would be, and Graph_only hides
        ' the filter controls.
        Select Case Setup_View
            Case View_e.Control_Only
                i_Controls_Y = 25
                i_graph_visible = False
            Case View_e.Graph_only
                i_in_visible = False
        End Select

        If Not IsNothing(_UC_Group_HPF) Then

            _UC_Group_HPF.Visible = i_in_visible
        End If
        If Not IsNothing(_UC_Group_LPF) Then

            _UC_Group_LPF.Visible = i_in_visible
        End If

        If Not IsNothing(_UC_EQ_Bank) Then

            _UC_EQ_Bank.Visible = i_in_visible
        End If
        P_UserC_Graph.Visible = i_graph_visible

        Select Case P_Filter_Arrangement

            Case Filter_Arrangement_e.HPF
                _UC_Group_HPF.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_Group_HPF.Left = A_Colors.Get_X_Center(_UC_Group_HPF, S)

            Case Filter_Arrangement_e.LPF
                _UC_Group_LPF.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_Group_LPF.Left = A_Colors.Get_X_Center(_UC_Group_LPF, S)

            Case Filter_Arrangement_e.HPF_LPF
                ' The LPF width is taken to equal the HPF width, and the pair plus one gap is
                ' centred. With S.Width 600, width 250 and G_Distance 5, (600 - 505) / 2 = 47.5,
                ' which the Integer assignment rounds to 48.
                Dim i_Left As Integer = (S.Width - (_UC_Group_HPF.Width * 2 + A_Colors.G_Distance)) / 2
                _UC_Group_HPF.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_Group_HPF.Left = i_Left
                _UC_Group_LPF.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_Group_LPF.Left = i_Left + _UC_Group_HPF.Width + A_Colors.G_Distance

            Case Filter_Arrangement_e.EQ

                _UC_EQ_Bank.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_EQ_Bank.Left = A_Colors.Get_X_Center(_UC_EQ_Bank, S)

            Case Filter_Arrangement_e.HPF_LPF_EQ
                ' HPF, LPF and EQ bank are centred as one row whose total width counts three gaps.
                ' The EQ bank starts at i_Left + 2 widths + 3 gaps, which leaves two gaps between
                ' the LPF and the bank.
                Dim i_Left As Integer = (S.Width - (_UC_Group_HPF.Width * 2 + _UC_EQ_Bank.Width + A_Colors.G_Distance * 3)) / 2
                _UC_Group_HPF.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_Group_HPF.Left = i_Left
                _UC_Group_LPF.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_Group_LPF.Left = i_Left + _UC_Group_HPF.Width + A_Colors.G_Distance

                _UC_EQ_Bank.Top = i_Controls_Y + A_Colors.G_Distance
                _UC_EQ_Bank.Left = i_Left + _UC_Group_HPF.Width * 2 + A_Colors.G_Distance * 3

        End Select

        ' S.Height is recomputed from the graph height actually set, so the panel height matches
        ' the layout just made; Control_Only leaves the graph out of the sum.
        Select Case Setup_View
            Case View_e.Both
                S.Height = 25 + A_Colors.G_Distance + P_UserC_Graph.Height + A_Colors.G_Distance + i_Control_Height + IIf(S.Width < i_width_Limit, 30, 10)

            Case View_e.Graph_only
                S.Height = 25 + A_Colors.G_Distance + P_UserC_Graph.Height + 30

            Case View_e.Graph_Frequency
                S.Height = 25 + A_Colors.G_Distance + P_UserC_Graph.Height + i_Fc_Control_Y + A_Colors.G_Distance + IIf(S.Width < i_width_Limit, 30, 10)

            Case View_e.Control_Only
                S.Height = 25 + A_Colors.G_Distance + i_Control_Height + IIf(S.Width < i_width_Limit, 30, 10)

        End Select

        ' Minimum height depends only on the view, not on the arrangement.
        Select Case Setup_View

            Case View_e.Both
                Min_Height = 395

            Case View_e.Graph_only
                Min_Height = 225

            Case View_e.Graph_Frequency
                Min_Height = 325

            Case View_e.Control_Only
                Min_Height = 225

        End Select

        ' Set_Root_Size receives the adjusted copy of S before the base class sees it.
        Set_Root_Size(S)

        MyBase.Size_Changed(S)

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

        Exit Sub


    End Sub

    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()

        Exit Sub

    End Sub

    ''' <summary>
    ''' One handler serves the three header buttons. B_View advances Setup_View through the cycle
    ''' noted at View_e, skipping Graph_Frequency when the arrangement has EQ, then redraws and lays
    ''' out with L_View_changed set so the graph keeps its height. B_Plus and B_Minus move the
    ''' graph's dB scale in steps of 6.
    ''' </summary>
    Private Sub B_View_MouseClick(sender As Object, e As MouseEventArgs) Handles B_View.MouseClick, B_Plus.MouseClick, B_Minus.MouseClick

        If sender Is B_View Then
            Select Case Setup_View
                Case View_e.Both
                    Setup_View = IIf((P_Filter_Arrangement And Filter_Arrangement_e.EQ) = 0, View_e.Graph_Frequency, View_e.Graph_only)
                Case View_e.Graph_Frequency
                    Setup_View = View_e.Graph_only
                Case View_e.Graph_only
                    Setup_View = View_e.Control_Only
                Case View_e.Control_Only
                    Setup_View = View_e.Both
            End Select
            L_View_changed = True
            L_AoA.View = Setup_View
            Draw_Graph(Group_Filter_Command_e.Draw_Graph, 255)
            Size_Changed(Me.Size)
            L_View_changed = False
        ElseIf sender Is B_Plus Then
            Dim i_scale As Single
            i_scale = L_AoA.Graph.Scale_dB_Single
            ' Growing stops once the scale has reached the last entry of ScaleValues_Array; the
            ' check is made before the 6 is added.
            If i_scale < A_Filterkurven.ScaleValues_Array(A_Filterkurven.ScaleValues_Array.Length - 1) Then
                i_scale += 6
                L_AoA.Graph.yScaleValuesChanged(i_scale)
            End If

        ElseIf sender Is B_Minus Then
            Dim i_scale As Single

            i_scale = L_AoA.Graph.Scale_dB_Single
            ' Shrinking stops at entry 1 of ScaleValues_Array, not at entry 0.
            If i_scale > A_Filterkurven.ScaleValues_Array(1) Then
                i_scale -= 6
                L_AoA.Graph.yScaleValuesChanged(i_scale)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Builds the panel in a fixed order. The graph and L_AoA come first, because the filter
    ''' objects are taken from L_AoA's arrays. Then for each part of the arrangement it writes
    ''' defaults into L_xxx_Preset, takes the live filter object, creates the control, seeds all
    ''' presets, pushes the values into L_AoA and opens the control. Set_Do_Not_Sync_ brackets the
    ''' filter setup. A panel still at height 0, as after New, is sized from its contents, and the
    ''' whole arrangement is drawn last.
    ''' </summary>
    Public Overrides Sub Me_Load()

        Dim i_Size_Changed As Boolean

        ' An exception at any step ends loading there and is discarded by the empty Catch, so the
        ' later steps, the final draw included, do not run.
        Try

            B_View_Visible = True
            B_Plus_Visible = True
            B_Minus_Visible = True

            Dim i_Top As Integer

            i_Top = 25 + A_Colors.G_Distance
            L_AoA = New Array_of_Arrays_C
            P_UserC_Graph = New UserC_Graph
            Redim_Preset(L_xxx_Preset)

            L_AoA.Base = Me
            L_AoA.IsGroup = True
            L_AoA.IoCNr = A_Communication.IoC_Nr_te.e_IoC_Nr_1

            L_AoA.View = Setup_View

            ' The arrays are created only while the first input delay entry is still Nothing, so
            ' arrays that already exist are kept.
            If IsNothing(L_AoA.Array_In_Delay_(CInt(A_Communication.IoC_Nr_te.e_IoC_Nr_1))) Then

                L_AoA.Set_All_Arrays_New(L_xxx_Preset, P_UserC_Graph, 18, IoC, vbEmpty, A_Communication.IoC_Nr_te.e_IoC_Nr_1)

            End If

            ' Starting graph geometry; Size_Changed later sets width and height from the panel
            ' size.
            P_UserC_Graph.Left = 1
            P_UserC_Graph.Top = i_Top
            P_UserC_Graph.Width = 350
            P_UserC_Graph.Height = 200

            P_UserC_Graph.Graph_AoA = L_AoA
            P_UserC_Graph.UC_Graph_InitMe(L_AoA)
            P_UserC_Graph.Chart_Resize()

            Controls.Add(P_UserC_Graph)

            ' Filter controls start G_Distance below the graph.
            i_Top = i_Top + P_UserC_Graph.Height + A_Colors.G_Distance

            ' An input group counts one input and a channel group two channels; the header text is
            ' picked by the arrangement value.
            Select Case IoC
                Case A_Communication.IoC_te.e_In
                    L_NrofIn = 1
                    L_Header = "Input - " & L_Header_Text(P_Filter_Arrangement)
                Case A_Communication.IoC_te.e_Ch
                    L_NrofCh = 2
                    L_Header = "Channel - " & L_Header_Text(P_Filter_Arrangement)
            End Select

            L_xxx_Preset.NrofIn = L_NrofIn
            L_xxx_Preset.NrofCh = L_NrofCh

            Set_Do_Not_Sync_(True)

            ' A channel group gets its routing defaults here, and an input group its EQ defaults.
            Select Case IoC
                Case A_Communication.IoC_te.e_In
                    A_Seuerelemente.In_EQ_Default(L_xxx_Preset, 1)
                Case A_Communication.IoC_te.e_Ch
                    A_Seuerelemente.Ch_Routing_Default(L_xxx_Preset, 1, L_NrofCh, 1)
            End Select

            ' The HPF uses slot 7 of L_AoA's first channel EQ filter array for input and channel
            ' groups alike, and the filter object is marked as belonging to this group.
            If (P_Filter_Arrangement And Filter_Arrangement_e.HPF) > 0 Then
                A_Seuerelemente.Ch_HPF_Default(L_xxx_Preset, L_NrofIn, L_NrofCh, 1)
                L_FiNr = 7

                P_Class_Single_Filter_HPF = L_AoA.Array_Ch_EQ_Filter(1).P_Class_Single_Filter(L_FiNr)
                P_Class_Single_Filter_HPF._Group_Control_Base = Me
                P_Class_Single_Filter_HPF.Group_Nr = Group_Nr
                P_Class_Single_Filter_HPF.Is_Group = True
                P_Class_Single_Filter_PEQ(L_FiNr) = P_Class_Single_Filter_HPF


                _UC_Group_HPF = New UserC_Filter(IoC, True)
                _UC_Group_HPF.IoC = IoC

                _UC_Group_HPF.Top = i_Top
                _UC_Group_HPF.Parent_Group_Setup_Filter = Me

                ' The live HPF is on at 100 Hz. These values, with the rest that Ch_HPF_Default
                ' wrote, seed presets 1 to C_Max_Nr_of_Presets, and the clear-preset command
                ' restores the same numbers.
                L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Filter_OnOff = True
                L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Fc____Single = 100

                For i = 1 To W_Group_Control_Funktionen.C_Max_Nr_of_Presets
                    Preset__Filter_OnOff(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Filter_OnOff
                    Preset__Filter_Type_(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Type___Index
                    Preset__Filter_Slope(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Slope__Index
                    Preset__Filter_Fc___(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Fc____Single
                    Preset__Filter_Gain_(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Gain__Single
                    Preset__Filter_Q____(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Q_____Single
                Next

                Controls.Add(_UC_Group_HPF)

                ' The values are pushed into L_AoA before the control opens on the filter object.
                A_Seuerelemente.Ch_Single_EQFilter_Preset_to_Array(L_AoA, L_xxx_Preset, 1, L_FiNr)
                _UC_Group_HPF.Open(P_Class_Single_Filter_HPF)

            End If

            ' Same steps for the LPF in slot 6, switched on at 3000 Hz.
            If (P_Filter_Arrangement And Filter_Arrangement_e.LPF) > 0 Then
                A_Seuerelemente.Ch_LPF_Default(L_xxx_Preset, L_NrofIn, L_NrofCh, 1)
                L_FiNr = 6

                P_Class_Single_Filter_LPF = L_AoA.Array_Ch_EQ_Filter(1).P_Class_Single_Filter(L_FiNr)
                P_Class_Single_Filter_LPF._Group_Control_Base = Me
                P_Class_Single_Filter_LPF.Group_Nr = Group_Nr
                P_Class_Single_Filter_LPF.Is_Group = True
                P_Class_Single_Filter_PEQ(L_FiNr) = P_Class_Single_Filter_LPF

                _UC_Group_LPF = New UserC_Filter(IoC, True)
                _UC_Group_LPF.IoC = IoC
                _UC_Group_LPF.Top = i_Top
                _UC_Group_LPF.Parent_Group_Setup_Filter = Me
                L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Filter_OnOff = True
                L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Fc____Single = 3000

                For i = 1 To W_Group_Control_Funktionen.C_Max_Nr_of_Presets
                    Preset__Filter_OnOff(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Filter_OnOff
                    Preset__Filter_Type_(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Type___Index
                    Preset__Filter_Slope(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Slope__Index
                    Preset__Filter_Fc___(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Fc____Single
                    Preset__Filter_Gain_(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Gain__Single
                    Preset__Filter_Q____(L_FiNr, i) = L_xxx_Preset.Ch(1).Filter_Set(L_FiNr).Q_____Single
                Next

                Controls.Add(_UC_Group_LPF)

                A_Seuerelemente.Ch_Single_EQFilter_Preset_to_Array(L_AoA, L_xxx_Preset, 1, L_FiNr)
                _UC_Group_LPF.Open(P_Class_Single_Filter_LPF)

            End If

            If (P_Filter_Arrangement And Filter_Arrangement_e.EQ) > 0 Then

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Seuerelemente.In_EQ_Default(L_xxx_Preset, 1)
                    Case A_Communication.IoC_te.e_Ch
                        A_Seuerelemente.Ch_EQ_Default(L_xxx_Preset, 1)
                End Select

                ' The bank object comes from the input EQ array or the channel EQ filter array,
                ' matching the curve routines Draw_Graph uses for each IoC.
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        P_Class_PEQ_Bank = L_AoA.Array_In_EQ____(1)
                    Case A_Communication.IoC_te.e_Ch
                        P_Class_PEQ_Bank = L_AoA.Array_Ch_EQ_Filter(1)
                End Select

                P_Class_PEQ_Bank.P_Group_Control_Base = Me
                P_Class_PEQ_Bank.Group_Nr = Group_Nr
                P_Class_PEQ_Bank.IsGroup = True
                P_Class_PEQ_Bank.IoC = IoC

                ' Band count: 7 for an input, 5 for a channel.
                _UC_EQ_Bank = New UserC_PEQ_Bank(IoC, True, IIf(IoC = A_Communication.IoC_te.e_In, 7, 5))

                _UC_EQ_Bank.IoC = IoC
                _UC_EQ_Bank.Top = i_Top
                _UC_EQ_Bank.Parent_Group_Setup_Filter = Me

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        L_xxx_Preset.In(1).EQ_Bank_OnOff = True
                    Case A_Communication.IoC_te.e_Ch
                        L_xxx_Preset.Ch(1).EQ_Bank_OnOff = True
                End Select

                Dim i_Filter_Set() As A_FilterRoutines.S_Filter_Set
                Dim i_MaxFilterIndex As Integer

                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        i_Filter_Set = L_xxx_Preset.In(1).Filter_Set
                        i_MaxFilterIndex = 7
                    Case A_Communication.IoC_te.e_Ch
                        i_Filter_Set = L_xxx_Preset.Ch(1).Filter_Set
                        i_MaxFilterIndex = 5
                End Select

                ' Every preset starts with the bank on and with the default bands now in
                ' L_xxx_Preset.
                For i = 1 To W_Group_Control_Funktionen.C_Max_Nr_of_Presets
                    Preset__Bank___OnOff(i) = True
                    For j = 1 To i_MaxFilterIndex
                        Preset__Filter_OnOff(j, i) = i_Filter_Set(j).Filter_OnOff
                        Preset__Filter_Type_(j, i) = i_Filter_Set(j).Type___Index
                        Preset__Filter_Slope(j, i) = i_Filter_Set(j).Slope__Index
                        Preset__Filter_Fc___(j, i) = i_Filter_Set(j).Fc____Single
                        Preset__Filter_Gain_(j, i) = i_Filter_Set(j).Gain__Single
                        Preset__Filter_Q____(j, i) = i_Filter_Set(j).Q_____Single
                    Next
                Next

                Controls.Add(_UC_EQ_Bank)

                ' After the push, P_Class_Single_Filter_PEQ slots 1 to 7 (input) or 1 to 5
                ' (channel) point at the bank's band objects; for a channel, slots 6 and 7 stay
                ' with the LPF and HPF.
                Select Case IoC
                    Case A_Communication.IoC_te.e_In
                        A_Seuerelemente.In_EQ_Preset_to_Array(L_AoA, L_xxx_Preset, 1)
                        For Fi = 1 To 7
                            P_Class_Single_Filter_PEQ(Fi) = P_Class_PEQ_Bank.P_Class_Single_Filter(Fi)
                        Next

                    Case A_Communication.IoC_te.e_Ch
                        A_Seuerelemente.Ch_EQFilter_Preset_to_Array(L_AoA, L_xxx_Preset, 1, 1, 5)
                        For Fi = 1 To 5
                            P_Class_Single_Filter_PEQ(Fi) = P_Class_PEQ_Bank.P_Class_Single_Filter(Fi)
                        Next

                End Select

                _UC_EQ_Bank.Open_EQ_Bank(P_Class_PEQ_Bank)

            End If

            Set_Do_Not_Sync_(False)

            ' When the panel has no height yet (New sets it to 0), layout waits until
            ' Set_Root_Size below has given it a size.
            If Height > 0 Then
                Size_Changed(Size)
            Else
                i_Size_Changed = True
            End If

            ' Sets minimum sizes and, for a panel still at height 0, a starting size from its
            ' contents. The width comes from the graph or from the row of controls plus gaps, and
            ' the height is the Get_Y value of the last control plus 21 pixels.
            Select Case P_Filter_Arrangement

                Case Filter_Arrangement_e.HPF

                    Min_Height = 385
                    If Height = 0 Then
                        Set_Root_Size(New Size(A_Colors.Get_X(P_UserC_Graph) + A_Colors.G_Distance, A_Colors.Get_Y(_UC_Group_HPF) + 1 + 20))
                    End If
                Case Filter_Arrangement_e.LPF
                    Min_Height = 385
                    If Height = 0 Then
                        Set_Root_Size(New Size(A_Colors.Get_X(P_UserC_Graph) + A_Colors.G_Distance, A_Colors.Get_Y(_UC_Group_LPF) + 1 + 20))
                    End If

                Case Filter_Arrangement_e.HPF_LPF
                    Min_Width = 395
                    If Height = 0 Then
                        Set_Root_Size(New Size(_UC_Group_LPF.Width * 2 +
                        A_Colors.G_Distance * 3, A_Colors.Get_Y(_UC_Group_LPF) + 1 + 20))
                    End If

                Case Filter_Arrangement_e.HPF_LPF_EQ
                    Min_Width = 785
                    If Height = 0 Then
                        Set_Root_Size(New Size(_UC_Group_LPF.Width * 2 +
                        _UC_EQ_Bank.Width + A_Colors.G_Distance * 5, A_Colors.Get_Y(_UC_Group_LPF) + 1 + 20))
                    End If

                Case Filter_Arrangement_e.EQ

                    Select Case IoC

                        Case A_Communication.IoC_te.e_In
                            Min_Width = 545
                            If Height = 0 Then
                                Set_Root_Size(New Size(_UC_EQ_Bank.Width + A_Colors.G_Distance * 1, A_Colors.Get_Y(_UC_EQ_Bank) + 1 + 20))
                            End If

                        Case A_Communication.IoC_te.e_Ch
                            Min_Width = 395
                            If Height = 0 Then
                                Set_Root_Size(New Size(_UC_EQ_Bank.Width + A_Colors.G_Distance * 1, A_Colors.Get_Y(_UC_EQ_Bank) + 1 + 20))
                            End If

                    End Select

            End Select

            Select Case P_Filter_Arrangement
                Case Filter_Arrangement_e.HPF
                    Setup_ID = Setup_ID_e.Ch_HPF
                Case Filter_Arrangement_e.LPF
                    Setup_ID = Setup_ID_e.Ch_LPF
                Case Filter_Arrangement_e.HPF_LPF
                    Setup_ID = Setup_ID_e.Ch_HPF_LPF
                Case Filter_Arrangement_e.HPF_LPF_EQ
                    Setup_ID = Setup_ID_e.CH_HPF_LPF_PEQ

                Case Filter_Arrangement_e.EQ
                    Select Case IoC
                        Case A_Communication.IoC_te.e_In
                            Setup_ID = Setup_ID_e.In_PEQ
                        Case A_Communication.IoC_te.e_Ch
                            Setup_ID = Setup_ID_e.Ch_PEQ
                    End Select

            End Select

            If i_Size_Changed Then
                Size_Changed(Me.Size)
            End If

            ' Runs after sizing so the base-class steps see the final size, and the full redraw
            ' comes last.
            Get_DSCs()
            Size_Type = Size_Type_e.both
            Postion_Symbols()

            Refresh_Group_Nr()

            Draw_Graph(Group_Filter_Command_e.Draw_Graph, 255)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes defaults back into L_xxx_Preset for each part of the arrangement, replacing the on
    ''' states and frequencies Me_Load set there.
    ''' </summary>
    Public Overrides Sub Me_Dispose()

        If (P_Filter_Arrangement And Filter_Arrangement_e.HPF) > 0 Then
            A_Seuerelemente.Ch_HPF_Default(L_xxx_Preset, L_NrofIn, L_NrofCh, 1)
        End If

        If (P_Filter_Arrangement And Filter_Arrangement_e.LPF) > 0 Then
            A_Seuerelemente.Ch_LPF_Default(L_xxx_Preset, L_NrofIn, L_NrofCh, 1)
        End If
        If (P_Filter_Arrangement And Filter_Arrangement_e.EQ) > 0 Then
            A_Seuerelemente.Ch_EQ_Default(L_xxx_Preset, 1)
        End If
    End Sub


    ''' <summary>
    ''' Sets a minimum size of 285 by 385 and an actual size of 0 by 0. Me_Load treats a height of 0
    ''' as not yet sized and computes a starting size from the controls it creates.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Try
            Min_Width = 285
            Min_Height = 385
            BackColor = A_Colors.Dark_48_Button_Back_Enabled

            Width = 0
            Height = 0

        Catch ex As Exception
        End Try
    End Sub

End Class
