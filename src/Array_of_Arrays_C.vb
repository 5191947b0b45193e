''' <summary>
''' Holds one complete set of processing objects and curve buffers for eight inputs and eight
''' channels, all tied to one preset. Set_All_Arrays_New must run first. It stores the preset, graph
''' and scale and creates every processing object. It then calls Init_All_Arrays to give each object
''' its In or Ch role and index, and AoA_ReDim_300 to allocate the curve data. The object arrays are
''' declared with upper bound 8 but filled from index 1, so their element 0 stays Nothing.
''' </summary>
Public Class Array_of_Arrays_C
    Public _IoC As IoC_te
    Public _IoCNr As IoC_Nr_te

    Public Property IoC As IoC_te
        Get
            Return _IoC
        End Get
        Set(value As IoC_te)
            _IoC = value
        End Set
    End Property

    Public Property IoCNr As IoC_Nr_te
        Get
            Return _IoCNr
        End Get
        Set(value As IoC_Nr_te)
            _IoCNr = value
        End Set
    End Property

#Region "Variables"
    ''' <summary>preset base (Input or Group 1-4)</summary>
    Public Base As Group_Control_Base
    ''' <summary>is it displayed without the output?</summary>
    Public View As Group_Setup_Filter.View_e

    ''' <summary>max number of inputs for the graph (1 or 8)</summary>
    Public Graph_Max_Nrof_In As Integer
    ''' <summary>max number of channels for the graph (1 or 8)</summary>
    Public Graph_Max_Nrof_Ch As Integer

    ''' <summary>stores the min x, Y and max point for the graph</summary>
    Public ChartVar As S_ChartVar = New S_ChartVar()
    Public A_Preset As S_Preset = New S_Preset()

    Public Graph As UserC_Graph
    ''' <summary>
    ''' Passed, with Base, into every EQ bank's InitMe, so both must be set before
    ''' Set_All_Arrays_New runs.
    ''' </summary>
    Public IsGroup As Boolean

    ''' <summary>Ch.A-H / 1-8</summary>
    Public Ch_Courves(8) As S_ChCourves
    ''' <summary>In.A-H / 1-8</summary>
    Public In_Courves(8) As S_InCourves

    ''' <summary>Ch.A-H / 1-8</summary>
    Public A_Ch_Routing_or_Input, P_Ch_Routing_or_Input As S_Data

    ''' <summary>All In.1-8</summary>
    Public InSumA(8), InSumP(8) As S_Data
