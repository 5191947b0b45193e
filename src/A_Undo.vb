''' <summary>
''' Keeps an undo history of the working preset Preset(0) in a ring of 20 slots (indices 0 to
''' C_NrOf_UndoPresets), and each slot also stores whether an input or a channel was selected and
''' its number. Reset_Undo seeds slot 0 from the current state. AddPresetToUndo stores snapshots
''' after changes. Exe_Undo and Exe_Redo move UndoIndex back or forward between UndoBegin and
''' UndoEnd and copy that slot into Preset(0), the selection, the overview label and the graph.
''' IncPointer and DecPointer handle the wrap-around and recompute Undo_BackCnt and Undo_ForeCnt,
''' while the Undo and Redo menu items are switched to keep moves inside that range.
''' </summary>
Public Module A_Undo
    'Tab Undo
    ''' <summary>
    ''' Zu füllendes Preset
    ''' </summary>
    Public Undo_Presets(C_NrOf_UndoPresets) As S_Preset
    Public Undo_A_IoC(C_NrOf_UndoPresets) As IoC_te                         'Kanal oder Eingang
    Public Undo_A_Index(C_NrOf_UndoPresets) As Long                         'nr of In or Ch

    ''' <summary>
    ''' Highest slot index; arrays declared with it have 20 entries, so the ring holds at most 20
    ''' snapshots and all three pointers stay within 0 to 19.
    ''' </summary>
    Public Const C_NrOf_UndoPresets = 19
    Dim UndoIndex As Int32                                                  'Pointer persistant
    Dim UndoBegin As Int32                                                  'First undo possible
    Dim UndoEnd As Int32                                                    'Last Undo possible
    Public Enum eUndoPosition As Byte
        eNothing = 0
        eSame = 1
        eNext = 2
    End Enum

    ''' <summary>
    ''' Advances a ring index, wrapping 19 to 0, then recomputes both counts from the moved pointer.
    ''' Example: UndoBegin 5, UndoEnd 3, pointer 19 becomes 0, so Undo_BackCnt = 0-5+19+1 = 15 and
    ''' Undo_ForeCnt = 3-0 = 3. A pointer equal to UndoBegin gives a back count of 19, not 0.
    ''' </summary>
    Private Sub IncPointer(ByRef Pointer As Int32)
        'Overflow
        Pointer = Pointer + 1
        If Pointer > C_NrOf_UndoPresets Then
            Pointer = 0
        End If
        If Pointer < UndoBegin Then
            Undo_BackCnt = Pointer - UndoBegin + C_NrOf_UndoPresets + 1
        Else
            Undo_BackCnt = Pointer - UndoBegin
            If Undo_BackCnt = 0 Then
                Undo_BackCnt = C_NrOf_UndoPresets
            End If
        End If
        If UndoEnd < Pointer Then
            Undo_ForeCnt = UndoEnd - Pointer + C_NrOf_UndoPresets + 1
        Else
            Undo_ForeCnt = UndoEnd - Pointer
        End If
    End Sub

    ''' <summary>
    ''' Mirror of IncPointer: wraps 0 back to 19 and recomputes the same two counts with the same
    ''' formulas.
    ''' </summary>
    Private Sub DecPointer(ByRef Pointer As Int32)
        'Overflow
        Pointer = Pointer - 1
        If Pointer < 0 Then
            Pointer = C_NrOf_UndoPresets
        End If
        If Pointer < UndoBegin Then
            Undo_BackCnt = Pointer - UndoBegin + C_NrOf_UndoPresets + 1
        Else
            Undo_BackCnt = Pointer - UndoBegin
            If Undo_BackCnt = 0 Then
                Undo_BackCnt = C_NrOf_UndoPresets
            End If
        End If

        If UndoEnd < Pointer Then
            Undo_ForeCnt = UndoEnd - Pointer + C_NrOf_UndoPresets + 1
        Else
            Undo_ForeCnt = UndoEnd - Pointer
        End If
    End Sub
    ''' <summary>
    ''' Empties the history by collapsing all three pointers onto slot 0, which then holds the
    ''' current preset and selection as the only state, so both menu items start disabled.
    ''' </summary>
    Public Sub Reset_Undo()
        UndoIndex = 0
        UndoBegin = 0
        UndoEnd = 0
        G_Make_Undo = eUndoPosition.eNothing
        ' As after an undo: the first change after the reset is a new step, not a repeat of the last one.
        Undo_GlobalS = 0
        Undo_GlobalP = OLD_RENBELIX_Parameter_13_te._eNothing
        Undo_IoChNr = 0
        Undo_G_IoC = IoC_te.e_no_In_or_Ch

        'First Preset
        ClonePreset(Preset(0), Undo_Presets(0))
        Undo_A_IoC(0) = Global_1_InputOrChannel
        Undo_A_Index(0) = IIf(Global_1_InputOrChannel = IoC_te.e_In, G_Main_InNr, G_Main_ChNr)
        RC1.Menu2_Undo.Enabled = False
        RC1.Menu2_Redo.Enabled = False
    End Sub

    ''' <summary>
    ''' When a break occurs, then all Presets behind UndoIndex are omitted and dumped
    ''' </summary>
    Public Sub AddPresetToUndo(ByVal Postition As eUndoPosition)

        ' With eSame the current slot is overwritten in place, so several edits merge into one
        ' undo step; only eNext opens a new slot.
        If Postition = eUndoPosition.eNext Then
            IncPointer(UndoIndex)
        End If
        ClonePreset(Preset(0), Undo_Presets(UndoIndex))
        Undo_A_IoC(UndoIndex) = Global_1_InputOrChannel
        Undo_A_Index(UndoIndex) = IIf(Global_1_InputOrChannel = IoC_te.e_In, G_Main_InNr, G_Main_ChNr)

        ' When the ring is full, the advanced index lands on the oldest slot; pushing UndoBegin
        ' forward drops that oldest snapshot. Example: UndoBegin 0, UndoIndex 19 wraps to 0, so
        ' UndoBegin becomes 1.
        If Postition = eUndoPosition.eNext AndAlso UndoIndex = UndoBegin Then
            IncPointer(UndoBegin)
        End If
        ' Any redo entries after the current slot are discarded by making it the newest.
        UndoEnd = UndoIndex
        RC1.Menu2_Undo.Enabled = True
        RC1.Menu2_Redo.Enabled = False
        RC1.MenuStrip2.Invalidate()
    End Sub

    Public Sub Exe_Undo()
        Dim Text As String = "Ch"
        ' No range check here; the disabled Undo menu item at UndoBegin is what keeps this from
        ' stepping past the oldest snapshot.
        DecPointer(UndoIndex)
        ClonePreset(Undo_Presets(UndoIndex), Preset(0))
        Global_1_InputOrChannel = Undo_A_IoC(UndoIndex)
        Main_Graph_AoA.IoC = Global_1_InputOrChannel
        Select Case Global_1_InputOrChannel
            Case IoC_te.e_In
                G_Main_InNr = Undo_A_Index(UndoIndex)
                Main_Graph_AoA.IoCNr = G_Main_InNr
            Case IoC_te.e_Ch
                G_Main_ChNr = Undo_A_Index(UndoIndex)
                Main_Graph_AoA.IoCNr = G_Main_ChNr
        End Select
        ' This label is built from the input or channel number restored above.
        Text = IIf(Global_1_InputOrChannel = IoC_te.e_In, "In_" & G_Main_InNr.ToString("D2"), "Ch_" & G_Main_ChNr.ToString("D2"))
        RC1.UC_Overview1.GetGlobals(Text, False)
        ' Reaching the oldest stored snapshot leaves nothing further to undo.
        If UndoIndex = UndoBegin Then
            RC1.Menu2_Undo.Enabled = False
        End If
        RC1.Menu2_Redo.Enabled = True

        Preset_to_Array__fix_to_Main_Graph(0)

        ' Clearing these makes the next change after an undo start a new step instead of
        ' continuing the previous one.
        Undo_GlobalS = 0
        Undo_GlobalP = OLD_RENBELIX_Parameter_13_te._eNothing
        Undo_IoChNr = 0
        Undo_G_IoC = IoC_te.e_no_In_or_Ch
    End Sub

    ''' <summary>
    ''' These describe the last change recorded for undo; reset, undo and redo all clear them to
    ''' their empty values.
    ''' </summary>
    Public Undo_GlobalS As Param_Handler_te
    Public Undo_IoChNr As Int32
    Public Undo_GlobalP As OLD_RENBELIX_Parameter_13_te

    Public Undo_G_IoC As IoC_te
    ''' <summary>
    ''' Filled by IncPointer and DecPointer: steps back to UndoBegin and steps forward to UndoEnd
    ''' from the moved pointer.
    ''' </summary>
    Public Undo_BackCnt As Integer
    Public Undo_ForeCnt As Integer

    Public Sub Exe_Redo()
        Dim Text As String = "Ch"

        ' Like Exe_Undo there is no range check; the Redo menu item is disabled once UndoIndex
        ' reaches UndoEnd.
        IncPointer(UndoIndex)
        ClonePreset(Undo_Presets(UndoIndex), Preset(0))
        Global_1_InputOrChannel = Undo_A_IoC(UndoIndex)
        Main_Graph_AoA.IoC = Global_1_InputOrChannel
        Select Case Global_1_InputOrChannel
            Case IoC_te.e_In
                G_Main_InNr = Undo_A_Index(UndoIndex)
                Main_Graph_AoA.IoCNr = G_Main_InNr
            Case IoC_te.e_Ch
                G_Main_ChNr = Undo_A_Index(UndoIndex)
                Main_Graph_AoA.IoCNr = G_Main_ChNr
        End Select
        Text = IIf(Global_1_InputOrChannel = IoC_te.e_In, "In_" & G_Main_InNr.ToString("D2"), "Ch_" & G_Main_ChNr.ToString("D2"))
        RC1.UC_Overview1.GetGlobals(Text, False)
        RC1.Menu2_Undo.Enabled = True
        If UndoIndex = UndoEnd Then
            RC1.Menu2_Redo.Enabled = False
        End If

        Preset_to_Array__fix_to_Main_Graph(0)

        Undo_GlobalS = 0
        Undo_GlobalP = OLD_RENBELIX_Parameter_13_te._eNothing
        Undo_IoChNr = 0
        Undo_G_IoC = IoC_te.e_no_In_or_Ch
    End Sub

End Module
