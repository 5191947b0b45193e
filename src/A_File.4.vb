Option Explicit On
Imports System.Reflection
Imports System.Xml ' XML-Dateien

Partial Module A_File

    ''--------------------------------------------------------------------------------
    Private Function GoTo_PresetNrFrom(ByVal PresetFrom As Byte) As Byte
        ' PresetNr is 0 until a match is found, so the final Return gives 0 when no Preset element
        ' carries the wanted Nr.
        Dim PresetNr As Byte
        With XMLReader

            ' Reads forward from wherever the shared XMLReader already is. On a match the reader
            ' is left on that preset's Nr attribute, and the caller continues reading from exactly
            ' that position.
            Do While .Read
                Select Case .NodeType
                    Case XmlNodeType.Element
                        Select Case .Name

                            Case "Preset"
                                ' Preset elements without attributes have no Nr and cannot match,
                                ' so they are skipped.
                                If .AttributeCount > 0 Then
                                    Do While .MoveToNextAttribute 'Lesen Sie die nächsten Attribute (sofern vorhanden) innerhalb aktuelles Element
                                        Select Case .Name
                                            Case "Nr"
                                                ' Compared as numbers, so a Nr written as "03" still
                                                ' matches 3. A Nr that is not numeric throws here.
                                                If (CDbl(.Value) = PresetFrom) Then
                                                    ' The text has just compared equal to a Byte, so
                                                    ' this returns PresetFrom; for example, Nr="3" with
                                                    ' PresetFrom 3 gives 3.
                                                    PresetNr = CByte(.Value)
                                                    Return PresetNr
                                                End If
                                        End Select
                                    Loop
                                End If


                        End Select
                End Select

            Loop


        End With
        ' Reached only after Read has returned False at the end of the document. The reader is
        ' then exhausted, so a caller that keeps reading gets no further nodes.
        Return PresetNr
    End Function
    ''-------------------------------------------------------------------------------------------
    Public Function GetMyDecimal(ByVal value As String) As Decimal
        ' The separator comes from the thread's current culture, for example "," under a German
        ' culture and "." under an English one.
        Dim Separator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Example: "1.5" under a "," culture becomes "1,5" and converts to 1.5. "1,5" under a "."
        ' culture becomes "1.5". Text that already uses the culture's separator is left unchanged.
        If value.Contains(".") And Separator = "," Then
            value = value.Replace(".", ",")
        ElseIf value.Contains(",") And Separator = "." Then
            value = value.Replace(",", ".")
        End If
        ' Convert.ToDecimal parses with the current culture. Non-numeric text throws, and that
        ' exception goes back to the caller.
        Return Convert.ToDecimal(value)
    End Function

    ''--------------------------------------------------------------------------------
    Public Function FileOpenPresetsFromTo_XML(PresetFrom As Long, PresetTo As Long, NewPresetName As String) As Boolean
        ' These four locals hold the context that later elements depend on: the target preset, the
        ' current input or channel, and the current filter. Each keeps its value until an element
        ' that sets it again is read.
        Dim PresetNr As Byte
        Dim ChNr As Byte
        Dim FilterNr As Byte
        Dim IoC As A_Communication.IoC_te
        Try
            ' XMLReader is the module-level reader that GoTo_PresetNrFrom also uses, so both
            ' methods work on the same stream position.
            XMLReader = New XmlTextReader(XML_Filename)

            ' CByte throws if PresetTo is outside 0 to 255; the Catch below handles that.
            If (PresetFrom <> 255) Then
                ' The reader now sits on the matching preset's Nr attribute. The next Read moves
                ' into that preset's children, so this Preset element is never seen below and
                ' PresetNr keeps PresetTo.
                GoTo_PresetNrFrom(CByte(PresetFrom))
                ' In copy mode, if the file has no preset with Nr PresetFrom, the helper reads to
                ' the end. The loop below then stops on its first Read, nothing is loaded, and the
                ' method still sets the new name and returns True.
                PresetNr = CByte(PresetTo)
            End If

            ' Abbruch is set only in copy mode, when the next Preset element is reached, so that a
            ' single preset is copied.
            Dim Abbruch As Boolean
            With XMLReader
                Dim NodeName As String
                Dim Value As String
                Dim Gain As Object
                Dim RoutingStr As String
                Dim i As Integer
                ' And evaluates both sides, so Read is called once more after Abbruch is set
                ' before the loop ends.
                Do While .Read And (Not Abbruch)

                    Select Case .NodeType
                        Case XmlNodeType.Element
                            ' NodeName records the element name but is not read again in this
                            ' method.
                            NodeName = .Name

                            Select Case .Name

                                Case "Preset"
                                    If .AttributeCount > 0 Then
                                        Do While .MoveToNextAttribute
                                            Select Case .Name
                                                Case "Nr"
                                                    ' When PresetFrom is 255, all presets in the file
                                                    ' are loaded, and each Preset element's Nr selects
                                                    ' the slot that later elements are written into.
                                                    ' Elements that come before the first Preset element
                                                    ' go to slot 0.
                                                    PresetNr = CByte(.Value)
                                                    ' In copy mode, reaching the next Preset element
                                                    ' means the copied preset's children are finished.
                                                    ' PresetNr is overwritten here, but the loop ends
                                                    ' before anything else is stored.
                                                    If PresetFrom <> 255 Then Abbruch = True
                                            End Select
                                        Loop
                                    End If


                                ' The preset-level settings are written into Preset(PresetNr). In
                                ' copy mode that slot is PresetTo, not the Nr in the file.
                                Case "Preset_Parameters"

                                    If .AttributeCount > 0 Then
                                        Do While .MoveToNextAttribute
                                            Value = .Value
                                            Select Case .Name
                                                Case "Description"
                                                    Preset(PresetNr).Description = .Value
                                                Case "Preset_Name"
                                                    Preset(PresetNr).Preset_Name = .Value
                                                Case "Protected"
                                                    ' CBool on a string accepts "True" or "False" in any
                                                    ' letter case, and also numeric text. Any other text
                                                    ' throws, which ends the whole load through the
                                                    ' Catch.
                                                    Preset(PresetNr).PresetProtected = CBool(.Value)
                                                Case "Mono12"
                                                    Preset(PresetNr).Mono12 = CBool(.Value)
                                                Case "Mono34"
                                                    Preset(PresetNr).Mono34 = CBool(.Value)
                                                Case "Mono56"
                                                    Preset(PresetNr).Mono56 = CBool(.Value)
                                                Case "Mono78"
                                                    Preset(PresetNr).Mono78 = CBool(.Value)
                                            End Select
                                        Loop
                                    End If
                                ' IoC and ChNr stay set until the next Input or Channel element.
                                ' Any Delay, EQs or EQ element that follows is stored for this
                                ' input, so it must come after its own Input or Channel element.
                                Case "Input"
                                    ' IoC is switched to input mode before Nr is read. Later
                                    ' Delay, EQs and EQ elements are then stored under In(ChNr).
                                    IoC = A_Communication.IoC_te.e_In


                                    If .AttributeCount > 0 Then
                                        Do While .MoveToNextAttribute
                                            Select Case .Name
                                                Case "Nr"
                                                    ' Attributes of an Input element other than Nr are
                                                    ' ignored. The input's settings come only from its
                                                    ' child elements.
                                                    ChNr = CByte(.Value)

                                            End Select
                                        Loop
                                    End If

                                Case "Channel"
                                    IoC = A_Communication.IoC_te.e_Ch

                                    'AttributeCount = amount of Attributes in Element
                                    If .AttributeCount > 0 Then
                                        ' Nr must come before the other attributes. Otherwise they
                                        ' are written to the channel whose number was read last.
                                        Do While .MoveToNextAttribute
                                            ' Gain receives every attribute value, not only the
                                            ' gain.
                                            Gain = .Value
                                            Select Case .Name
                                                Case "Nr"
                                                    ChNr = CByte(.Value)
                                                Case "Routing"
                                                    ' The Routing text is handed to GetIndex together
                                                    ' with the old name list. Routing and Input_Routing
                                                    ' both write the same field, so whichever of them
                                                    ' comes later in the element wins.
                                                    GetIndex(Preset(PresetNr).Ch(ChNr).Routing, .Value, Input_Names_OLD_RENBELIX_compatible)
                                                Case "Input_Routing"
                                                    ' The attribute is converted to the e_Routing enum
                                                    ' directly, as a number, not looked up by name as
                                                    ' Routing is.
                                                    Preset(PresetNr).Ch(ChNr).Routing = CType(.Value, A_FilterRoutines.e_Routing)

                                                Case "Gain"
                                                    ' Goes through GetMyDecimal, so "-3.5" and "-3,5"
                                                    ' both load as -3.5 under either culture.
                                                    Preset(PresetNr).Ch(ChNr).Channel__Gain = GetMyDecimal(.Value)

                                                Case "Mute"
                                                    Preset(PresetNr).Ch(ChNr).Channel_OnOff = CBool(.Value)

                                                Case "Phase"
                                                    Preset(PresetNr).Ch(ChNr).Channel_Phase = CBool(.Value)

                                            End Select
                                        Loop
                                    End If

                                Case "Delay"
                                    'AttributeCount = amount of Attributes in Element
                                    If .AttributeCount > 0 Then
                                        Do While .MoveToNextAttribute
                                            ' The same attribute names go to In(ChNr) or Ch(ChNr),
                                            ' depending on whether an Input or a Channel element
                                            ' was read last.
                                            Select Case IoC
                                                Case A_Communication.IoC_te.e_In
                                                    Select Case .Name
                                                        Case "OnOff"
                                                            Preset(PresetNr).In(ChNr).Delay.Delay_OnOff = CBool(.Value)

                                                        Case "ms"
                                                            Preset(PresetNr).In(ChNr).Delay.ms_Value = GetMyDecimal(.Value)

                                                    End Select
                                                Case A_Communication.IoC_te.e_Ch
                                                    Select Case .Name
                                                        Case "OnOff"
                                                            Preset(PresetNr).Ch(ChNr).Delay.Delay_OnOff = CBool(.Value)

                                                        Case "ms"
                                                            Preset(PresetNr).Ch(ChNr).Delay.ms_Value = GetMyDecimal(.Value)

                                                    End Select

                                            End Select
                                        Loop
                                    End If


                                ' Both element names are handled the same way.
                                Case "EQs", "FilterAndEQs"
                                    ' OnOff here switches the whole EQ bank of the current input
                                    ' or channel, not a single filter.
                                    If .AttributeCount > 0 Then
                                        Do While .MoveToNextAttribute
                                            Select Case IoC
                                                Case A_Communication.IoC_te.e_In
                                                    Select Case .Name
                                                        Case "OnOff"
                                                            Preset(PresetNr).In(ChNr).EQ_Bank_OnOff = CBool(.Value)

                                                    End Select
                                                Case A_Communication.IoC_te.e_Ch
                                                    Select Case .Name
                                                        Case "OnOff"
                                                            Preset(PresetNr).Ch(ChNr).EQ_Bank_OnOff = CBool(.Value)

                                                    End Select

                                            End Select
                                        Loop
                                    End If

                                Case "EQ", "FilterAndEQ"
                                    'AttributeCount = amount of Attributes in Element
                                    If .AttributeCount > 0 Then
                                        ' Nr must be the first attribute, because FilterNr
                                        ' persists from the previous EQ element. Attributes before
                                        ' it would go to that earlier filter.
                                        Do While .MoveToNextAttribute
                                            ' Value holds the current attribute text but is not
                                            ' read again in this method.
                                            Value = .Value

                                            Select Case IoC

                                                Case A_Communication.IoC_te.e_In


                                                    Select Case .Name
                                                        Case "Nr"
                                                            ' FilterNr selects the entry of Filter_Set that the
                                                            ' following attributes of this element fill.
                                                            FilterNr = CByte(.Value)

                                                        Case "OnOff"
                                                            Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Filter_OnOff = CBool(.Value)

                                                        ' Only Type_13 sets the filter type; a plain Type
                                                        ' attribute is accepted and ignored.
                                                        Case "Type"

                                                        Case "Type_13"
                                                            ' The Type_13 text is handed to GetIndex with the
                                                            ' FilterEQ_Names list, together with the filter's
                                                            ' Type___Index.
                                                            GetIndex(Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Type___Index, .Value, FilterEQ_Names)
                                                            Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Type___Index = Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Type___Index
                                                        Case "Fc_Hz"
                                                            ' Goes through GetMyDecimal, like Gain_dB and Q.
                                                            Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Fc____Single = GetMyDecimal(.Value)
                                                            ' Called after every Fc write, so it sees the value
                                                            ' just read.
                                                            Check_if_Fc_is_within_limits(Preset(PresetNr).In(ChNr).Filter_Set(FilterNr))

                                                        Case "Slope"
                                                            ' Slope text is handed to GetIndex with the
                                                            ' Slope_Names list, in the same way as Type_13.
                                                            GetIndex(Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Slope__Index, .Value, Slope_Names)

                                                        Case "Gain_dB"


                                                            ' Goes through GetMyDecimal, so either "." or "," is
                                                            ' accepted as the decimal separator.
                                                            Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Gain__Single = GetMyDecimal(.Value)
                                                        Case "Q"
                                                            ' Q also goes through GetMyDecimal, so either
                                                            ' decimal separator is accepted.
                                                            Preset(PresetNr).In(ChNr).Filter_Set(FilterNr).Q_____Single = GetMyDecimal(.Value)

                                                    End Select

                                                ' The channel branch uses the same attribute names
                                                ' and order rules as the input branch, but writes to
                                                ' Ch(ChNr).
                                                Case A_Communication.IoC_te.e_Ch

                                                    Gain = .Value

                                                    NodeName = .Name
                                                    Select Case .Name
                                                        Case "Nr"
                                                            ' As in the input branch, Nr must be the first
                                                            ' attribute. Otherwise the filter of the previous EQ
                                                            ' element is written.
                                                            FilterNr = CByte(.Value)

                                                        Case "OnOff"
                                                            Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Filter_OnOff = CBool(.Value)

                                                        Case "Type"

                                                        Case "Type_13"
                                                            GetIndex(Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Type___Index, .Value, FilterEQ_Names)

                                                            Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Type___Index = Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Type___Index
                                                        Case "Fc_Hz"
                                                            Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Fc____Single = GetMyDecimal(.Value)
                                                            ' The Fc check runs after each channel Fc write as
                                                            ' well, so it sees the value that was just read.
                                                            Check_if_Fc_is_within_limits(Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr))

                                                        Case "Slope"
                                                            ' Slope text is handed to GetIndex with Slope_Names,
                                                            ' as for inputs.
                                                            GetIndex(Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Slope__Index, .Value, Slope_Names)

                                                        Case "Gain_dB"
                                                            If Gain <> 0 Then
                                                                i = 1
                                                            End If
                                                            ' The stored gain comes from GetMyDecimal. The
                                                            ' earlier comparison on Gain does not affect it.
                                                            Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Gain__Single = GetMyDecimal(.Value)

                                                        Case "Q"
                                                            Preset(PresetNr).Ch(ChNr).Filter_Set(FilterNr).Q_____Single = GetMyDecimal(.Value)

                                                    End Select

                                            End Select


                                        Loop
                                    End If
                                ' Limiter values always go to Ch(ChNr), whatever IoC is. A Limiter
                                ' element is therefore stored for the channel whose number was
                                ' read last.
                                Case "Limiter"
                                    'AttributeCount = amount of Attributes in Element
                                    If .AttributeCount > 0 Then
                                        ' RoutingStr only records the attribute name. The values
                                        ' are written by the cases below.
                                        Do While .MoveToNextAttribute
                                            RoutingStr = .Name
                                            Select Case .Name
                                                Case "OnOff"
                                                    Preset(PresetNr).Ch(ChNr).Limiter.Limiter_OnOff = CBool(.Value)

                                                Case "Fc_Hz"
                                                    ' All four limiter values go through GetMyDecimal,
                                                    ' so "." and "," both work as decimal separators.
                                                    Preset(PresetNr).Ch(ChNr).Limiter.CutOff_____Hz = GetMyDecimal(.Value)

                                                Case "Attack_ms"
                                                    Preset(PresetNr).Ch(ChNr).Limiter.Attack_____ms = GetMyDecimal(.Value)

                                                Case "Release_ms"
                                                    Preset(PresetNr).Ch(ChNr).Limiter.Release____ms = GetMyDecimal(.Value)

                                                Case "Threshold_dB"
                                                    Preset(PresetNr).Ch(ChNr).Limiter.Threshold__dB = GetMyDecimal(.Value)

                                            End Select
                                        Loop
                                    End If
                            End Select


                        ' Attribute, text and comment nodes need no handling. Read simply moves to
                        ' the next node, and end-element nodes fall through in the same way.
                        Case XmlNodeType.Attribute


                        Case XmlNodeType.Text

                        Case XmlNodeType.Comment

                    End Select

                Loop
                ' Only in copy mode, and only when a non-empty name is given, the name read from
                ' the file is replaced. With an empty NewPresetName the copied preset keeps its
                ' name from the file.
                If PresetFrom <> 255 And NewPresetName <> "" Then Preset(CByte(PresetTo)).Preset_Name = NewPresetName
                ' The reader is closed on the success path here. The Catch closes it on failure.
                .Close()
            End With


            ' True means the whole file was read, or, in copy mode, the single preset was read.
            Return True
        Catch ex As Exception ' Unable to parse string
            ' The reader is closed on failure too, so the file is not left open.
            HandleException(MethodBase.GetCurrentMethod.DeclaringType.Name, ex)
            XMLReader.Close()
            ' False reports the failure. Values stored into Preset before the failing attribute
            ' are not undone, so a preset can be left partly loaded.
            Return False
        End Try 'catch block
    End Function


End Module
