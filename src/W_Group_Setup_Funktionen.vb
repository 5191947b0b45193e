' Manages group presets for a set of RENBELIX devices, which are identified by MAC_Short through
' the shared table RENBELIXNr_to_MAC_Short. Collect_Group_Presets fills G_Group_Preset from the
' grid rows. Send_Preset_to_DSCs_RAM writes each unlocked device's preset and skips the write when
' a nonzero stored CRC still verifies. Load_Group_Preset_for_each_RENBELIX reads presets back and
' takes the CRCs and status codes from MyInputReportBuffer. The button handlers paint their button
' orange, run the store or verify call, and then let Set_Group_Setup_State turn both buttons green
' or red. A CRC of 0 marks an entry whose stored state is unknown, and the invalidation subs reset
' entries to that state.
Option Explicit On

Imports System.CodeDom
Imports System.Diagnostics.Eventing
Imports System.Drawing.Imaging.ImageAttributes


Module W_Group_Setup_Funktionen

    ''' <summary>
    ''' RENBELIX_List_Name expects the entry at index k to carry RENBELIX_List_Nr k. A RENBELIXNr of -1 marks a
    ''' device that is skipped when sending.
    ''' </summary>
    Public Structure DSCNR_to_MAC_Short_S
        ''' <summary>
        ''' Read by Send_Preset_to_DSCs_RAM and Debug_Print_Name_and_CRC by row position i, not by
        ''' list number; -1 makes the send loop skip the row entirely.
        ''' </summary>
        Public RENBELIXNr As Integer
        Public ID As Integer
        Public Name As String
        Public RENBELIX_List_Nr As Integer
        ''' <summary>
        ''' Lookup key for both Get_RENBELIX_List_Nr_from_MAC_Short overloads; they stop at the
        ''' first entry whose MAC_Short matches, so a duplicate key later in the table is never
        ''' found.
        ''' </summary>
        Public MAC_Short As String
    End Structure

    ''' <summary>
    ''' Holds the last state passed to Set_Group_Setup_State.
    ''' </summary>
    Private Group_Setup_State As e_Group_Setup_State
    ''' <summary>
    ''' Shared by every function here. The send and debug loops index it by grid row up to
    ''' G_RENBELIX_List_Rows_Count - 1, so it needs at least that many entries; the lookups call
    ''' UBound on it, so it has to be allocated before they run.
    ''' </summary>
    Public RENBELIXNr_to_MAC_Short() As DSCNR_to_MAC_Short_S

    ''' <summary>
    ''' Both error states produce the same red buttons; only the first state restores the normal
    ''' enabled button colour.
    ''' </summary>
    Enum e_Group_Setup_State
        Preset_List_in_GroupControl_changed__async_with_RENBELIX
        Preset_List_in_GroupControl_stored_on_RENBELIX__green
        Error_Store_PresetList_on_RENBELIX__red
        Error_Verify_PresetList_on_RENBELIX__red
    End Enum

    ''' <summary>
    ''' Records the state and colours B_Store and B_Verify together, so after any call both buttons
    ''' always show the same colour.
    ''' </summary>
    Public Sub Set_Group_Setup_State(l_Group_Setup_State As e_Group_Setup_State)

        Group_Setup_State = l_Group_Setup_State

        Select Case l_Group_Setup_State
            Case e_Group_Setup_State.Preset_List_in_GroupControl_changed__async_with_RENBELIX
                GC.B_Store.BackColor = Dark_48_Button_Back_Enabled
                GC.B_Verify.BackColor = Dark_48_Button_Back_Enabled
            Case e_Group_Setup_State.Preset_List_in_GroupControl_stored_on_RENBELIX__green
                GC.B_Store.BackColor = Color.Green
                GC.B_Verify.BackColor = Color.Green
            Case e_Group_Setup_State.Error_Store_PresetList_on_RENBELIX__red
                GC.B_Store.BackColor = Color.Red
                GC.B_Verify.BackColor = Color.Red
            Case e_Group_Setup_State.Error_Verify_PresetList_on_RENBELIX__red
                GC.B_Store.BackColor = Color.Red
                GC.B_Verify.BackColor = Color.Red
        End Select

    End Sub

    ''' <summary>
    ''' Passes True as the second argument; a False return from Set_Power_On_Preset is only logged,
    ''' with no state or colour change.
    ''' </summary>
    Public Sub Group_Setup__Set_Power_On_Preset(PNr As Integer)
        'init Preset to RENBELIX RAM, If RENBELIX not Playing and / or coming online is not in PC RAM
        Dim RENBELIX_is_Playing As Boolean

        RENBELIX_is_Playing = Set_Power_On_Preset(PNr, True)

        If Not RENBELIX_is_Playing Then
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Group_Setup__Set_Power_On_Preset': " & PNr)
        End If

    End Sub

    ''' <summary>
    ''' Stores only the single preset PNr (range PNr to PNr) with the third flag True and the fourth
    ''' False, as opposed to the False/True pair used by Store_Presets.
    ''' </summary>
    Public Sub Store_Current_Preset_with_PowerOn_without_Verify(PNr As Integer)
        Dim r As Boolean

        ' DoEvents lets the form repaint the orange button before the blocking store call;
        ' Set_Group_Setup_State replaces the colour afterwards.
        GC.B_Store.BackColor = Color.Orange : Application.DoEvents() ' Darf nur hier stehen

        r = Store_Group_Presets__from_to(PNr, PNr, True, False)

        ' IIf returns Object, which is converted back to the enum here; for example r = True gives
        ' the green state on both buttons.
        Set_Group_Setup_State(IIf(r = True, e_Group_Setup_State.Preset_List_in_GroupControl_stored_on_RENBELIX__green, e_Group_Setup_State.Error_Store_PresetList_on_RENBELIX__red))

        If r = True Then
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_Current_Preset_with_PowerOn': " & PNr)
        End If

    End Sub

    Public Sub Store_all_Presets_to_all_DSCs()
        'Collect all available Presets and store them to all available DSCs
        Dim force_Preset_init As Boolean = False
        Dim r As Boolean

        ' The range starts at preset 1, so preset 0 is not part of this store; no orange progress
        ' colour is shown here.
        r = Store_Group_Presets__from_to(1, C_Max_Nr_of_Presets, force_Preset_init, True)

        Set_Group_Setup_State(IIf(r = True, e_Group_Setup_State.Preset_List_in_GroupControl_stored_on_RENBELIX__green, e_Group_Setup_State.Error_Store_PresetList_on_RENBELIX__red))

        If r = True Then
            ' Only a successful store sets this flag to True; Group_Presets__Invalidate_CRCs sets
            ' it back to False.
            Set_G_GC_Presets_Potential_not_up_to_Date(True)
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_all_Presets_to_all_DSCs'")
        End If

    End Sub

    Public Sub Store_Presets()
        'Store all Elements of GC - Preset to all available DSCs 0...14
        Dim r As Boolean, P_from As Integer, P_to As Integer

        ' TryParse writes 0 when the text is not a number, so an empty field makes the range start
        ' or end at preset 0.
        Integer.TryParse(GC.TB_P_from.Text, P_from)
        Integer.TryParse(GC.TB_P_to.Text, P_to)

        GC.B_Store.BackColor = Color.Orange : Application.DoEvents() ' Darf nur hier stehen
        r = Store_Group_Presets__from_to(P_from, P_to, False, True)

        Set_Group_Setup_State(IIf(r = True, e_Group_Setup_State.Preset_List_in_GroupControl_stored_on_RENBELIX__green, e_Group_Setup_State.Error_Store_PresetList_on_RENBELIX__red))

        If r = True Then
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Store_Presets'")
        End If

    End Sub

    Public Sub Veryfy_Preset()
        'Collect all Available Presets and verify them
        Dim Verify_OK As Boolean
        Dim P_from As Integer, P_to As Integer

        P_from = 0 : P_to = 1

        Integer.TryParse(GC.TB_P_from.Text, P_from)
        Integer.TryParse(GC.TB_P_to.Text, P_to)

        GC.B_Verify.BackColor = Color.Orange : Application.DoEvents() ' Darf nur hier stehen
        ' On success both buttons turn green, the same state a successful store produces; a
        ' failure uses the separate verify-error state.
        Verify_OK = Verify_Group_Presets(P_from, P_to, True)

        Set_Group_Setup_State(IIf(Verify_OK = True, e_Group_Setup_State.Preset_List_in_GroupControl_stored_on_RENBELIX__green, e_Group_Setup_State.Error_Verify_PresetList_on_RENBELIX__red))

        If Verify_OK = True Then
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Verify_Preset'")
        End If

    End Sub

    ''' <summary>
    ''' Works in two passes over the grid rows. The first pass sends mode 1 to every device matched
    ''' by MAC_Short. After a 200 ms pause, the second pass sends mode 2 and evaluates each reply
    ''' from MyInputReportBuffer. RENBELIX_Preset(i) is indexed by row, so it needs at least
    ''' G_RENBELIX_List_Rows_Count entries.
    ''' </summary>
    Public Sub Load_Group_Preset_for_each_RENBELIX(PNr As Integer)
        'Load Preset from RENBELIX
        Dim i As Integer, RENBELIX_List_Nr As Integer, MAC_Short As String, success As Boolean

        For i = 0 To G_RENBELIX_List_Rows_Count - 1
            MAC_Short = G_Group_Preset(PNr).RENBELIX_Preset(i).MAC_Short
            ' The ByRef argument receives the table's RENBELIXNr, not the list number. An entry whose
            ' MAC_Short is not in the table is skipped.
            If Get_RENBELIX_List_Nr_from_MAC_Short(MAC_Short, RENBELIX_List_Nr) = -1 Then Continue For
            SetAndLoadStartupPreset(PNr, RENBELIX_List_Nr, 1)
        Next

        ' Every mode 1 request is sent before this pause, and every mode 2 request after it.
        Threading.Thread.Sleep(200)

        For i = 0 To G_RENBELIX_List_Rows_Count - 1
            MAC_Short = G_Group_Preset(PNr).RENBELIX_Preset(i).MAC_Short
            If Get_RENBELIX_List_Nr_from_MAC_Short(MAC_Short, RENBELIX_List_Nr) = -1 Then Continue For
            SetAndLoadStartupPreset(PNr, RENBELIX_List_Nr, 2)
            With G_Group_Preset(PNr).RENBELIX_Preset(i)
                ' The CRC is the four bytes starting at offset 9 of the last reply, in the byte
                ' order of BitConverter.
                Dim EE_CRC As UInt32 = System.BitConverter.ToUInt32(MyInputReportBuffer, 9)
                ' Status is bytes 1 and 2, low byte first; for example byte 1 = &H50 and byte 2 =
                ' 0 give &H0050, printed as "0050".
                Dim EE_Status As Integer = MyInputReportBuffer(1) + MyInputReportBuffer(2) * 256
                Dim EE_Status_Hex As String = EE_Status.ToString("X4")

                'Check Codierung
                If EE_Status <> 0 Then
                    G_Group_Preset(PNr).RENBELIX_Preset(i).valid = False
                    G_Group_Preset(PNr).RENBELIX_Preset(i).CRC = 0
                    success = False
                Else
                    G_Group_Preset(PNr).RENBELIX_Preset(i).CRC = EE_CRC
                End If
                Dim RENBELIX_String = Get_RENBELIX_String(G_Group_Preset(PNr).RENBELIX_Preset(i), RENBELIX_List_Nr)

                ' Status 0 ends its line with WriteLine, while the error cases use Debug.Write, so
                ' the next debug output continues on the same line.
                Select Case EE_Status
                    Case 0
                        Debug.WriteLine(RENBELIX_String & "Load: OK")

                    Case &H10
                        Debug.Write(RENBELIX_String & "-F- Load: EE Error: " & EE_Status_Hex & ": Record Not Found")

                    Case &H50
                        Debug.Write(RENBELIX_String & "-F- Load: EE Error: " & EE_Status_Hex & ": Record not identically")

                    Case Else
                        Debug.Write(RENBELIX_String & "-F- Load: EE Error unknown: " & EE_Status_Hex)
                End Select
            End With
        Next

    End Sub

    Public Sub Debug_Print_Name_and_CRC_P()
        Debug_Print_Name_and_CRC()
    End Sub

    ''' <summary>
    ''' Lists every preset from 0 to C_Max_Nr_of_Presets inclusive, but only entries with a nonempty
    ''' Preset_Name. The RENBELIXNr shown comes from the table row i, not from the entry's
    ''' MAC_Short. Any exception ends the listing silently, and the trailing blank line is still
    ''' written.
    ''' </summary>
    Private Sub Debug_Print_Name_and_CRC()

        Debug.WriteLine(vbCrLf & "'Debug_Print_Name_and_CRC_P': All Presets:")

        Try
            Dim Preset_Nr As Integer, i As Short, RENBELIXNr As Integer

            For Preset_Nr = 0 To C_Max_Nr_of_Presets
                For i = 0 To G_RENBELIX_List_Rows_Count - 1
                    RENBELIXNr = RENBELIXNr_to_MAC_Short(i).RENBELIXNr

                    If Not IsNothing(G_Group_Preset(Preset_Nr).RENBELIX_Preset) Then
                        If i < G_Group_Preset(Preset_Nr).RENBELIX_Preset.Count Then
                            If G_Group_Preset(Preset_Nr).RENBELIX_Preset(i).Preset_Name <> "" Then
                                Debug.WriteLine(G_Group_Setup_Name(Preset_Nr) & ", Preset: " & Preset_Nr & " Name: " & G_Group_Preset(Preset_Nr).RENBELIX_Preset(i).Preset_Name & ", RENBELIXNr: " & RENBELIXNr & ", CRC: " & G_Group_Preset(Preset_Nr).RENBELIX_Preset(i).CRC.ToString("X8"))
                            End If
                        End If
                    End If
                Next
            Next

        Catch ex As Exception

        End Try

        Debug.WriteLine("")

    End Sub

    ''' <summary>
    ''' force_send is handed to Collect_Group_Presets as its force_Preset_init flag, while the send
    ''' is always forced, so it runs even when group control is off.
    ''' </summary>
    Public Sub Collect_Group_Preset_and_Send_to_DSCs_RAM(PNr As Integer, force_send As Boolean)
        Collect_Group_Presets(PNr, PNr, force_send)

        'Store all Elements of GC - Preset to all available DSCs 0...14 in RAM
        Send_Preset_to_DSCs_RAM(G_Group_Preset(PNr), True)

    End Sub

    ''' <summary>
    ''' Copies the UInt32 at offset 9 of the last reply, the same position
    ''' Load_Group_Preset_for_each_RENBELIX reads, into the caller's variable.
    ''' </summary>
    Public Sub Set_Group_Preset_CRC_from_InputBuffer_8(ByRef CRC As UInt32)
        CRC = System.BitConverter.ToUInt32(MyInputReportBuffer, 9)
    End Sub

    ''' <summary>
    ''' Runs only when group control is on or force_send is set; otherwise nothing is sent. For each
    ''' row with a RENBELIXNr above -1 and an unlocked password, an entry with a nonzero CRC is
    ''' verified first and written only if verification fails. An entry with CRC 0 is always
    ''' written, followed by a ParameterChangeHandler broadcast. Skipped and locked rows leave
    ''' all_ok True.
    ''' </summary>
    Public Function Send_Preset_to_DSCs_RAM(l_Group_Preset As S_Group_Preset, Optional force_send As Boolean = False) As Boolean
        'Store all Elements of GC - Preset to all available DSCs 0...14 in RAM
        Dim success As Boolean, RENBELIX_List_Nr As Integer, l_ReadBackBuffer As String, EE_CRC As UInt32, all_ok As Boolean

        If G_Group_Control_OnOff = RC_OnOff_e._on Or force_send = True Then

            ' Timer1 is stopped before the device loop and started again after it, and only on the
            ' path that actually sends.
            RC1.Wait_Timer1_finished_and_Stop()
            all_ok = True

            Debug.WriteLine(vbCrLf & "FUNCTION: 'Send_Preset_to_DSCs_RAM'")

            With GC
                For i = 0 To G_RENBELIX_List_Rows_Count - 1
                    success = False

                    ' This variable receives the table's RENBELIXNr for row i, and it is also used
                    ' to index RENBELIX_Status.
                    RENBELIX_List_Nr = RENBELIXNr_to_MAC_Short(i).RENBELIXNr
                    If RENBELIX_List_Nr > -1 Then

                        l_ReadBackBuffer = Get_RENBELIX_String(l_Group_Preset.RENBELIX_Preset(i), RENBELIX_List_Nr)

                        If RENBELIX_Status(RENBELIX_List_Nr).Password_is_unlocked = True Then
                            EE_CRC = l_Group_Preset.RENBELIX_Preset(i).CRC

                            ' Example: CRC &H1A2B3C4D is verified and, if that succeeds, no write
                            ' happens; CRC 0 skips verification, so success stays False and the
                            ' write below runs.
                            If EE_CRC <> &H0 Then
                                success = Verify_Preset(l_Group_Preset.RENBELIX_Preset(i), 0, RENBELIX_List_Nr, True)
                                If success = True Then Debug.WriteLine(" -> no store neccessary")

                            Else
                                Debug.Write(l_ReadBackBuffer & "    Verify skipped")
                            End If

                            If success = False Then

                                success = ReadOrWriteAllInputsAndChannels(l_Group_Preset.RENBELIX_Preset(i), RENBELIX_List_Nr, 1, System_e.GC)

                                ' The broadcast is sent only after the write succeeds, and a
                                ' failed broadcast counts as a failed device.
                                If success = True Then success = Send_ParameterChangeHandler_Broadcast(RENBELIX_List_Nr, True)

                                ' After a successful write the stored CRC is what the last reply left
                                ' at offset 9 of the input buffer; otherwise it is marked unknown.
                                If success = True Then Set_Group_Preset_CRC_from_InputBuffer_8(l_Group_Preset.RENBELIX_Preset(i).CRC) Else l_Group_Preset.RENBELIX_Preset(i).CRC = 0

                                If success = False Then
                                    all_ok = False
                                    Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Collect_All_Group_Elements_and_Send_to_RENBELIX': RENBELIXNr: " & RENBELIX_List_Nr)
                                Else
                                    Debug.WriteLine(", Store to RENBELIX RAM: OK: ParameterChangeHandler ausgeführt")
                                End If
                            End If
                        Else
                            Debug.WriteLine(l_ReadBackBuffer & " -> skipped, RENBELIX not unlocked")
                        End If
                    End If
                Next
            End With

            RC1.T_Timer1_Send_Start()
        End If

        ' This is False when any device written in the loop failed. It is False when group
        ' control is off and sending was not forced.
        Return all_ok

    End Function

    ''' <summary>
    ''' Hands each entry's CRC of preset PNr to Invalidate_CRC along with 0 and the entry index; a
    ''' preset whose RENBELIX_Preset array was never allocated is left alone.
    ''' </summary>
    Public Sub Group_Presets__remove_CRCs_from_one_Preset(PNr As Integer)
        If Not IsNothing(G_Group_Preset(PNr).RENBELIX_Preset) Then
            Dim UB1 As Integer = UBound(G_Group_Preset(PNr).RENBELIX_Preset)

            For j = 0 To UB1
                Invalidate_CRC(G_Group_Preset(PNr).RENBELIX_Preset(j).CRC, 0, j)
            Next

        End If

    End Sub

    ''' <summary>
    ''' An empty MAC_Short applies Invalidate_CRC to every entry of every preset from 0 to
    ''' C_Max_Nr_of_Presets; otherwise it applies only to entries whose MAC_Short matches exactly.
    ''' The potentially-not-up-to-date flag is cleared first in both cases.
    ''' </summary>
    Public Sub Group_Presets__Invalidate_CRCs(Optional MAC_Short As String = "")

        Set_G_GC_Presets_Potential_not_up_to_Date(False)

        Debug.WriteLine("CRC -> Invalidate all")

        For i = 0 To C_Max_Nr_of_Presets
            If Not IsNothing(G_Group_Preset(i).RENBELIX_Preset) Then
                Dim ub As Integer = UBound(G_Group_Preset(i).RENBELIX_Preset)

                For j = 0 To ub
                    If MAC_Short <> "" Then
                        If G_Group_Preset(i).RENBELIX_Preset(j).MAC_Short = MAC_Short Then
                            Invalidate_CRC(G_Group_Preset(i).RENBELIX_Preset(j).CRC, 0, j)
                        End If

                    Else
                        Invalidate_CRC(G_Group_Preset(i).RENBELIX_Preset(j).CRC, 0, j)
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Indexes the table directly by list number, which relies on the invariant in the structure
    ''' summary; a mismatch is only logged, and the string is still built. Example: Name "A",
    ''' RENBELIXNr 3, index 2 gives "RENBELIX: A, RENBELIXNr: 3/2 (…)".
    ''' </summary>
    Public Function RENBELIX_List_Name(RENBELIX_List_Nr As Integer) As String

        If RENBELIX_List_Nr <> RENBELIXNr_to_MAC_Short(RENBELIX_List_Nr).RENBELIX_List_Nr Then
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'RENBELIX_List_Name' RENBELIX_List_Nr Mismatch: " & RENBELIX_List_Nr & "-" & RENBELIXNr_to_MAC_Short(RENBELIX_List_Nr).RENBELIX_List_Nr)

        End If

        Dim s As String = ""

        If Not IsNothing(RENBELIXNr_to_MAC_Short(RENBELIX_List_Nr)) Then
            s = "RENBELIX: " & RENBELIXNr_to_MAC_Short(RENBELIX_List_Nr).Name & ", RENBELIXNr: " & RENBELIXNr_to_MAC_Short(RENBELIX_List_Nr).RENBELIXNr & "/" & RENBELIX_List_Nr & " (" & RENBELIXNr_to_MAC_Short(RENBELIX_List_Nr).MAC_Short & ")"
        End If

        Return s

    End Function

    ''' <summary>
    ''' Returns the list number of the first entry whose MAC_Short matches, or -1 with a logged
    ''' error. Unlike the two-argument overload, it does not check entry 0 for an unfilled table.
    ''' </summary>
    Public Function Get_RENBELIX_List_Nr_from_MAC_Short(MAC_Short As String) As Integer
        Dim UBV As Integer = UBound(RENBELIXNr_to_MAC_Short)
        Dim RENBELIX_List_Nr As Integer = -1

        For i = 0 To UBV
            If RENBELIXNr_to_MAC_Short(i).MAC_Short = MAC_Short Then
                RENBELIX_List_Nr = RENBELIXNr_to_MAC_Short(i).RENBELIX_List_Nr
                Exit For
            End If
        Next
        If RENBELIX_List_Nr = -1 Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: RENBELIX nicht in der Liste 'RENBELIXNr_to_MAC_Short' gefunden! Rückgabewert: -1")

        Return RENBELIX_List_Nr

    End Function

    ''' <summary>
    ''' On a match, writes the table's RENBELIXNr into the ByRef argument and returns the list
    ''' number. Without a match the ByRef argument keeps whatever the caller put in it.
    ''' </summary>
    Public Function Get_RENBELIX_List_Nr_from_MAC_Short(MAC_Short As String, ByRef RENBELIXNr As Integer) As Integer
        Dim UBV As Integer = UBound(RENBELIXNr_to_MAC_Short)
        Dim RENBELIX_List_Nr As Integer = -1

        ' A table whose entry 0 has no MAC_Short is treated as unfilled: the function returns -1
        ' without logging an error.
        If Not IsNothing(RENBELIXNr_to_MAC_Short(0).MAC_Short) Then

            For i = 0 To UBV
                If RENBELIXNr_to_MAC_Short(i).MAC_Short = MAC_Short Then
                    RENBELIXNr = RENBELIXNr_to_MAC_Short(i).RENBELIXNr
                    RENBELIX_List_Nr = RENBELIXNr_to_MAC_Short(i).RENBELIX_List_Nr
                    Exit For
                End If
            Next

            If RENBELIX_List_Nr = -1 Then Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: RENBELIX nicht in der Liste 'RENBELIXNr_to_MAC_Short' gefunden! Rückgabewert: -1")

        End If

        Return RENBELIX_List_Nr

    End Function

    ''' <summary>
    ''' For each preset in the range that has a name, plus preset 0, it sizes RENBELIX_Preset to the
    ''' grid row count, keeping existing entries, and fills one entry per grid row at the list
    ''' number found through MAC_Short. It returns False when the grid is missing or empty, when any
    ''' row has no valid table match, or when an exception occurs. On a non-empty grid it then
    ''' triggers the fill commands and refreshes the overview.
    ''' </summary>
    Public Function Collect_Group_Presets(PNr_from As Integer, PNr_to As Integer, force_Preset_init As Boolean) As Boolean
        'Collect Presets from DGV and fill G_Preset_to_RENBELIX_Array(), depending on Presets on RENBELIX RAM and PC. RAM

        Dim debug_on As Boolean = False, success As Boolean = False
        Dim RENBELIX_List_Nr As Integer, i_to As Integer

        Try
            If Not IsNothing(GC.DGV_RENBELIX_List) Then
                Dim i_max As Integer = GC.DGV_RENBELIX_List.Rows.Count

                If i_max > 0 Then
                    If debug_on = True Then Debug.WriteLine(vbCrLf & "FUNCTION: 'Collect_Group_Presets' from: " & PNr_from & " - " & PNr_to & IIf(force_Preset_init = True, " -> Forced (CRC = 0x00000000)", ""))
                    success = True

                    For Preset_Nr = PNr_from To PNr_to

                        ' Presets without a setup name are skipped except preset 0, so their
                        ' arrays stay as they were.
                        If G_Group_Setup_Name(Preset_Nr) <> "" Or Preset_Nr = 0 Then
                            'Bereite das Array RENBELIX_Preset() vor

                            ReDim Preserve G_Group_Preset(Preset_Nr).RENBELIX_Preset(0 To i_max - 1)

                            ' The comparison treats Nothing as "", so a missing name is stored as
                            ' "" and any other name is copied unchanged.
                            G_Group_Preset(Preset_Nr).Group_Setup_Name = If(G_Group_Setup_Name(Preset_Nr) = "", "", G_Group_Setup_Name(Preset_Nr))

                            'Read Presets from DGV
                            For i_from = 0 To i_max - 1

                                Dim db_NrofIn As Integer = GC.DGV_RENBELIX_List.Rows.Item(i_from).Cells.Item("C_RENBELIX_List_NrIn").Value
                                Dim db_NrofCh As Integer = GC.DGV_RENBELIX_List.Rows.Item(i_from).Cells.Item("C_RENBELIX_List_NrCh").Value
                                Dim db_RENBELIX_List_Nr As Integer = GC.DGV_RENBELIX_List.Rows.Item(i_from).Cells.Item("C_RENBELIX_List_Nr").Value
                                Dim db_ID As String = GC.DGV_RENBELIX_List.Rows.Item(i_from).Cells.Item("C_RENBELIX_List_ID").Value
                                Dim db_Name As String = GC.DGV_RENBELIX_List.Rows.Item(i_from).Cells.Item("C_RENBELIX_List_Name").Value
                                Dim db_MAC_Short As String = GC.DGV_RENBELIX_List.Rows.Item(i_from).Cells.Item("C_RENBELIX_List_MAC_Short").Value

                                ' On a match, db_RENBELIX_List_Nr is overwritten with the table's
                                ' RENBELIXNr, and i_to gets the list number used as the RENBELIX_Preset
                                ' index. Without a match, db_RENBELIX_List_Nr keeps the grid value and
                                ' i_to is -1. i_to has to stay below i_max, the size set by the
                                ' ReDim above.
                                i_to = Get_RENBELIX_List_Nr_from_MAC_Short(db_MAC_Short, db_RENBELIX_List_Nr)

                                ' A table match whose RENBELIXNr is -1 also lands in the Else
                                ' branch, so a known but disabled device makes the result False.
                                If db_RENBELIX_List_Nr > -1 And i_to > -1 Then
                                    ' Example: force off, CRC &H1A2B3C4D and Ch allocated means
                                    ' Redim_Preset is skipped; CRC 0, a missing Ch or a forced
                                    ' call resets the entry first. Default_Preset runs in every
                                    ' case.
                                    If force_Preset_init = True Or G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).CRC = 0 Or IsNothing(G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).Ch) Then
                                        Redim_Preset(G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to))

                                    End If

                                    Default_Preset(G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to), db_NrofIn, db_NrofCh)

                                    G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).Preset_Nr = Preset_Nr

                                    With G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to)
                                        .Preset_Name = If(G_Group_Setup_Name(Preset_Nr) = "", "", G_Group_Setup_Name(Preset_Nr))
                                    End With
                                    ' Every collected entry starts as not valid; the CRC is kept
                                    ' unless Redim_Preset reset it.
                                    G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).valid = False
                                    G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).NrofIn = db_NrofIn
                                    G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).NrofCh = db_NrofCh

                                    G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).MAC_Short = db_MAC_Short
                                    If debug_on = True Then Debug.WriteLine("  RENBELIX: " & db_RENBELIX_List_Nr & ", Name: " & db_Name & ", In: " & db_NrofIn & " (" & db_MAC_Short & ": " & db_ID & ":" & db_Name & ")" & IIf(db_RENBELIX_List_Nr = -1, " -> RENBELIX Not connected", "") & ", " & G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).CRC.ToString("X8"))
                                Else
                                    If debug_on = True And i_to > -1 Then Debug.WriteLine("  RENBELIX: " & db_RENBELIX_List_Nr & ", Name: " & db_Name & " not available, " & G_Group_Preset(Preset_Nr).RENBELIX_Preset(i_to).CRC.ToString("X8"))
                                    success = False
                                End If
                            Next
                        End If
                    Next
                    If debug_on = True Then Debug.WriteLine("")
                    ' The range of this collect is stored in G_fill_Preset_Nr_from and
                    ' G_fill_Preset_Nr_to before both e_fill_Preset_0 commands are issued and the
                    ' overview is refreshed.
                    G_fill_Preset_Nr_from = PNr_from
                    G_fill_Preset_Nr_to = PNr_to
                    Handler_Execute_Setup_Command(G_Controls_Command_e.e_fill_Preset_0)
                    Handler_Execute_Volumina_Command(G_Controls_Command_e.e_fill_Preset_0)

                    If PNr_from = 0 Then
                        Get_Selected_IoC_for_Overview(0)
                    End If
                    W_Group_Overview.Refresh_SW_Group_Overview(False, False)
                End If
            End If
        Catch ex As Exception
            Dim i = 1
            success = False

        End Try

        Return success

    End Function

End Module
