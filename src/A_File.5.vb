' Writes the current group configuration into an indented XML file at G_Filename_Group, reading
' shared module state, the grids and the containers on GC, and looks up model data for devices.
' File_Save_Group writes its sections in a fixed order: Settings, Group_Names, Layer_Names,
' Group_List, Group_Presets, then one Setup_Area per group control in the setup container and one
' Volumina_Area per group control in the volumina container. The save changes only the file,
' G_Last_Project_File and the status or error text, and reports success through its Boolean
' result. Convert_RENBELIX_Model_2_Extension maps a model to a file extension.
' Set_RENBELIX_Model_and_Name_from_ProgramVersion derives one device's model number and name from
' its RENBELIX_Status entry and stores them back there.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Drawing
Imports System.Xml

Partial Module A_File

    ''' <summary>
    ''' Returns True once the whole document is written and closed. On any exception the Catch block
    ''' shows a message and sets G_Group_Error_Message, and the function then ends without a Return,
    ''' so Visual Basic hands back the default False.
    ''' </summary>
    Public Function File_Save_Group() As Boolean
        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer

        Try
            ' The default UnicodeEncoding is UTF-16 little-endian, so the file is written in that
            ' encoding rather than UTF-8.
            Dim Unicode As New System.Text.UnicodeEncoding

            ' Convert.ToByte on a Boolean yields 0 or 1, so the four flags add four digits to the
            ' group password. For example, protected and file-open disabled with the other two
            ' flags off gives the suffix "1100". The combined string is then passed through
            ' Encrypt and stored in the Protection attribute.
            Dim Password As String = G_Password_Group & System.Convert.ToByte(G_Protected) & System.Convert.ToByte(CB_disable_File_Open_Checked) & System.Convert.ToByte(CB_disable_Store_Volumina_Checked) & System.Convert.ToByte(CB_disable_Element_reposition_Checked)
            Password = Encrypt(Password, "Protect My Password")

            ' The writer creates the file or overwrites it. G_Last_Project_File is set before any
            ' content is written, so it already names this file if the save later fails.
            XMLobj = New XmlTextWriter(G_Filename_Group, Unicode)
            G_Last_Project_File = G_Filename_Group


            With XMLobj
                'декларация хмл 
                .Formatting = Formatting.Indented
                ' XmlWriter requires every attribute of an element to be written before that
                ' element's first child, so each section below writes its attributes first and
                ' then its nested elements.
                .WriteStartDocument()

                .WriteStartElement("Group")

                .WriteStartElement("Settings")
                ' WriteAttributeString takes strings, so Booleans and numbers are converted
                ' implicitly; a checked box is stored as "True" or "False".
                .WriteAttributeString("Member_Area", G_Member_Area_visible)
                .WriteAttributeString("Use_Layer", GC.TS_Use_Layers.Checked)
                .WriteAttributeString("Layer_Nr", G_Layer_Nr)
                .WriteAttributeString("Setup_Checked", GC.CB_Setup.Checked)
                .WriteAttributeString("Volumina_Checked", GC.CB_Volumina.Checked)
                .WriteAttributeString("Container", G_Container)
                .WriteAttributeString("Protection", Password)
                .WriteAttributeString("Configuration", GC.CB_Configuration.Checked)
                .WriteEndElement() 'settings

                '********************************************************************************************************************************************
                .WriteStartElement("Group_Names")
                ' Always writes exactly C_Max_Nr_Of_Groups entries, which requires DGV_Group_List
                ' to hold at least that many rows. Fewer rows make Rows(X) throw, and the save
                ' fails through the Catch.
                For X = 0 To C_Max_Nr_Of_Groups - 1
                    .WriteStartElement("Group_Name")
                    .WriteAttributeString("Nr", GC.DGV_Group_List.Rows(X).Cells.Item("C_Group_Nr").Value)
                    .WriteAttributeString("Name", GC.DGV_Group_List.Rows(X).Cells.Item("C_Group_Name").Value)
                    .WriteAttributeString("Members", GC.DGV_Group_List.Rows(X).Cells.Item("C_Group_Members").Value)
                    .WriteAttributeString("Memo", GC.DGV_Group_List.Rows(X).Cells.Item("C_Group_Memo").Value)
                    .WriteAttributeString("Layer", GC.DGV_Group_List.Rows(X).Cells.Item("C_Group_Layer").Value)
                    .WriteEndElement() 'Group_Name
                Next
                .WriteEndElement() 'Group_names 

                '********************************************************************************************************************************************
                .WriteStartElement("Layer_Names")
                For X = 0 To C_Max_Nr_Of_Layers - 1
                    .WriteStartElement("Layer_Name")
                    ' Layer numbers in the file start at 1, while G_Layer_Name is indexed from 0.
                    .WriteAttributeString("Nr", X + 1)
                    .WriteAttributeString("Layer_Name", G_Layer_Name(X))

                    .WriteEndElement() 'Layer_Name
                Next
                .WriteEndElement() 'Layer_names

                '********************************************************************************************************************************************
                .WriteStartElement("Group_List")
                ' One Group_Entry per member row, so the element count follows the grid and is not
                ' fixed.
                For X = 0 To GC.DGV_Member_List.Rows.Count - 1
                    .WriteStartElement("Group_Entry")
                    ' Format "D3" pads to three digits, so the first row (X = 0) becomes "001".
                    .WriteAttributeString("Entry_Nr", (X + 1).ToString("D3"))
                    .WriteAttributeString("Group_Nr", GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_GroupNr").Value)
                    .WriteAttributeString("Group_Name", GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_GroupName").Value)

                    For Z = 1 To 8
                        ' Column names use two digits while attributes use three, e.g.
                        ' C_Member_In_01 is written as RENBELIX_Input_001.
                        Dim LLed As Bitmap = GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_In_" & Z.ToString("D2")).Value
                        ' The cell image's width selects the state: width 13 gives "selected",
                        ' width 11 gives "selectable", and any other width gives an empty
                        ' attribute. The cell must hold a Bitmap, because a Nothing value would
                        ' throw on Size.
                        Dim Status As String = IIf(LLed.Size.Width = 13, "selected", IIf(LLed.Size.Width = 11, "selectable", ""))
                        .WriteAttributeString("RENBELIX_Input_" & Z.ToString("D3"), Status)
                    Next
                    .WriteAttributeString("RENBELIX_ID", GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_ID").Value)
                    .WriteAttributeString("RENBELIX_Name", GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_Name").Value)
                    .WriteAttributeString("RENBELIX_MAC", GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_MAC_Short").Value)

                    ' Channel states use the same width rule as inputs. Column C_Member_Ch_03
                    ' becomes attribute RENBELIX_Channel_003.
                    For Z = 1 To 8
                        Dim LLed As Bitmap = GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_Ch_" & Z.ToString("D2")).Value
                        Dim Status As String = IIf(LLed.Size.Width = 13, "selected", IIf(LLed.Size.Width = 11, "selectable", ""))
                        .WriteAttributeString("RENBELIX_Channel_" & Z.ToString("D3"), Status)
                    Next
                    .WriteAttributeString("RENBELIX_Status", GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_Status").Value)
                    .WriteAttributeString("Memo", GC.DGV_Member_List.Rows(X).Cells.Item("C_Member_Memo").Value)
                    .WriteEndElement() ' Group_Entry
                Next
                .WriteEndElement() 'Group_list

                '********************************************************************************************************************************************
                .WriteStartElement("Group_Presets")
#Disable Warning BC42016 ' Conversion from 'Byte' to 'String' is not supported.
                .WriteAttributeString("Group_Control_Nr", G_Group_Volumina_Nr)
#Enable Warning BC42016 ' Conversion from 'Byte' to 'String' is not supported.
                .WriteAttributeString("Group_Setup_Nr", G_Group_Setup_Preset_Nr)
                ' A loader can use this count to know how many CRC_nn attributes each
                ' Group_Preset_CRC carries.
                .WriteAttributeString("Group_RENBELIX_List_Cnt", G_RENBELIX_List_Rows_Count)

                ' The bound is inclusive and starts at 0, so C_Max_Nr_of_Presets + 1 presets are
                ' written here. The setup and volumina loops below start at 1.
                For Y = 0 To C_Max_Nr_of_Presets
                    .WriteStartElement("Group_Preset")
                    .WriteAttributeString("Preset_Nr", Y)
                    .WriteAttributeString("Name_Volumina", G_Group_Volumina_Name(Y))
                    .WriteAttributeString("Name_Setup", G_Group_Setup_Name(Y))
                    ' A preset without a RENBELIX_Preset array still gets a Group_Preset element,
                    ' but only with its two names and no CRC child.
                    If IsNothing(G_Group_Preset(Y).RENBELIX_Preset) = False Then
                        ' The CRC block is written for preset 0 whenever its array exists. Other
                        ' presets get it only if their first entry has a name. The "Or" evaluates
                        ' both sides, so RENBELIX_Preset(0) must exist even when Y is 0.
                        If G_Group_Preset(Y).RENBELIX_Preset(0).Preset_Name <> "" Or Y = 0 Then
                            .WriteStartElement("Group_Preset_CRC")
                            ' The count comes from G_RENBELIX_List_Rows_Count, the same value stored as
                            ' Group_RENBELIX_List_Cnt, so RENBELIX_Preset must hold at least that many
                            ' entries.
                            For Z = 0 To G_RENBELIX_List_Rows_Count - 1
                                ' Format "D2" gives names "CRC_00", "CRC_01" and so on. An index
                                ' of 100 or more would widen to three digits.
                                .WriteAttributeString("CRC_" & Z.ToString("D2"), G_Group_Preset(Y).RENBELIX_Preset(Z).CRC)
                                ' Debug.WriteLine is compiled only into debug builds. It prints
                                ' each CRC as eight hex digits, for example 255 as "000000FF".
                                Debug.WriteLine("  PNr : " & Y & ", Index: " & Z & ", CRC: " & G_Group_Preset(Y).RENBELIX_Preset(Z).CRC.ToString("X8"))
                            Next
                            .WriteEndElement() 'Group_Preset_CRC
                        End If
                    End If
                    .WriteEndElement() ' Group_Preset
                Next
                .WriteEndElement() 'Group_Presets

                '********************************************************************************************************************************************
                X = 1
                For Each C As Control In GC.GC_Container_Setup.Controls
                    ' Other control types in the container are skipped and take no number.
                    If TypeOf C Is Group_Control_Base Then
                        .WriteStartElement("Setup_Area")
                        Dim SC As Group_Control_Base = C

                        .WriteAttributeString("Setup_Nr", X.ToString("D3"))
                        X += 1
                        .WriteAttributeString("Setup_ID", SC.Setup_ID)
                        ' The readable name is looked up in A_Setup_Name using the Setup_ID as
                        ' index.
                        .WriteAttributeString("Setup_Name", A_Setup_Name(SC.Setup_ID))
                        .WriteAttributeString("Group_Nr", SC.Group_Nr)
                        .WriteAttributeString("Group_IoC", SC.IoC)
                        .WriteAttributeString("Location_X", SC.Root_X)
                        .WriteAttributeString("Location_Y", SC.Root_Y)
                        .WriteAttributeString("Size_W", SC.Root_Width)
                        .WriteAttributeString("Size_H", SC.Root_Heigth)
                        .WriteAttributeString("Setup_View", SC.Setup_View)
                        ' Each Case assigns SC to the class that matches the Setup_ID. If a
                        ' control's Setup_ID does not fit its actual class, the conversion throws
                        ' and the save fails through the Catch. A Setup_ID with no Case writes
                        ' only the common attributes above.
                        Select Case SC.Setup_ID
                            Case Setup_ID_e.Ch_Lim
                                Dim LIM As Group_Setup_Limiter = SC
                                ' Per-setup presets run from 1 to C_Max_Nr_of_Presets, each as its
                                ' own child element indexed by preset number.
                                For Y = 1 To C_Max_Nr_of_Presets
                                    .WriteStartElement("Setup_Limiter")
                                    .WriteAttributeString("Preset_Nr", Y)
                                    .WriteAttributeString("Preset_Limiter_OnOff", LIM.Preset__Limiter_OnOff(Y))
                                    .WriteAttributeString("Preset_Threshold", LIM.Preset__Threshold__dB(Y))
                                    .WriteAttributeString("Preset_Attack", LIM.Preset__Attack_____dB(Y))
                                    .WriteAttributeString("Preset_Release", LIM.Preset__Release____dB(Y))
                                    .WriteAttributeString("Preset_CutOff", LIM.Preset__CutOff_____Hz(Y))
                                    .WriteEndElement() ' Setup_Limiter
                                Next
                            Case Setup_ID_e.Ch_Rou
                                Dim Rou As Group_Setup_Routing = SC
                                .WriteStartElement("Setup_Routing")
                                ' Routing holds a single value, not one per preset, so it is
                                ' written once.
                                .WriteAttributeString("Preset_Routing", Rou.P_Class_Routing.Routing)
                                .WriteEndElement() ' Setup_Routing
                            Case Setup_ID_e.Ch_GMP
                                Dim GMP As Group_Setup_Gain_Mute_Phase = SC
                                For Y = 1 To C_Max_Nr_of_Presets
                                    .WriteStartElement("Setup_Gain_Phase")
                                    .WriteAttributeString("Preset_Nr", Y)
                                    .WriteAttributeString("Preset_Channel_OnOff", GMP.Preset__Channel_OnOff(Y))
                                    .WriteAttributeString("Preset_Gain", GMP.Preset__Gain_______dB(Y))
                                    .WriteAttributeString("Preset_Phase", GMP.Preset__Phase___OnOff(Y))
                                    .WriteEndElement() ' Setup_Gain_Phase
                                Next
                            ' Input and channel delays share one class and one element layout.
                            Case Setup_ID_e.In_Del, Setup_ID_e.Ch_Del
                                Dim DEL As Group_Setup_Delay = SC
                                For Y = 1 To C_Max_Nr_of_Presets
                                    .WriteStartElement("Setup_Delay")
                                    .WriteAttributeString("Preset_Nr", Y)
                                    .WriteAttributeString("Preset_Delay_OnOff", DEL.Preset__Delay_OnOff(Y))
                                    .WriteAttributeString("Preset_Delay_ms", DEL.Preset__Delay_ms(Y))
                                    .WriteEndElement() ' Setup_Delay
                                Next
                            ' All six filter kinds share Group_Setup_Filter, so one layout covers
                            ' them.
                            Case Setup_ID_e.In_PEQ, Setup_ID_e.Ch_HPF, Setup_ID_e.Ch_LPF, Setup_ID_e.Ch_PEQ, Setup_ID_e.Ch_HPF_LPF, Setup_ID_e.CH_HPF_LPF_PEQ
                                Dim FIL As Group_Setup_Filter = SC
                                ' This attribute belongs to Setup_Area and must come before the
                                ' first Setup_Filter child. Written after a child element, it
                                ' would make the writer throw.
                                .WriteAttributeString("Setup_Filter_Arrangement", FIL.P_Filter_Arrangement)
                                For Y = 1 To C_Max_Nr_of_Presets
                                    .WriteStartElement("Setup_Filter")
                                    .WriteAttributeString("Preset_Nr", Y)
                                    .WriteAttributeString("Preset_Bank_OnOff", FIL.Preset__Bank___OnOff(Y))
                                    ' Each preset holds seven filter slots. The arrays are indexed
                                    ' (filter, preset), so Z comes first and Y second.
                                    For Z = 1 To 7
                                        .WriteStartElement("Setup_Single_Filter")
                                        .WriteAttributeString("Preset_Filter_Nr", Z)
                                        .WriteAttributeString("Preset_Filter_OnOff", FIL.Preset__Filter_OnOff(Z, Y))
                                        .WriteAttributeString("Preset_Filter_Type_", FIL.Preset__Filter_Type_(Z, Y))
                                        .WriteAttributeString("Preset_Filter_Slope", FIL.Preset__Filter_Slope(Z, Y))
                                        .WriteAttributeString("Preset_Filter_Fc___", FIL.Preset__Filter_Fc___(Z, Y))
                                        .WriteAttributeString("Preset_Filter_Gain_", FIL.Preset__Filter_Gain_(Z, Y))
                                        .WriteAttributeString("Preset_Filter_Q____", FIL.Preset__Filter_Q____(Z, Y))
                                        .WriteEndElement() ' Setup_Single_Filter
                                    Next
                                    .WriteEndElement() ' Setup_Filter
                                Next

                            ' A label in the setup area stores only its type, text and size, with
                            ' no preset children.
                            Case Setup_ID_e.User_Group_Label
                                Dim ULS As Group_Control_User_Label = SC
                                .WriteAttributeString("Volumina_Label_Type", ULS.Type_of_Label)
                                .WriteAttributeString("Volumina_Label_Text", ULS.L_User_Label.Text)
                                .WriteAttributeString("Volumina_Label_Size", ULS.Size_before_Load)
                        End Select
                        .WriteEndElement() ' Setup_Area
                    End If

                Next

                '********************************************************************************************************************************************
                X = 1
                ' Same pattern as the setup area, with separate numbering that starts again at
                ' "001" and with Volumina_ID selecting the branch.
                For Each C As Control In GC.GC_Container_Volumina.Controls
                    If TypeOf C Is Group_Control_Base Then
                        .WriteStartElement("Volumina_Area")
                        Dim VC As Group_Control_Base = C

                        .WriteAttributeString("Volumina_Nr", X.ToString("D3"))
                        X += 1
                        .WriteAttributeString("Volumina_ID", VC.Volumina_ID)
                        ' The readable name is looked up in A_Volumina_Name by Volumina_ID.
                        .WriteAttributeString("Volumina_Name", A_Volumina_Name(VC.Volumina_ID))
                        .WriteAttributeString("Group_Nr", VC.Group_Nr)
                        .WriteAttributeString("Group_IoC", VC.IoC)
                        .WriteAttributeString("Location_X", VC.Root_X)
                        .WriteAttributeString("Location_Y", VC.Root_Y)
                        .WriteAttributeString("Size_W", VC.Root_Width)
                        .WriteAttributeString("Size_H", VC.Root_Heigth)
                        .WriteAttributeString("Setup_View", VC.Setup_View)
                        ' Volumina IDs with no Case here write only the common attributes.
                        Select Case VC.Volumina_ID
                            Case Volumina_ID_e.Input_Volume
                                Dim IV As Group_Control_In_Volume = VC
                                For Y = 1 To C_Max_Nr_of_Presets
                                    .WriteStartElement("Preset_Volumina_Volume_and_Mute")
                                    .WriteAttributeString("Preset_Nr", Y)
                                    .WriteAttributeString("Preset_Volume", IV.P_Volume_dB(Y))
                                    .WriteAttributeString("Preset_Mute", IV.P_Mute_OnOff(Y))
                                    .WriteEndElement() 'Preset_Volumina_Volume_and_Mute
                                Next
                            Case Volumina_ID_e.Fading_Speed
                                Dim FS As Group_Control_Volume_Speed = VC
                                ' The label's font size is an attribute of Volumina_Area, so it
                                ' must come before the Preset_Volumina_Speed children.
                                .WriteAttributeString("Volumina_Speed_Size", FS.L_Volume_Speed.Font.Size)
                                For Y = 1 To C_Max_Nr_of_Presets
                                    .WriteStartElement("Preset_Volumina_Speed")
                                    .WriteAttributeString("Preset_Nr", Y)
                                    .WriteAttributeString("Preset_Speed", FS.Volume_Speed(Y))
                                    .WriteEndElement() 'Preset_Volumina_Speed
                                Next
                            Case Volumina_ID_e.User_Group_Label
                                Dim ULV As Group_Control_User_Label = VC
                                .WriteAttributeString("Volumina_Label_Type", ULV.Type_of_Label)
                                .WriteAttributeString("Volumina_Label_Text", ULV.L_User_Label.Text)
                                .WriteAttributeString("Volumina_Label_Size", ULV.Size_before_Load)
                        End Select
                        .WriteEndElement() ' Volumina_Area
                    End If

                Next

                '********************************************************************************************************************************************
                .WriteEndElement() 'Group
                ' Closing writes the remaining content to disk. The status text below is set only
                ' after this call returns without an exception.
                .Close()
            End With


            G_Group_Status_Text = " Save Group successfully done"

            Return True

        Catch ex As Exception
            ' Closes sw and XMLobj only if they exist, so the Catch can run even when the writer
            ' was never created.
            If IsNothing(sw) = False Then sw.Close()
            If IsNothing(XMLobj) = False Then XMLobj.Close()
            MsgBox("Error Group Save" & vbCrLf & ex.Message)
            G_Group_Error_Message = "Error Save Group"
        End Try


    End Function

    ''' <summary>
    ''' Indexes FileExtensions with the enum's numeric value, so the array must have an entry for
    ''' every model value passed in.
    ''' </summary>
    Public Function Convert_RENBELIX_Model_2_Extension(RENBELIX_Model As RENBELIX_Model_Nr_e) As String

        Return FileExtensions(RENBELIX_Model)

    End Function
    ''' <summary>
    ''' Sets the model number and model name of device RENBELIXNr from the ".NN." code in its application
    ''' version string.
    ''' </summary>
    Public Sub Set_RENBELIX_Model_and_Name_from_ProgramVersion(RENBELIXNr As Integer)

        ' Holds the device's application version string for the code search below.
        Dim Test As String

        Test = RENBELIX_Status(RENBELIXNr).Application_Version_String
        ' The codes are tested in this order, and the first substring found anywhere in the string
        ' decides. For example, "3.0C.1" fails ".00." through ".0B." and then matches ".0C.",
        ' giving RENBELIX_1_2_PRO. String.Contains is case-sensitive, so ".0c." would match no
        ' branch.
        If Test.Contains(".00.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_2_2_STD
        ElseIf Test.Contains(".01.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_2_2_PRO
        ElseIf Test.Contains(".02.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_2_4_PRO
        ElseIf Test.Contains(".03.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_4_4_PRO
        ElseIf Test.Contains(".04.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_22e
        ElseIf Test.Contains(".05.") Then
            ' Codes ".05." and ".14." both set RENBELIX_404.
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_404
        ElseIf Test.Contains(".08.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_1_1_STD
        ElseIf Test.Contains(".09.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_1_1_PRO
        ElseIf Test.Contains(".0A.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_1_2_STD
        ElseIf Test.Contains(".0B.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_1_3_STD
        ElseIf Test.Contains(".0C.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_1_2_PRO
        ElseIf Test.Contains(".0D.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_1_4_PRO
        ElseIf Test.Contains(".0E.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_2_3_STD
        ElseIf Test.Contains(".0F.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_2_3_PRO
        ElseIf Test.Contains(".11.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_303
        ElseIf Test.Contains(".12.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_306
        ElseIf Test.Contains(".13.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_606
        ElseIf Test.Contains(".14.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_404
        ElseIf Test.Contains(".15.") Then
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_408
        ElseIf Test.Contains(".16.") Then
            ' Code ".16." is the last one tested. Codes that appear in no branch, such as ".06.",
            ' ".07.", ".10." or ".17.", leave the model number unchanged.
            RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr = RENBELIX_Model_Nr_e.RENBELIX_808
        End If
        ' If no code matched, RENBELIX_Model_Nr keeps its previous value and the name is rebuilt from
        ' that value.
        RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Name = Get_RENBELIX_Model_Name_from_RENBELIX_Model_Nr(RENBELIX_Status(RENBELIXNr).RENBELIX_Model_Nr, RENBELIXNr, False)
    End Sub


End Module
