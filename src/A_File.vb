' Holds application-wide state in module fields and keeps the program's user settings in an XML
' file under the user's application-data folder. SaveIni_XML builds one document whose root holds
' a Model_Version element, a Parameters element and a Recent_Projects element, then calls
' FileSavePresetsFromTo_XML while the root is still open. LoadIni_XML reads the same file forward
' with an XmlReader and accepts it only if Model_Version comes before the other sections and
' passes the model and version checks. Only then does it call FileOpenPresetsFromTo_XML. Values
' read back go straight into shared globals and into controls on RC1, GC and the group-protection
' dialog, so loading changes visible control state at once.
Option Strict On
Option Explicit On
Imports System.IO 'IO
Imports System.Text
Imports System.Xml
Imports LANREVIO.A_Communication
Imports LANREVIO.A_Defaults
Imports LANREVIO.A_Filterkurven
Imports LANREVIO.A_SystemFunctions

Partial Module A_File
    Public Const Header_Text As String = "Digital Sound Control"
    Public Const InfoBox_text As String = "Digital Sound Control RC1" & ControlChars.CrLf & ControlChars.CrLf &
                                            "(C) 2020 MELRILIO Germany" & ControlChars.CrLf &
                                            "Version: V1.4     " &
                                            ControlChars.CrLf & "System Info: 020521-2130 Beta"

    Public Const DSCname As String = "RENBELIX"

    '****************************************************************************************
    'PC Settings
    Public G_MyNumberDecimalSeparator As String
    '****************************************************************************************
    'Ini 
    Public sr As StreamReader 'For Reading
    Public sw As StreamWriter 'For Writing
    Private ReadLine As String
    Public LineCounter As Long = 1
    ''' <summary>
    ''' Kept at module level rather than as a local in SaveIni_XML, so any routine of this module
    ''' can reach the document between its WriteStartDocument and Close.
    ''' </summary>
    Private XMLobj As XmlTextWriter
    ''' <summary>
    ''' Module-level so the Catch block of LoadIni_XML can still reach and close the reader that the
    ''' Try block opened.
    ''' </summary>
    Private Ini_XMLReader As XmlReader
    ''' <summary>
    ''' Set by LoadIni_XML to whichever settings file it found: the current name first, then the
    ''' older one.
    ''' </summary>
    Private XML_Filename As String

    '----------------------------------------------------------
    'Attention: this Constant is written to the ar_renbelix_model_name in the HID Settings and also to the ini file xml!
    '----------------------------------------------------------
    Public RENBELIX_Model_Names() As String = {"Model not defined", "RENBELIX2.2STD", "RENBELIX2.2PRO", "RENBELIX2.4PRO", "RENBELIX4.4PRO", "RENBELIX22e", "RENBELIX404",
        "RENBELIX1.1STD", "RENBELIX1.1PRO", "RENBELIX1.2STD", "RENBELIX1.2PRO", "RENBELIX1.4PRO", "RENBELIX306", "RENBELIX606", "RENBELIX408", "RENBELIX808", "RENBELIX2.3STD", "RENBELIX2.3PRO"}


    Public File_RENBELIX_Model As RENBELIX_Model_Nr_e
    ''' <summary>
    ''' Must stay equal to the length of RecentProjects and RecentProjectsFilename, which both have
    ''' 8 slots, 0 to 7. SaveIni_XML loops from 0 to this value minus 1, so a larger value would
    ''' index past the arrays.
    ''' </summary>
    Public Const C_NrOf_RecentProjects As Byte = 8
    ''' <summary>
    ''' Slot i of RecentProjects holds only the file-name part of the full path in slot i of
    ''' RecentProjectsFilename. LoadIni_XML fills both together.
    ''' </summary>
    Public RecentProjects(7) As String
    Public RecentProjectsFilename(7) As String
    Private Const PosOf_Menu_File_RencentProjects As Integer = 12
    Public G_PresetNr_LastUsed_Preset As Integer 'This Variable is needed to remember the Preset in Group Control
    Public G_PresetNr_FP As Boolean 'This Variable is needed to remember the Preset is from FP
    Public G_PresetNr_MF As Boolean 'This Variable is needed to remember the Preset in Group Control to displating the Name from normal File (G_Preset_Names_from_File)
    Public G_LastPresetTo As Long = 1
    Public G_LastPresetFrom As Long = 1
    Public G_PresetNr_PowerOn_Preset As Integer
    Public LastUsedPreset_ClearPreset As Byte = 1
    Public LastUsedPreset_SaveSinglePreset As Byte = 1
    Public LastUsedPreset_SetRENBELIXStartupPreset As Byte = 1
    Public LastUsedPreset_LoadPresetFromRENBELIXPresetList As Byte = 1
    Public LastUsedPreset_StoreCurrentSetuptoRENBELIXPresetList As Byte = 1
    Public PresetNr_Protected As Boolean

    ''' <summary>
    ''' Each of these four arrays is declared with upper bound 21, which gives 22 slots indexed 0 to
    ''' 21.
    ''' </summary>
    Public Preset_Protected_from_RENBELIX(21) As Boolean
    Public Preset_Names_from_RENBELIX(21) As String
    Public Preset_Names_from_File(21) As String
    Public Preset_Names_from_FP(21) As String
    ''' <summary>
    ''' Several of the following Ini_ flags round-trip through the Parameters element. They are
    ''' written with Boolean.ToString as "True" or "False" and read back with CBool, which accepts
    ''' those strings.
    ''' </summary>
    Public Ini_View_Inputs As Boolean 'Ini
    Public Ini_View_Channels As Boolean 'Ini
    Public Ini_View_All_Inputs As Boolean 'Ini
    Public Ini_View_All_Channels_with_same_Input As Boolean 'Ini
    Public Ini_Sum_Inputs As Boolean 'Ini
    Public Ini_Sum_Channels As Boolean 'Ini
    Public Ini_Label_Nr As Boolean 'Ini
    Public Ini_Label_Name As Boolean 'Ini
    Public Ini_Scale As Byte 'Ini
    Public ini_FullScreen As Boolean = False
    Public TabIndex As Byte 'Ini
    Public Ini_LastUsedName As String 'Ini
    Public Ini_LastUsedPath As String 'Ini
    Public Ini_LastUsedName_DeviceList As String 'Ini
    Public Ini_LastUsedPath_DeviceList As String 'Ini
    Public ini_LastUsedPath_FirmwareOpen As String 'Ini

    '----------------------------------------------------------
    'Attention: this filename Extensions have to match the file extensions!
    '----------------------------------------------------------
    Public FileExtensions() As String = {"not def", "22s", "22p", "24p", "44p", "22e", "404_old", "not_used", "not_used", "11s", "11p", "12s", "13s", "12p", "14p", "23s", "23p",
                                         "not_used", "303", "306", "606", "404", "408", "808"}

    Public G_Filename_Project As String
    Public G_Filename_Group As String

    Public G_StatusText As String

    ''' <summary>
    ''' Writes all settings to RENBELIX_RC_14.XML in the user's application data folder. Any exception is
    ''' caught and nothing is returned to the caller.
    ''' </summary>
    Public Sub SaveIni_XML()
        Dim FileSaveLocation As String
        Dim u As New System.Text.UnicodeEncoding()
        ' The settings path is built by plain string concatenation with a backslash separator
        ' under the roaming application-data folder.
        Dim AppDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

        FileSaveLocation = AppDataPath & "\RENBELIX_RC\RENBELIX_RC_14.XML"

        Try
            ' The subfolder is created on the first save. The second Exists check below skips
            ' writing if creation did not produce the folder.
            If Not (Directory.Exists(AppDataPath & "\RENBELIX_RC")) Then
                Dim dirInfo As DirectoryInfo = Directory.CreateDirectory(AppDataPath & "\RENBELIX_RC")
            End If
            If Directory.Exists(AppDataPath & "\RENBELIX_RC") Then
                ' UnicodeEncoding with the default constructor writes UTF-16 little-endian with a
                ' byte-order mark, and XmlTextWriter declares that encoding in the XML header.
                ' XmlTextReader in LoadIni_XML detects it when reading.
                XMLobj = New XmlTextWriter(FileSaveLocation, u)
                With XMLobj
                    .Formatting = Formatting.Indented
                    .Indentation = 4
                    .WriteStartDocument()
                    .WriteStartElement("RENBELIX-RC1_Configuration")           'Root-element
                    ' Model_Version must be the first child of the root. LoadIni_XML leaves its
                    ' read loop on reaching Parameters or Recent_Projects before a valid
                    ' Model_Version has been seen.
                    .WriteStartElement("Model_Version")
                    .WriteAttributeString("Model", Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(Settings_RENBELIX_Model, -1, False))
                    .WriteAttributeString("Version", "V1.4     ")
                    ' CStr and CDbl both follow the current culture. On a culture with a comma
                    ' decimal separator this writes "1,4", and LoadIni_XML reads it back the same
                    ' way on that machine.
                    .WriteAttributeString("Version_Nr", CStr(1.4))
                    .WriteEndElement()
                    ''--Setup--
                    .WriteStartElement("Parameters")
                    ' LoadIni_XML reads these two counts back with CByte, so they only round-trip
                    ' for values 0 to 255. A larger or non-numeric value throws there and ends the
                    ' load through its Catch block.
                    .WriteAttributeString("Nr_Of_Inputs", G_NrOfAvailableInputs.ToString)
                    .WriteAttributeString("Nr_Of_Channels", G_NrOfAvailableChannels.ToString)
                    .WriteAttributeString("Last_used_path", Ini_LastUsedPath)
                    .WriteAttributeString("Last_used_file_name", Ini_LastUsedName)
                    .WriteAttributeString("Last_used_path_DL", Ini_LastUsedPath_DeviceList)
                    .WriteAttributeString("Last_used_file_name_DL", Ini_LastUsedName_DeviceList)
                    .WriteAttributeString("Last_used_path_FirmwareOpen", ini_LastUsedPath_FirmwareOpen)
                    ' CStr on an enum value gives its underlying number, not its name. LoadIni_XML
                    ' converts it back with CInt and then CType to IoC_te.
                    .WriteAttributeString("Input_or_Channel", CStr(Global_1_InputOrChannel))
                    .WriteAttributeString("Input_Nr", G_Main_InNr.ToString)
                    .WriteAttributeString("Input_Link", Global_In_LinkNr.ToString)
                    .WriteAttributeString("Channel_Nr", G_Main_ChNr.ToString)
                    .WriteAttributeString("Channel_Link", Global_Ch_LinkNr.ToString)
                    .WriteAttributeString("Sum_Inputs", Ini_Sum_Inputs.ToString)
                    .WriteAttributeString("Sum_Channels", Ini_Sum_Channels.ToString)
                    .WriteAttributeString("View_Channels", Ini_View_Channels.ToString)
                    .WriteAttributeString("View_Inputs", Ini_View_Inputs.ToString)
                    .WriteAttributeString("View_All_Channels", Ini_View_All_Channels_with_same_Input.ToString)
                    .WriteAttributeString("View_All_Inputs", Ini_View_All_Inputs.ToString)
                    .WriteAttributeString("Lable_Nr", Ini_Label_Nr.ToString)
                    .WriteAttributeString("Lable_Name", Ini_Label_Name.ToString)
                    ' On load this number is assigned back to the TrackBar's Value. A number
                    ' outside the bar's Minimum to Maximum range throws and ends the load.
                    .WriteAttributeString("dB_Scale", RC1.TB_dBScale.Value.ToString)
                    .WriteAttributeString("Expert_Menu", RC1.Menu_Utilities_ExpertMenu.Checked.ToString)
                    .WriteAttributeString("Connect_Direction", RC1.CB_std_RC_Direction.Checked.ToString)
                    .WriteAttributeString("Remember_Settings", RC1.Menu_Utilities_RememberSettings.Checked.ToString)
                    .WriteAttributeString("Multiple_Input_Routing", RC1.Menu_Utilities_MultipleInputRouting.Checked.ToString)
                    .WriteAttributeString("Flat_Gain", RC1.Menu_Utilities_Flat_Gain.Checked.ToString)
                    .WriteAttributeString("Inverse_Scroll_Direction", RC1.Menu_Utilities_InverseScrollDirection.Checked.ToString)
                    ' Both key strings are written as they stand and assigned back to A_Cipher
                    ' unchanged on load.
                    .WriteAttributeString("Manufacturer_Key", A_Cipher.Key_from_MELRILIO_for_Manufacturer)
                    .WriteAttributeString("Group_Key", A_Cipher.Key_from_MELRILIO_for_Group)
                    .WriteAttributeString("TS_Show_Overview", GC.TS_Show_Overview.Checked.ToString)
                    .WriteAttributeString("Start_With", RC1.Menu_Utilities_Start_With_Group_Control.Checked.ToString)
                    .WriteAttributeString("Start_With_Last_Project", myDialog_Password_Group_Protect.CB_Start_with_last_Group_Control.Checked.ToString)
                    .WriteAttributeString("Last_Project_File", A_Group_Protection.G_Last_Project_File)
                    .WriteAttributeString("Group_List_Heigth", C_Standard_Table_Height_Group_List.ToString)
                    .WriteAttributeString("Is_Protected", G_Protected.ToString)
                    .WriteEndElement()
                    'Recent Projects
                    .WriteStartElement("Recent_Projects")
                    ' Only non-empty slots are written, each named Project_ plus its slot index.
                    ' Gaps are therefore kept in the names but not in the loader, which ignores
                    ' the names. For example, paths in slots 0 and 3 are saved as Project_0 and
                    ' Project_3 and come back in slots 0 and 1.
                    For i As Integer = 0 To C_NrOf_RecentProjects - 1
                        If RecentProjectsFilename(i) <> "" Then
                            .WriteAttributeString("Project_" & i.ToString, RecentProjectsFilename(i))
                        End If
                    Next
                    .WriteEndElement()
                    ' Called after Recent_Projects is closed but before the root element is
                    ' closed. Any output it makes through XMLobj therefore ends up inside the
                    ' root.
                    FileSavePresetsFromTo_XML(0, 0)
                    ' Closes the root element. Close then flushes the document and releases the
                    ' file.
                    .WriteEndElement()       '--End Root 
                    .Close()
                End With
            End If
        Catch ex As System.Exception
            ' Closing in the Catch block releases the file handle after a failed write. Whatever
            ' was written before the failure stays in the file.
            If XMLobj IsNot Nothing Then XMLobj.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when a settings file exists, its Model_Version element is present and
    ''' accepted, and no exception occurs. It returns False on a missing file, a rejected model or
    ''' version, a missing Model_Version, or any read or conversion error. In the error case, values
    ''' assigned before the failing attribute stay applied.
    ''' </summary>
    Public Function LoadIni_XML() As Boolean
        Dim Exist_Model_Version As Boolean
        Dim RecentProjectsNr As Byte
        ' Resetting here means G_Protected is False whenever no settings file exists. It stays
        ' False when the file is rejected before Parameters is read.
        G_Protected = False 'Reset protection before opening
        Try
            XML_Filename = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\RENBELIX_RC\RENBELIX_RC_14.XML"
            ' The current file name is tried first, then the older RENBELIX_RC_13.XML. With neither
            ' present the function returns False without touching the settings.
            If Not IO.File.Exists(XML_Filename) Then
                XML_Filename = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\RENBELIX_RC\RENBELIX_RC_13.XML"
                If Not IO.File.Exists(XML_Filename) Then
                    Return False
                End If
            End If

            ' DtdProcessing.Ignore makes the reader skip any DTD in the file instead of processing
            ' it or raising an error for it.
            Ini_XMLReader = New XmlTextReader(XML_Filename) With {.DtdProcessing = DtdProcessing.Ignore}
            With Ini_XMLReader
                Dim XMLElement As String
                Dim XMLValue As Object
                ' Read walks the file node by node in document order. Only Element nodes change
                ' anything, and Text and Comment nodes fall through the empty cases below.
                While Ini_XMLReader.Read
                    Select Case Ini_XMLReader.NodeType
                        Case XmlNodeType.Element
                            XMLElement = .Name
                            ' Inside the With block, .Name is the element name here. After
                            ' MoveToNextAttribute it becomes the attribute name, which is why the
                            ' same .Name drives the inner Select Case blocks.
                            Select Case .Name
                                Case "Model_Version"
                                    Exist_Model_Version = True
                                    If Ini_XMLReader.AttributeCount > 0 Then
                                        ' MoveToNextAttribute returns False after the last
                                        ' attribute. The next Read then continues from the element
                                        ' to the node that follows it.
                                        Do While Ini_XMLReader.MoveToNextAttribute
                                            Select Case .Name
                                                Case "Model"
                                                    ' A model name that Set_RENBELIX_Model_from_String does
                                                    ' not accept rejects the file the same way as a
                                                    ' newer version.
                                                    If Not Set_RENBELIX_Model_from_String(Settings_RENBELIX_Model, Ini_XMLReader.Value) Then
                                                        Exist_Model_Version = False
                                                        Exit While
                                                    End If
                                                ' The text Version attribute is read but ignored.
                                                ' Only the numeric Version_Nr decides acceptance.
                                                Case "Version"
                                                Case "Version_Nr"
                                                    Dim Version As Double = CDbl(Ini_XMLReader.Value)
                                                    ' Values up to 1.4 pass, so "1.3" is accepted and
                                                    ' "1.5" clears Exist_Model_Version and leaves the
                                                    ' loop. The reader is then closed, presets are not
                                                    ' loaded and the function returns False.
                                                    If Version > 1.4 Then
                                                        Exist_Model_Version = False
                                                        Exit While
                                                    End If
                                            End Select
                                        Loop
                                    End If
                                Case "Parameters"
                                    ' This also covers a file with no Model_Version element at
                                    ' all. Exist_Model_Version is then still False, so reading
                                    ' stops here before any setting is changed.
                                    If Not Exist_Model_Version Then Exit While
                                    If Ini_XMLReader.AttributeCount > 0 Then
                                        Do While Ini_XMLReader.MoveToNextAttribute
                                            XMLElement = .Name
                                            XMLValue = .Value
                                            Select Case .Name
                                                Case "Nr_Of_Inputs"
                                                    ' CByte throws for text or for values outside 0 to
                                                    ' 255. The Catch block then closes the reader,
                                                    ' reports the error and returns False.
                                                    G_NrOfAvailableInputs = CByte(Ini_XMLReader.Value)
                                                Case "Nr_Of_Channels"
                                                    G_NrOfAvailableChannels = CByte(Ini_XMLReader.Value)
                                                Case "Last_used_path"
                                                    Ini_LastUsedPath = Ini_XMLReader.Value
                                                Case "Last_used_file_name"
                                                    Ini_LastUsedName = Ini_XMLReader.Value
                                                Case "Last_used_path_DL"
                                                    Ini_LastUsedPath_DeviceList = Ini_XMLReader.Value
                                                Case "Last_used_file_name_DL"
                                                    Ini_LastUsedName_DeviceList = Ini_XMLReader.Value
                                                Case "Last_used_path_FirmwareOpen"
                                                    ini_LastUsedPath_FirmwareOpen = Ini_XMLReader.Value
                                                Case "Input_or_Channel"
                                                    ' CType to IoC_te does not check that the number is
                                                    ' a defined member of the enum, so any integer read
                                                    ' here is assigned.
                                                    Global_1_InputOrChannel = CType(CInt(Ini_XMLReader.Value), IoC_te)
                                                Case "Input_Nr"
                                                    G_Main_InNr = CInt(Ini_XMLReader.Value)
                                                Case "Input_Link"
                                                    Global_In_LinkNr = CInt(Ini_XMLReader.Value)
                                                Case "Channel_Nr"
                                                    G_Main_ChNr = CInt(Ini_XMLReader.Value)
                                                Case "Channel_Link"
                                                    Global_Ch_LinkNr = CInt(Ini_XMLReader.Value)
                                                Case "Sum_Inputs"
                                                    Ini_Sum_Inputs = CBool(Ini_XMLReader.Value)
                                                Case "Sum_Channels"
                                                    Ini_Sum_Channels = CBool(Ini_XMLReader.Value)
                                                Case "View_Channels"
                                                    Ini_View_Channels = CBool(Ini_XMLReader.Value)
                                                Case "View_Inputs"
                                                    Ini_View_Inputs = CBool(Ini_XMLReader.Value)
                                                Case "View_All_Channels"
                                                    Ini_View_All_Channels_with_same_Input = CBool(Ini_XMLReader.Value)
                                                Case "View_All_Inputs"
                                                    Ini_View_All_Inputs = CBool(Ini_XMLReader.Value)
                                                Case "Lable_Nr"
                                                    Ini_Label_Nr = CBool(Ini_XMLReader.Value)
                                                Case "Lable_Name"
                                                    Ini_Label_Name = CBool(Ini_XMLReader.Value)
                                                Case "dB_Scale"
                                                    ' TrackBar.Value throws ArgumentOutOfRangeException
                                                    ' for a value outside the bar's range, which ends
                                                    ' the load through the Catch block.
                                                    RC1.TB_dBScale.Value = CInt(Ini_XMLReader.Value)
                                                Case "Expert_Menu"
                                                    RC1.Menu_Utilities_ExpertMenu.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Connect_Direction"
                                                    RC1.CB_std_RC_Direction.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Remember_Settings"
                                                    RC1.Menu_Utilities_RememberSettings.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Multiple_Input_Routing"
                                                    RC1.Menu_Utilities_MultipleInputRouting.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Flat_Gain"
                                                    RC1.Menu_Utilities_Flat_Gain.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Inverse_Scroll_Direction"
                                                    RC1.Menu_Utilities_InverseScrollDirection.Checked = CBool(Ini_XMLReader.Value)
                                                    'GC
                                                    GC.TS_InverseScrollDirection.Checked = CBool(Ini_XMLReader.Value)
                                                    ' Maps the checked state to a sign: checked gives -1
                                                    ' and unchecked gives 1. The same flag is also
                                                    ' copied to GC's matching menu item just above.
                                                    W_RC1_Funktionen.G_Scroll_Direction = CInt(IIf((RC1.Menu_Utilities_InverseScrollDirection.Checked), CInt(-1), CInt(1)))
                                                Case "Manufacturer_Key"
                                                    A_Cipher.Key_from_MELRILIO_for_Manufacturer = Ini_XMLReader.Value
                                                Case "Group_Key"
                                                    A_Cipher.Key_from_MELRILIO_for_Group = Ini_XMLReader.Value
                                                Case "TS_Show_Overview"
                                                    GC.TS_Show_Overview.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Start_With"
                                                    GC.TS_Start_With_Group_Control.Checked = CBool(Ini_XMLReader.Value)
                                                    RC1.Menu_Utilities_Start_With_Group_Control.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Start_With_Last_Project"
                                                    myDialog_Password_Group_Protect.CB_Start_with_last_Group_Control.Checked = CBool(Ini_XMLReader.Value)
                                                Case "Last_Project_File"
                                                    A_Group_Protection.G_Last_Project_File = Ini_XMLReader.Value
                                                Case "Group_List_Heigth"
                                                    C_Standard_Table_Height_Group_List = CInt(Ini_XMLReader.Value)
                                                Case "Is_Protected"
                                                    W_Group_Control_Funktionen.G_Protected = CBool(Ini_XMLReader.Value)
                                            End Select
                                            If RC1.Menu_Utilities_RememberSettings.Checked Then
                                            End If
                                        Loop
                                    End If
                                ' Attribute names under Recent_Projects are not checked. Each
                                ' attribute fills the next slot in order, starting at 0, because
                                ' RecentProjectsNr starts at its default of 0 and grows by one per
                                ' attribute.
                                Case "Recent_Projects"
                                    If Not Exist_Model_Version Then Exit While
                                    If Ini_XMLReader.AttributeCount > 0 Then
                                        Do While Ini_XMLReader.MoveToNextAttribute
                                            XMLElement = .Name
                                            XMLValue = .Value
                                            RecentProjectsFilename(RecentProjectsNr) = Ini_XMLReader.Value
                                            ' Path.GetFileName keeps only the part after the last
                                            ' directory separator. For example, "C:\data\show.22p"
                                            ' becomes "show.22p".
                                            RecentProjects(RecentProjectsNr) = Path.GetFileName(Ini_XMLReader.Value)
                                            RecentProjectsNr += CByte(1)
                                        Loop
                                    End If
                                Case Else
                            End Select
                        Case XmlNodeType.Text
                        Case XmlNodeType.Comment
                    End Select
                End While
                ' The settings reader is closed before FileOpenPresetsFromTo_XML runs, so the
                ' settings file is not held open by this reader while presets load.
                Ini_XMLReader.Close()
                ' Presets are loaded only when the model and version checks passed.
                If Exist_Model_Version Then
                    FileOpenPresetsFromTo_XML(0, 0, "")
                End If
            End With
            ' Exist_Model_Version is the only result value. A file whose Model_Version passed
            ' returns True, even if it had no Parameters or Recent_Projects section.
            Return Exist_Model_Version
        Catch ex As System.Exception
            Ini_XMLReader.Close()
            ' The name passed to HandleException comes from reflection and is the declaring
            ' module's name, A_File, rather than the method's name.
            HandleException(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name, ex)
            Return False
        End Try
    End Function

End Module
