' Translates between the RENBELIX_Model_Nr_e enum and its text forms: display names, lookup-table
' names, HID model strings, and file-dialog filters. Parsing goes the other way, turning names or
' file names back into an enum value. The display-name path reads the shared RENBELIX_Status array
' when it is given a unit index, using that unit's ProX and LAN status bits to decorate the base
' name. HID_Get_RENBELIX_Model_String passes a unit index into that path, while the bootloader
' case bypasses it. The file extensions built by GetRENBELIXExtension are the same tags that
' Set_RENBELIX_Model_from_String recognises in its later branches.
Option Explicit On
Option Infer Off


Partial Module A_File

#Region "variables"
#End Region

#Region "Functions"

#Region "Helper and Interface functions for HID, Rotary, LAN..."
    ''' <summary>
    ''' When RENBELIXNr is -1 no unit status is read, so there is no ProX replacement and no "-L" suffix.
    ''' For example, RENBELIX_2_2_PRO with ProX and LAN gives "RENBELIX2.2ProX-L". With without_X it gives
    ''' "RENBELIX2.2PRO-L".
    ''' </summary>
    Public Function Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(ByVal RENBELIX_Model_Nr As RENBELIX_Model_Nr_e, Optional ByVal RENBELIXNr As Integer = -1, Optional without_X As Boolean = False) As String
        ' ProX_Version stays False unless a unit index is given, so with the default of -1 the
        ' PRO-to-ProX swap further down never runs.
        Dim ProX_Version As Boolean
        If (RENBELIXNr > -1) Then
            ' No upper bound is checked here, so a non-negative RENBELIXNr must be a valid index
            ' into RENBELIX_Status.
            ProX_Version = RENBELIX_Status(RENBELIXNr).d_Bit_ProX_Version
        End If

        ' Each listed enum value maps to a fixed base name, and the optional decoration is applied
        ' only after this Select has finished.
        Select Case RENBELIX_Model_Nr
            Case RENBELIX_Model_Nr_e.RENBELIX_2_2_STD
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX2.2STD"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_2_PRO
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX2.2PRO"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX2.4PRO"
            Case RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX4.4PRO"
            Case RENBELIX_Model_Nr_e.RENBELIX_22e
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX22e"
            Case RENBELIX_Model_Nr_e.RENBELIX_404
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX404"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_1_STD
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX1.1STD"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_1_PRO
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX1.1PRO"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_2_STD
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX1.2STD"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_3_STD
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX1.3STD"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_2_PRO
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX1.2PRO"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_4_PRO
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX1.4PRO"
            Case RENBELIX_Model_Nr_e.RENBELIX_303
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX303"
            Case RENBELIX_Model_Nr_e.RENBELIX_306
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX306"
            Case RENBELIX_Model_Nr_e.RENBELIX_606
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX606"
            Case RENBELIX_Model_Nr_e.RENBELIX_408
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX408"
            Case RENBELIX_Model_Nr_e.RENBELIX_808
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX808"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_3_STD
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX2.3STD"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "RENBELIX2.3PRO"
            ' Any value not listed, such as RENBELIX_Not_Yet_Defined, lands here; this text has no
            ' "PRO", so the ProX step leaves it unchanged.
            Case Else
                Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = "Unknown RENBELIX Model"
        End Select
        ' Replace is case-sensitive and only changes names containing "PRO", so STD and numeric
        ' models such as RENBELIX808 stay the same even on a ProX unit. For example,
        ' "RENBELIX1.4PRO" becomes "RENBELIX1.4ProX".
        If (ProX_Version) And (Not without_X) Then
            Dim i1 As Integer = 1
            Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr.Replace("PRO", "ProX")
        End If
        'last LAN or not
        If (RENBELIXNr > -1) Then
            ' The suffix is appended after the ProX swap, so the result reads "...ProX-L". IIf
            ' returns Object, which the &= concatenation turns back into text.
            Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr &= IIf(RENBELIX_Status(RENBELIXNr).d_Bit_LAN_is_available, "-L", "")
        End If
    End Function
    ''' <summary>
    ''' Rewrites the stored RENBELIX_Model_Name of unit RENBELIXNr in place instead of returning a
    ''' new string. A second call changes nothing, because "ProX" no longer holds the upper-case
    ''' "PRO" that Replace looks for. A negative index is ignored.
    ''' </summary>
    Public Sub Handle_ProX_Version(ByVal RENBELIXNr As Integer)
        If (RENBELIXNr > -1) Then
            If RENBELIX_Status(RENBELIXNr).d_Bit_ProX_Version Then
                RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Name = RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Name.Replace("PRO", "ProX")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This looks up by the enum's integer value. RENBELIX_Model_Names must hold an entry at that index,
    ''' or an IndexOutOfRangeException is thrown. No ProX or "-L" decoration is added here.
    ''' </summary>
    Public Function Return_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(ByVal RENBELIX_Model_Nr As RENBELIX_Model_Nr_e) As String
        ' CInt takes the enum's underlying number, so the order of RENBELIX_Model_Names must
        ' follow the enum's numbering for the names to line up.
        Return_RENBELIX_Model_Name_from_RENBELIX_Model_Nr = A_File.RENBELIX_Model_Names(CInt(RENBELIX_Model_Nr))
    End Function

    ''' <summary>
    ''' A negative RENBELIXNr gives an empty string rather than a model name.
    ''' </summary>
    Public Function HID_Get_RENBELIX_Model_String(ByVal RENBELIXNr As Integer) As String
        If (RENBELIXNr >= 0) Then
            ' In boot mode the name comes only from DeviceID. "STM32F401" gives "RENBELIX STD" and any
            ' other ID gives "RENBELIX PRO".
            If (RENBELIX_Status(RENBELIXNr).Reply_from_Bootloader) Then ' Boot mode
                ' The DeviceID test is an exact, case-sensitive string comparison; any other
                ' spelling falls to the PRO branch.
                If RENBELIX_Status(RENBELIXNr).DeviceID = "STM32F401" Then
                    HID_Get_RENBELIX_Model_String = "RENBELIX STD"
                Else
                    HID_Get_RENBELIX_Model_String = "RENBELIX PRO"
                End If
            Else
                ' Passing RENBELIXNr lets the helper apply this unit's ProX and LAN bits. For
                ' example, a 2.2 PRO unit with both bits set gives "RENBELIX2.2ProX-L".
                HID_Get_RENBELIX_Model_String = Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr, RENBELIXNr)
            End If
        Else
            HID_Get_RENBELIX_Model_String = ""
        End If
    End Function

    ''' <summary>
    ''' Branch order decides the result, because the first substring found wins. Full model names
    ''' such as "2.3STD" are tested before bare numbers like "303", and both come before the
    ''' extension tags. So a file name such as "x606.22s" maps to RENBELIX606, not RENBELIX2.2STD.
    ''' </summary>
    Public Function Set_RENBELIX_Model_from_String(ByRef RENBELIX_Model As RENBELIX_Model_Nr_e, ByVal MyString As String) As Boolean
        ' The ByRef RENBELIX_Model is assigned on every path, so callers get a defined value even
        ' when False comes back. A Nothing string throws NullReferenceException at the first
        ' Contains call.
        Set_RENBELIX_Model_from_String = True ' default
        ' The "not defined" text maps to RENBELIX_Not_Yet_Defined and still returns True. Only the
        ' final Else returns False.
        If MyString.Contains("not defined") Then
            ' This test comes first, so a text holding "not defined" wins even if it also contains
            ' a model tag.
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
        ElseIf MyString.Contains("2.2STD") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_2_STD
        ElseIf MyString.Contains("2.2PRO") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_2_PRO
        ElseIf MyString.Contains("2.4PRO") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO
        ElseIf MyString.Contains("4.4PRO") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO
        ElseIf MyString.Contains(".22e") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_22e
        ElseIf MyString.Contains(".404") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_404
        ElseIf MyString.Contains("1.1STD") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_1_STD
        ElseIf MyString.Contains("1.1PRO") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_1_PRO
        ElseIf MyString.Contains("1.2STD") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_2_STD
        ElseIf MyString.Contains("1.3STD") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_3_STD
        ElseIf MyString.Contains("1.2PRO") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_2_PRO
        ElseIf MyString.Contains("1.4PRO") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_4_PRO
        ElseIf MyString.Contains("2.3STD") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_3_STD
        ElseIf MyString.Contains("2.3PRO") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO
        ElseIf MyString.Contains("303") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_303
        ElseIf MyString.Contains("306") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_306
        ElseIf MyString.Contains("606") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_606
        ElseIf MyString.Contains("404") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_404
        ElseIf MyString.Contains("408") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_408
        ElseIf MyString.Contains("808") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_808

            'only for reading settings and files
        ElseIf MyString.Contains(".22s") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_2_STD
        ElseIf MyString.Contains(".22p") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_2_PRO
        ElseIf MyString.Contains(".24p") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO
        ElseIf MyString.Contains(".44p") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO
        ElseIf MyString.Contains(".22e") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_22e
        ElseIf MyString.Contains(".404") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_404
        ElseIf MyString.Contains(".11s") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_1_STD
        ElseIf MyString.Contains(".11p") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_1_PRO
        ElseIf MyString.Contains(".12s") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_2_STD
        ElseIf MyString.Contains(".13s") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_3_STD
        ElseIf MyString.Contains(".12p") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_2_PRO
        ElseIf MyString.Contains(".14p") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_1_4_PRO
        ElseIf MyString.Contains(".23s") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_3_STD
        ElseIf MyString.Contains(".23p") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO
        ElseIf MyString.Contains(".303") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_303
        ElseIf MyString.Contains(".306") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_306
        ElseIf MyString.Contains(".606") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_606
        ElseIf MyString.Contains(".404") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_404
        ElseIf MyString.Contains(".408") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_408
        ElseIf MyString.Contains(".808") Then
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_808

        Else
            ' Only this branch reports failure, and it also resets the output to
            ' RENBELIX_Not_Yet_Defined rather than leaving the caller's previous value.
            Set_RENBELIX_Model_from_String = False
            RENBELIX_Model = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined
        End If
    End Function

    ''' <summary>
    ''' Builds a file-dialog filter string of alternating description and pattern parts separated by
    ''' "|". Each known model gets one pair, so the dialog lists only that model's extension.
    ''' </summary>
    Private Function GetRENBELIXExtension(ByVal MyModel As RENBELIX_Model_Nr_e) As String
        Select Case MyModel
            Case RENBELIX_Model_Nr_e.RENBELIX_2_2_STD
                GetRENBELIXExtension = "RENBELIX Files (*.22s)|*.22s"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_2_PRO
                GetRENBELIXExtension = "RENBELIX Files (*.22p)|*.22p"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO
                GetRENBELIXExtension = "RENBELIX Files (*.24p)|*.24p"
            Case RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO
                GetRENBELIXExtension = "RENBELIX Files (*.44p)|*.44p"
            Case RENBELIX_Model_Nr_e.RENBELIX_22e
                GetRENBELIXExtension = "RENBELIX Files (*.22e)|*.22e"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_1_STD
                GetRENBELIXExtension = "RENBELIX Files (*.11s)|*.11s"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_1_PRO
                GetRENBELIXExtension = "RENBELIX Files (*.11p)|*.11p"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_2_STD
                GetRENBELIXExtension = "RENBELIX Files (*.12s)|*.12s"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_3_STD
                GetRENBELIXExtension = "RENBELIX Files (*.13s)|*.13s"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_2_PRO
                GetRENBELIXExtension = "RENBELIX Files (*.12p)|*.12p"
            Case RENBELIX_Model_Nr_e.RENBELIX_1_4_PRO
                GetRENBELIXExtension = "RENBELIX Files (*.14p)|*.14p"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_3_STD
                GetRENBELIXExtension = "RENBELIX Files (*.23s)|*.23s"
            Case RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO
                GetRENBELIXExtension = "RENBELIX Files (*.23p)|*.23p"
            Case RENBELIX_Model_Nr_e.RENBELIX_303
                GetRENBELIXExtension = "RENBELIX Files (*.303)|*.303"
            Case RENBELIX_Model_Nr_e.RENBELIX_306
                GetRENBELIXExtension = "RENBELIX Files (*.306)|*.306"
            Case RENBELIX_Model_Nr_e.RENBELIX_606
                GetRENBELIXExtension = "RENBELIX Files (*.606)|*.606"
            Case RENBELIX_Model_Nr_e.RENBELIX_404
                GetRENBELIXExtension = "RENBELIX Files (*.404)|*.404"
            Case RENBELIX_Model_Nr_e.RENBELIX_408
                GetRENBELIXExtension = "RENBELIX Files (*.408)|*.408"
            Case RENBELIX_Model_Nr_e.RENBELIX_808
                GetRENBELIXExtension = "RENBELIX Files (*.808)|*.808"
            ' Unknown models, including RENBELIX_Not_Yet_Defined, get a multi-entry filter whose
            ' first pair is "All Files". A dialog left on its default first filter therefore shows
            ' every file, while the other pairs let the user narrow the list to one model's
            ' extension.
            Case Else
                GetRENBELIXExtension = " All Files (*.*)|*.*|RENBELIX (*.22s)|*.22s|RENBELIX (*.22p)|*.22p|RENBELIX (*.24p)|*.24p|RENBELIX (*.44p)|*.44p|RENBELIX (*.22e)|*.22e|RENBELIX (*.404)|*.404|RENBELIX (*.11s)|*.11s|RENBELIX (*.11p)|*.11p|RENBELIX (*.12s)|*.12s|RENBELIX (*.13s)|*.13s|RENBELIX (*.12p)|*.12p|RENBELIX (*.14p)|*.14p|RENBELIX (*.303)|*.303|RENBELIX (*.306)|*.306|RENBELIX (*.606)|*.606|RENBELIX (*.404)|*.404|RENBELIX (*.408)|*.408|RENBELIX (*.808)|*.808"
        End Select
    End Function

#End Region


#End Region

End Module
