''' <summary>
''' Tracks which editor window the mouse is over and turns enter and leave events into single-EQ
''' graph updates in two stages. Register_Window only records a request in the window's Mouse_Window
''' slot and sets flags, and Timer_Handler, called repeatedly, resolves all pending requests in one
''' pass and calls RC1.UC_Graph1.SingleEQDemandsGraph. Win_Name_Nr_e indexes both Mouse_Window and
''' Tabelle_Win_Names, so all three keep the same order.
''' </summary>
Module A_MouseMove_Handler

    ''' <summary>
    ''' Set by Register_Window and cleared by Timer_Handler; a timer pass does nothing unless a
    ''' registration arrived since the last one.
    ''' </summary>
    Private Register_Window_called As Boolean
    Private Last_Registered_Window As Win_Name_Nr_e

    ''' <summary>
    ''' True when the current batch holds an enter request; it suppresses the graph reset for leaves
    ''' in the same batch.
    ''' </summary>
    Private New_Window_Entered As Boolean

    Private Tabelle_Win_Names() As String = {"nothing",
                                             "In_EQ", "Ch_EQ", "Ch_HPF", "Ch_HPF_Overview", "e_Ch_HPF_Graph", "Ch_LPF", "Ch_LPF_Overview", "e_Ch_LPF_Graph", "Ch_Gain"}

    Public enum Win_Name_Nr_e
        e_Win_Names_nothing
        e_In_EQ
        e_Ch_EQ
        e_Ch_HPF
        e_Ch_HPF_Overview
        e_Ch_HPF_Graph
        e_Ch_LPF
        e_Ch_LPF_Overview
        e_Ch_LPF_Graph
        e_Ch_Gain
        e_Win_Names_max
    End Enum
    Private My_Name As String = "A_MouseMove_Handler"

    'Enum with 2 options: Enter and Leave
    'Enter means that the mouse has entered the window
    'Leave means that the mouse has left the window
    Public enum Event_e
        e_Leave
        e_Enter
    End Enum
    Public enum Win_State_e
        e_Left
        e_Leave_Request
        e_Entered
        e_Enter_Request
    End Enum
    Public Structure Mouse_Windows_s
        Dim Win_State As Win_State_e
        Dim Sender As Object
        Dim FilterEQ_Nr As Integer
        Dim FPT As e_FPT
    End Structure
    Public Mouse_Window(9) As Mouse_Windows_s

    Public Sub Register_Window(ByVal Sender As Object, ByVal Win_Name_Nr As Win_Name_Nr_e, ByVal FilterEQ_Nr As Integer, _Event As Event_e, FPT As e_FPT)

        ' Events are dropped only when the graph reports no filter (G_FilterNr 0 or less) and
        ' FilterEQ_Nr is negative.
        If Main_Graph_AoA.Graph.G_FilterNr > 0 Or FilterEQ_Nr >= 0 Then
            ' With e_Win_Names_nothing the sender's name picks the slot; a name with neither In_EQ
            ' nor Ch_EQ stays on slot 0, which the Timer_Handler loops (In_EQ to Ch_Gain) never
            ' visit.
            If Win_Name_Nr = Win_Name_Nr_e.e_Win_Names_nothing Then
                If Sender.name.contains("In_EQ") = True Then
                    Win_Name_Nr = Win_Name_Nr_e.e_In_EQ
                ElseIf Sender.name.contains("Ch_EQ") = True Then
                    Win_Name_Nr = Win_Name_Nr_e.e_Ch_EQ
                End If
            End If

            Last_Registered_Window = Win_Name_Nr

            'return if mouse enters the same window again !!!!!!!!!
            If Mouse_Window(Win_Name_Nr).Win_State = Win_State_e.e_Entered And _Event = Event_e.e_Enter And Mouse_Window(Win_Name_Nr).FPT = FPT And Mouse_Window(Win_Name_Nr).FilterEQ_Nr = FilterEQ_Nr Then Exit Sub

            ' Past the exit below the comment above, which drops a repeated enter with the same
            ' FPT and filter number, every event overwrites the slot as a request.
            Mouse_Window(Win_Name_Nr).FPT = FPT
            Mouse_Window(Win_Name_Nr).Sender = Sender
            Mouse_Window(Win_Name_Nr).FilterEQ_Nr = FilterEQ_Nr
            Mouse_Window(Win_Name_Nr).Win_State = IIf(_Event = Event_e.e_Enter, Win_State_e.e_Enter_Request, Win_State_e.e_Leave_Request)

            If _Event = Event_e.e_Enter Then New_Window_Entered = True
            Register_Window_called = True

            DWL(My_Name, "Register_Window: " & Tabelle_Win_Names(Win_Name_Nr) & ": " & IIf(_Event = Event_e.e_Enter, "e_Enter_Request", "e_Leave_Request"))

        End If
    End Sub


    Private Timer_Handler_ongoing As Boolean

    Private Timer_Counter As Integer


    Public Sub Timer_Handler()
        ' Keeps a second pass from starting while one is still running.
        If Timer_Handler_ongoing Then Exit Sub
        Timer_Handler_ongoing = True

        'first execute all e_Leave_Request
        If Register_Window_called Then
            Register_Window_called = False

            Timer_Counter += 1
            DWL(My_Name, "Timer Counter: " & Timer_Counter)


            For i As Win_Name_Nr_e = Win_Name_Nr_e.e_In_EQ To Win_Name_Nr_e.e_Ch_Gain
                If Mouse_Window(i).Win_State = Win_State_e.e_Leave_Request Then
                    Mouse_Window(i).Win_State = Win_State_e.e_Left
                    Mouse_Window(i).FilterEQ_Nr = 0
                    ' The reset to filter 0 is skipped when this batch also enters a window,
                    ' because the enter loop redraws the graph anyway.
                    If New_Window_Entered = False Then
                        RC1.UC_Graph1.SingleEQDemandsGraph(0, True, Global_1_InputOrChannel, Mouse_Window(i).FPT)
                        DWL(My_Name, "Leave Request set to Left: " & Tabelle_Win_Names(i))
                    Else
                        DWL(My_Name, "Leave Request set to Left: (SingleEQDemandsGraph ignored): " & Tabelle_Win_Names(i))
                    End If
                End If
            Next i

            'second execute all e_Enter_Request
            For i As Win_Name_Nr_e = Win_Name_Nr_e.e_In_EQ To Win_Name_Nr_e.e_Ch_Gain
                ' A window still Entered from an earlier pass drops to Left without a graph call;
                ' e.g. In_EQ Entered before plus a Ch_EQ enter request now leaves In_EQ Left and
                ' Ch_EQ Entered with its filter drawn.
                If Mouse_Window(i).Win_State = Win_State_e.e_Entered Then
                    Mouse_Window(i).Win_State = Win_State_e.e_Left
                    Mouse_Window(i).FilterEQ_Nr = 0
                    DWL(My_Name, "Entered set to Left: " & Tabelle_Win_Names(i))


                ElseIf Mouse_Window(i).Win_State = Win_State_e.e_Enter_Request Then
                    Mouse_Window(i).Win_State = Win_State_e.e_Entered
                    RC1.UC_Graph1.SingleEQDemandsGraph(Mouse_Window(i).FilterEQ_Nr, False, Global_1_InputOrChannel, Mouse_Window(i).FPT)
                    DWL(My_Name, "Enter Request set to Entered: " & Tabelle_Win_Names(i) & vbCrLf)
                End If
            Next i

            New_Window_Entered = False

        End If

        Timer_Handler_ongoing = False

    End Sub


End Module
