' Loads a group definition from the XML file named by G_Filename_Group and rebuilds the in-memory
' and on-screen state from it: protection settings, preset names and CRCs, per-preset parameter
' arrays, group, layer and member grid rows, and the setup and volume controls placed in GC's two
' containers. One forward pass over an XmlTextReader picks a case by element name and then walks
' that element's attributes in file order. The order matters twice over. Index attributes such as
' Preset_Nr, Entry_Nr and Setup_ID must come before the values they address. Setup_Area and
' Volumina_Area elements must create a control before the Setup_* and Preset_* elements that write
' into it through shared local variables. Any exception ends the pass, keeps what was already
' applied, and makes the function return False.
Partial Module A_File

    ''' <summary>
    ''' Returns True only when every node up to the end of the file was read without an exception;
    ''' the result is set at the end of the Try block and stays False on any failure.
    ''' </summary>
    Public Function File_Open_Group() As Boolean
        Dim Result As Boolean = False
        Dim myValue, myElement, myAttribute As Object, StopReading As Boolean
        Dim _Index1, _Index2, _Index3, _Index5 As Integer
        Dim Delay As Group_Setup_Delay
        Dim Filter As Group_Setup_Filter
        Dim Routing As Group_Setup_Routing
        Dim GMP As Group_Setup_Gain_Mute_Phase
        Dim Limiter As Group_Setup_Limiter
        Dim P_Control_In_Volume As Group_Control_In_Volume
        Dim Label_User As Group_Control_User_Label
        Dim Volume_Speed As Group_Control_Volume_Speed
        Dim GSetupitem, GVolumeitem As Group_Control_Base

        ' Only the dialog's folder, file name and filter are prepared here; the file actually read
        ' below is G_Filename_Group, so the caller must set that name before calling. With no
        ' stored path, the dialog starts at the root of drive C.
        LANREVIO.RC1.OpenFileDialog1.InitialDirectory = IIf(Ini_LastUsedPath <> "", Ini_LastUsedPath, "C:\")
        LANREVIO.RC1.OpenFileDialog1.FileName = G_Filename_Group
        LANREVIO.RC1.OpenFileDialog1.Filter = " Group (*.gpl)|*.gpl"

        '***************************************
        'Reset Passwort
        '***************************************
        G_Protected = True

        ' These defaults are applied before reading, so they stand whenever the file has no
        ' Protection attribute or its decrypted text is shorter than eight characters. The
        ' Protection attribute later updates only the CB_..._Checked module values and
        ' G_Password_Group, not these dialog check boxes.
        My.Forms.myDialog_Password_Group_Protect.CB_Start_with_last_Group_Control.Checked = True
        My.Forms.myDialog_Password_Group_Protect.CB_disable_File_Open.Checked = False
        My.Forms.myDialog_Password_Group_Protect.CB_disable_Store_Volumina.Checked = False
        My.Forms.myDialog_Password_Group_Protect.CB_disable_Element_reposition.Checked = False
        ' Default group password, replaced only when the Protection attribute yields at least
        ' eight decrypted characters.
        G_Password_Group = "0000"

        ' These three module flags are the ones the Protection text overrides with its sixth to
        ' eighth characters; without that attribute they stay at MyTrue.
        CB_disable_File_Open_Checked = MyTrue        'Default: freischalten
        CB_disable_Store_Volumina_Checked = MyTrue   'Default: freischalten
        CB_disable_Element_reposition_Checked = MyTrue           'Default: feste Position

        ' ReDim without Preserve drops every preset left by a previously opened file, leaving
        ' indexes 0 to C_Max_Nr_of_Presets. Each entry's RENBELIX_Preset array is allocated only
        ' when a Group_Preset_CRC element for that preset is read.
        ReDim G_Group_Preset(C_Max_Nr_of_Presets)

        Try

            ' Setting XmlResolver to Nothing stops the reader from fetching external resources
            ' that the file refers to. The reader is kept in the module-level XMLReader so that
            ' the Catch block can close it too.
            XMLReader = New Xml.XmlTextReader(G_Filename_Group) With {.XmlResolver = Nothing}
            ' Filled only by a Volumina_Area element with the Quick_Access ID; the
            ' Control_Quick_Access element case below reads nothing.
            Dim Control_Quick_Access As Group_Control_Quick_Access
            With XMLReader
                ' Nodes are visited in document order; only element nodes are dispatched, and
                ' attribute values are taken as strings and converted late-bound on assignment.
                While .Read And StopReading = MyFalse
                    Select Case .NodeType
                        Case Xml.XmlNodeType.Element
                            ' myAttribute holds the current element name, and myElement and
                            ' myValue hold the current attribute, so the Catch block can report
                            ' where reading stopped.
                            myAttribute = .Name
                            Select Case .Name
                                ' Each Settings attribute is assigned straight from its text into
                                ' a global or a check box; "True" or "False" convert to Boolean,
                                ' but text that doesn't convert to the target type throws and ends
                                ' the whole load.
                                Case "Settings" '----------------------------------
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Member_Area"
                                                    G_Member_Area_visible = myValue
                                                Case "Use_Layer"
                                                    My.Forms.GC.TS_Use_Layers.Checked = myValue
                                                Case "Layer_Nr"
                                                    G_Layer_Nr = myValue
                                                Case "Setup_Checked"
                                                    My.Forms.GC.CB_Setup.Checked = myValue
                                                Case "Volumina_Checked"
                                                    My.Forms.GC.CB_Volumina.Checked = myValue
                                                Case "Container" 'Group Control: Setup & Volumina
                                                    G_Container = myValue
                                                Case "Protection"
                                                    ' The attribute is decrypted with a fixed key text.
                                                    ' The plain text is read by position: characters 1
                                                    ' to 4 are the password and characters 5 to 8 are
                                                    ' one-digit flags. For example, "ABCD1010" gives
                                                    ' password "ABCD", protected True, file-open flag
                                                    ' False, store-volumina flag True and reposition
                                                    ' flag False.
                                                    Dim DeCrypText As String = Decrypt(myValue, "Protect My Password")

                                                    'Check, if String is to short due to incorrect password - to avoid exception
                                                    'Min. Requirement: Numbers & S&V
                                                    If DeCrypText.Length >= 8 Then
                                                        G_Password_Group = Left(DeCrypText, 4)
                                                        ' Mid is one-based, so position 5 is the fifth
                                                        ' character. Convert.ToByte turns "0" into 0, which
                                                        ' is False, and any other digit into True. A
                                                        ' non-digit throws a FormatException, which aborts
                                                        ' the rest of the file as well.
                                                        G_Protected = Convert.ToBoolean(Convert.ToByte(Mid(DeCrypText, 5, 1)))

                                                        ' The three restriction flags follow the same digit
                                                        ' rule and fill the module values that were reset to
                                                        ' MyTrue before reading.
                                                        CB_disable_File_Open_Checked = Convert.ToBoolean(Convert.ToByte(Mid(DeCrypText, 6, 1)))
                                                        CB_disable_Store_Volumina_Checked = Convert.ToBoolean(Convert.ToByte(Mid(DeCrypText, 7, 1)))
                                                        CB_disable_Element_reposition_Checked = Convert.ToBoolean(Convert.ToByte(Mid(DeCrypText, 8, 1)))
                                                    End If
                                                Case "Configuration"
                                                    My.Forms.GC.CB_Configuration.Checked = myValue
                                            End Select
                                        End While
                                    End If
                                ' _Index2 restarts at 0 for each Group_Preset, so names that come
                                ' before Preset_Nr, or an element without Preset_Nr, go into
                                ' preset 0. A Preset_Nr above the bounds of the name arrays throws
                                ' and ends the load. The number stays in _Index2 for the
                                ' Group_Preset_CRC element that follows.
                                Case "Group_Preset" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Nr"
                                                    _Index2 = myValue
                                                Case "Name_Volumina"
                                                    G_Group_Volumina_Name(_Index2) = myValue
                                                Case "Name_Setup"
                                                    G_Group_Setup_Name(_Index2) = myValue
                                                    ' The setup name is kept twice: in the
                                                    ' G_Group_Setup_Name list and in the preset entry
                                                    ' that was re-created at the start of the load.
                                                    G_Group_Preset(_Index2).Group_Setup_Name = myValue
                                            End Select
                                        End While
                                    End If
                                Case "Group_Preset_CRC" '----------------------------------
                                    Dim count As Integer = .AttributeCount
                                    ' This sizes the preset's device array to
                                    ' G_RENBELIX_List_Rows_Count entries, indexes 0 to count - 1. So
                                    ' the Group_Presets element carrying Group_RENBELIX_List_Cnt must
                                    ' be read before any Group_Preset_CRC element. The preset
                                    ' written is the number left in _Index2 by the latest
                                    ' Group_Preset element. A second CRC element for the same
                                    ' preset replaces the array filled by the first.
                                    ReDim G_Group_Preset(_Index2).RENBELIX_Preset(G_RENBELIX_List_Rows_Count - 1)
                                    ' Set from the last two characters of each attribute name, so
                                    ' every attribute of this element counts as a CRC entry
                                    ' whatever its prefix. "CRC_03" gives 3, while a name ending
                                    ' in "3a" makes CInt throw and stops the load. With
                                    ' G_RENBELIX_List_Rows_Count = 0 the array has length zero,
                                    ' and any attribute here throws.
                                    Dim _Index_CRC As Integer
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            'Observe that index of preset just counts from 01 to end,
                                            'hence the last two digets are is just the PNr in here.
                                            'myValue: CRC
                                            _Index_CRC = CInt(Right(myElement, 2))    'PNr --> if it needs presets beyond 99, it needs a change!!

                                            If IsNothing(G_Group_Preset(_Index2).RENBELIX_Preset) = MyFalse Then

                                                ' The device index is the last two characters of the
                                                ' attribute name. With G_RENBELIX_List_Rows_Count = 4, a
                                                ' name ending in "04" is out of range and ends the
                                                ' load in the Catch.
                                                G_Group_Preset(_Index2).RENBELIX_Preset(_Index_CRC).CRC = myValue
                                                ' The attribute text is converted implicitly to the
                                                ' CRC field's numeric type, and the debug line
                                                ' prints it as eight hex digits; a stored value of
                                                ' 305419896 prints as 12345678.
                                                Debug.WriteLine("  PNr : " & _Index2 & ", Index: " & _Index_CRC & ", CRC: " & G_Group_Preset(_Index2).RENBELIX_Preset(_Index_CRC).CRC.ToString("X8"))
                                            End If
                                        End While
                                    End If
                                ' Group_Presets must come before any Group_Preset_CRC element,
                                ' because the device count read here sizes each preset's CRC
                                ' array. _Index2 is reset to 0, so a CRC element placed right
                                ' after this one writes into preset 0.
                                Case "Group_Presets" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Group_Control_Nr"
                                                    G_Group_Volumina_Nr = myValue
                                                Case "Group_Setup_Nr"
                                                    G_Group_Setup_Preset_Nr = myValue
                                                Case "Group_RENBELIX_List_Cnt"
                                                    ' The count is stored for the later CRC arrays.
                                                    ' RENBELIXNr_to_MAC_Short is then re-created with
                                                    ' that many entries, indexes 0 to count - 1, without
                                                    ' Preserve, so all its earlier contents are lost.
                                                    G_RENBELIX_List_Rows_Count = myValue
                                                    ReDim RENBELIXNr_to_MAC_Short(G_RENBELIX_List_Rows_Count - 1)
                                            End Select
                                        End While
                                    End If
                                ' Writes go into the limiter control most recently created by a
                                ' Setup_Area with ID Ch_Lim. Until such an element has been read,
                                ' Limiter is still Nothing, the first value throws, and the load
                                ' ends. Preset_Nr must come before the values in the same element,
                                ' or they land in preset 0.
                                Case "Setup_Limiter" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Nr"
                                                    _Index2 = myValue
                                                Case "Preset_Limiter_OnOff"
                                                    Limiter.Preset__Limiter_OnOff(_Index2) = myValue
                                                Case "Preset_Threshold"
                                                    Limiter.Preset__Threshold__dB(_Index2) = myValue
                                                Case "Preset_Attack"
                                                    Limiter.Preset__Attack_____dB(_Index2) = myValue
                                                Case "Preset_Release"
                                                    Limiter.Preset__Release____dB(_Index2) = myValue
                                                Case "Preset_CutOff"
                                                    Limiter.Preset__CutOff_____Hz(_Index2) = myValue
                                            End Select
                                        End While
                                    End If
                                ' Same pattern for the GMP control, which is set by a Setup_Area
                                ' with ID Ch_GMP. If several such controls exist, every
                                ' Setup_Gain_Phase element after the latest one writes into that
                                ' latest one only.
                                Case "Setup_Gain_Phase" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Nr"
                                                    _Index2 = myValue
                                                Case "Preset_Channel_OnOff"
                                                    GMP.Preset__Channel_OnOff(_Index2) = myValue
                                                Case "Preset_Gain"
                                                    GMP.Preset__Gain_______dB(_Index2) = myValue
                                                Case "Preset_Phase"
                                                    GMP.Preset__Phase___OnOff(_Index2) = myValue
                                            End Select
                                        End While
                                    End If
                                ' Routing takes a single value with no preset index, so each later
                                ' Setup_Routing element overwrites the earlier one in the routing
                                ' control last created by a Ch_Rou Setup_Area.
                                Case "Setup_Routing" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Routing" 'Binary
                                                    Routing.P_Class_Routing.Routing_without_Group_Handling = myValue
                                            End Select
                                        End While
                                    End If
                                ' Delay is shared by the In_Del and Ch_Del setup IDs, so these
                                ' values go to whichever of the two delay controls was created
                                ' last.
                                Case "Setup_Delay" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Nr"
                                                    _Index2 = myValue
                                                Case "Preset_Delay_OnOff"
                                                    Delay.Preset__Delay_OnOff(_Index2) = myValue
                                                Case "Preset_Delay_ms"
                                                    Delay.Preset__Delay_ms(_Index2) = myValue
                                            End Select
                                        End While
                                    End If
                                ' Only Preset_Nr and the bank switch are read here; the Preset_Nr
                                ' left in _Index2 then serves as the second index for the
                                ' Setup_Single_Filter elements that follow.
                                Case "Setup_Filter" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Nr" '---- Loop 1
                                                    _Index2 = myValue
                                                Case "Preset_Bank_OnOff"
                                                    Filter.Preset__Bank___OnOff(_Index2) = myValue
                                            End Select
                                        End While
                                    End If
                                ' _Index2 isn't reset here, so filter values use the preset number
                                ' left by whatever element last set it, which need not be
                                ' Setup_Filter. Preset_Nr 2 followed by Preset_Filter_Nr 1 with
                                ' Preset_Filter_Gain_ "3" sets Preset__Filter_Gain_(1, 2) to 3.
                                ' _Index3 also carries over between elements when Preset_Filter_Nr
                                ' is missing.
                                Case "Setup_Single_Filter" '----------------------------------
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Filter_Nr" '--- Loop 2
                                                    _Index3 = myValue
                                                Case "Preset_Filter_OnOff"
                                                    Filter.Preset__Filter_OnOff(_Index3, _Index2) = myValue
                                                Case "Preset_Filter_Type_"
                                                    Filter.Preset__Filter_Type_(_Index3, _Index2) = myValue
                                                Case "Preset_Filter_Slope"
                                                    Filter.Preset__Filter_Slope(_Index3, _Index2) = myValue
                                                Case "Preset_Filter_Fc___"
                                                    Filter.Preset__Filter_Fc___(_Index3, _Index2) = myValue
                                                Case "Preset_Filter_Gain_"
                                                    Filter.Preset__Filter_Gain_(_Index3, _Index2) = myValue
                                                Case "Preset_Filter_Q____"
                                                    Filter.Preset__Filter_Q____(_Index3, _Index2) = myValue
                                            End Select
                                        End While
                                    End If
                                ' P_Control_In_Volume is set only by a Volumina_Area with the
                                ' Input_Volume ID, so this element must come after that control
                                ' has been created, or the first value throws.
                                Case "Preset_Volumina_Volume_and_Mute" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Nr"
                                                    _Index2 = myValue
                                                Case "Preset_Volume"
                                                    P_Control_In_Volume.P_Volume_dB(_Index2) = myValue
                                                Case "Preset_Mute"
                                                    P_Control_In_Volume.P_Mute_OnOff(_Index2) = myValue
                                            End Select
                                        End While
                                    End If
                                Case "Control_Quick_Access" '----------------------------------

                                ' Volume_Speed is assigned only in the Volumina_Area case, by the
                                ' Fading_Speed ID; earlier speed values throw because the variable
                                ' is still Nothing.
                                Case "Preset_Volumina_Speed" '----------------------------------
                                    _Index2 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Preset_Nr"
                                                    _Index2 = myValue
                                                Case "Preset_Speed"
                                                    Volume_Speed.Volume_Speed(_Index2) = myValue
                                            End Select
                                        End While
                                    End If
                                ' Nr is one-based and its text is converted late-bound, so Nr "3"
                                ' addresses row index 2. No row is added here, so the row must
                                ' already exist in DGV_Group_List, or the indexer throws and ends
                                ' the load. Without Nr, the values go to row 0.
                                Case "Group_Name" '----------------------------------
                                    _Index1 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Nr"
                                                    _Index1 = myValue - 1
                                                Case "Name"
                                                    My.Forms.GC.DGV_Group_List.Rows(_Index1).Cells("C_Group_Name").Value = myValue
                                                Case "Members"
                                                    ' Members text is handed to
                                                    ' GC.Set_DGV_Group_List__Members together with the
                                                    ' zero-based row index, instead of being written to
                                                    ' a cell here.
                                                    My.Forms.GC.Set_DGV_Group_List__Members(_Index1, myValue)
                                                Case "Memo"
                                                    My.Forms.GC.DGV_Group_List.Rows(_Index1).Cells("C_Group_Memo").Value = myValue
                                                Case "Layer"
                                                    My.Forms.GC.DGV_Group_List.Rows(_Index1).Cells("C_Group_Layer").Value = myValue
                                            End Select
                                        End While
                                    End If
                                ' Nr is one-based here as well, so "1" fills G_Layer_Name(0); a
                                ' number beyond the array's bounds throws.
                                Case "Layer_Name" '----------------------------------
                                    _Index1 = 0
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Nr"
                                                    _Index1 = myValue - 1
                                                Case "Layer_Name"
                                                    G_Layer_Name(_Index1) = myValue
                                            End Select
                                        End While
                                    End If
                                ' _Index1 isn't reset for Group_Entry, so Entry_Nr must be the
                                ' first attribute; otherwise the values before it overwrite the
                                ' previous entry's row.
                                Case "Group_Entry" '----------------------------------
                                    Dim count As Integer = .AttributeCount
                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value

                                            ' Names such as "RENBELIX_Input_07" or "RENBELIX_Channel_12"
                                            ' fold into one case label, and the last two
                                            ' characters become the column number. "RENBELIX_Input_07"
                                            ' fills cell "C_Member_In_07". A one-digit suffix such
                                            ' as "RENBELIX_Input_7" yields "_7", which Convert.ToInt32
                                            ' rejects. Contains matches the text anywhere in the
                                            ' name, not only at its start.
                                            If myElement.Contains("RENBELIX_Input_") Then
                                                _Index5 = Convert.ToInt32(Right(myElement, 2))
                                                myElement = "RENBELIX_Input_"
                                            ElseIf myElement.Contains("RENBELIX_Channel_") Then
                                                _Index5 = Convert.ToInt32(Right(myElement, 2))
                                                myElement = "RENBELIX_Channel_"
                                            End If

                                            Select Case myElement
                                                Case "Entry_Nr"
                                                    ' Each Entry_Nr adds one row, but cells are
                                                    ' addressed by the number in the file. Nothing in
                                                    ' this function clears DGV_Member_List, so the added
                                                    ' rows and the addressed rows only match when
                                                    ' entries are numbered 1, 2, 3 and so on in file
                                                    ' order, starting from a list with no rows from an
                                                    ' earlier load.
                                                    _Index1 = Convert.ToInt32(.Value) - 1

                                                    My.Forms.GC.DGV_Member_List.Rows.Add()
                                                Case "Group_Nr"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_GroupNr").Value = .Value
                                                Case "Group_Name"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_GroupName").Value = .Value
                                                Case "RENBELIX_Input_" 'Index of RENBELIX
                                                    ' "selected" shows the select icon and "selectable"
                                                    ' shows the deselect icon; any other text, including
                                                    ' empty, shows the empty picture. _Index5 = 7 picks
                                                    ' cell "C_Member_In_07".
                                                    Select Case .Value 'Status
                                                        Case "selected"
                                                            My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_In_" & _Index5.ToString("D2")).Value = My.Resources.Group_In_Select_11_11
                                                        Case "selectable"
                                                            My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_In_" & _Index5.ToString("D2")).Value = My.Resources.Group_In_Deselect_11_11
                                                        Case Else
                                                            My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_In_" & _Index5.ToString("D2")).Value = My.Resources.EmptyPicture
                                                    End Select
                                                Case "RENBELIX_ID"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_ID").Value = .Value
                                                Case "RENBELIX_Name"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_Name").Value = .Value
                                                Case "RENBELIX_MAC"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_MAC_Short").Value = .Value
                                                Case "RENBELIX_Model_Nr"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_RENBELIX_Model_Nr").Value = .Value
                                                Case "RENBELIX_Channel_"
                                                    ' Same three-way status mapping for channel cells;
                                                    ' _Index5 = 12 picks cell "C_Member_Ch_12".
                                                    Select Case .Value 'Status
                                                        Case "selected"
                                                            My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_Ch_" & _Index5.ToString("D2")).Value = My.Resources.Group_Ch_Select_11_11
                                                        Case "selectable"
                                                            My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_Ch_" & _Index5.ToString("D2")).Value = My.Resources.Group_Ch_Deselect_11_11
                                                        Case Else
                                                            My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_Ch_" & _Index5.ToString("D2")).Value = My.Resources.EmptyPicture
                                                    End Select
                                                Case "RENBELIX_Status"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_Status").Value = .Value
                                                Case "Memo"
                                                    My.Forms.GC.DGV_Member_List.Rows(_Index1).Cells("C_Member_Memo").Value = .Value
                                            End Select
                                        End While
                                    End If
                                ' Creates one setup control per element, but only when the element
                                ' has attributes. Setup_ID must come before the other attributes,
                                ' which write into GSetupitem. Before the first valid Setup_ID in
                                ' the file, GSetupitem is Nothing, so those writes throw and end
                                ' the load.
                                Case "Setup_Area" '----------------------------------
                                    Dim count As Integer = .AttributeCount
                                    Dim _SetupNr As Integer = -1
                                    Dim _ControlNr As Integer = -1
                                    Dim _SetupID As Setup_ID_e

                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Setup_Nr"
                                                    _Index1 = Convert.ToInt32(.Value) - 1

                                                Case "Setup_ID"
                                                    ' The attribute text is compared with 0 late-bound:
                                                    ' "5" counts, while "0" or a negative value skips
                                                    ' creation. In that case no new control is made, and
                                                    ' the attribute handling and the steps after the
                                                    ' loop act on the control from the previous
                                                    ' Setup_Area.
                                                    If .Value > 0 Then
                                                        _SetupID = .Value
                                                        ' The object returned for this ID becomes GSetupitem
                                                        ' for the generic attributes. The Select below also
                                                        ' stores it in the typed variable that later Setup_*
                                                        ' elements fill, so each typed variable always
                                                        ' refers to the last control of its kind.
                                                        GSetupitem = My.Forms.GC.Convert_Name_to_Setup(.Value)

                                                        Select Case _SetupID
                                                            Case Setup_ID_e.In_Del
                                                                Delay = GSetupitem

                                                            Case Setup_ID_e.In_PEQ
                                                                Filter = GSetupitem
                                                                ' PEQ setups are forced to the EQ arrangement when
                                                                ' they are created. A Setup_Filter_Arrangement
                                                                ' attribute later in the same element overrides
                                                                ' this, because attributes are applied in file
                                                                ' order.
                                                                Filter.P_Filter_Arrangement = Group_Setup_Filter.Filter_Arrangement_e.EQ

                                                            Case Setup_ID_e.Ch_Rou
                                                                Routing = GSetupitem

                                                            Case Setup_ID_e.Ch_GMP
                                                                GMP = GSetupitem

                                                            Case Setup_ID_e.Ch_HPF
                                                                ' All HPF, LPF and combined filter IDs share the
                                                                ' single Filter variable, so filter parameter
                                                                ' elements always go to the filter control created
                                                                ' last, whichever kind it is.
                                                                Filter = GSetupitem

                                                            Case Setup_ID_e.Ch_LPF
                                                                Filter = GSetupitem

                                                            Case Setup_ID_e.Ch_PEQ
                                                                Filter = GSetupitem
                                                                Filter.P_Filter_Arrangement = Group_Setup_Filter.Filter_Arrangement_e.EQ

                                                            Case Setup_ID_e.Ch_Lim
                                                                Limiter = GSetupitem

                                                            Case Setup_ID_e.Ch_Del
                                                                Delay = GSetupitem

                                                            Case Setup_ID_e.Ch_HPF_LPF
                                                                Filter = GSetupitem

                                                            Case Setup_ID_e.CH_HPF_LPF_PEQ
                                                                Filter = GSetupitem

                                                            Case Setup_ID_e.User_Group_Label
                                                                Label_User = GSetupitem
                                                                ' The label's Setup_ID is set explicitly, so a label
                                                                ' made as a setup item carries the setup label ID.
                                                                Label_User.Setup_ID = Setup_ID_e.User_Group_Label

                                                        End Select
                                                    End If

                                                Case "Group_Nr"
                                                    ' Group_Nr, IoC, location and size are converted
                                                    ' implicitly from the attribute text; text that
                                                    ' doesn't convert throws and ends the load.
                                                    GSetupitem.Group_Nr = .Value
                                                Case "Group_IoC"
                                                    GSetupitem.IoC = .Value
                                                Case "Location_X"
                                                    GSetupitem.Root_X = .Value
                                                Case "Location_Y"
                                                    GSetupitem.Root_Y = .Value
                                                Case "Size_W"
                                                    ' Width and height are each written twice: to the
                                                    ' Root_ value and to the control's current size, so
                                                    ' both start out equal.
                                                    GSetupitem.Root_Width = .Value
                                                    GSetupitem.Width = .Value
                                                Case "Size_H"
                                                    GSetupitem.Root_Heigth = .Value
                                                    GSetupitem.Height = .Value
                                                Case "Setup_View"
                                                    GSetupitem.Setup_View = .Value

                                                    'For Label
                                                Case "Volumina_Label_Type"
                                                    ' Label attributes go to Label_User, which is the
                                                    ' most recent User_Group_Label control from either
                                                    ' area, not necessarily the control in this element;
                                                    ' before any label exists, Label_User is Nothing and
                                                    ' these writes throw.
                                                    Label_User.Type_of_Label = .Value
                                                Case "Volumina_Label_Text"
                                                    Label_User.Label_Text_before_Load = .Value
                                                Case "Volumina_Label_Size"
                                                    Label_User.Size_before_Load = .Value

                                                Case "Volumina_Speed_Size"
                                                    ' Only the Volumina_Area case assigns Volume_Speed,
                                                    ' so in a setup element this writes into the fading
                                                    ' speed control created last.
                                                    Volume_Speed.Size_before_Load = .Value

                                                Case "Setup_Filter_Arrangement"
                                                    ' The text is converted to the filter arrangement
                                                    ' enum and applied to the last filter control
                                                    ' created, which is this element's control only when
                                                    ' its Setup_ID was a filter ID.
                                                    Filter.P_Filter_Arrangement = .Value
                                            End Select
                                        End While
                                        ' Once all attributes are read, the control is positioned,
                                        ' shown, added to the setup container and then loaded, so
                                        ' Me_Load runs with the file's size and position already
                                        ' set. G_Nr_of_Setups isn't reset in this function, so it
                                        ' adds to the value it had on entry.
                                        GSetupitem.Position_Control(MyFalse)
                                        GSetupitem.Visible = MyTrue
                                        My.Forms.GC.GC_Container_Setup.Controls.Add(GSetupitem)
                                        GSetupitem.Me_Load()
                                        G_Nr_of_Setups += 1
                                    End If
                                ' Volume controls follow the same pattern as setup controls:
                                ' Volumina_ID must come first, an ID of 0 or less re-uses the
                                ' previous GVolumeitem, and the control goes into the volume
                                ' container.
                                Case "Volumina_Area" '----------------------------------
                                    Dim count As Integer = .AttributeCount
                                    Dim _VolumeNr As Integer = -1
                                    Dim _ControlNr As Integer = -1

                                    If .AttributeCount > 0 Then
                                        While .MoveToNextAttribute
                                            myElement = .Name
                                            myValue = .Value
                                            Select Case myElement
                                                Case "Volumina_Nr"
                                                    _Index1 = Convert.ToInt32(.Value) - 1

                                                Case "Volumina_ID"
                                                    If .Value > 0 Then
                                                        Dim _VolumeID As Volumina_ID_e = .Value
                                                        ' As in the setup case, the returned object serves
                                                        ' both the generic attributes through GVolumeitem
                                                        ' and the typed variable that later Preset_*
                                                        ' elements write into.
                                                        GVolumeitem = My.Forms.GC.Convert_Name_to_Control(.Value)

                                                        Select Case _VolumeID
                                                            Case Volumina_ID_e.Input_Volume
                                                                P_Control_In_Volume = GVolumeitem
                                                                ' _Index1 holds the Volumina_Nr only if that
                                                                ' attribute came before Volumina_ID; otherwise the
                                                                ' debug line shows the previous element's number.
                                                                Debug.WriteLine("Control Volume :" & _Index1)
                                                                ' Init_Me runs as soon as the input volume control
                                                                ' is created, before this element's group, position
                                                                ' and size attributes are applied.
                                                                P_Control_In_Volume.Init_Me()

                                                            Case Volumina_ID_e.User_Group_Label
                                                                Label_User = GVolumeitem
                                                                ' Sets the label's Volumina_ID so that a label made
                                                                ' as a volume item carries the volume label ID.
                                                                Label_User.Volumina_ID = Volumina_ID_e.User_Group_Label

                                                            Case Volumina_ID_e.Fading_Speed
                                                                Volume_Speed = GVolumeitem

                                                            Case Volumina_ID_e.Quick_Access
                                                                Control_Quick_Access = GVolumeitem
                                                        End Select
                                                    End If

                                                Case "Group_Nr"
                                                    GVolumeitem.Group_Nr = .Value
                                                Case "Group_IoC"
                                                    GVolumeitem.IoC = .Value
                                                Case "Location_X"
                                                    GVolumeitem.Root_X = .Value
                                                Case "Location_Y"
                                                    GVolumeitem.Root_Y = .Value
                                                Case "Size_W"
                                                    GVolumeitem.Root_Width = .Value
                                                    GVolumeitem.Width = .Value
                                                Case "Size_H"
                                                    GVolumeitem.Root_Heigth = .Value
                                                    GVolumeitem.Height = .Value

                                                    'For Label
                                                Case "Volumina_Label_Type"
                                                    Label_User.Type_of_Label = .Value
                                                Case "Volumina_Label_Text"
                                                    Label_User.Label_Text_before_Load = .Value
                                                Case "Volumina_Label_Size"
                                                    Label_User.Size_before_Load = .Value

                                                Case "Volumina_Speed_Size"
                                                    ' The fading speed size is applied to Volume_Speed,
                                                    ' which is this element's control only when its
                                                    ' Volumina_ID was Fading_Speed.
                                                    Volume_Speed.Size_before_Load = .Value

                                            End Select
                                        End While
                                        ' Volume controls are added hidden, unlike setup controls;
                                        ' G_Nr_of_Controls grows by one per created element and
                                        ' isn't reset here.
                                        GVolumeitem.Position_Control(MyFalse)
                                        GVolumeitem.Visible = MyFalse
                                        My.Forms.GC.GC_Container_Volumina.Controls.Add(GVolumeitem)
                                        GVolumeitem.Me_Load()
                                        G_Nr_of_Controls += 1
                                    End If
                            End Select
                        ' Text and comment nodes are matched and ignored; end tags and other node
                        ' types match no case.
                        Case Xml.XmlNodeType.Text

                        Case Xml.XmlNodeType.Comment

                    End Select
                End While
                ' Closing here releases the file after a complete read; on failure, the Catch
                ' block closes the reader instead.
                .Close()

            End With
            ' Reached only when the loop ran to the end of the file without an exception.
            Result = MyTrue
            G_StatusText = "Open Group successfully done"

        Catch ex As Exception
            ' The & operator turns Nothing into empty text, so a failure before any attribute was
            ' read prints blank names and values.
            Debug.WriteLine("Name_Main: " & myAttribute & ", Name: " & myElement & ", Value: " & myValue)
            ' The declaring type of this method is A_File, so that module name is passed along
            ' with the exception.
            HandleException(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name, ex)

            ' Nothing applied before the failing attribute is rolled back: globals, grid rows and
            ' added controls stay, and the function returns False.
            XMLReader.Close()
            G_StatusText = "Open Group Error"
        End Try

        '**********
        File_Open_Group = Result

    End Function

End Module
