' Drives a firmware update of the master RENBELIX over USB HID from a WinForms dialog. Images come
' either from embedded resources, parsed into a table indexed by hardware and model, or from a
' file picked by the user whose name and extension follow the device's model and bootloader
' version. The program button runs the chain: query status, switch to the bootloader if the
' application answered, check the bootloader version, erase an application range chosen by device
' ID and bootloader version, send each image record as CRC-protected feature reports, then reset.
' The steps share MyInputReportBuffer, MyOutputReportBuffer, G_MasterRENBELIX and RENBELIX_Status,
' so status must be read before erase and programming.
Imports System.IO
Imports System.Threading

Public Class myDialog_RENBELIX_FW_Update_v2
    Inherits MyDialog

    ''' <summary>
    ''' Accepted bootloader versions. FWU__Bring_RENBELIX_to_Bootloader looks up the 8-character
    ''' version reported by the device with Contains on this one joined string, so an entry only has
    ''' to appear somewhere in it and the spacing between entries plays no part in a full match. For
    ''' example "b1.04.02" is found and the update goes on, while "b1.05.00" is not found, so the
    ''' device gets a reset and the update stops.
    ''' </summary>
    Const BootloaderString = "b1.00.00   " &
                             "b1.01.00   " &
                             "b1.02.00   " &
                             "b1.02.01   " &
                             "b1.02.02 / " &
                             "b1.03.00  " &
                             "b1.03.01   " &
                             "b1.03.02   " &
                             "b1.03.03  " &
                             "b1.03.04   " &
                             "b1.03.05   " &
                             "b1.04.00   " &
                             "b1.04.01   " &
                             "b1.04.02   " &
                             "b1.04.03   " &
                             "b1.04.04   " &
                             "b1.04.05 / " &
                             "bc.03.00   " &
                             "bc.03.01   " &
                             "bc.03.02   " &
                             "bc.03.03  " &
                             "bc.04.00   " &
                             "bc.04.01   " &
                             "bc.04.02   " &
                             "bc.04.03"

    '#######################################################################################################
    ' Variables
    '#######################################################################################################
    Public G_Device_PathName As String

    ''' <summary>
    ''' Both flags are set to True by FWU__MakeReset_or_GotoBootloader before it sends its command;
    ''' the confirmed flag is then polled, and the wait ends when it turns False or the timeout
    ''' timer fires.
    ''' </summary>
    Public go_through_Reset_confirmed_F As Boolean
    Public go_through_Reset_F As Boolean

    ''' <summary>
    ''' When True, FWU__Firmware_Update programs the file chosen in RC1.OpenFileDialog1 instead of
    ''' G_Firmware_buffer.
    ''' </summary>
    Public G_Strg_pressed As Boolean

    ''' <summary>
    ''' Target bootloader number for FWU__BLC_Update: 3 selects the b1.03/bc.03 converter resources
    ''' and any other value the other branch. After the reset the device's decoded bootloader number
    ''' must equal this value for that method to succeed.
    ''' </summary>
    Public G_BLC_Version As Integer = 4

    ''' <summary>
    ''' Image bytes for the embedded path: FWU__Firmware_Open_Resource fills this and
    ''' FWU__Firmware_Update streams it, so Open_Resource has to run before an update without
    ''' G_Strg_pressed.
    ''' </summary>
    Private G_Firmware_buffer() As Byte
    ''' <summary>
    ''' Sized in FWU__Do_Flash_the_Program to the device's feature report length. Index 0 is never
    ''' written there, the payload starts at index 1 and the last four bytes carry the CRC.
    ''' </summary>
    Private G_FeatureReport() As Byte

    Private G_MyFilenameWithPath As String
    ''' <summary>
    ''' Handshake with the read callback: G_transferInProgress holds the wait loop in
    ''' FWU__ReceiveWithTimeout, and G_ReceiveSuccessFlag tells it whether EndRead completed.
    ''' </summary>
    Private G_ReceiveSuccessFlag As Boolean
    Private G_transferInProgress As Boolean
    ''' <summary>
    ''' Timestamp and version of the selected image, both shown in TB_New_Firmware.
    ''' </summary>
    Private G_FW_TimeStamp As String
    Private G_FW_Version As String
    ''' <summary>
    ''' Running CRC that FWU__Calculate_CRC32 updates in place; FWU__Do_Flash_the_Program sets it to
    ''' UInt32.MaxValue before each feature report.
    ''' </summary>
    Private CRC As UInteger
    ''' <summary>
    ''' Sixteen entries, one for each value of the top four bits of CRC; FWU__Calculate_CRC32 uses
    ''' them to process a 32-bit word four bits per step.
    ''' </summary>
    Private CrcTable() As UInteger = {
        &H0, &H4C11DB7, &H9823B6E, &HD4326D9, &H130476DC, &H17C56B6B, &H1A864DB2, &H1E475005, &H2608EDB8, &H22C9F00F, &H2F8AD6D6, &H2B4BCB61, &H350C9B64, &H31CD86D3, &H3C8EA00A, &H384FBDBD _
    }
    ''' <summary>
    ''' True for a file without the end trailer. FWU__Do_Flash_the_Program then skips reading the
    ''' trailer and uses an end margin of 8 bytes. The buffer path always sets it False, and the
    ''' file path sets it from the version text found before the end.
    ''' </summary>
    Private F_Old_FW_File_wo_File_end_Data As Boolean

    '#######################################################################################################
    ' constants
    '#######################################################################################################
    Private Const C_Expected_Bootloader_Version As Integer = 4
    ''' <summary>
    ''' Index into RENBELIX_Status used by FWU__ReceiveSuccess and by the name save and restore
    ''' methods; only FWU__ReceiveWithTimeout changes it, just before it starts a read.
    ''' </summary>
    Private G_RENBELIX_Nr As Byte = 0

    '#######################################################################################################
    ' FW Resource
    '#######################################################################################################
    Structure S_FW_Resource
        ''' <summary>
        ''' One parsed firmware image. FWU__Read_all_FW_Resources fills one slot per embedded
        ''' resource from the image header and trailer. The update reads FW_Stream, FW_Version and
        ''' FW_TimeStamp from the slot of the master's hardware PCB and model number.
        ''' </summary>
        Dim RENBELIX_Model_Nr As RENBELIX_Model_Nr_e
        Dim FW_TimeStamp As String
        ''' <summary>
        ''' Filled from FW_TimeStamp by Get_Firmware_Date; FWU__Status compares it and
        ''' Get_FW_Resource_Date returns it.
        ''' </summary>
        Dim FW_TimeStamp_Date As DateTime
        Dim FW_Version As String
        Dim FW_Version_String As String
        ''' <summary>
        ''' Taken from the last character of the version text with the rule (character code -
        ''' Asc("B")) / 10 + 1, the same rule used for the application version in
        ''' FWU__Get_RENBELIX_Status.
        ''' </summary>
        Dim FW_Version_Double As Double
        Dim FW_Stream() As Byte
        Dim HexToBin_Converter_Version As String
    End Structure

    ''' <summary>
    ''' Upper bound of the second dimension, so each hardware row holds slots 0 to 23, 24 in all.
    ''' </summary>
    Public Const C_MaxNrOfFWVersions As Integer = 23
    ''' <summary>
    ''' Slots are indexed by hardware number (Hardware_Nr_e 0..6), then model number (up to 808 = 23);
    ''' a model without embedded firmware keeps an empty slot.
    ''' </summary>
    Public FW_Resource(6, C_MaxNrOfFWVersions) As S_FW_Resource

    '#######################################################################################################
    ' The fields in variables
    '#######################################################################################################
    Private Timeout_F As Boolean

    ''' <summary>
    ''' Set by Get_Program_Start_Address_from_Stream from the record addresses of a file image and
    ''' read by the erase step for DevID 1043 with bootloader 4. At most one of the two is True,
    ''' because the 0c000 flag is set only when the image has no 10000 record.
    ''' </summary>
    Private Program_Start_in_Stream_0c000 As Boolean
    Private Program_Start_in_Stream_10000 As Boolean

    '#######################################################################################################
    ' used for Input Name and Channel Name because they should not be changed by loading the FW Resource
    '#######################################################################################################
    Dim InNames(8) As String
    ''' <summary>
    ''' Arrays hold upper bound + 1 elements: 9 names, 4 welcome texts, 2 MELRILIO texts.
    ''' </summary>
    Dim ChNames(8) As String

    Dim WMNames(3) As String
    Dim WMNames_MELRILIO(1) As String
    Dim WMNames_Factory(3) As String

    '#######################################################################################################
    ' Timer
    '#######################################################################################################
    Private Sub T_Timeout_Timer_Tick(sender As Object, e As EventArgs) Handles T_Timeout_Timer.Tick
        ' Runs when the timer fires while FWU__MakeReset_or_GotoBootloader waits. Stopping the
        ' timer here makes each start a one-shot timeout, and that method clears the flag again
        ' after reporting the timeout.
        Timeout_F = True
        T_Timeout_Timer.Stop()
    End Sub


    '#######################################################################################################
    ' FWU__Status
    '#######################################################################################################
    Public Function FWU__Status() As Integer
        ' Returns 0 when there is no master RENBELIX (-1). Otherwise it returns 1 if the embedded
        ' firmware is newer, 2 if equal and 3 if older.
        If G_MasterRENBELIX > -1 Then
            Dim date1 As DateTime

            ' The slot is chosen by the master's hardware PCB and model number; a slot that no
            ' resource filled keeps the default DateTime.
            date1 = FW_Resource(RENBELIX_Status(G_MasterRENBELIX).Hardware_PCB, RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Nr).FW_TimeStamp_Date
            Dim date2 As String = RENBELIX_Status(G_MasterRENBELIX).Application_Firmware_Date

            ' date2 is a String, so each comparison converts it to a date before comparing it with
            ' the resource timestamp. With no master the function falls through and returns the
            ' default 0.
            If date1 = date2 Then
                Return 2              'Firmware in RC1 ist gleich aktuell
            ElseIf date1 > date2 Then
                Return 1              'Firmware ist neuer als im RENBELIX
            ElseIf date1 < date2 Then
                Return 3              'Firmware ist älter als im RENBELIX
            End If
        End If
    End Function


    '#######################################################################################################
    ' FWU__Read_all_FW_Resources
    '#######################################################################################################
    Public Sub FWU__Read_all_FW_Resources()
        ' Each call stores its image in the slot named by the hardware and model found inside the
        ' image, not by the resource name. Call order only matters if two resources map to the
        ' same slot, and then the later call wins.
        Read_single_FW_Resources(My.Resources.RENBELIX11STD_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX12STD_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX13STD_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX22STD_v14_220421_0944_embedded_)

        Read_single_FW_Resources(My.Resources.RENBELIX11PRO_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX12PRO_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX14PRO_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX22PRO_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX24PRO_v14_220421_0944_embedded_)
        Read_single_FW_Resources(My.Resources.RENBELIX44PRO_v14_220421_0944_embedded_)
    End Sub


    '#######################################################################################################
    ' FWU__Set_Text_in_Dialog
    '#######################################################################################################
    Private Sub FWU__Set_Text_in_Dialog()
        ' Fills the device fields only when a master exists (index above -1); otherwise the boxes
        ' keep what they showed before.
        Dim MyNr As Integer = G_MasterRENBELIX
        If MyNr > -1 Then
            TB_ID.Text = RENBELIX_Status(MyNr).RENBELIX_ID
            ' An empty device name is shown as "-no name-", the same text used when the name is
            ' captured for the update.
            TB_Name.Text = IIf(RENBELIX_Status(MyNr).RENBELIX_Name = "", "-no name-", RENBELIX_Status(MyNr).RENBELIX_Name)
            TB_Bootloader.Text = RENBELIX_Status(MyNr).Bootloader_Version_String
            TB_Manufacturer.Text = Convert.ToString(RENBELIX_Status(MyNr).Manufacturer)
            TB_Product.Text = RENBELIX_Status(MyNr).RENBELIX_Model_Name
            TB_SerialNumber.Text = ""
            ' The serial number field and its label are hidden in this dialog.
            TB_SerialNumber.Visible = False
            L_SerialNumber.Visible = False
            ' The running firmware is shown only when the last status reply came from the
            ' application; after a bootloader reply the box says "not available".
            TB_Actual_Firmware.Text = IIf(RENBELIX_Status(MyNr).Reply_from_Application, RENBELIX_Status(MyNr).Application_Firmware_String, "not available")
        End If
    End Sub


    '#######################################################################################################
    ' FWU__Init_Dialog
    '#######################################################################################################
    Public Sub FWU__Init_Dialog()
        Dim MyNr As Integer = G_MasterRENBELIX

        ' Overwrites any messages left from an earlier run in the info box.
        TB_FW_Info.Text = "The RENBELIX will be restarted after Firmware update" & vbNewLine
        TB_FW_Info.BackColor = Dark_70
        TB_FW_Info.ForeColor = Dark_220
        TB_FW_Info.ScrollBars = RichTextBoxScrollBars.Vertical
        TB_FW_Info.WordWrap = True

        FWU__Set_Text_in_Dialog()

        ' B_OK stays labelled "Cancel" until an update succeeds; B_OK_Click turns this label into
        ' DialogResult.Cancel.
        B_OK.Text = "Cancel"
        B_OK.FlatAppearance.BorderColor = Dark_140

        B_Program.Enabled = True
        B_Program.Visible = True
        B_Program.FlatAppearance.BorderColor = Color.Green
        B_Program.Text = "Start Firmware Update"
    End Sub


    '#######################################################################################################
    ' FWU__Firmware_Open_File 
    '#######################################################################################################
    Public Function FWU__Firmware_Open_File() As Boolean
        ' Builds a file pattern from the master's model name and application start address, and an
        ' extension from the last two characters of its bootloader version, then shows the dialog
        ' and rejects a file whose extension does not match. For example bootloader "b1.04.02"
        ' with start address &H10 gives the pattern "<model>-v14-10-*.fw2". Returns False with
        ' G_StatusText set on cancel or mismatch.
        Dim MyNr As Integer = G_MasterRENBELIX

        Dim Filename As String = ""

        ' Opens in the last folder a file was accepted from, or in C:\ when no folder has been
        ' stored.
        RC1.OpenFileDialog1.InitialDirectory = IIf(ini_LastUsedPath_FirmwareOpen = "", "C:\", ini_LastUsedPath_FirmwareOpen)

        ' Model number 0 leaves the name empty, and the empty name then becomes the wildcard "*".
        If RENBELIX_Status(MyNr).RENBELIX_Model_Nr <> 0 Then
            Filename = Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(MyNr).RENBELIX_Model_Nr, MyNr, True)
            ' Dots are taken out of the model name before it becomes part of the pattern.
            Filename = Filename.Replace(".", "")
        End If
        If Filename = "" Then
            Filename = "*"
        End If

        ' Start addresses &H0 and &HC both add "-v14-" and &H10 adds "-v14-10-"; any other value
        ' adds nothing.
        Select Case RENBELIX_Status(MyNr).Application_Start_Address
            Case &H0
                Filename &= "-v14-"
            Case &HC
                Filename &= "-v14-"
            Case &H10
                Filename &= "-v14-10-"
        End Select

        ' Suffixes "00" to "04" map to .fw0 to .fw4 and "05" to .fwx1. Any other suffix leaves
        ' FileName and Filter as the dialog's previous use set them.
        If Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "00" Then
            RC1.OpenFileDialog1.FileName = Filename & "*.fw0"
            RC1.OpenFileDialog1.Filter = " Firmware (" & Filename & "*.fw0)|" & Filename & "*.fw0"
        ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "01" Then
            RC1.OpenFileDialog1.FileName = Filename & "*.fw1"
            RC1.OpenFileDialog1.Filter = " Firmware (" & Filename & "*.fw1)|" & Filename & "*.fw1"
        ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "02" Then
            RC1.OpenFileDialog1.FileName = Filename & "*.fw2"
            RC1.OpenFileDialog1.Filter = " Firmware (" & Filename & "*.fw2)|" & Filename & "*.fw2"
        ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "03" Then
            RC1.OpenFileDialog1.FileName = Filename & "*.fw3"
            RC1.OpenFileDialog1.Filter = " Firmware (" & Filename & "*.fw3)|" & Filename & "*.fw3"
        ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "04" Then
            RC1.OpenFileDialog1.FileName = Filename & "*.fw4"
            RC1.OpenFileDialog1.Filter = " Firmware (" & Filename & "*.fw4)|" & Filename & "*.fw4"
        ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "05" Then
            RC1.OpenFileDialog1.FileName = Filename & "*.fwx1"
            RC1.OpenFileDialog1.Filter = " Firmware (" & Filename & "*.fwx1)|" & Filename & "*.fwx1"
        End If

        If RC1.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            'Check Extension
            If Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "00" Then
                If Path.GetExtension(RC1.OpenFileDialog1.FileName) <> ".fw0" Then
                    G_StatusText = "Wrong Fimware File"
                    Return False
                End If
            ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "01" Then
                If Path.GetExtension(RC1.OpenFileDialog1.FileName) <> ".fw1" Then
                    G_StatusText = "Wrong Fimware File"
                    Return False
                End If
            ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "05" Then
                If Path.GetExtension(RC1.OpenFileDialog1.FileName) <> ".fwx1" Then
                    G_StatusText = "Wrong Fimware File"
                    Return False
                End If
            ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "02" Then
                If Path.GetExtension(RC1.OpenFileDialog1.FileName) <> ".fw2" Then
                    G_StatusText = "Wrong Fimware File"
                    Return False
                End If
            ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "03" Then
                If Path.GetExtension(RC1.OpenFileDialog1.FileName) <> ".fw3" Then
                    G_StatusText = "Wrong Fimware File"
                    Return False
                End If
            ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "04" Then
                If Path.GetExtension(RC1.OpenFileDialog1.FileName) <> ".fw4" Then
                    G_StatusText = "Wrong Fimware File"
                    Return False
                End If
            ElseIf Strings.Right(RENBELIX_Status(MyNr).Bootloader_Version_String, 2) = "0X" Then
                If Path.GetExtension(RC1.OpenFileDialog1.FileName) <> ".fw5" Then
                    G_StatusText = "Wrong Fimware File"
                    Return False
                End If
            End If
            ' alles OK 
            ini_LastUsedPath_FirmwareOpen = Path.GetDirectoryName(RC1.OpenFileDialog1.FileName)
            Return True
        Else
            G_StatusText = "Firmware Update cancelled"
            Return False
        End If
    End Function


    '#######################################################################################################
    ' Get_FW_Resource_Date
    ' liefert als String zum Anzeigen im Interface
    '#######################################################################################################
    Public Function Get_FW_Resource_Date(ByVal RENBELIXNr As Integer) As DateTime
        ' Uses the same slot rule as FWU__Status, so a model without embedded firmware gets the
        ' default DateTime.
        Return FW_Resource(RENBELIX_Status(RENBELIXNr).Hardware_PCB, RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr).FW_TimeStamp_Date
    End Function


    '#######################################################################################################
    ' Get_FW_Resource_Buffer 
    '#######################################################################################################
    Private Function Get_FW_Resource_Buffer(ByVal RENBELIXNr As Integer) As Byte()
        ' Gives Nothing for a slot that no resource filled, which FWU__Firmware_Open_Resource
        ' reports as "not available".
        Return FW_Resource(RENBELIX_Status(RENBELIXNr).Hardware_PCB, RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr).FW_Stream
    End Function


    '#######################################################################################################
    ' FWU__Firmware_Open_Resource
    ' oeffnen der Firmware
    '#######################################################################################################
    Public Function FWU__Firmware_Open_Resource() As Boolean
        Dim MyNr As Integer = G_MasterRENBELIX

        ' Kept in G_Firmware_buffer because FWU__Firmware_Update programs from that field later.
        G_Firmware_buffer = Get_FW_Resource_Buffer(MyNr)

        ' The result is assigned before the check, so the message below only runs when the slot
        ' had no stream.
        FWU__Firmware_Open_Resource = Not IsNothing(G_Firmware_buffer)

        If Not FWU__Firmware_Open_Resource Then
            ' Wrapped so that a failure while building or showing the message does not stop the
            ' method; the debug line below still runs.
            Try
                MsgBox("Firmware for " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(MyNr).RENBELIX_Model_Nr, MyNr, False) & " " &
                "(" & Hardware_Name(RENBELIX_Status(MyNr).Hardware_PCB) & ") not available.")

            Catch ex As Exception
                ' FU ist im Debug-Verzeichnis, kann bei der Installation nich aufgerufen werden.
            End Try

            Debug.WriteLine("FW Update: Open Firmware Resource failed!")
        End If
    End Function


    '#######################################################################################################
    ' FWU__EraseFlas
    ' Liefert als Ergebnis:
    ' 0: Erfolgreich
    ' 1: Fehlgeschlagen
    ' 2: RENBELIX nicht in Bootloader geschaltet
    '#######################################################################################################
    Private Function FWU__EraseFlash(ByVal RENBELIXNr As Integer, ByVal FromBlock As Byte, ByVal ToBlock As Byte) As Integer
        ' Reply bytes 5 and 6 are cleared first so that an old reply left in the buffer cannot be
        ' read as a completed erase.
        MyInputReportBuffer(5) = 0
        MyInputReportBuffer(6) = 0

        ' Bytes 6 and 7 of the command carry the first and last block numbers to erase.
        MyOutputReportBuffer(6) = FromBlock
        MyOutputReportBuffer(7) = ToBlock

        ' Stays 1 when the command itself fails, so a send or receive failure reads as an erase
        ' failure and G_StatusText is not changed.
        Dim Result As Integer = 1

        If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_EraseFlashNr, RENBELIXNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then

            ' Byte 5 of 0 means the device answered from the application rather than the
            ' bootloader, so nothing was erased.
            If MyInputReportBuffer(5) = 0 Then
                Result = 2
                G_StatusText = "RENBELIX in application mode"
            Else
                ' Only exactly 1 in byte 6 counts as erased; every other value is a failure.
                If MyInputReportBuffer(6) = 1 Then
                    Result = 0
                    G_StatusText = "Flash erase done"
                Else
                    Result = 1
                    G_StatusText = "Flash erase failure"
                End If
            End If
        End If

        Return Result
    End Function


    '#######################################################################################################
    ' FWU__InformAndShowTimeOutUSB
    '#######################################################################################################
    Private Sub FWU__InformAndShowTimeOutUSB(ByVal RENBELIXNr As Integer, ByVal WriteOrRead As Boolean)
        Dim RENBELIXString As String

        ' The device number is added only for more than one connected device; zero and one give
        ' the same empty text.
        If G_NrOfConnectedDSCs > 1 Then
            RENBELIXString = ": RENBELIX " & RENBELIXNr
        ElseIf G_NrOfConnectedDSCs > 0 Then
            RENBELIXString = ""
        Else
            RENBELIXString = ""
        End If

        ' True means a read timeout and False a write timeout. The RENBELIX number is shown only when
        ' more than one RENBELIX is connected.
        If Not WriteOrRead Then
            RENBELIXString &= " (write)"
        Else
            RENBELIXString &= " (read)"
        End If

        ' A modal box, so the update waits here until the user confirms the timeout.
        MsgBox("Timeout USB" & RENBELIXString)
        G_StatusText = "Timeout USB" & RENBELIXString

    End Sub


    '#######################################################################################################
    ' FWU__ReceiveWithTimeout
    '#######################################################################################################
    Private Function FWU__ReceiveWithTimeout(ByVal RENBELIXNr As Integer) As Boolean
        ' Starts an asynchronous read of one input report into MyInputReportBuffer and keeps the
        ' UI message loop running until the callback clears G_transferInProgress. A failed read
        ' closes the device's communication, reports a read timeout, refreshes the menu and
        ' returns False. A stream that cannot read and any exception also give False.
        Dim Result As Boolean = False

        Try
            If RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.CanRead = True Then

                ' Both flags are set before the read starts, so a callback that finishes early
                ' cannot have its result overwritten afterwards.
                G_transferInProgress = True
                G_ReceiveSuccessFlag = False

                ' The buffer is cleared so that the caller never sees bytes from an earlier reply.
                HID_Clear_InputReport_Buffer()

                ' FWU__ReceiveSuccess reads G_RENBELIX_Nr, so it has to be set before BeginRead starts
                ' the read.
                G_RENBELIX_Nr = RENBELIXNr

                ' tmrReadTimeoutA runs only while this method waits and is stopped once the loop
                ' ends.
                tmrReadTimeoutA.Start()

                RENBELIX_Status(RENBELIXNr).fileStreamdevicedata.BeginRead(MyInputReportBuffer, 0,
                                                                 MyInputReportBuffer.Length,
                                                                 New AsyncCallback(AddressOf FWU__ReceiveSuccess), MyInputReportBuffer)

                ' The loop ends only when G_transferInProgress turns False, and in this class only
                ' FWU__ReceiveSuccess clears it. DoEvents keeps the window and its timers running
                ' during the wait.
                Do While G_transferInProgress = True
                    Application.DoEvents()
                Loop

                tmrReadTimeoutA.Stop()

                ' A callback that could not end the read leaves the success flag False, which is
                ' handled like a timeout.
                If G_ReceiveSuccessFlag = False Then
                    CloseCommunications(RENBELIXNr)
                    FWU__InformAndShowTimeOutUSB(RENBELIXNr, True)
                    RC1.Output_Menu()
                    G_StatusText = "Error: Not ReceiveSuccessFlag"
                    Return False
                End If
            Else
                G_StatusText = "Error: fileStreamdevicedata.CanRead"
                Return False
            End If

            Result = True
        Catch ex As Exception
            MsgBox("SendCommandAndReceiveWithTimeout: Problem with USB")
            G_StatusText = "Problem with USB"
            Return False
        End Try

        Return Result
    End Function


    '#######################################################################################################
    ' FWU__ReceiveSuccess
    '#######################################################################################################
    Private Sub FWU__ReceiveSuccess(ByVal ar As IAsyncResult)
        ' Completion callback given to BeginRead. It ends the read on the device chosen by
        ' G_RENBELIX_Nr, records success and releases the wait loop in FWU__ReceiveWithTimeout by
        ' clearing G_transferInProgress.
        Try
            If RENBELIX_Status(G_RENBELIX_Nr).fileStreamdevicedata.CanRead = True Then
                RENBELIX_Status(G_RENBELIX_Nr).fileStreamdevicedata.EndRead(ar)

                ' successful read
                G_ReceiveSuccessFlag = True
            Else
                ' If the stream can no longer read, the read is not ended and the result counts as
                ' failed.
                G_ReceiveSuccessFlag = False
            End If

            G_transferInProgress = False
        Catch ex As Exception

            MsgBox("ReceiveSuccess: Problem with USB")

            G_StatusText = "Problem with USB"
        End Try
    End Sub


    '#######################################################################################################
    ' Read_single_FW_Resources
    '#######################################################################################################
    Private Sub Read_single_FW_Resources(ByVal buffer As Byte())
        ' Parses one embedded image into FW_Resource. Layout read here: character 0 is the model
        ' letter, characters 1 to 11 the timestamp and the last 8 bytes a converter tag. With the
        ' tag "C1.00.1F" the 2 bytes before it hold the hardware number and the 8 bytes before
        ' those the version text. Any exception is only logged, and the resource is then left out.
        Dim SC1_Char() As Char
        Dim SC1_TimeStamp_Char() As Char
        Dim SC1_BlConverter_Char() As Char = New Char(7) {}

        Dim SC0_char() As Char = New Char(7) {}

        Dim SC1_Model(1) As Char

        Dim MyHardware As Hardware_Nr_e
        Dim MyRENBELIXModel As RENBELIX_Model_Nr_e
        Try

            Using SC1_Array As MemoryStream = New MemoryStream(buffer)
                Using SC1_ShortCode As BinaryReader = New BinaryReader(SC1_Array)

                    SC1_Char = SC1_ShortCode.ReadChars(1)
                    SC1_TimeStamp_Char = SC1_ShortCode.ReadChars(11)

                    ' The model number is the letter's code minus &H40, so "C" (&H43) gives model
                    ' 3.
                    MyRENBELIXModel = Convert.ToByte(SC1_Char(0)) - &H40

                    ' The converter tag sits in the last 8 bytes of the image.
                    SC1_ShortCode.BaseStream.Position = SC1_ShortCode.BaseStream.Length - 8
                    SC1_ShortCode.Read(SC1_BlConverter_Char, 0, 8)

                    ' Only this tag leads to the hardware and version reads. With any other tag
                    ' MyHardware keeps its initial value and the version characters stay empty.
                    Select Case SC1_BlConverter_Char
                        Case "C1.00.1F"
                            SC1_ShortCode.BaseStream.Position = SC1_ShortCode.BaseStream.Length - 8 - 2
                            SC1_ShortCode.Read(SC1_Model, 0, 2)
                            MyHardware = Convert.ToInt32(Convert.ToString(SC1_Model))

                            SC1_ShortCode.BaseStream.Position = SC1_ShortCode.BaseStream.Length - 8 - 2 - 8
                            SC1_ShortCode.Read(SC0_char, 0, 8)
                        Case Else
                    End Select

                    'In Resource speichern
                    FW_Resource(MyHardware, MyRENBELIXModel).HexToBin_Converter_Version = Convert.ToString(SC1_BlConverter_Char)
                    ' The slot is indexed by the values read from the image itself, so the
                    ' resource name plays no part in where it lands.
                    FW_Resource(MyHardware, MyRENBELIXModel).RENBELIX_Model_Nr = MyRENBELIXModel
                    FW_Resource(MyHardware, MyRENBELIXModel).FW_TimeStamp = Convert.ToString(SC1_TimeStamp_Char)
                    FW_Resource(MyHardware, MyRENBELIXModel).FW_Version_String = Convert.ToString(SC0_char)
                    ' Version number rule: code of the last version character minus Asc("B"),
                    ' divided by 10, plus 1.
                    FW_Resource(MyHardware, MyRENBELIXModel).FW_Version_Double = (Convert.ToByte(Convert.ToChar(Strings.Right(FW_Resource(MyHardware, MyRENBELIXModel).FW_Version_String, 1))) - Asc("B")) / 10.0 + 1
                    ' Commas are replaced so that cultures with a decimal comma still give a
                    ' dotted version text.
                    FW_Resource(MyHardware, MyRENBELIXModel).FW_Version = "v" & Convert.ToString(FW_Resource(MyHardware, MyRENBELIXModel).FW_Version_Double).Replace(",", ".")
                    ' The slot keeps this buffer as the stream that FWU__Firmware_Open_Resource
                    ' later hands to the programming step.
                    FW_Resource(MyHardware, MyRENBELIXModel).FW_Stream = buffer
                    FW_Resource(MyHardware, MyRENBELIXModel).FW_TimeStamp_Date = Get_Firmware_Date(FW_Resource(MyHardware, MyRENBELIXModel).FW_TimeStamp)

                End Using
            End Using

        Catch ex As Exception
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR in function 'Read_single_FW_Resources()': " & ex.Message)
        End Try
    End Sub


    '#######################################################################################################
    ' FWU__Read_Model_And_Firmware_from_buffer
    '#######################################################################################################
    Public Function FWU__Read_Model_And_Firmware_from_buffer() As Boolean
        ' Loads the version and timestamp of the embedded image for the master's hardware and
        ' model into the shared fields and into TB_New_Firmware. A slot whose model is
        ' RENBELIX_Not_Yet_Defined is treated as having no image: the function logs, shows a
        ' message and returns False.
        FWU__Read_Model_And_Firmware_from_buffer = True

        Dim MyNr As Integer = G_MasterRENBELIX
        Dim MyRENBELIXType As RENBELIX_Model_Nr_e = RENBELIX_Status(MyNr).RENBELIX_Model_Nr
        Dim MyHardwareBoard As Hardware_Nr_e = RENBELIX_Status(MyNr).Hardware_PCB

        If FW_Resource(MyHardwareBoard, MyRENBELIXType).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_Not_Yet_Defined Then
            FWU__Read_Model_And_Firmware_from_buffer = False
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR in function 'FWU__Read_Model_And_Firmware_from_buffer()': FW_Resource not available for " &
                                                RENBELIX_Status(MyNr).RENBELIX_Model_Name & " (" &
                                                RENBELIX_Status(MyNr).Application_Version_String & ")")
            myDialog_Info.MyMsgBox("Firmware for this model is not available in this RC1 Version!", MsgBoxStyle.OkOnly,
                                   "FW Update",
                                   myDialog_Info.eVerhalten.DoNothing,
                                   "Segoe UI", 12, "px")
            Exit Function
        End If

        ' Embedded images are handled as having the end trailer, so FWU__Do_Flash_the_Program
        ' reads the converter tag from them.
        F_Old_FW_File_wo_File_end_Data = False
        G_FW_Version = FW_Resource(MyHardwareBoard, MyRENBELIXType).FW_Version
        G_FW_TimeStamp = FW_Resource(MyHardwareBoard, MyRENBELIXType).FW_TimeStamp

        ' The model name is added only when the device's last status reply came from its
        ' bootloader.
        TB_New_Firmware.Text = G_FW_TimeStamp & " " & G_FW_Version & " " &
                                   IIf(RENBELIX_Status(MyNr).Reply_from_Bootloader,
                                       Return_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(MyNr).RENBELIX_Model_Nr), "")
    End Function


    '#######################################################################################################
    ' Get_Program_Start_Address_from_Stream
    '#######################################################################################################
    Private Sub Get_Program_Start_Address_from_Stream(ByVal SC1 As BinaryReader)
        ' Walks the records after the 12-byte image header. Each record starts with three
        ' little-endian 32-bit words, its address, its length and its load address, followed by
        ' that many payload bytes. The walk only notes which of a fixed set of addresses occur and
        ' then sets the two Program_Start flags. Example: a header &H0800C000, &H00000400 sets
        ' F_0c000 and skips 1024 payload bytes.
        Dim Author_Address As UInteger
        Dim BlockLenght As UInteger
        Dim LoadAddress As UInteger
        Dim RENBELIXVersion As Boolean
        Dim Error_nvm As Boolean
        Dim F_0c000 As Boolean
        Dim F_10000 As Boolean
        Dim F_20000 As Boolean
        Dim F_40000 As Boolean
        Dim F_60000 As Boolean

        Program_Start_in_Stream_0c000 = False
        Program_Start_in_Stream_10000 = False

        ' The position is set here, so the result does not depend on where the caller left the
        ' reader.
        SC1.BaseStream.Position = 12

        ' A record needs a full 12-byte header; a shorter tail ends the walk.
        Do While SC1.BaseStream.Position + 12 <= SC1.BaseStream.Length

            Author_Address = SC1.ReadUInt32
            ' The top three bits of the length word are flags (see 1153). They are masked off so
            ' that the seek at 956 moves by the real payload length.
            BlockLenght = SC1.ReadUInt32 And &H1FFFFFFF
            LoadAddress = SC1.ReadUInt32

            If Author_Address = &H8004000UI Then RENBELIXVersion = True
            If Author_Address = &H8008000UI Then Error_nvm = True
            If Author_Address = &H800C000UI Then F_0c000 = True
            If Author_Address = &H8010000UI Then F_10000 = True
            If Author_Address = &H8020000UI Then F_20000 = True
            If Author_Address = &H8040000UI Then F_40000 = True
            If Author_Address = &H8060000UI Then F_60000 = True

            SC1.BaseStream.Seek(BlockLenght, SeekOrigin.Current)
        Loop

        ' Example: an image with records at both 0c000 and 10000 sets only the 10000 flag.
        If F_0c000 And Not F_10000 Then
            Program_Start_in_Stream_0c000 = True
        End If

        If F_10000 Then
            Program_Start_in_Stream_10000 = True
        End If

        Dim DS As String = RENBELIX_Status(G_MasterRENBELIX).Application_Version_String

    End Sub


    '#######################################################################################################
    ' FWU__Read_Model_And_Firmware_from_file
    '#######################################################################################################
    Public Function FWU__Read_Model_And_Firmware_from_file() As Boolean
        ' Reads the model letter, the timestamp and the version text 18 bytes before the end of
        ' the chosen file, decides from that text whether the file has the end trailer, records
        ' which start addresses its records use and shows the result in TB_New_Firmware. Returns
        ' True only when the file exists; otherwise it logs and returns the default False.
        Dim MyNr As Integer = G_MasterRENBELIX
        Dim MyRENBELIXType As RENBELIX_Model_Nr_e = RENBELIX_Status(MyNr).RENBELIX_Model_Nr
        Dim RENBELIX_Model_Nr_from_File As RENBELIX_Model_Nr_e
        Dim Model_Char As Char()
        Dim Date_Char As Char()
        Dim Version_Char As Char() = New Char(7) {}

        If File.Exists(RC1.OpenFileDialog1.FileName) Then
            Using RENBELIX_Model_Resource As FileStream = New FileStream(RC1.OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)

                Using ProgrammStream As BinaryReader = New BinaryReader(RENBELIX_Model_Resource)

                    Model_Char = ProgrammStream.ReadChars(1)        'Model Nr
                    ' Same rule as for the embedded images: the letter's code minus &H40.
                    RENBELIX_Model_Nr_from_File = Convert.ToByte(Model_Char(0)) - &H40

                    Date_Char = ProgrammStream.ReadChars(11)       'Date

                    Dim D As String = Convert.ToString(Date_Char)

                    ' 18 bytes = 8 version + 2 hardware + 8 converter tag, the trailer layout that
                    ' Read_single_FW_Resources also reads.
                    ProgrammStream.BaseStream.Position = ProgrammStream.BaseStream.Length - 8 - 2 - 8
                    ProgrammStream.Read(Version_Char, 0, 8)

                    Dim Version As String = Convert.ToString(Version_Char)

                    If Strings.Left(Version, 3) = "V1." Then
                        F_Old_FW_File_wo_File_end_Data = False
                        ' Same version rule as FW_Version_Double, with the comma replaced for
                        ' cultures with a decimal comma.
                        Dim DummyDouble As Double = (Convert.ToByte(Convert.ToChar(Strings.Right(Version, 1))) - Asc("B")) / 10.0 + 1
                        G_FW_Version = "v" & Convert.ToString(DummyDouble).Replace(",", ".")
                    Else
                        ' Without the "V1." prefix the file is treated as having no trailer: the
                        ' version is left out of the display and programming uses an 8-byte end
                        ' margin.
                        F_Old_FW_File_wo_File_end_Data = True
                        G_FW_Version = 0
                    End If

                    ' Called while the file is still open; the method moves the reader to the
                    ' record area by itself.
                    Get_Program_Start_Address_from_Stream(ProgrammStream)

                    If F_Old_FW_File_wo_File_end_Data Then
                        TB_New_Firmware.Text = D & " " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Model_Nr_from_File, MyNr, False)
                    Else
                        TB_New_Firmware.Text = D & " " & G_FW_Version & " " & Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Model_Nr_from_File, MyNr, False)
                    End If

                    Return True
                End Using
            End Using
        End If

        Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR in function 'FWU__Read_Model_And_Firmware_from_file()'")

    End Function


    '#######################################################################################################
    ' TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed
    '#######################################################################################################
    Private Sub TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(ByVal MyText As String,
                                              Optional ByVal Overwrite As Boolean = False,
                                              Optional ByVal AppDoEvents As Boolean = False)
        ' Writes whatever keys are pressed. Overwrite replaces all text; otherwise the text is
        ' appended and the box scrolls to the end.
        If Overwrite Then
            TB_FW_Info.Text = MyText
        Else
            TB_FW_Info.AppendText(MyText)

            'Position erstellen, wo als nächstes geschrieben wird
            TB_FW_Info.SelectionStart = TB_FW_Info.Text.Length
            'Gehe zur Position des Cursor
            TB_FW_Info.ScrollToCaret()
        End If

        ' DoEvents lets the box repaint during long blocking steps such as erase and programming.
        If AppDoEvents Then Application.DoEvents()
    End Sub


    '#######################################################################################################
    ' Calculate_CRC32
    '#######################################################################################################
    Private Function FWU__Calculate_CRC32(ByVal Value As UInt32) As UInt32
        ' Folds one 32-bit word into CRC: XOR it in, then eight steps that each shift left by four
        ' bits and XOR the table entry picked by the four bits that left the top. Eight steps of
        ' four bits cover the whole word. Example: a CRC of &HA0000000 after the XOR picks entry
        ' 10 in the first step. The value is also returned, but the caller reads the field.
        CRC = CRC Xor Value

        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))
        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))
        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))
        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))
        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))
        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))
        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))
        CRC = (CRC << 4) Xor CrcTable(CInt(CRC >> 28))

        Return CRC
    End Function


    '#######################################################################################################
    ' FWU__Do_Flash_the_Program
    '#######################################################################################################
    Private Function FWU__Do_Flash_the_Program(ByVal input As Stream) As Boolean
        ' Programs the device from an image stream. After the 12-byte header it handles one record
        ' per pass: the 12-byte record header goes into output bytes 6 to 17 with the
        ' ProgramACEbyFeature command, the payload follows in CRC-protected feature reports, and
        ' one reply per record gives the CRC results. It stops at the trailer, at the end of the
        ' stream or on the first error. Disposing the reader also closes the stream passed in.
        Dim b As Boolean = True
        Dim MyNr As Integer = G_MasterRENBELIX
        Dim Adresse As UInt32
        Dim Laenge As UInt32
        Dim Error_nvm As UInt32

        'HEADER array/stream
        Dim PS1 As BinaryReader
        Dim SC1_Char(7) As Char

        Dim ProgramVersion()() As Char

        Dim MyLimit As Integer = 256

        ' Array für die FeatureReport erstellen 
        G_FeatureReport = New Byte((MyLimit)) {}

        TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("Program Memory...", Overwrite:=False, AppDoEvents:=True)


        Debug.WriteLine("FW Update: Flash: program...")

        ' The limit becomes the last valid index of a feature report, one less than
        ' FeatureReportByteLength. With 65 bytes, MyLimit is 64: index 0 stays 0, indices 1 to 60
        ' carry 60 payload bytes and 61 to 64 the CRC.
        MyLimit = RENBELIX_Status(MyNr).HID.Capabilities.FeatureReportByteLength - 1
        G_FeatureReport = New Byte((MyLimit)) {}

        Dim Application_Start_Address As Integer
        Dim F_End_Data As Boolean
        Dim F_BlockloaderConversion As Boolean
        Dim ShortCode As String
        Dim ShortCodeModel As RENBELIX_Model_Nr_e
        Dim RENBELIX_RENBELIXNr As RENBELIX_Model_Nr_e

        PS1 = New BinaryReader(input)

        Try

            ' Old files have no trailer, so reading starts wherever the stream passed in is
            ' positioned.
            If F_Old_FW_File_wo_File_end_Data Then      'FW-File before V1.H
                ShortCode = ""
                F_End_Data = False
            Else
                ' The converter tag is read from the last 8 bytes, and the position is then put
                ' back to the start for the header read.
                PS1.BaseStream.Position = PS1.BaseStream.Length - 8
                PS1.Read(SC1_Char, 0, 8)
                ShortCode = Convert.ToString(SC1_Char)

                ' PS1 für das Programmieren wieder auf den ersten Wert setzen
                PS1.BaseStream.Position = 0
                F_End_Data = True
            End If

            ' The end margin is the trailer size: 18 bytes (8 version, 2 hardware, 8 tag) with tag
            ' "C1.00.1F", otherwise 8. The record loop stops when the position reaches Length
            ' minus this margin.
            If ShortCode = "C1.00.1F" Then
                F_BlockloaderConversion = True
                Application_Start_Address = &H12
            Else
                F_BlockloaderConversion = False
                Application_Start_Address = &H8
            End If

            '---------------------------------------------------------------------------------------------------------
            'ab hier mit ShortCode beschäftigen
            ReDim ProgramVersion(0)
            ' Reads the 12-byte image header (model letter and timestamp) so that the loop starts
            ' at the first record.
            ProgramVersion(0) = PS1.ReadChars(12)

            ShortCodeModel = Convert.ToByte(ProgramVersion(0)(0)) - &H40

            RENBELIX_RENBELIXNr = RENBELIX_Status(MyNr).RENBELIX_Model_Nr

            '---------------------------------------------------------------------------------------------------------

            Do

                'lade Feature report
                For i As Integer = 0 To 11
                    ' The record header is copied unchanged into output bytes 6 to 17, so the
                    ' device gets the three words as they are stored.
                    MyOutputReportBuffer(6 + i) = PS1.ReadByte
                Next

                ' Little-endian words: address from bytes 6 to 9, length from 10 to 13, third word
                ' from 14 to 17.
                Adresse = BitConverter.ToUInt32(MyOutputReportBuffer, 6)
                Laenge = BitConverter.ToUInt32(MyOutputReportBuffer, 10)
                Error_nvm = BitConverter.ToUInt32(MyOutputReportBuffer, 14)

                ' The version record at &H8004000 on DevID 1059, or at &H8040000 on DevID 1043, is
                ' not programmed; its payload is skipped by moving the stream past the low 24 bits
                ' of its length.
                If (Adresse = &H8004000UI And RENBELIX_Status(MyNr).DevID = 1059) Or (Adresse = &H8040000UI And RENBELIX_Status(MyNr).DevID = 1043) Then      'RENBELIX Version
                    input.Position += Laenge And &HFFFFFF
                Else
                    ' The top three length bits are flags. Each one that is set becomes 1 in
                    ' output byte 18, 19 or 20 and is cleared both in Laenge and in byte 13, the
                    ' top byte of the length as sent. Example: &HC0000800 gives 1, 1 and 0, a
                    ' length of &H800 and byte 13 of 0.
                    If (Laenge And &H80000000UI) = 0 Then
                        MyOutputReportBuffer(18) = 0
                    Else
                        MyOutputReportBuffer(18) = 1
                        Laenge = Laenge And &H7FFFFFFF
                        MyOutputReportBuffer(13) = MyOutputReportBuffer(13) And Not &H80
                    End If

                    If (Laenge And &H40000000) = 0 Then
                        MyOutputReportBuffer(19) = 0
                    Else
                        MyOutputReportBuffer(19) = 1
                        Laenge = Laenge And &HBFFFFFFFUI
                        MyOutputReportBuffer(13) = MyOutputReportBuffer(13) And Not &H40
                    End If

                    If (Laenge And &H20000000) = 0 Then
                        MyOutputReportBuffer(20) = 0
                    Else
                        MyOutputReportBuffer(20) = 1
                        Laenge = Laenge And &HDFFFFFFFUI
                        MyOutputReportBuffer(13) = MyOutputReportBuffer(13) And Not &H20
                    End If

                    PB_FW_Update.Value = 0                              'für die PB_FW_Update vorbereiten
                    PB_FW_Update.Visible = True                         'PB_FW_Update anzeigen
                    PB_FW_Update.Maximum = input.Length + 3             'Maximum vergrößern 

                    Debug.Write(" => Adresse: 0x" & Adresse.ToString("X8") & " Länge: 0x" & Laenge.ToString("X5"))
                    ' The record header goes out as a command, and the device must answer with
                    ' byte 1 = 1 to accept the address before any data is sent.
                    If HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_ProgramACEbyFeature, MyNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False) Then
                        If MyInputReportBuffer(1) = 1 Then
                            Do

                                Dim l As Long = 1   'index in data
                                Dim MyByte As Byte

                                ' The payload area is zeroed for every report, so the last,
                                ' partial report is padded with zeros and its CRC covers the
                                ' padding.
                                For i As Integer = 1 To MyLimit - 4
                                    G_FeatureReport(i) = 0
                                Next

                                ' Fills until the payload area is full or the record is used up.
                                ' Example: with 60-byte reports a record of &H800 = 2048 bytes
                                ' needs 35 reports, the last one holding 8 bytes.
                                Do
                                    MyByte = PS1.ReadByte
                                    G_FeatureReport(l) = MyByte
                                    l += 1
                                    Laenge -= 1
                                Loop While l <= MyLimit - 4 And Laenge > 0

                                ' Each report's CRC starts again from all ones.
                                CRC = UInt32.MaxValue

                                ' The CRC runs over the whole payload area in 4-byte little-endian
                                ' words, padding included: 15 words when MyLimit is 64.
                                For i As Integer = 1 To MyLimit - 4 Step 4
                                    Dim Value As UInt32 = G_FeatureReport(i + 3) * 2 ^ 24 + G_FeatureReport(i + 2) * 2 ^ 16 + G_FeatureReport(i + 1) * 2 ^ 8 + G_FeatureReport(i + 0)
                                    FWU__Calculate_CRC32(Value)
                                Next

                                ' The CRC is stored little-endian in the last four bytes of the
                                ' report.
                                G_FeatureReport(MyLimit - 3) = Convert.ToByte(CRC >> 0 And &HFF)
                                G_FeatureReport(MyLimit - 2) = Convert.ToByte(CRC >> 8 And &HFF)
                                G_FeatureReport(MyLimit - 1) = Convert.ToByte(CRC >> 16 And &HFF)
                                G_FeatureReport(MyLimit - 0) = Convert.ToByte(CRC >> 24 And &HFF)

                                b = HID_Send_Feature(MyNr, G_FeatureReport)

                                If b Then
                                    PB_FW_Update.Value = input.Position + 3     'Bei der letzten Übertragung, wo die Anzahl der Bytes nicht 64 ist,
                                    PB_FW_Update.Value = input.Position         'wird der "Position" 3 hinzugerechnet! PB_FW_Update.Maximum = input.Length + 3
                                    Application.DoEvents()
                                Else
                                    Debug.Write(" error: Übertragene Bytes: " & input.Position & " von " & input.Length)
                                End If

                                ' A 1 ms pause follows every report before the next one is built.
                                Thread.Sleep(1)

                            Loop While (Laenge > 0) And b = True

                            ' After the record's last report the device sends one reply: byte 2
                            ' not 0 means a feature report failed its CRC, and byte 3 not 0 means
                            ' the written flash block failed its check.
                            If FWU__ReceiveWithTimeout(MyNr) Then

                                If MyInputReportBuffer(2) <> 0 Then
                                    TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("CRC Error: FeatureReport")

                                    Debug.WriteLine("")
                                    Debug.WriteLine(" FW Update: error: CRC des FeatureReports")
                                    b = False
                                End If


                                If Not (b And MyInputReportBuffer(3) = 0) Then
                                    TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(" - CRC Error: Flashblock(s)" & vbNewLine)

                                    Debug.WriteLine("")
                                    Debug.WriteLine(" error: CRC des Blocks")
                                    b = False
                                End If

                                If (MyInputReportBuffer(2) = 0) And b And MyInputReportBuffer(3) = 0 Then
                                    Debug.WriteLine(" OK")
                                    TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("OK ")
                                End If
                            Else
                                b = False
                            End If

                        Else ' => 1 = false

                            ' A rejected address ends the whole image, not just this record.
                            TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("Address not accepted" & vbNewLine)

                            G_StatusText = "Address not accepted"

                            b = False

                            Exit Do

                        End If

                    Else
                        b = False
                        Exit Do
                    End If
                End If

            Loop While (input.Length - Application_Start_Address) <> input.Position And input.Length <> input.Position And b = True

            ' b is True here only when every record sent was accepted and every reply gave 0 in
            ' both bytes 2 and 3.
            If b = True Then
                Debug.WriteLine("FW Update: OK")
                TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(vbNewLine & "Firmware Update successful!" & vbNewLine)
                FWU__Do_Flash_the_Program = True
            Else
                Debug.WriteLine("")
                TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(vbNewLine & "Firmware Update error!" & vbNewLine)
                FWU__Do_Flash_the_Program = False
            End If

        Finally
            PS1.Dispose()
        End Try


        ' Runs after the Finally, so the bar is reset after success or error but not when an
        ' exception leaves the method.
        PB_FW_Update.Value = 0

    End Function


    '#######################################################################################################
    ' FWU__Do_Program_Memory_Stream
    ' ohne aktive Verbindung zum RENBELIX memory stream vom Bootloader lesen und Program speicher schreiben
    '#######################################################################################################
    Private Function FWU__Do_Program_Memory_Stream(ByVal buffer As Byte())
        ' Wraps the buffer in a MemoryStream that starts at position 0; FWU__Do_Flash_the_Program
        ' closes it through its reader.
        Using input As MemoryStream = New MemoryStream(buffer)
            Return FWU__Do_Flash_the_Program(input)
        End Using
    End Function


    '#######################################################################################################
    ' FWU__Do_Program_File_Stream
    ' MIT aktive Verbindung zum RENBELIX
    ' file stream vom Bootloader lesen und Program speicher schreiben
    '#######################################################################################################
    Private Function FWU__Do_Program_File_Stream()
        ' Opens the file chosen in RC1.OpenFileDialog1 with FileMode.Open, so it has to exist at
        ' this moment.
        Using input As FileStream = New FileStream(RC1.OpenFileDialog1.FileName, FileMode.Open)
            Return FWU__Do_Flash_the_Program(input)
        End Using
    End Function


    '#######################################################################################################
    ' FWU__Erase_all_Flash_but_not_Bootloader_and_FP
    '#######################################################################################################
    Private Function FWU__Erase_all_Flash_but_not_Bootloader_and_FP(ByVal BL_Version As Integer) As Integer
        ' Chooses an erase block range from the device ID and bootloader number and calls
        ' FWU__EraseFlash. Resultx holds the EraseFlash code (0 done, 1 failed, 2 in application
        ' mode) or 3 for an unsupported bootloader, and selects the message. The Boolean Result
        ' leaves through the Integer return type as -1 for True and 0 for False, so callers test
        ' for a nonzero value.
        Debug.Write("FW Update: Flash: erase...")
        TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("Erase Memory...")

        Dim Result As Boolean

        Dim MyNr As Integer = G_MasterRENBELIX
        Dim Resultx As Integer
        Dim DevID As UInt16 = RENBELIX_Status(MyNr).DevID
        Dim ApplicationStartAddress As Byte = RENBELIX_Status(MyNr).Application_Start_Address

        ' Any model whose name contains "STD" is handled as DevID 1059, whatever ID its chip
        ' reports.
        If RENBELIX_Status(MyNr).RENBELIX_Model_Name.Contains("STD") Then
            DevID = 1059
        End If

        Dim Use_no_0C000 As Boolean
        Dim Use_no_10000 As Boolean

        Select Case DevID
            Case 1043   'v13 und v14 und v15 haben STM Device ID = 1043 STM32F405xx/07xx, 415xx/417xx

                Select Case BL_Version
                    Case 3
                        Resultx = FWU__EraseFlash(MyNr, 1, 4)
                        Result = IIf(Resultx = 0, True, False)

                    Case 4
                        ' The seventh character of the application version, together with the
                        ' Program_Start flags, decides the range. Those flags are only set when
                        ' FWU__Read_Model_And_Firmware_from_file reads a file.
                        Dim Version_Char1 As String = Mid(RENBELIX_Status(G_MasterRENBELIX).Application_Version_String, 7, 1)

                        ' Example: character "3" with an image holding a 10000 record erases
                        ' blocks 4 to 5. An empty character qualifies for either of the first two
                        ' cases.
                        If (Version_Char1 = "3" Or Version_Char1 = "") And Program_Start_in_Stream_10000 Then
                            Use_no_10000 = True

                        ElseIf (Version_Char1 = "1" Or Version_Char1 = "") And Program_Start_in_Stream_0c000 Then
                            Use_no_0C000 = True

                        ElseIf Version_Char1 = "1" And Program_Start_in_Stream_10000 Then

                            ' Character "1" with a 10000 image erases nothing: a ReadMemory
                            ' command is sent instead, its success becomes the result and Resultx
                            ' stays 0.
                            Result = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_ReadMemory, MyNr, Check_InCh.do_not_check, PWCheck_e.e_SkipPWCheck, False)

                            If Result Then
                                TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(" * ", False, True)
                            End If

                        End If

                        If Use_no_10000 Then
                            ' do not erase 10000, so erase only 0c000
                            Resultx = FWU__EraseFlash(MyNr, 4, 5)
                            Result = IIf(Resultx = 0, True, False)

                        ElseIf Use_no_0C000 Then
                            ' do not erase 0c000, so erase only 10000
                            Resultx = FWU__EraseFlash(MyNr, 1, 4)
                            Result = IIf(Resultx = 0, True, False)

                        ElseIf Not Result Then
                            Debug.WriteLine("ERROR: illegal combination: Application_Version_String: " & RENBELIX_Status(G_MasterRENBELIX).Application_Version_String &
                                            " , c000: " & Program_Start_in_Stream_0c000 &
                                            ", 10000: " & Program_Start_in_Stream_10000)

                            myDialog_Info.MyMsgBox("ERROR: illegal combination: Application: " & RENBELIX_Status(G_MasterRENBELIX).Application_Version_String &
                                                   " , 0c: " & Program_Start_in_Stream_0c000 &
                                                   ", 10: " & Program_Start_in_Stream_10000,
                                                   MsgBoxStyle.OkOnly,
                                                   "Firmware Update",
                                                   myDialog_Info.eVerhalten.DoNothing,
                                                   "Segoe UI", 12, "px")
                        End If

                    Case 5
                        'STD eE und STD eF
                        Resultx = FWU__EraseFlash(MyNr, 4, 7)
                        Result = IIf(Resultx = 0, True, False)

                    ' Any other bootloader number on this chip erases nothing and reports 3.
                    Case Else
                        Resultx = 3

                End Select


            ' Bootloader 3 erases blocks 3 to 4 and bootloader 4 blocks 4 to 5; STD models are
            ' always handled here.
            Case 1059   'STM32F401.c,   Das gleiche Device für die eE und die eF Geräte
                Select Case BL_Version
                    Case 3
                        Resultx = FWU__EraseFlash(MyNr, 3, 4)
                        Result = IIf(Resultx = 0, True, False)

                    Case 4
                        Resultx = FWU__EraseFlash(MyNr, 4, 5)
                        Result = IIf(Resultx = 0, True, False)

                    Case Else
                        Resultx = 3

                End Select

            Case 1104   'STM32H742, STM32H743/753 and STM32H750
                ' Only the exact string "b1.03.05" gets an erase on this chip; any other
                ' bootloader leaves Result False.
                If RENBELIX_Status(MyNr).Bootloader_Version_String = "b1.03.05" Then
                    Resultx = FWU__EraseFlash(MyNr, 1, 4)
                    Result = IIf(Resultx = 0, True, False)
                End If

            ' An unknown device ID erases nothing, so Result stays False.
            Case Else
                Debug.WriteLine("unknown Device ID (not 401 or 407): " & CUInt(RENBELIX_Status(MyNr).DevID))
                MsgBox("unknown Device ID (not 401 or 407): " & CUInt(RENBELIX_Status(MyNr).DevID))

        End Select

        ' The message follows Resultx alone, independent of Result.
        If Resultx = 1 Then
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR!")
            TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("error", False, True)

        ElseIf Resultx = 2 Then
            Debug.WriteLine("RENBELIX in application mode")
            TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(vbNewLine & "=> RENBELIX in application mode", False, True)

        ElseIf Resultx = 3 Then
            Debug.WriteLine("Unknown Bootloader Version")
            TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(vbNewLine & "Unknown Bootloader Version", False, True)

        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("OK")
            TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("OK" & vbNewLine, False, True)
        End If
        Return Result
    End Function


    '#######################################################################################################
    ' FWU__Command_eCMD_GetStatus
    ' Commands.eCMD_GetStatus
    '#######################################################################################################
    Private Function FWU__Command_eCMD_GetStatus() As Boolean
        ' Requests a status report with 7 in command byte 7. The reply stays in
        ' MyInputReportBuffer for FWU__Get_RENBELIX_Status and for the caller; byte 1 tells who
        ' answered, 1 the bootloader and 2 the application. The result only says whether the send
        ' and receive worked, so an unknown reply still gives True.
        Dim MyNr As Integer = G_MasterRENBELIX

        Debug.Write("FW Update: get Status...")

        MyOutputReportBuffer(6) = 0
        MyOutputReportBuffer(7) = 7 ' public im LogFile dokumentieren

        FWU__Command_eCMD_GetStatus = HID_Send_Command_and_Receive_with_Timeout(Commands.eCMD_GetStatus, MyNr, Check_InCh.do_not_check, PWCheck_e.e_CheckPW, False)

        If FWU__Command_eCMD_GetStatus Then
            Select Case MyInputReportBuffer(1)
                Case 1
                    Debug.WriteLine("reply from Bootloader...OK")
                Case 2
                    Debug.WriteLine("reply from Application...OK")
                Case Else
                    Debug.WriteLine("unknown reply: " & MyInputReportBuffer(2))
                    TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("unknown reply!", False, True)
            End Select
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR!")
        End If
    End Function


    '#######################################################################################################
    ' FWU__Get_RENBELIX_Status
    '#######################################################################################################
    Private Sub FWU__Get_RENBELIX_Status()
        ' Decodes the last status reply in MyInputReportBuffer into the master's RENBELIX_Status
        ' entry, so it must run right after a successful GetStatus. ASCII fields sit at fixed
        ' offsets: bootloader version at 6, application version at 15 (application replies only),
        ' serial number at 38. DevID and RevID are little-endian words at 24 and 26. It then names
        ' the chip and revision and, for application replies, reads input and channel counts from
        ' byte 64.
        Dim MyNr As Integer = G_MasterRENBELIX
        Dim asciistring As String

        ' ASCII decoding turns every byte into one character, so string offsets equal buffer
        ' offsets.
        asciistring = System.Text.Encoding.ASCII.GetString(MyInputReportBuffer)

        RENBELIX_Status(MyNr).Bootloader_Version_String = asciistring.Substring(6, 8)
        ' Example: "b1.04.02" gives "04" from position 4, so the number is 4, the BL_Version the
        ' erase step uses.
        RENBELIX_Status(MyNr).Bootloader_Version_double = Convert.ToByte(Mid(RENBELIX_Status(MyNr).Bootloader_Version_String, 4, 2))

        ' Any other value in byte 1 leaves both reply flags as they were.
        If MyInputReportBuffer(1) = 1 Then
            RENBELIX_Status(MyNr).Reply_from_Bootloader = True
            RENBELIX_Status(MyNr).Reply_from_Application = False
        ElseIf MyInputReportBuffer(1) = 2 Then
            RENBELIX_Status(MyNr).Reply_from_Application = True
            RENBELIX_Status(MyNr).Reply_from_Bootloader = False
        End If

        If RENBELIX_Status(MyNr).Reply_from_Application Then

            RENBELIX_Status(MyNr).Application_Version_String = asciistring.Substring(15, 8)
            ' Example: a version ending in "F" gives (70 - 66) / 10 + 1 = 1.4.
            RENBELIX_Status(MyNr).Application_Version_double = (Convert.ToByte(Convert.ToChar(Strings.Right(RENBELIX_Status(MyNr).Application_Version_String, 1))) - Asc("B")) / 10.0 + 1
            RENBELIX_Status(MyNr).RENBELIX_Model_Nr_from_OTP = MyInputReportBuffer(23)
        End If

        RENBELIX_Status(MyNr).RevID = BitConverter.ToUInt16(MyInputReportBuffer, 26)
        ' Only the low 12 bits of the 16-bit word are kept as DevID.
        RENBELIX_Status(MyNr).DevID = BitConverter.ToUInt16(MyInputReportBuffer, 24) And &HFFFUS

        RENBELIX_Status(MyNr).SerialNumber = asciistring.Substring(38, 15)

        If RENBELIX_Status(MyNr).DevID = 1043 Then
            RENBELIX_Status(MyNr).DeviceID = "STM32F405xx/07xx, 415xx/417xx"

        ElseIf RENBELIX_Status(MyNr).DevID = 1049 Then
            RENBELIX_Status(MyNr).DeviceID = "STM32F42xxx, 43xxx"

        ElseIf RENBELIX_Status(MyNr).DevID = 1059 Then 'old STM32F401 device ID, maps to both STM32F401 rev. 1 and 3
            RENBELIX_Status(MyNr).DeviceID = "STM32F401"

        ElseIf RENBELIX_Status(MyNr).DevID = 1105 Then ' For P22, Sfrom Dateien vorhanden
            RENBELIX_Status(MyNr).DeviceID = "STM32F76x"

        ElseIf RENBELIX_Status(MyNr).DevID = 1104 Then ' For P22, Sfrom Dateien vorhanden
            RENBELIX_Status(MyNr).DeviceID = "STM32H742, STM32H743/753 and STM32H750"
            'Quellen: MEMO Microcontroller Documents/stm32h742ag.pdf  Programming Manual 
            '                                                         Datasheet Seite 2 von 210 (4.)
        Else
            RENBELIX_Status(MyNr).DeviceID = "unknown STM32"
        End If

        'ELSE: revision nicht berücksichtigen

        If RENBELIX_Status(MyNr).DevID = 1043 Or RENBELIX_Status(MyNr).DevID = 1049 Then 'rev A and Z have same device ID (0419) !
            If RENBELIX_Status(MyNr).RevID = 4097 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision Z"
            ElseIf RENBELIX_Status(MyNr).RevID = 4096 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision A"
            Else
                RENBELIX_Status(MyNr).RevisionID = "unknown Revision"
            End If
        End If

        If RENBELIX_Status(MyNr).DevID = 1059 Then
            If RENBELIX_Status(MyNr).RevID = 4096 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision A"
            ElseIf RENBELIX_Status(MyNr).RevID = 4103 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision 1"
            Else
                RENBELIX_Status(MyNr).RevisionID = "unknown Revision"
            End If
        End If

        If RENBELIX_Status(MyNr).DevID = 1104 Then
            If RENBELIX_Status(MyNr).RevID = 4097 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision Z"
            ElseIf RENBELIX_Status(MyNr).RevID = 4099 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision Y"
            ElseIf RENBELIX_Status(MyNr).RevID = 8193 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision X"
            ElseIf RENBELIX_Status(MyNr).RevID = 8195 Then
                RENBELIX_Status(MyNr).RevisionID = "Revision V"
            Else
                RENBELIX_Status(MyNr).RevisionID = "unknown Revision"
            End If
        End If

        ' Counts are read only from application replies, and DevID 1104 leaves them unchanged.
        If MyInputReportBuffer(1) = 2 Then
            If RENBELIX_Status(MyNr).DevID = 1104 Then
                ' hier machen wir noch nichts, nur so viel:
                ' "ApplicationStartAddress = &H20000"
                ' die Kanalzahl wird in der "Get_In_Ch_NrOfUser" gesetzt
            Else
                ' From version 1.4 each count takes a nibble, before that two bits, and each is
                ' stored minus one. Example: &H35 gives 4 inputs and 6 channels from 1.4 on; &H0B
                ' before 1.4 gives 3 inputs and 4 channels.
                If RENBELIX_Status(MyNr).Application_Version_double >= 1.4 Then
                    RENBELIX_Status(MyNr).NrOfIn = ((MyInputReportBuffer(64) >> 4) And &HF) + 1
                    RENBELIX_Status(MyNr).NrOfCh = (MyInputReportBuffer(64) And &HF) + 1
                Else
                    RENBELIX_Status(MyNr).NrOfIn = ((MyInputReportBuffer(64) >> 2) And &H3) + 1
                    RENBELIX_Status(MyNr).NrOfCh = (MyInputReportBuffer(64) And &H3) + 1
                End If
            End If
        End If


        'Set Names and RENBELIX-Model
        Set_RENBELIX_Model_and_Name_from_ProgramVersion(MyNr)
        Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(MyNr).RENBELIX_Model_Nr, MyNr, False)
    End Sub


    '#######################################################################################################
    ' FWU__BLC_Update
    ' ftr = FeatureReport
    '#######################################################################################################
    Private Function FWU__BLC_Update() As Boolean
        ' Erases the application area, programs an embedded bootloader-converter image picked by
        ' G_BLC_Version and hardware, resets the device, reads its status again and succeeds only
        ' if the new bootloader number equals G_BLC_Version. Hardware without a matching image
        ' shows a message and fails.
        Dim MyNr As Integer = G_MasterRENBELIX

        Dim Result As Boolean
        Dim BLC As Integer

        ' The number decoded from the version string, for example 4 from "b1.04.02".
        BLC = RENBELIX_Status(MyNr).Bootloader_Version_double

        ' A nonzero test, because the erase step returns its Boolean as -1 or 0.
        Result = (FWU__Erase_all_Flash_but_not_Bootloader_and_FP(BLC) <> 0)   'Flash löschen

        If Result Then
            ' Cleared so that only a successful programming call below makes the result True
            ' again.
            Result = False
            If G_BLC_Version = 3 Then
                Select Case RENBELIX_Status(MyNr).Hardware_PCB
                    Case Hardware_Nr_e.HW_410192
                        Debug.WriteLine("FW Update: BLC: 4er  Hardware detected")
                        Result = FWU__Do_Program_Memory_Stream(My.Resources.RENBELIX_BLC__b1_03_00__160119_0900)

                    Case Hardware_Nr_e.HW_612051
                        Debug.WriteLine("FW Update: BLC: 6er  Hardware detected")
                        Result = FWU__Do_Program_Memory_Stream(My.Resources.RENBELIX_BLC__b1_03_01__160119_0900)

                    Case Hardware_Nr_e.HW___EVAL
                        Debug.WriteLine("FW Update: BLC: EVAL Hardware detected")
                        Result = FWU__Do_Program_Memory_Stream(My.Resources.RENBELIX_BLC__bc_03_02__160119_0900)

                    Case Hardware_Nr_e.HW_813052
                        Debug.WriteLine("FW Update: BLC: 813052 Hardware not yet added!")
                        MsgBox("BLC: 813052 Hardware not yet added!")

                    Case Else
                        Debug.WriteLine("FW Update: BLC: Unknown Hardware detected!")
                        MsgBox("Unknown Hardware during BLC detected!")

                End Select
            Else
                Select Case RENBELIX_Status(MyNr).Hardware_PCB
                    Case Hardware_Nr_e.HW_410192
                        Debug.WriteLine("FW Update: BLC: Hardware 410192 detected")
                        MsgBox("BLC Resource für 4er Hardware einpflegen!")

                    Case Hardware_Nr_e.HW_612051
                        Debug.WriteLine("FW Update: BLC: Hardware 612051 detected")
                        MsgBox("BLC Resource für 6er Hardware einpflegen!")

                    Case Hardware_Nr_e.HW___EVAL
                        Debug.WriteLine("FW Update: BLC: EVAL Hardware detected")
                        Result = FWU__Do_Program_Memory_Stream(My.Resources.RENBELIX_BLC__b1_04_02__160119_0900)

                    Case Hardware_Nr_e.HW_813052
                        Debug.WriteLine("FW Update: BLC: 813052 Hardware not yet added!")
                        MsgBox("BLC: 813052 Hardware not yet added!")

                    Case Else
                        Debug.WriteLine("FW Update: BLC: Unknown Hardware detected!")
                        MsgBox("Unknown Hardware during BLC detected!")

                End Select
            End If
        End If

        ' Reset type 1 waits for the device's answer before the status query that follows.
        If Result Then Result = FWU__MakeReset_or_GotoBootloader(1)
        If Result Then
            Result = FWU__Command_eCMD_GetStatus()
            If Result Then
                FWU__Get_RENBELIX_Status()
                ' The decoded bootloader number must match exactly; any other value fails with a
                ' debug message.
                Result = RENBELIX_Status(MyNr).Bootloader_Version_double = G_BLC_Version
                If Not Result Then
                    Debug.WriteLine("FW Update: BLC: Bootloader Version wrong. Expected: " & G_BLC_Version & " found: " & RENBELIX_Status(MyNr).Bootloader_Version_double)
                End If
            End If
        End If

        Return Result
    End Function


    '#######################################################################################################
    ' FWU__MakeReset_or_GotoBootloader
    ' Type = 1: MakeReset
    ' Type = 2: MakeReset_goto_Bootloader
    '#######################################################################################################
    Public Function FWU__MakeReset_or_GotoBootloader(ByVal type As Integer) As Boolean
        ' Sends reset (type 1) or goto-bootloader (type 2) with byte 5 = &H55, which asks the
        ' device to answer. While USB is available it then waits up to 10 s for
        ' go_through_Reset_confirmed_F to turn False. The result is the send result, or False
        ' after a timeout. Any other type sends nothing, returns True and still waits.
        FWU__MakeReset_or_GotoBootloader = True

        Dim MyNr As Integer = G_MasterRENBELIX

        ' Both flags are set before the command so that the wait below starts from True.
        go_through_Reset_F = True
        go_through_Reset_confirmed_F = True

        ' The output buffer is cleared so that only the command and byte 5 carry values.
        HID_Clear_OutputReport_Buffer()

        'MyOutputReportBuffer's full of 0:
        'only variable to set: [5]  for the answer of Reset
        '                         = 0x55 "work as programmed and send Reset response / system reset"
        '                         = 0x00 "no answer or automatic"
        MyOutputReportBuffer(5) = &H55        'immer code &H55: bei reset oder goto bootloader muss eine Antwort verfasst werden

        Select Case type
            Case 1
                FWU__MakeReset_or_GotoBootloader = HID_Send_Command(Commands.eCMD_MakeReset, MyNr, PWCheck_e.e_CheckPW)
                Debug.Write("FW Update: Reset ausführen...")

            Case 2
                FWU__MakeReset_or_GotoBootloader = HID_Send_Command(Commands.eCMD_GotoBootloader, MyNr, PWCheck_e.e_CheckPW)
                Debug.Write("FW Update: Goto Bootloader...")

        End Select


        If FWU__MakeReset_or_GotoBootloader Then
            If RENBELIX_Status(MyNr).USB_isAvailable Then
                ' Im Application Mode erfolgt die Antwort auf die eCMD_Reset oder eCMD_GotoBootloader_Command mit der Antwort eP_Configuration_and_Readback (&HE6),
                ' wobei die Antwort auf 16-Bytes-Länge erganzt werden muss, da der Befehl nur 3 Bytes lang ist. 

                T_Timeout_Timer.Interval = 10000
                T_Timeout_Timer.Start()

                ' DoEvents keeps the timer and the confirmation handling running; the loop ends on
                ' confirmation or when Timeout_F is set.
                Do While go_through_Reset_confirmed_F And Timeout_F = False
                    Application.DoEvents()
                Loop

                T_Timeout_Timer.Stop()

                If Timeout_F Then
                    Debug.WriteLine(" Timeout during Reset or Goto Bootloader!")
                    ' Timeout_F is cleared here so that the next call starts without a pending
                    ' timeout.
                    Timeout_F = False
                    FWU__MakeReset_or_GotoBootloader = False
                End If

            End If
        Else
            Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR!")
        End If
    End Function


    '#######################################################################################################
    ' FWU__Device_ID_und_Name_wiederherstellen
    ' diese Funktion nicht mehr benötigt
    '#######################################################################################################
    Private Function FWU__Device_ID_und_Name_wiederherstellen() As Boolean
        ' Always gives True, so the last step of FWU__Firmware_Update cannot fail.
        FWU__Device_ID_und_Name_wiederherstellen = True
    End Function


    '#######################################################################################################
    ' FWU__Bring_RENBELIX_to_Bootloader
    '#######################################################################################################
    Private Function FWU__Bring_RENBELIX_to_Bootloader()
        ' Queries the status; if the application answered (byte 1 = 2) it sends goto-bootloader
        ' and queries again, then decodes the reply into RENBELIX_Status. Succeeds only when the
        ' decoded bootloader version is found in BootloaderString; otherwise it sends a reset and
        ' tells the user to change to the latest RC1 version.
        Dim MyNr As Integer = G_MasterRENBELIX

        Debug.WriteLine("FW Update: A) bring RENBELIX to Bootloader")

        'auf Commands.eCMD_GetStatus prüfen, wenn 0x02 dann Commands.eCMD_MakeReset bzw. eCMD_GotoBootloader ausführen
        FWU__Bring_RENBELIX_to_Bootloader = FWU__Command_eCMD_GetStatus()

        If FWU__Bring_RENBELIX_to_Bootloader Then
            ' A bootloader reply (byte 1 = 1) skips the switch and goes straight to decoding.
            If MyInputReportBuffer(1) = 2 Then

                FWU__Bring_RENBELIX_to_Bootloader = FWU__MakeReset_or_GotoBootloader(2)
                If FWU__Bring_RENBELIX_to_Bootloader Then
                    FWU__Bring_RENBELIX_to_Bootloader = FWU__Command_eCMD_GetStatus()
                End If
            End If
            If FWU__Bring_RENBELIX_to_Bootloader Then
                FWU__Get_RENBELIX_Status()
            End If
        End If

        If FWU__Bring_RENBELIX_to_Bootloader Then
            ' Example: "b1.04.05" is found in the list and programming may go on.
            FWU__Bring_RENBELIX_to_Bootloader = BootloaderString.Contains(RENBELIX_Status(MyNr).Bootloader_Version_String)
            If FWU__Bring_RENBELIX_to_Bootloader Then
                Debug.WriteLine("FW Update: Bootloader Version (" & RENBELIX_Status(MyNr).Bootloader_Version_String & ") OK...")
            Else
                HID_Send_Command(Commands.eCMD_MakeReset, MyNr, PWCheck_e.e_CheckPW)
                Debug.WriteLine("FW Update: Bootloader Version not accepted! " & RENBELIX_Status(MyNr).Bootloader_Version_String)
                TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("Error: Bootloader not accepted: " & RENBELIX_Status(MyNr).Bootloader_Version_String & vbNewLine & "Please change to the latest RENBELIX-RC1 version.", False, True)
            End If
        End If
    End Function


    '#######################################################################################################
    ' FWU__Bootloader_Conversion
    '#######################################################################################################
    Private Function FWU__Bootloader_Conversion() As Boolean
        ' Gives True with no device communication.
        FWU__Bootloader_Conversion = True
    End Function


    '#######################################################################################################
    ' FWU__Firmware_Update
    '#######################################################################################################
    Private Function FWU__Firmware_Update() As Boolean
        ' Erases the flash, programs from the chosen file (G_Strg_pressed) or from
        ' G_Firmware_buffer, then resets the device and asks for a rescan. Each step runs only if
        ' the one before it succeeded.
        Dim MyNr As Integer = G_MasterRENBELIX
        Dim F_Return As Integer
        Dim BL As Integer

        Debug.WriteLine("FW Update: C) Firmware Update")

        ' The number decoded from the bootloader version string by FWU__Get_RENBELIX_Status.
        BL = RENBELIX_Status(MyNr).Bootloader_Version_double

        F_Return = FWU__Erase_all_Flash_but_not_Bootloader_and_FP(BL)

        ' The erase step returns -1 for success, so any nonzero value counts as erased.
        FWU__Firmware_Update = (F_Return <> 0)

        If FWU__Firmware_Update Then
            If G_Strg_pressed Then
                'Später die Firmwar über den Browser einlesen (GUI)
                FWU__Firmware_Update = FWU__Do_Program_File_Stream()
            Else
                ' aus Resource lesen
                FWU__Firmware_Update = FWU__Do_Program_Memory_Stream(G_Firmware_buffer)
            End If

            If FWU__Firmware_Update Then

                ' nach dem Firmware update = RESET
                TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed(RENBELIX_Status(MyNr).RENBELIX_Model_Name & " will restart", False, False)
                ' The rescan flags below are set after successful programming whether or not the
                ' reset was confirmed.
                FWU__Firmware_Update = FWU__MakeReset_or_GotoBootloader(1)

                ' wenn wir hier zurück kehren ist der Reset schon erfolgt und war erfolgreich,
                ' d.h. der 0x55 Code wurde vom RENBELIX mit dem Antwortbefehl quittiert und die Antwort hier empfangen.

                Rescan_RENBELIX_Status = True
                HID_request_Scan_F = True

            End If

            If FWU__Firmware_Update Then
                FWU__Firmware_Update = FWU__Device_ID_und_Name_wiederherstellen()
            End If

        End If

    End Function


    '#######################################################################################################
    ' FWU__Bootloader_Conversion_and_Firmware_Update
    '#######################################################################################################
    Private Function FWU__Bootloader_Conversion_and_Firmware_Update() As Boolean
        ' Marks the master as updating, captures its ID, name and path, brings it into its
        ' bootloader, runs the firmware update and on success reads the new status to show the new
        ' firmware string. The ongoing flag is cleared and the main window and network list are
        ' rebuilt after success and failure alike.
        FWU__Bootloader_Conversion_and_Firmware_Update = True
        Dim MyNr As Integer = G_MasterRENBELIX

        RENBELIX_Status(MyNr).FW_Update_ongoing = True

        ' ID, name and path are captured before step A, because FWU__Get_RENBELIX_Status rewrites
        ' RENBELIX_Status.
        G_Device_ID = RENBELIX_Status(MyNr).RENBELIX_ID
        ' An empty name is captured as "-no name-", matching what the dialog shows.
        G_Device_Name = IIf(RENBELIX_Status(MyNr).RENBELIX_Name = "", "-no name-", RENBELIX_Status(MyNr).RENBELIX_Name)
        G_Device_PathName = RENBELIX_Status(MyNr).Device_PathName

        ' Bootloader Conversion mit Firmware Update 

        '####################################
        ' A) bring RENBELIX to Bootloader
        '####################################

        If FWU__Bootloader_Conversion_and_Firmware_Update Then FWU__Bootloader_Conversion_and_Firmware_Update = FWU__Bring_RENBELIX_to_Bootloader()

        '####################################
        ' B) BL-Update only for Bootloader Conversion
        '####################################

        '       ist entfallen

        '####################################
        ' C) Firmware Update
        '####################################
        If FWU__Bootloader_Conversion_and_Firmware_Update Then
            ' Step C runs only when the device reached an accepted bootloader in step A.
            FWU__Bootloader_Conversion_and_Firmware_Update = FWU__Firmware_Update()

            If FWU__Bootloader_Conversion_and_Firmware_Update Then

                'Nach Firmware Update Info aus RENBELIX holen
                HID_Get_Status_from_RENBELIX_and_Set(MyNr)
                ' Shows the firmware string read back from the device rather than the image's own
                ' text.
                TB_New_Firmware.Text = RENBELIX_Status(MyNr).Application_Firmware_String
            End If
        End If

        ' Cleared before the main window and network list are rebuilt, so those see the device as
        ' no longer updating.
        RENBELIX_Status(MyNr).FW_Update_ongoing = False
        RC1.Output_W_Main_all()
        W_Network.Create_Network_List_from_Scratch(False)

    End Function


    '#######################################################################################################
    ' Save_Input_and_Channel_Names  
    '#######################################################################################################
    Private Sub Save_Input_and_Channel_Names()
        ' Copies the names and welcome texts of the device at G_RENBELIX_Nr into this dialog's
        ' arrays. Restore_Input_and_Channel_Names writes them back in the same order, so both
        ' calls must see the same G_RENBELIX_Nr and the same input and channel counts.
        Dim in_i As Integer
        Dim ch_i As Integer

        For in_i = 0 To G_NrOfAvailableInputs - 1
            ' G_RENBELIX_Nr is set only at 772, so these use the RENBELIX of the last receive.
            ' G_NrOfAvailableInputs and G_NrOfAvailableChannels must not exceed 9.
            InNames(in_i) = RENBELIX_Status(G_RENBELIX_Nr).Names_Input(in_i)
        Next

        For ch_i = 0 To G_NrOfAvailableChannels - 1
            ChNames(ch_i) = RENBELIX_Status(G_RENBELIX_Nr).Names_Channel(ch_i)
        Next

        For ch_i = 0 To 3
            WMNames(ch_i) = RENBELIX_Status(G_RENBELIX_Nr).Welcome_Text_User(ch_i)
        Next

        For ch_i = 0 To 3
            WMNames_Factory(ch_i) = RENBELIX_Status(G_RENBELIX_Nr).Welcome_Text_Factory(ch_i)
        Next

        For ch_i = 0 To 1
            WMNames_MELRILIO(ch_i) = RENBELIX_Status(G_RENBELIX_Nr).Welcome_Text_MME(ch_i)
        Next

    End Sub


    '#######################################################################################################
    ' Restore_Input_and_Channel_Names  
    '#######################################################################################################
    Private Sub Restore_Input_and_Channel_Names()
        ' Writes the saved arrays back over whatever the device entry received after the save;
        ' entries beyond the current input and channel counts are left as they are.
        Dim in_i As Integer
        Dim ch_i As Integer

        For in_i = 0 To G_NrOfAvailableInputs - 1
            RENBELIX_Status(G_RENBELIX_Nr).Names_Input(in_i) = InNames(in_i)
        Next

        For ch_i = 0 To G_NrOfAvailableChannels - 1
            RENBELIX_Status(G_RENBELIX_Nr).Names_Channel(ch_i) = ChNames(ch_i)
        Next

        For ch_i = 0 To 3
            RENBELIX_Status(G_RENBELIX_Nr).Welcome_Text_User(ch_i) = WMNames(ch_i)
        Next

        For ch_i = 0 To 3
            RENBELIX_Status(G_RENBELIX_Nr).Welcome_Text_Factory(ch_i) = WMNames_Factory(ch_i)
        Next

        For ch_i = 0 To 1
            RENBELIX_Status(G_RENBELIX_Nr).Welcome_Text_MME(ch_i) = WMNames_MELRILIO(ch_i)
        Next

    End Sub


    '#######################################################################################################
    '#######################################################################################################
    '   OK und Cancel
    '#######################################################################################################
    '#######################################################################################################
    Private Sub B_Program_Click(sender As Object, e As EventArgs) Handles B_Program.Click
        ' Runs the whole update from the button. Both buttons are disabled and the progress bar
        ' shown for the duration, and FW_Update_ongoing, FW_Update_Model and FW_Update_RENBELIXNr
        ' are set for the rest of the program. On success B_OK becomes "OK" and the program button
        ' is hidden; on failure B_OK keeps "Cancel" with a red border.
        Debug.WriteLine(" ")
        B_Program.Enabled = False

        PB_FW_Update.Visible = True
        B_OK.Enabled = False

        FW_Update_ongoing = True

        FW_Update_Model = RENBELIX_Status(G_MasterRENBELIX).RENBELIX_Model_Nr
        FW_Update_RENBELIXNr = G_MasterRENBELIX

        ' None keeps the dialog open while the update runs, even if a key handler set a result
        ' earlier.
        DialogResult = DialogResult.None

        ' Empties the info box before the new run's messages.
        TB_FW_Info__write_Message_if_Shift_or_Ctrl_pressed("", Overwrite:=True, AppDoEvents:=True)

        Dim result As Boolean = FWU__Bootloader_Conversion_and_Firmware_Update()       ' Bootloader Conversion mit Firmware Update

        If result Then
            Debug.WriteLine("FW Update: SUCCESSFUL")

            FWU__Set_Text_in_Dialog()

            B_OK.Text = "OK"
            B_OK.FlatAppearance.BorderColor = Color.Green
            B_Program.Visible = False

            ' The factory setup dialog is refreshed only while it is visible.
            If myDialog_Project_Factory_Setup.Visible Then
                myDialog_Project_Factory_Setup.Project_Factory_Setup()
            End If

            G_StatusText = "Firmware Update successful"
        Else
            Debug.WriteLine("FW Update: ERROR!")

            G_StatusText = "Firmware Update error!"
            B_OK.FlatAppearance.BorderColor = Color.Red
        End If

        B_Program.FlatAppearance.BorderColor = Dark_140

        ' Both buttons are enabled again after success or failure, so the user can retry or close.
        B_OK.Enabled = True
        PB_FW_Update.Visible = False
        B_Program.Enabled = True

    End Sub

    Private Sub B_OK_Click(sender As Object, e As EventArgs) Handles B_OK.Click
        ' The label carries the state: "OK" only after a successful update, otherwise Cancel.
        If B_OK.Text = "OK" Then
            DialogResult = DialogResult.OK
        Else
            DialogResult = DialogResult.Cancel
        End If

    End Sub

    ''' <summary>
    ''' Enter always closes with OK and Escape with Cancel, whatever the label says, including after
    ''' a failed update.
    ''' </summary>
    Private Sub B_KeyDown(sender As Object, e As KeyEventArgs) Handles B_OK.KeyDown, B_Program.KeyDown
        If e.KeyCode = Keys.Return Then DialogResult = DialogResult.OK
        If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
    End Sub


    '#######################################################################################################
    ' Load
    '#######################################################################################################
    Private Sub myDialog_RENBELIX_FW_Update_v2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets up the progress bar with NewProgressBar when the dialog loads.
        PB_FW_Update.NewProgressBar()

    End Sub

End Class