#End Region

    ''' <summary>Input.Source in one Instance</summary>
    Public Array_In_Source(8) As Class_Source
    ''' <summary>Input Delay in one Instance</summary>
    Public Array_In_Delay_(8) As Class_Delay
    ''' <summary>Input.EQ in one Instance</summary>
    Public Array_In_EQ____(8) As Class_PEQ_Bank

    ''' <summary>Ch.Limiter in one Instance</summary>
    Public Array_Ch_Limiter__(8) As Class_Limiter
    ''' <summary>Ch.Routing in one Instance</summary>
    Public Array_Ch_Routing__(8) As Class_Routing
    ''' <summary>Channel Gain, Phase, Mute</summary>
    Public Array_Ch_GainPhase(8) As Class_Gain_Mute_Phase
    Public Array_Ch_EQ_Filter(8) As Class_PEQ_Bank
    ''' <summary>Channel Delay!</summary>
    Public Array_Ch_Delay____(8) As Class_Delay

    ''' <summary>
    ''' Each created object gets the same l_Preset through P_Preset, and A_Preset is set to it too.
    ''' InNr and ChNr are reused below as loop counters, so their values must be copied to
    ''' Graph_Max_Nrof_In and Graph_Max_Nrof_Ch before the loops.
    ''' </summary>
    Public Sub Set_All_Arrays_New(ByRef l_Preset As S_Preset, _Graph As UserC_Graph, _dB As Double, _IoC As IoC_te, InNr As Integer, ChNr As Integer)

        A_Preset = l_Preset
        Graph = _Graph
        Y_dB_Scale = _dB
        IoC = _IoC

        Graph_Max_Nrof_In = InNr
        Graph_Max_Nrof_Ch = ChNr

        For InNr = 1 To 8
            Array_In_Source(InNr) = New Class_Source()
            Array_In_Source(InNr).P_Preset = l_Preset

            Array_In_EQ____(InNr) = New Class_PEQ_Bank()
            Array_In_EQ____(InNr).P_Preset = l_Preset

            Array_In_Delay_(InNr) = New Class_Delay()
            Array_In_Delay_(InNr).P_Preset = l_Preset
        Next

        For ChNr = 1 To 8
            Array_Ch_Routing__(ChNr) = New Class_Routing()
            Array_Ch_Routing__(ChNr).P_Preset = l_Preset

            Array_Ch_GainPhase(ChNr) = New Class_Gain_Mute_Phase()
            Array_Ch_GainPhase(ChNr).P_Preset = l_Preset

            Array_Ch_EQ_Filter(ChNr) = New Class_PEQ_Bank()
            Array_Ch_EQ_Filter(ChNr).P_Preset = l_Preset

            Array_Ch_Delay____(ChNr) = New Class_Delay()
            Array_Ch_Delay____(ChNr).P_Preset = l_Preset

            Array_Ch_Limiter__(ChNr) = New Class_Limiter()
            Array_Ch_Limiter__(ChNr).P_Preset = l_Preset

        Next

        ' Init_All_Arrays calls into each element, so it would fail on a Nothing element if it ran
        ' before the loops above.
        Init_All_Arrays(Me)
        AoA_ReDim_300(Me)

    End Sub

    ''' <summary>
    ''' Calls InitMe on each object of l_AoA with its role (e_In for inputs, e_Ch for channels) and
    ''' its 1-based index, so every array must already be filled. The EQ banks also get IsGroup and
    ''' Base, read from this instance, not from l_AoA.
    ''' </summary>
    Public Sub Init_All_Arrays(l_AoA As Array_of_Arrays_C)
        For InNr = 1 To 8
            l_AoA.Array_In_Source(InNr).InitMe(IoC_te.e_In, InNr)
            l_AoA.Array_In_EQ____(InNr).InitMe(IoC_te.e_In, InNr, Me.IsGroup, Base)
            l_AoA.Array_In_Delay_(InNr).InitMe(IoC_te.e_In, InNr)
        Next

        For ChNr = 1 To 8
            l_AoA.Array_Ch_Routing__(ChNr).InitMe(IoC_te.e_Ch, ChNr)
            l_AoA.Array_Ch_GainPhase(ChNr).InitMe(IoC_te.e_Ch, ChNr)
            l_AoA.Array_Ch_EQ_Filter(ChNr).InitMe(IoC_te.e_Ch, ChNr, Me.IsGroup, Base)
            l_AoA.Array_Ch_Delay____(ChNr).InitMe(IoC_te.e_Ch, ChNr)
            l_AoA.Array_Ch_Limiter__(ChNr).InitMe(IoC_te.e_Ch, ChNr)
        Next

    End Sub

    ''' <summary>
    ''' Each Data array becomes New Single(300), which is 301 zeroed points at indices 0 to 300, so
    ''' any earlier curve data is dropped.
    ''' </summary>
    Public Sub AoA_ReDim_300(l_AoA As Array_of_Arrays_C)

        With l_AoA
            .A_Ch_Routing_or_Input.Data = New Single(300) {}
            .P_Ch_Routing_or_Input.Data = New Single(300) {}

            ' InSumA and InSumP are only allocated when this RC1 flag is set; otherwise their Data
            ' is left as it was.
            If RC1.NewFunctionForTeldaRio_InputRouting Then
                For b01 = 1 To 8
                    .InSumA(b01).Data = New Single(300) {}
                    .InSumP(b01).Data = New Single(300) {}
                Next

            End If

            For i01 = 1 To 8
                .In_Courves(i01).A_In_Sum_all_EQ.Data = New Single(300) {}
                .In_Courves(i01).P_In_Sum_all_EQ.Data = New Single(300) {}

                ' ReDim to 7 gives eight elements, 0 to 7, but only 1 to 7 get a buffer.
                ReDim .In_Courves(i01).A_Single_EQ(7), .In_Courves(i01).P_Single_EQ(7)
                For j01 = 1 To 7
                    .In_Courves(i01).A_Single_EQ(j01).Data = New Single(300) {}
                    .In_Courves(i01).P_Single_EQ(j01).Data = New Single(300) {}
                Next
            Next

            For i02 = 1 To 8
                .Ch_Courves(i02).A_Sum_all_EQFilter.Data = New Single(300) {}
                .Ch_Courves(i02).P_Sum_all_EQFilter.Data = New Single(300) {}

                ' Channels follow the same layout as inputs: one summed curve plus single-filter
                ' curves 1 to 7.
                ReDim .Ch_Courves(i02).A_Single_EQFilter(7), .Ch_Courves(i02).P_Single_EQFilter(7)
                For j02 = 1 To 7
                    .Ch_Courves(i02).A_Single_EQFilter(j02).Data = New Single(300) {}
                    .Ch_Courves(i02).P_Single_EQFilter(j02).Data = New Single(300) {}
                Next
            Next

        End With

    End Sub

#Region "Graph"
    Public Is_Overview_Graph As Boolean
    Public Y_dB_Scale As Double
#End Region

End Class
