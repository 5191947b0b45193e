''' <summary>
''' Keeps, for each device, a 50 by 9 table of factory parameter limits indexed by detailed
''' parameter and IoC number, and answers UI queries against it. Get_Factory_Param_Limit_from_Stream
''' rebuilds the table from 8-byte records. DP_to_Stream writes records in the same layout: a 32-bit
''' word at offset 0, a 16-bit minimum at 4 and a 16-bit maximum at 6. The query routines read the
''' table only when A_Communication.G_Factory_Setting_Translation_F is set, the parameter is
''' nonzero, the device index is not -1 and the table exists. Otherwise they return a default or
''' leave the caller's ByRef values unchanged.
''' </summary>
Public Module A_Factory_Param_Limit

    Public Enum IsLocked_e As Integer
        Not_Locked = 0
        Locked
    End Enum

    Public Enum IsVisible_e As Integer
        Visible = 0
        Invisible
    End Enum

    Public Structure Param_Limit_te
        Public Used As Boolean
        Public IoC As A_Communication.IoC_te
        Public IoC_Nr As A_Communication.IoC_Nr_te
        Public Param_Handler As A_Communication.Param_Handler_te
        Public Element As A_Communication.Param_Handler_te
        Public Index As A_Communication.Index_e
        Public InVisible As Boolean
        Public IsLocked As Boolean
        Public Detailed_Parameter As A_Communication.Detailed_Parameter_te
        ''' <summary>
        ''' Min and Max hold 16-bit unsigned values from the stream, so they are whole numbers from
        ''' 0 to 65535 stored in a Single.
        ''' </summary>
        Public Min As Single
        Public Max As Single
    End Structure

    ''' <summary>
    ''' Parsing stops once the read position reaches this value minus 4, so at most 128 eight-byte
    ''' records (offsets 0 to 1016) are read.
    ''' </summary>
    Public Const C_Length_of_Param_Limit As Integer = 1024

    ''' <summary>
    ''' Never assigned here, so every field keeps its default (flags False, limits 0); it is
    ''' returned when no master device is selected.
    ''' </summary>
    Private Dummy_PL As Param_Limit_te

    Public Sub ReDim_RENBELIX_Status_Param_Limit(RENBELIXNr As Integer)
        ' Allocates rows 0..49 by columns 0..8 and discards earlier contents, so entries absent
        ' from a new stream read back as unused with zero limits.
        ReDim RENBELIX_Status(RENBELIXNr).Param_Limit(49, 8)
    End Sub

    ' Stream -> RENBELIX_Status
    Public Sub Get_Factory_Param_Limit_from_Stream(RENBELIXNr As Integer, Stream() As Byte)
        Dim I As UInt64
        Dim Byte_Pos As Integer
        Dim DP_Lo As UInt32
        Dim DetPara As A_Communication.Detailed_Parameter_te
        Dim IoC_Nr As A_Communication.IoC_Nr_te

        Debug.WriteLine("")
        Debug.WriteLine("")

        ReDim_RENBELIX_Status_Param_Limit(RENBELIXNr)

        'Bearbeitung der Stream - ende Entweder EOS oder Laege erreicht
        Try
            ' Any exception, such as a row or column outside the table or a record running past
            ' the end of Stream, ends parsing silently and keeps the records already stored.
            Do
                I = BitConverter.ToUInt32(Stream, Byte_Pos)
                DP_Lo = BitConverter.ToUInt32(Stream, Byte_Pos + 4)
                If I <> 4294967295UL Then

                    ' The table is passed as an array reference, so the converter can also write
                    ' into its elements; the returned parameter selects the row and IoC_Nr the
                    ' column used below.
                    DetPara = A_Communication.Convert_Uint32_2_Param_Limit(I, RENBELIX_Status(RENBELIXNr).Param_Limit, IoC_Nr)

                    '' Pruefe ob Parameter vorhanden
                    RENBELIX_Status(RENBELIXNr).Param_Limit(DetPara, IoC_Nr).Used = True
                    ' Example: bytes 2C 01 at offsets 4 and 5 give Min 300; offsets 6 and 7 give
                    ' Max the same way.
                    RENBELIX_Status(RENBELIXNr).Param_Limit(DetPara, IoC_Nr).Min = BitConverter.ToUInt16(Stream, Byte_Pos + 4)
                    RENBELIX_Status(RENBELIXNr).Param_Limit(DetPara, IoC_Nr).Max = BitConverter.ToUInt16(Stream, Byte_Pos + 6)

                    Debug.WriteLine("Stream: DPNr: " & DetPara & ", IoCNr: " & IoC_Nr & ", Invisible: " & CStr(RENBELIX_Status(RENBELIXNr).Param_Limit(DetPara, IoC_Nr).InVisible))
                    Debug.WriteLine("Stream: DPNr: " & DetPara & ", IoCNr: " & IoC_Nr & ", Locked   : " & CStr(RENBELIX_Status(RENBELIXNr).Param_Limit(DetPara, IoC_Nr).IsLocked))
                    Debug.WriteLine("Stream: DPNr: " & DetPara & ", IoCNr: " & IoC_Nr & ", min      : " & CStr(RENBELIX_Status(RENBELIXNr).Param_Limit(DetPara, IoC_Nr).Min))
                    Debug.WriteLine("Stream: DPNr: " & DetPara & ", IoCNr: " & IoC_Nr & ", max      : " & CStr(RENBELIX_Status(RENBELIXNr).Param_Limit(DetPara, IoC_Nr).Max))

                End If
                ' The loop ends after an end marker, after a record whose word is 0 (that record
                ' is still stored), or when the next record would start at 1020 or beyond.
                Byte_Pos = Byte_Pos + 8
            Loop Until I = 4294967295UL Or
                    I = 0 Or
                    Byte_Pos >= C_Length_of_Param_Limit - 4
        Catch ex As Exception
            'nichts mehr
        End Try


    End Sub


    ' Abfrage
    Public Function Get_Visible(RENBELIXNr As Integer, IoCNr As A_Communication.IoC_Nr_te, DP As A_Communication.Detailed_Parameter_te) As Boolean
        ' If any condition is unmet, the result stays True, so a parameter shows unless the loaded
        ' table marks it invisible.
        Dim isVisible As Boolean = True

        If (A_Communication.G_Factory_Setting_Translation_F = True) And CBool(DP) Then
            If RENBELIXNr > -1 Then
                If Not IsNothing(RENBELIX_Status(RENBELIXNr).Param_Limit) Then
                    isVisible = Not CBool(RENBELIX_Status(RENBELIXNr).Param_Limit(DP, IoCNr).InVisible)
                End If
            End If
        End If

        Return isVisible
    End Function

    ' Abfrage
    Public Function Get_Locked(RENBELIXNr As Integer, IoCNr As A_Communication.IoC_Nr_te, DP As A_Communication.Detailed_Parameter_te) As Boolean
        ' The result is the inverse of IsLocked, and it stays True when the table is not
        ' consulted; callers therefore get True both for unlocked and for unknown entries.
        Dim isLocked As Boolean = True

        If (A_Communication.G_Factory_Setting_Translation_F = True) And CBool(DP) Then
            If RENBELIXNr > -1 Then
                If Not IsNothing(RENBELIX_Status(RENBELIXNr).Param_Limit) Then
                    isLocked = Not CBool(RENBELIX_Status(RENBELIXNr).Param_Limit(DP, IoCNr).IsLocked)
                End If
            End If
        End If

        Return isLocked
    End Function

    ' Abfrage
    Public Sub Get_Boolean(RENBELIXNr As Integer, IoCNr As A_Communication.IoC_Nr_te, DP As A_Communication.Detailed_Parameter_te, ByRef Value As Boolean)
        ' Value is overwritten only for a locked entry, with True when Min is nonzero; for
        ' example, Min 1 gives True and Min 0 gives False.
        If (A_Communication.G_Factory_Setting_Translation_F = True) And CBool(DP) Then
            If RENBELIXNr > -1 Then
                If Not IsNothing(RENBELIX_Status(RENBELIXNr).Param_Limit) Then
                    If RENBELIX_Status(RENBELIXNr).Param_Limit(DP, IoCNr).IsLocked Then
                        Value = CBool(RENBELIX_Status(RENBELIXNr).Param_Limit(DP, IoCNr).Min)
                    End If
                End If
            End If
        End If
    End Sub

    ' Abfrage
    Public Sub Get_Min_Max(RENBELIXNr As Integer, IoCNr As A_Communication.IoC_Nr_te, DP As A_Communication.Detailed_Parameter_te, ByRef Min As Integer, ByRef Max As Integer)
        ' Only locked entries override the caller's range; since the limits are whole 16-bit
        ' values, CInt converts them exactly, so 10 and 250 stay 10 and 250.
        If (A_Communication.G_Factory_Setting_Translation_F = True) And CBool(DP) Then
            If RENBELIXNr > -1 Then
                If Not IsNothing(RENBELIX_Status(RENBELIXNr).Param_Limit) Then
                    If RENBELIX_Status(RENBELIXNr).Param_Limit(DP, IoCNr).IsLocked Then
                        Min = CInt(RENBELIX_Status(RENBELIXNr).Param_Limit(DP, IoCNr).Min)
                        Max = CInt(RENBELIX_Status(RENBELIXNr).Param_Limit(DP, IoCNr).Max)
                    End If
                End If
            End If
        End If
    End Sub

    'Wandelt Parameter in Stream
    Public Sub DP_to_Stream(DP As UInt64, Stream() As Byte, Pos As Integer, LU As Integer, LO As Integer)

        ' Writes into A_Factory_Flash.MyStream at Pos, storing only the low 32 bits of DP with the
        ' least significant byte first, the layout the stream reader expects.
        A_Factory_Flash.MyStream(Pos + 0) = (DP >> 0) And 255
        A_Factory_Flash.MyStream(Pos + 1) = (DP >> 8) And 255
        A_Factory_Flash.MyStream(Pos + 2) = (DP >> 16) And 255
        A_Factory_Flash.MyStream(Pos + 3) = (DP >> 24) And 255

        ' Only the two low bytes of each limit are kept, so values outside 0 to 65535 wrap; for
        ' example, LU = 300 gives bytes 2C 01 at Pos+4 and Pos+5 on little-endian hardware.
        Dim Limit_U As Byte() = BitConverter.GetBytes(LU)
        Dim Limit_O As Byte() = BitConverter.GetBytes(LO)
        A_Factory_Flash.MyStream(Pos + 4) = Limit_U(0)
        A_Factory_Flash.MyStream(Pos + 5) = Limit_U(1)
        A_Factory_Flash.MyStream(Pos + 6) = Limit_O(0)
        A_Factory_Flash.MyStream(Pos + 7) = Limit_O(1)

    End Sub


    ''' <summary>
    ''' Returns a copy of the structure, so changing the result leaves the table unchanged.
    ''' </summary>
    Public Function Get_PL(DP As A_Communication.Detailed_Parameter_te, IoCNr As Integer) As Param_Limit_te
        ' Caller must ensure G_MasterRENBELIX is a valid device whose table has been loaded. There is
        ' no -1 check here.
        Return RENBELIX_Status(G_MasterRENBELIX).Param_Limit(DP, IoCNr)
    End Function

    Public Function Get_PL_with_vis_ena(DP As A_Communication.Detailed_Parameter_te, IoCNr As Integer, ByRef vis As Boolean, ByRef ena As Boolean) As Param_Limit_te
        ' vis and ena are written only for entries marked Used, otherwise the caller's values
        ' stay; with no master device both stay unchanged and the all-default Dummy_PL is
        ' returned.
        If G_MasterRENBELIX > -1 Then
            If RENBELIX_Status(G_MasterRENBELIX).Param_Limit(DP, IoCNr).Used Then
                vis = Not RENBELIX_Status(G_MasterRENBELIX).Param_Limit(DP, IoCNr).InVisible
                ena = Not RENBELIX_Status(G_MasterRENBELIX).Param_Limit(DP, IoCNr).IsLocked
            End If

            Return RENBELIX_Status(G_MasterRENBELIX).Param_Limit(DP, IoCNr)
        Else
            Return Dummy_PL
        End If
    End Function
End Module
