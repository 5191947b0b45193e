Imports System.IO
Imports System.Text
Imports System.Net.Sockets
Imports Microsoft.Win32.SafeHandles

Partial Module A_HID


#Region "Definition and Declaration"

    ''' <summary>
    ''' Highest hardware number with an entry in Hardware_Name.
    ''' </summary>
    Public Const C_Max_Hardware As Hardware_Nr_e = Hardware_Nr_e.HW_513030
    ''' <summary>
    ''' Highest unit index in the list. RENBELIX_Status is sized one larger: slot 128 is a scratch entry
    ''' where a newly found USB device is probed before it is merged into the list.
    ''' </summary>
    Public Const C_MaxNrOfDSCs As Integer = 127
    Public G_Device_Name As String = ""
    Public RENBELIX_Status(C_MaxNrOfDSCs + 1) As S_RENBELIX_Status
    ''' <summary>
    ''' -1 means no master; many routines check for it before using the index.
    ''' </summary>
    Public G_MasterRENBELIX As Integer = -1
    Public G_MasterRENBELIX_old As Integer = -1
    Public G_MyHid As New Hid()
    Public G_Project_and_RENBELIX_matches_F As Boolean
    Public G_NrOfConnectedDSCs As Integer
    ''' <summary>
    ''' Count before the current rescan. Close_all_DSCs uses it to find old slots by path name.
    ''' </summary>
    Public G_NrOfConnectedDSCs_BU As Integer
    Public G_NrOfDevicePathNames As Integer

    Public Project_RENBELIX_Model As RENBELIX_Model_Nr_e
    Public Settings_RENBELIX_Model As RENBELIX_Model_Nr_e
    Public Settings_RENBELIX_Max_ms_Input As Double
    Public Settings_RENBELIX_Max_ms_Channel As Double
    Public Settings_RENBELIX_Max_Nr_of_Inputs As Byte
    Public Settings_RENBELIX_Max_Nr_Of_Channels As Byte
    Public Settings_RENBELIX_Max_dB_Threshold As Byte
    Public Settings_RENBELIX_Max_Slope As Double

    ''' <summary>
    ''' Only HID devices with this vendor ID and product ID are put on the device list.
    ''' </summary>
    Private Const myVendorID As Integer = &H483
    Private Const myProductID As Integer = &HEE00

    Private exclusiveAccess As Boolean
    Private deviceNotificationHandle As IntPtr
    Private myDevicePathName As String
    Private MyDeviceManagement As New DeviceManagement()
    Private hidUsage As String
    Public G_Device_ID As Integer

    Private Transmit_Success_F As Boolean
    Private FileStream_transfer_ongoing_F As Boolean = False

    Public MyFeatureReport As Byte()
    ''' <summary>
    ''' New Byte(64) gives 65 bytes. Index 0 is the report ID, written as 0 by
    ''' WriteCommandtoOutBuffer, and indices 1 to 64 are payload.
    ''' </summary>
    Public MyInputReportBuffer As Byte() = New Byte(64) {}
    Public MyOutputReportBuffer As Byte() = New Byte(64) {}

    ''' <summary>
    ''' Filled by HID_Get_List_of_DevicePathNames, which stops after C_MaxNrOfDSCs entries.
    ''' </summary>
    Private List_of_DevicePathNames(255) As String
    ''' <summary>
    ''' Unlock state per list index. Close_all_DSCs carries it over by path name, and
    ''' HID_Get_Status_from_RENBELIX_and_Set reads it when the unit asks for a password.
    ''' </summary>
    Private ProtectedFlags(255) As Boolean

    ''' <summary>
    ''' Each line is padded to 16 characters; keep that width when editing.
    ''' </summary>
    Public Error_Message1 As String = "EEPROM ERROR 01 " & vbCrLf &
                                      "Channel Setup   " & vbCrLf &
                                      "can be          " & vbCrLf &
                                      "incorrect.      " & vbCrLf &
                                      "Power off and on" & vbCrLf &
                                      "the device.     " & vbCrLf &
                                      "If you proceed  " & vbCrLf &
                                      "the output is   " & vbCrLf &
                                      "muted to        " & vbCrLf &
                                      "prevent         " & vbCrLf &
                                      "speaker from    " & vbCrLf &
                                      "damage.         "

    Public Error_Message2 As String = "EEPROM ERROR 02 " & vbCrLf &
                                      "Eeprom formated " & vbCrLf &
                                      "All data lost.  " & vbCrLf &
                                      "System starts   " & vbCrLf &
                                      "with default    " & vbCrLf &
                                      "settings.       " & vbCrLf &
                                      "The output is   " & vbCrLf &
                                      "muted to        " & vbCrLf &
                                      "prevent         " & vbCrLf &
                                      "speaker from    " & vbCrLf &
                                      "damage.         "

    Public Error_Message3 As String = "EEPROM ERROR 03 " & vbCrLf &
                                      "Power off/on    " & vbCrLf &
                                      "the device.     " & vbCrLf &
                                      "System starts   " & vbCrLf &
                                      "with default    " & vbCrLf &
                                      "settings.       " & vbCrLf &
                                      "The output is   " & vbCrLf &
                                      "muted to        " & vbCrLf &
                                      "prevent         " & vbCrLf &
                                      "speaker from    " & vbCrLf &
                                      "damage.         "

    ''' <summary>
    ''' Indexed by Hardware_Nr_e, so the order must follow the enum values 0 to 6.
    ''' </summary>
    Public Hardware_Name As String() = {"HW_410192 ", "HW_612051 ", "HW___EVAL ", "HW_813052 ", "HW_913040 ", "HW_xxBBxx ", "HW_513030 "}

    ''' <summary>
    ''' Index 0 stands for no error, and index n + 1 names bit n of ErrorNr, as read by
    ''' Get_ErrorNr_Str. The 26 named entries cover bits 0 to 25. The tabs only align the text.
    ''' </summary>
    Private ErrorNr_str As String() = {"no Error",
                                       "eError_EE_Init_EETest " & vbTab & vbTab & vbTab,
                                       "eError_Load_PresetNr" & vbTab & vbTab & vbTab,
                                       "eError_Save_PresetNr   " & vbTab & vbTab,
                                       "eError_Load_DC" & vbTab & vbTab & vbTab & vbTab & vbTab,
                                       "eError_Save_DC" & vbTab & vbTab & vbTab & vbTab & vbTab,
                                       "eError_Load_Password" & vbTab & vbTab & vbTab,
                                       "eError_Save_Password" & vbTab & vbTab & vbTab,
                                       "eError_EE_Erase_Factory_Default",
                                       "eError_EE_Init" & vbTab & vbTab & vbTab & "    " & vbTab,
                                       "eError_Verify_Presets" & vbTab & vbTab & vbTab,
                                       "eError_Verify_P_empty" & vbTab & vbTab & vbTab,
                                       "eError_EE_Init_Format" & vbTab & vbTab & vbTab,
                                       "eError_EE_Init_OtherError" & vbTab & vbTab,
                                       "eError_Save_SS" & vbTab & vbTab & vbTab & vbTab & vbTab,
                                       "eError_Load_SS" & vbTab & vbTab & vbTab & vbTab & vbTab,
                                       "eError_Load_ID" & vbTab & vbTab & vbTab & vbTab & vbTab,
                                       "eError_Save_ID" & vbTab & vbTab & vbTab & vbTab & vbTab,
                                       "eError_Preset_Menu" & vbTab & vbTab & vbTab & vbTab,
                                       "eError_Flexible_Delay" & vbTab & vbTab & vbTab,
                                       "eError_Load_Save_InCh_Names" & vbTab,
                                       "eError_Load_Save_Factory_Delay" & vbTab,
                                       "eError_Load_Save_Welcome_User" & vbTab,
                                       "eError_EE_Init_FehlerQuelle" & vbTab,
                                       "eError_Load_RENBELIX_Name           ",
                                       "eError_Load_Save_Preset_Select_Style" & vbTab,
                                       "eError_Load_Save_Volume_Select_Style" & vbTab}

#Region "Command Offsets"

    ''' <summary>
    ''' These values are passed on to Boolean parameters, where 0 becomes False and 1 becomes True.
    ''' </summary>
    Public Enum Check_InCh As Byte ' User defined
        do_not_check = 0
        Check_In_Or_Ch = 1
    End Enum

    Public Enum PWCheck_e As Byte
        e_CheckPW = 0
        e_SkipPWCheck = 1
    End Enum

    ''' <summary>
    ''' Sent in output byte 7 of the remote-control command.
    ''' </summary>
    Public Enum RCon
        Show_Message = 0
        Skip_Message = 1
    End Enum

    ''' <summary>
    ''' Sent in output byte 6 of the remote-control command and stored per unit.
    ''' </summary>
    Public Enum RC_OnOff_e
        _off = 0
        _on = 1
    End Enum

    Public Enum USBorLAN_te
        IsNothing = 0
        IsUSB = 1
        IsLAN = 2
    End Enum

    ''' <summary>
    ''' Sent in output byte 5 of the IP command in Send_eCMD_Get_Set_RC1_IP.
    ''' </summary>
    Public Enum GetSet_Values
        Get_Values = 0  ' 4 byte
        Set_Values = 1  ' 4 byte
        Get_Link_Status = 2  ' 4 byte
    End Enum


    Public Enum CommandReply As UInt32
        teStatus = &H1
        teEraseFlashNr = &H2
        teProgramACE = &H3
    End Enum

    ''' <summary>
    ''' The value equals the number in the last two characters of the bootloader version string.
    ''' Numbers outside 0 to 6 become HW_not_defined.
    ''' </summary>
    Public Enum Hardware_Nr_e As Byte
        HW_410192 = 0
        HW_612051 = 1
        HW___EVAL = 2
        HW_813052 = 3
        HW_913040 = 4
        HW_xxBBxx = 5
        HW_513030 = 6
        HW_not_defined = 255
    End Enum

    ''' <summary>
    ''' Index into S_RENBELIX_Status.Jumper (JP1 = 0) of the jumpers that select the display (RC1.6.vb info text).
    ''' </summary>
    Public Class OI
        Public Enum Jumpers
            FW_Terminal_4_Line = 3  ' JP4: 4x16 LCD display
            HW_display_version = 6  ' JP7: 4x20 LCD display
        End Enum
    End Class

#End Region

#Region "Status Offsets"

    ' GET STATUS'
    Public Enum StatusOffset As UInteger
        ''' <summary>
        ''' Byte offsets into the reply of the status command; index 0 is the report ID.
        ''' </summary>
        teBL_BootloaderVersion = 5
        teBL_Hardware_Nr = 13
        teBL_ProgrammVersion = 14
        teBL_RENBELIX_Model_Nr = 22
        teBL_DeviceRevisionIDCode = 23
        teBL_BlankCheck = 27
        teBL_Option_RDP = 31 ' Option_Readout_Protection
        teBL_Option_USER = 32
        teBL_Option_nWRP = 33
        teBL_FlashSize = 35
        teBL_SerialNumber = 37
        teBL_Firmware = 53   ' 4 Bytes

    End Enum

    ' GET STATUS'
    Public Enum Status_Offset_Send As UInteger
        teFlashBlockFrom = 5
        teFlashBlockTo = 6

    End Enum

    ''' <summary>
    ''' VB allows repeated values in an enum. Several names share offset 4, and 61 and 62 each
    ''' appear twice, because the same byte means different things for different commands.
    ''' </summary>
    Public Enum BufferOffset As UInteger
        ' Receive Settings
        teChNr_Index_DCorShadow = 4
        teDCOrPreset = 4
        teChrNr = 4
        tePresetNr = 4
        teErrorNr = 50
        tePassword = 54

        te_EEPROM_Error = 61
        te_SU_FehlerQuelleCnt = 62
        te_SU_FehlerQuelle = 44


        teNew_In_Ch_Nr = 58
        teNew_GlobalLinkBits_Lo = 59
        teNew_GlobalLinkBits_Hi = 60
        teGlobalSyncBitsAndNr = 61
        teGlobalParameter = 62
        teNrOfInAndCh = 63
    End Enum

#End Region

    ''' <summary>
    ''' Seconds, taken from reply bytes 61 to 64 after each successful exchange with unit 0 or 1.
    ''' </summary>
    Public RENBELIX_Command_Process_Time As Single
    Public MyCount As Integer

    Public Enum LED_Display_types_e
        e_LCD_Display = 0
        e_7_Segments_Preset = 1
        e_7_Segments_Delay = 2
        e_7_Segments_Preset_Delay = 3
    End Enum
    Public Enum Preset_Access_User_e As Byte
        e_no_preset_access_while_password_protected = 0
        e_Preset_Access_from_Root = 1
        e_Preset_Access_from_Menu = 2
    End Enum
    ''' <summary>
    ''' Result of comparing the unit's application version with 1.4 in
    ''' HID_Verify_Hardware_Version_and_Firmware.
    ''' </summary>
    Public Enum age_Version
        not_compared = 0
        RENBELIX_older_than_RC1 = 1
        same_age = 2
        RENBELIX_younger_than_RC1 = 3
    End Enum

    ''' <summary>
    ''' Dates are compared only when the versions are the same age; otherwise the result is
    ''' can_not_be_compared_due_to_Version_mismatch.
    ''' </summary>
    Public Enum age_Firmware
        not_compared = 0
        RENBELIX_older_than_RC1 = 1
        up_to_date = 2
        RENBELIX_younger_than_RC1 = 3
        can_not_be_compared_due_to_Version_mismatch = 4
    End Enum

    ''' <summary>
    ''' The UI suffix is needed on the last two values. Without it, &amp;H99999999 and
    ''' &amp;HAAAAAAAA are negative Integer literals that do not fit a UInteger enum.
    ''' </summary>
    Public Enum teBL_SWResetReason As UInteger
        teBL_SWR_Default = &H0                  '_Variable_Reset_Default
        teBL_SWR_GotoBootloader = &H11111111    '_Variable_Reset_GotoBootloader
        teBL_SWR_GotoTestProgram = &H22222222   '_Variable_Reset_GotoTestProgram
        teBL_SWR_InvalidFloat = &H33333333      '_Reset_InvalidFloat
        teBL_SWR_WindowWatchdog = &H44444444    '_Reset_WindowWatchdog
        teBL_SWR_WrongCRC = &H55555555          '_Reset_WrongCRC
        teBL_SWR_Overclocking = &H66666666      '_Reset_Overclocking
        teBL_SWR_NormalOperation = &H99999999UI '_Reset_NormalOperation
        teBL_SWR_UnexpectedReset = &HAAAAAAAAUI '_Reset_UnexpectedReset
    End Enum

    ''' <summary>
    ''' Network state of one unit. The arrays stay Nothing until Init__ReDim_RENBELIX_Status_and_HID or
    ''' Init_RENBELIX_Ethernet allocates them. Clone_Ethernet copies them element by element, so both
    ''' sides must be allocated first.
    ''' </summary>
    Public Structure Ethernet_ts

        Public RC1_UDP_Server__LACK As Boolean
        ''' <summary>
        ''' Base port. The three ports below are set to base + 1, + 2 and + 3; e.g. the default
        ''' 13669 gives 13670, 13671 and 13672.
        ''' </summary>
        Public PORT_UDP_RC1_to_RENBELIX_Hunter As UShort
        Public PORT_TCP_RC1_to_RENBELIX_1 As UShort
        Public PORT_TCP_RENBELIX_to_RC1_2 As UShort
        Public PORT_UDP_RENBELIX_to_RC1_3 As UShort
        Public PORT_UDP_RC1_to_RENBELIX_Hunter_changed As Boolean
        Public DHCP As Boolean
        Public Group_Nr As Integer
        Public Group_Nr_changed As Boolean
        Public Dummy1 As Integer
        Public Dummy2 As Integer
        Public Group_Control As Boolean
        Public MAC_Address_Byte() As Byte
        Public MAC_Address_String As String
        Public IP_RENBELIX As Net.IPAddress
        Public IP_RENBELIX_Byte() As Byte
        Public IP_RENBELIX_String As String
        Public SUBNETMASK() As Byte
        Public GATEWAY() As Byte
        Public DNS() As Byte
        Public IP_RC1 As Net.IPAddress
        Public IP_RC1_Byte() As Byte
        Public IP_RC1_String As String
        ''' <summary>
        ''' The client and stream objects are shared, not copied, when a unit is cloned, so closing
        ''' them through one slot affects every slot that holds them.
        ''' </summary>
        Public RC1_TCP_Client As TcpClient
        Public RC1_TCP_Client_IsConnected As Boolean
        Public RC1_TCP_Server_IsListening As Boolean
        Public stream As NetworkStream
        Public streamw_tcp_client As BinaryWriter
        Public streamr_tcp_client As BinaryReader
        Public RENBELIX_connected_to_other_RC1 As Boolean
        Public USB_is_Connected As Boolean
        Public LAN_is_Connected As Boolean
        Public Link_Status As Integer
        Public Link_Status_changed As Boolean
        ''' <summary>
        ''' Set while a LAN exchange with this unit runs. A second LAN call that finds it set
        ''' returns False without sending.
        ''' </summary>
        Public LAN_is_busy As Boolean

    End Structure

    ''' <summary>
    ''' A Structure, so it is a value type: a local copy does not change the list entry, which is
    ''' why Create_HID_Handle and Clone_RENBELIX take it ByRef. Array fields are references, and an
    ''' assigned array is shared between slots.
    ''' </summary>
    Public Structure S_RENBELIX_Status

        Public HID As Hid
        Public fileStreamdevicedata As FileStream
        Public HID_Handle As SafeFileHandle
        Public Device_PathName As String
        Public Device_PathName_Short As String
        Public Reply_from_Bootloader As Boolean
        Public Reply_from_Application As Boolean
        ''' <summary>
        ''' 1 while only the bootloader is known. It is replaced by 12 or 16 once the application
        ''' layout is found.
        ''' </summary>
        Public Application_Start_Address As Byte
        Public RevID As UInt16
        Public DevID As UInt16
        Public ErrorNr As UInt32
        Public EEPROM_Error As Integer
        Public SU_FehlerQuelleCnt As Integer
        Public SU_FehlerQuelle As Integer
        ''' <summary>
        ''' Counts start at 1 and are decoded from reply byte 64 of the status command.
        ''' </summary>
        Public NrOfIn As Byte
        Public NrOfCh As Byte
        Public WizardType As Byte
        Public DeviceID As String
        Public RevisionID As String
        Public Application_Version_String As String
        Public Application_Version_double As Double
        Public Application_Firmware_String As String
        Public Application_Firmware_Date As Date
        Public Bootloader_Version_String As String
        Public Bootloader_Version_double As Double
        Public Bootloader_Firmware_String As String
        Public Bootloader_Firmware_Date As Date
        Public Password_Name As String
        Public Password_is_requested As Boolean
        Public Password_is_unlocked As Boolean
        Public Password_was_cancelled As Boolean

        '##### Dev_Info __________________________________________________

        Public Manufacturer As StringBuilder
        Public Product As StringBuilder
        Public SerialNumberSB As StringBuilder
        Public SerialNumber As String
        Public RENBELIX_Model_Nr As RENBELIX_Model_Nr_e
        Public RENBELIX_Model_Name As String
        Public MaxMs As Double
        Public Status As String
        Public Status_UP As Boolean
        Public Remote_Control_On As RC_OnOff_e
        Public Group_Control_On As RC_OnOff_e
        Public JP2_Pot_Volume_Off As Boolean
        Public FactoryPresets_Anzahl As Integer
        Public RENBELIX_ID As Integer
        Public RENBELIX_ID_Available As Boolean
        Public RENBELIX_Name_Available As Boolean
        Public RENBELIX_Name As String
        Public Port_A As UInt16
        Public Port_B As UInt16
        Public Port_C As UInt16
        Public Port_D As UInt16
        Public Port_E As UInt16
        ''' <summary>
        ''' Jumper(0) to Jumper(7) stand for JP1 to JP8; True means the jumper is set.
        ''' </summary>
        Public Jumper() As Boolean
        Public Display_Type As LED_Display_types_e
        Public MasterMute As Boolean
        ''' <summary>
        ''' The per-channel arrays have 9 elements and are used from index 1 to 8; index 0 stays
        ''' unused.
        ''' </summary>
        Public RENBELIX_Pot_Volume_AD_Index() As Single
        Public RENBELIX_Volume_changed() As Boolean
        Public Ch_Mute() As Boolean
        Public RENBELIX_Mute_changed() As Boolean
        Public USB_isAvailable As Boolean
        Public LAN_isAvailable As Boolean
        Public Connection_Lost As Boolean
        Public Connection_Return As Boolean
        Public Digital_Volume_available As Boolean
        Public IsMaster As Boolean
        Public NewFound As Boolean
        Public Ethernet As Ethernet_ts
        Public MAC_Short As String
        Public SerialNumber_Production As Integer
        Public RENBELIX_Model_Nr_from_OTP As RENBELIX_Model_Nr_e
        Public RENBELIX_Model_from_OTP_cnt As Integer

        Public FW_Update_ongoing As Boolean

        Public Hardware_PCB As Hardware_Nr_e
        Public RENBELIX_and_RC1_Version As age_Version
        Public RENBELIX_and_RC1_Firmware As age_Firmware
        Public Preset_Access_User As Preset_Access_User_e
        Public Preset_Access_Factory As Preset_Access_Factory_e
        Public Encoder_Volume_Permanent_On As Boolean

        Public d_Bit_new_Link_Order As Boolean
        Public d_Bit_Input_and_Channel_Names As Boolean
        Public d_Bit_Zone_Mixer As Boolean
        Public d_Bit_Detailed_Parameter As Boolean
        Public d_Bit_Factory_Presets_on_all_DSCs As Boolean
        Public d_Bit_LAN_is_available As Boolean
        Public d_Bit_Slope As Slope_Index_e
        Public d_Bit_Input_Bargraph As Boolean
        Public d_Bit_Feature_available_Factory_Welcome_Text_and_User As Boolean
        Public d_Bit_Feature_available_Factory_Delays As Boolean
        Public d_Bit_Feature_available_Factory_Flags_Pin_Reference As Boolean
        Public d_Bit_Feature_available_Factory_Param_Limit As Boolean
        Public d_Bit_EQ_Single_Fc_Gain As Boolean
        Public d_Bit_Factory_Flash_with_Model As Boolean
        Public d_Bit_ProX_Version As Boolean
        Public d_Bit_new_Volume_Scala As Boolean
        Public d_bit_d_Preset_Access_User As Boolean
        Public d_Bit_Limiter_offset_5dB As Boolean
        Public d_bit_Fast_Transfer As Boolean
        Public d_bit_Generator As Boolean
        Public d_bit_Group_Control As Boolean
        Public d_bit_Encoder_Volume As Boolean
        Public d_bit_Supplier_ID As Boolean
        Public d_bit_Input_Source As Boolean
        Public Factory_Flash_Model As RENBELIX_Model_Nr_e

        Public Supplier_ID As UInt32
        Public Supplier_ID_String As String

        Public Factory_Flags_A As UInt32
        Public Factory_Flags_B As UInt32
        Public Factory_Flags_C As UInt32
        Public Factory_Flash__NOT_EMPTY As Boolean
        Public stored_in_Factory_Flash__Flags As Boolean
        Public stored_in_Factory_Flash__Pin As Boolean
        Public stored_in_Factory_Flash__Presets As Boolean
        Public stored_in_Factory_Flash__Reference As Boolean
        Public stored_in_Factory_Flash__Welcome_Text As Boolean
        Public stored_in_Factory_Flash__Delays As Boolean
        Public stored_in_Factory_Flash__Supplier_ID As Boolean
        Public stored_in_Factory_Flash__Param_Limit As Boolean
        Public Factory_Project_Reference As String
        Public Welcome_Text_User() As String
        Public Welcome_Text_MME() As String
        Public Welcome_Text_Factory() As String
        Public Welcome_Text_F_U_LineLen As Integer
        Public Welcome_Text_F_U_LineCnt_Max As Integer
        Public Welcome_Text_User_allowed As Boolean

        Public Names_Input() As String
        Public Names_Channel() As String
        Public Names_SubGroup() As String

        Public RENBELIX_FW_is_older_than_RC1_Version As Boolean

        Public e_Factory_Delays_Status As A_Factory_Flash_Delays.FD_Status_e

        Public Factory_Delay_In_ms() As Single
        Public Factory_Delay_Ch_ms() As Single

        Public Default_Delay_per_In_ms As Single
        Public Default_Delay_per_Ch_ms As Single

        Public FW_Update_is_no_more_possible As Boolean

        Public Status_fully_received As Boolean
        Public In_Group_Control_List As Boolean

        Public Bars_In_Pot_Volume_per_Index() As Single
        Public Bars_In_PeakFilter_Value() As Single
        Public Bars_Ch_PeakFilter_Value() As Single
        Public Bars_In_DropDown_Value() As Single
        Public Bars_Ch_DropDown_Value() As Single
        Public Bars_In_DropDown_Cnt() As Integer
        Public Bars_Ch_DropDown_Cnt() As Integer
        Public Bars_In_Clip_State() As Boolean
        Public Bars_Ch_Clip_State() As Boolean
        Public Bars_Ch_Limiter_Gain() As Single
        Public Bars_Ch_Limiter_OnOff() As Boolean
        Public Bars_Ch_Limiter_Threshold() As Single
        Public Bars_Ch_Clip_Flag() As Boolean

        Public Volume_Used_dB() As Single
        Public Volume_Poti_dB() As Single
        Public Volume_Encoder_dB() As Single
        Public Volume_Encoder_Mute() As Boolean
        Public Volume_Encoder_OnOff As Boolean
        Public Volume_Encoder_Combine() As Combine_e
        Public Param_Limit(,) As Param_Limit_te

    End Structure

    ''' <summary>
    ''' Re-entry marker of the USB Async Sub, set at its start and cleared in its Finally.
    ''' </summary>
    Public A_SendCommandAndReceiveWithTimeout_ongoing_F As Boolean
#End Region

End Module
