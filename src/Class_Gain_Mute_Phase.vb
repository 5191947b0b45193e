' Holds the state behind the gain, mute, phase and delay controls of one input or channel, and
' pushes each change either into P_Preset plus Sync1 or, when Is_Group is set, through Sync_Group.
' Class_Gain_Mute_Phase keeps three simple values. Class_Delay keeps one delay in four units (ms,
' samples, meters, feet); ConvertDistances derives all of them from a whole number of samples. It
' clamps them to limits that SetMaxDistance_Class sets and builds display texts for them. Call
' InitMe and set P_Preset or the group fields first, then call SetMaxDistance_Class, because MaxMS
' starts at zero and with MaxMS_Zero False it clamps every delay to zero.
Option Explicit On
Option Compare Binary

Imports LANREVIO.A_Communication
Imports LANREVIO.W_RC1_Funktionen
Imports LANREVIO.W_Group_Control_Funktionen
Imports LANREVIO.A_HID
Imports LANREVIO.A_FilterRoutines
''' <summary>
''' Each setter returns early when the value is unchanged, so repeated assignments from the UI send
''' nothing to the device.
''' </summary>
Public Class Class_Gain_Mute_Phase

  ''' <summary>
  ''' Set by InitMe; IoCNr is used as the index into P_Preset.Ch, so it must be a valid channel
  ''' index before any non-group setter runs.
  ''' </summary>
  Public IoC As IoC_te
  Public IoCNr As Long
  Public P_Preset As S_Preset 'punktiert also
  Public Group_Nr As Integer 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
  Public Is_Group As Boolean 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
  Public _Group_Control_Base As Group_Control_Base 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
  ''' <summary>
  ''' Gain limits are in tenths of a dB, so the default range -150..150 means -15.0..+15.0 dB.
  ''' </summary>
  Public TrackBar_Gain_Maximum As Integer = 150
  Public TrackBar_Gain_Minimum As Integer = -150
  Private _Ch_Gain_Value As Integer

  Private _Mute_OnOff As Boolean

  Private _Phase_OnOff As Boolean

  Public Property Channel_OnOff As Boolean
    Get
      Return _Mute_OnOff
    End Get
    Set(value As Boolean)
      ' Equal values exit here, which is also what stops a group sync from echoing back into this
      ' setter.
      If _Mute_OnOff = value Then Exit Property
      _Mute_OnOff = value

      ' In a group, the value goes to Sync_Group with the group number and no channel index, and
      ' P_Preset is not written here.
      If Is_Group = True Then
        Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler_te.e_Ch_Mute, IoC_te.e_Ch, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamChMuteOnOff, 0, Detailed_Parameter_te.e_Ch_Mute_OnOff, value, _Group_Control_Base)
      Else
        P_Preset.Ch(IoCNr).Channel_OnOff = value
        Sync1(Param_Handler_te.e_Ch_Mute, IoC_te.e_Ch, CType(IoCNr, IoC_Nr_te), OLD_RENBELIX_Parameter_13_te.eParamChMuteOnOff, 0, Detailed_Parameter_te.e_Ch_Mute_OnOff)
      End If


    End Set
  End Property

  Public Property Gain_10____dB As Single
    Get
      Return _Ch_Gain_Value
    End Get
    Set(ByVal value As Single)
      If _Ch_Gain_Value = value Then Exit Property
      ' Out-of-range values are dropped, not clamped, so the stored gain keeps its previous value.
      If Not (value >= TrackBar_Gain_Minimum And value <= TrackBar_Gain_Maximum) Then Exit Property
      _Ch_Gain_Value = CInt(value)

      If Is_Group = True Then
        Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler_te.e_Ch_Gain, IoC_te.e_Ch, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamChGaindB, 0, Detailed_Parameter_te.e_Ch_Gain, value, _Group_Control_Base)
      Else
        ' The preset holds dB and this property holds tenths, for example 35 becomes 3.5 dB in the
        ' preset.
        P_Preset.Ch(IoCNr).Channel__Gain = CDec(value / 10)
        Sync1(Param_Handler_te.e_Ch_Gain, IoC_te.e_Ch, CType(IoCNr, IoC_Nr_te), OLD_RENBELIX_Parameter_13_te.eParamChGaindB, 0, Detailed_Parameter_te.e_Ch_Gain)
      End If

    End Set
  End Property

  Public Property Phase___OnOff As Boolean
    Get
      Return _Phase_OnOff
    End Get
    Set(ByVal value As Boolean)
      If _Phase_OnOff = value Then Exit Property
      _Phase_OnOff = value

      If Is_Group = True Then
        Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler_te.e_Ch_Phase, IoC_te.e_Ch, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamChPhase, 0, Detailed_Parameter_te.e_Ch_Phase, value, _Group_Control_Base)
      Else
        P_Preset.Ch(IoCNr).Channel_Phase = value
        Sync1(Param_Handler_te.e_Ch_Phase, IoC_te.e_Ch, CType(IoCNr, IoC_Nr_te), OLD_RENBELIX_Parameter_13_te.eParamChPhase, 0, Detailed_Parameter_te.e_Ch_Phase)
      End If

    End Set
  End Property

  ''' <summary>
  ''' Only records which input or channel this instance drives; the enum is stored as a plain number
  ''' for array indexing.
  ''' </summary>
  Public Sub InitMe(ByVal _IoC As IoC_te, ByVal _IoCNr As IoC_Nr_te)
    IoC = _IoC
    IoCNr = CInt(_IoCNr)
  End Sub

End Class

''' <summary>
''' Keeps one delay as ms, whole samples, meters and feet, and keeps them consistent with a per-unit
''' maximum. NUD_Distance_Maximum, NUD_Distance_DecimalPlaces and the *_Text fields are outputs for
''' the display.
''' </summary>
Public Class Class_Delay
  Public IoC As IoC_te
  Public IoCNr As Long
  Public P_Preset As S_Preset 'punktiert also
  Public Group_Nr As Integer 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
  Public Is_Group As Boolean 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
  Public _Group_Control_Base As Group_Control_Base 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird

  Public NUD_Distance_DecimalPlaces As Integer
  Public NUD_Distance_Maximum As Decimal
  Public Meter_Text As String = ""
  Public Feet_Text As String = ""
  Public MS_Text As String = ""
  Public Sample_Text As String = ""
  ''' <summary>
  ''' When True, the upper clamps in Delay_ms and NUD_Distance_Value are skipped and group limits
  ''' are not applied; SetMaxDistance_Class sets it when a group maximum is -1.
  ''' </summary>
  Public MaxMS_Zero As Boolean
  ''' <summary>
  ''' Index order matches Unit_Index_e: 0 Meter, 1 Samples, 2 Feet, 3 ms.
  ''' </summary>
  Public Unit_String() As String = {"Meter", "S", "Feet", "ms"}

  ''' <summary>
  ''' Derived caches of the same delay; they are rewritten together by Delay_ms and ConvertDistances
  ''' and are never set independently there.
  ''' </summary>
  Private Distance_Feet As Decimal
  Private Distance_Meter As Decimal
  Public Distance_Samples As Decimal
  Public MaxMS As Decimal
  Public MaxFeet As Decimal
  Public MaxMeter As Decimal
  Public MaxSample As Decimal
  Private _Delay_OnOff As Boolean
  Private _Unit_Index As Unit_Index_e
  Public Enum Unit_Index_e As Byte
    Meter = 0
    Samples
    Feet
    ms
  End Enum
  Private _Delay_ms As Decimal

  Public Enum eCB_Text_Style As Byte
    eshort
    elong
    eOhneUnit
  End Enum
  Public Property Delay_OnOff_with_sync As Boolean
    Get
      Return _Delay_OnOff
    End Get
    Set(value As Boolean)
      If _Delay_OnOff = value Then Exit Property
      _Delay_OnOff = value

      ' In a group, this sends the input-delay identifiers whatever IoC is, and no preset field is
      ' written.
      If Is_Group = True Then
        Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler_te.e_In_Delay, IoC_te.e_In, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamDelayOnOff, 0, Detailed_Parameter_te.e_In_Delay_OnOff, value, _Group_Control_Base)

      Else
        Select Case IoC
          Case IoC_te.e_In
            P_Preset.In(IoCNr).Delay.Delay_OnOff = value
          Case IoC_te.e_Ch
            P_Preset.Ch(IoCNr).Delay.Delay_OnOff = value
        End Select

        Select Case IoC
          Case IoC_te.e_In
            Sync1(Param_Handler_te.e_In_Delay, IoC, CType(IoCNr, IoC_Nr_te), OLD_RENBELIX_Parameter_13_te.eParamDelayOnOff, 0, Detailed_Parameter_te.e_In_Delay_OnOff)
          Case IoC_te.e_Ch
            Sync1(Param_Handler_te.e_Ch_Delay, IoC, CType(IoCNr, IoC_Nr_te), OLD_RENBELIX_Parameter_13_te.eParamDelayOnOff, 0, Detailed_Parameter_te.e_Ch_Delay_OnOff)
        End Select
      End If
    End Set
  End Property

  Public Property Unit_Value As Unit_Index_e
    Get
      Return _Unit_Index
    End Get
    Set(ByVal value As Unit_Index_e)

      If _Unit_Index = value Then Exit Property

      _Unit_Index = value

      ' Changing the unit re-selects the maximum and, outside a group, clamps the current
      ' distance, which may trigger a sync through NUD_Distance_Value.
      Set_Maximum_and_limit_Distance()
    End Set
  End Property


  Public Property Delay_ms As Decimal
    Get
      Return _Delay_ms
    End Get
    Set(ByVal value As Decimal)
      ' The preset receives the raw value before the clamp below, so it can hold a value that the
      ' local _Delay_ms does not.
      If Is_Group = False Then
        Select Case IoC
          Case IoC_te.e_In
            P_Preset.In(IoCNr).Delay.ms_Value = value
          Case IoC_te.e_Ch
            P_Preset.Ch(IoCNr).Delay.ms_Value = value
        End Select
      End If

      ' Clamps to 0..MaxMS; with MaxMS_Zero True only the lower bound applies.
      If value < 0 Then
        _Delay_ms = 0
      ElseIf value > MaxMS And MaxMS_Zero = False Then
        _Delay_ms = MaxMS
      Else
        _Delay_ms = value
      End If

      ' Derives the other units from ms, for example 10 ms gives 11.2533 feet, 3.43 meters and 480
      ' samples; samples are rounded to a whole number, the others are not.
      Distance_Feet = _Delay_ms * 1.1253280839895D
      Distance_Meter = _Delay_ms * 0.343D
      Distance_Samples = Math.Round(_Delay_ms * 48, 0)
      Set_Decimal_Places_ms()
    End Set
  End Property


  ''' <summary>
  ''' Reads and writes the delay in whatever unit _Unit_Index selects; this is the path that
  ''' quantises to samples and syncs.
  ''' </summary>
  Public Property NUD_Distance_Value As Decimal
    Get
      Select Case _Unit_Index
        Case Unit_Index_e.ms
          Return _Delay_ms
        Case Unit_Index_e.Feet
          Return Distance_Feet
        Case Unit_Index_e.Meter
          Return Distance_Meter
        Case Unit_Index_e.Samples
          Return Distance_Samples
        Case Else
          Return 0
      End Select
    End Get
    Set(ByVal value As Decimal)

      ' The clamp uses the maximum of the current unit, for example MaxMeter when the unit is
      ' Meter.
      If value < 0 Then
        value = 0
      ElseIf value > MaxValue_All_Units And MaxMS_Zero = False Then
        value = MaxValue_All_Units
      End If

      ' Rounds to whole samples and recomputes every unit. Entering 1.0 meter gives 139.94, which
      ' rounds to 140 samples, so the meter value becomes 1.000417 and ms becomes 2.916667.
      ConvertDistances(value)

      ' Only a change in the sample count refreshes the texts and syncs, so edits smaller than
      ' half a sample are absorbed.
      If DistanceChanged = True Then
        Handle_CB_Text(Class_Delay.eCB_Text_Style.elong)
        If Is_Group = True Then
          ' The unit code sent is the enum value plus one: Meter 1, Samples 2, Feet 3, ms 4.
          Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler_te.e_In_Delay, IoC_te.e_In, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamDelay, CByte(_Unit_Index) + 1, Detailed_Parameter_te.e_In_Delay_ms, _Delay_ms, _Group_Control_Base)
        Else
          Select Case IoC
            Case IoC_te.e_In
              If _Sync1_once_ Then P_Preset.In(IoCNr).Delay.ms_Value = _Delay_ms ' what the user entered (not a clamp to a lower maximum) goes into the preset Sync2 stages from
              Sync1(Param_Handler_te.e_In_Delay, IoC, CType(IoCNr, IoC_Nr_te), OLD_RENBELIX_Parameter_13_te.eParamDelay, CByte(_Unit_Index) + 1, Detailed_Parameter_te.e_In_Delay_ms)
            Case IoC_te.e_Ch
              If _Sync1_once_ Then P_Preset.Ch(IoCNr).Delay.ms_Value = _Delay_ms
              Sync1(Param_Handler_te.e_Ch_Delay, IoC, CType(IoCNr, IoC_Nr_te), OLD_RENBELIX_Parameter_13_te.eParamDelay, CByte(_Unit_Index) + 1, Detailed_Parameter_te.e_Ch_Delay_ms)
          End Select
        End If
      End If

    End Set
  End Property

  ''' <summary>
  ''' Returns the limit matching the selected unit, in that unit.
  ''' </summary>
  Public ReadOnly Property MaxValue_All_Units As Decimal
    Get
      Select Case _Unit_Index
        Case Unit_Index_e.ms
          Return MaxMS
        Case Unit_Index_e.Feet
          Return MaxFeet
        Case Unit_Index_e.Meter
          Return MaxMeter
        Case Unit_Index_e.Samples
          Return MaxSample
        Case Else
          Return 0
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Returns 0 for zero, 3 below 0.1 and 1 for everything else, for example 0.05 gives 3 and 42.7
  ''' gives 1.
  ''' </summary>
  Public Function GetDecimalPlaces(ByVal Value As Decimal) As Integer
    If Value = 0 Then Return 0
    If CDbl(Value) < 0.1 Then Return 3
    If Value < 1 Then Return 1
    If Value < 10 Then Return 1
    Return 1
  End Function

  ''' <summary>
  ''' Because CInt(True) is -1 and 10 Or -1 is -1, the test below is MaxMS &gt; 10 when MaxMS_Zero
  ''' is False and MaxMS &gt; -1 when it is True.
  ''' </summary>
  Private Function Get_RB_Meter_Text(style As eCB_Text_Style) As String
    Dim feetUnit As String
    Dim Res As String = ""

    ' Long range: meters with the style's unit, but distances under 0.1 m are shown as whole
    ' millimetres, for example 0.05 m becomes "50 mm".
    If MaxMS > (10 Or CInt(MaxMS_Zero)) Then
      feetUnit = CStr(IIf(style = eCB_Text_Style.eOhneUnit, "", IIf(style = eCB_Text_Style.elong, " Meter", " m")))
      If Distance_Meter = 0 Then
        Res = "0" + feetUnit
      ElseIf CDbl(Distance_Meter) < 0.1 Then
        Res = CStr(Math.Round(Distance_Meter * 1000, 0)) + " mm"
      Else
        Res = CStr(Math.Round(Distance_Meter, GetDecimalPlaces(Distance_Meter))) + feetUnit
      End If
    Else
      ' Short range: always cm or mm whatever the style, for example 1.5 m becomes "150 cm", 0.25
      ' m becomes "25.0 cm" and 0.005 m becomes "5 mm".
      Dim cmUnit As String
      Select Case Distance_Meter
        Case Is >= 1
          Res = CStr(Math.Round(Distance_Meter * 100, 0)) + " cm"
        Case Is >= 0.1D
          Res = CStr(Math.Round(Distance_Meter * 100, 1)) + " cm"
        Case Is >= 0.01D
          Res = CStr(Math.Round(Distance_Meter * 100, 1)) + " cm"
        Case Else
          Res = CStr(Math.Round(Distance_Meter * 1000, 0)) + " mm"
      End Select
      cmUnit = CStr(IIf(style = eCB_Text_Style.eOhneUnit, "", IIf(style = eCB_Text_Style.elong, " cm", " cm")))
    End If

    Get_RB_Meter_Text = Res
  End Function

  ''' <summary>
  ''' Feet and ms texts round with GetDecimalPlaces and append the unit chosen by style; eOhneUnit
  ''' appends nothing.
  ''' </summary>
  Private Function Get_RB_Feet_Text(style As eCB_Text_Style) As String
    Dim msec As String

    msec = CStr(Math.Round(Distance_Feet, GetDecimalPlaces(Distance_Feet)) & IIf(style = eCB_Text_Style.eOhneUnit, "", IIf(style = eCB_Text_Style.elong, " Feet", " ft")))
    Get_RB_Feet_Text = msec
  End Function

  Private Function Get_RB_ms_Text(style As eCB_Text_Style) As String
    Dim msec As String

    msec = CStr(Math.Round(_Delay_ms, GetDecimalPlaces(_Delay_ms)) & IIf(style = eCB_Text_Style.eOhneUnit, "", IIf(style = eCB_Text_Style.elong, " ms", " ms")))
    Get_RB_ms_Text = msec
  End Function

  Private Function Get_RB_Samples_Text(style As eCB_Text_Style) As String
    ' Samples are already whole, so the "#,##0.0" format always ends in ".0". Callers strip ".0 "
    ' when a unit follows, but with eOhneUnit there is no trailing space and the ".0" stays.
    Dim Res As String = CStr(Math.Round(Distance_Samples, 0).ToString("#,##0.0") & IIf(style = eCB_Text_Style.eOhneUnit, "", IIf(style = eCB_Text_Style.elong, " Sample", " Sample")))
    Get_RB_Samples_Text = Res
  End Function

  ''' <summary>
  ''' Fills all four unit texts in long style, and the Replace turns, for example, "480.0 Sample"
  ''' into "480 Sample".
  ''' </summary>
  Public Sub Handle_CB_Text(style As eCB_Text_Style)
    Meter_Text = Get_RB_Meter_Text(eCB_Text_Style.elong).Replace(".0 ", " ")
    Feet_Text = Get_RB_Feet_Text(eCB_Text_Style.elong).Replace(".0 ", " ")
    MS_Text = Get_RB_ms_Text(eCB_Text_Style.elong).Replace(".0 ", " ")
    Sample_Text = Get_RB_Samples_Text(eCB_Text_Style.elong).Replace(".0 ", " ")
  End Sub
  ''' <summary>
  ''' Returns only the text for the selected unit, in the requested style.
  ''' </summary>
  Public Function Get_Actual_CB_Text(style As eCB_Text_Style) As String
    Select Case _Unit_Index
      Case Unit_Index_e.Samples
        Return Get_RB_Samples_Text(style).Replace(".0 ", " ")
      Case Unit_Index_e.Meter
        Return Get_RB_Meter_Text(style).Replace(".0 ", " ")
      Case Unit_Index_e.Feet
        Return Get_RB_Feet_Text(style).Replace(".0 ", " ")
      Case Unit_Index_e.ms
        Return Get_RB_ms_Text(style).Replace(".0 ", " ")
      Case Else
        Return ""
    End Select
  End Function
  ''' <summary>
  ''' Converts a sample count into the current unit with the same factors ConvertDistances uses, for
  ''' example 480 samples give 10 ms, 3.43 m or 11.2533 feet.
  ''' </summary>
  Public Function ConvertSamples2(Samples As Integer) As Decimal
    Select Case _Unit_Index
      Case Unit_Index_e.Meter
        Return Samples * 0.00714583333333333D
      Case Unit_Index_e.ms
        Return Samples * 0.0208333333333333D
      Case Unit_Index_e.Feet
        Return Samples * 0.0234443350831146D
      Case Unit_Index_e.Samples
        Return Samples 'nothing to convert
      Case Else
        Return 0
    End Select
  End Function

  ''' <summary>
  ''' Picks decimal places from the value in the current unit; short ranges in meters are forced to
  ''' 2 places.
  ''' </summary>
  Private Sub Set_Decimal_Places_ms()
    NUD_Distance_DecimalPlaces = GetDecimalPlaces(NUD_Distance_Value)
    If MaxMS <= 10 And _Unit_Index = Unit_Index_e.Meter And MaxMS_Zero = False Then NUD_Distance_DecimalPlaces = 2
  End Sub

  ''' <summary>
  ''' Set by ConvertDistances and read by the NUD_Distance_Value setter right after the call.
  ''' </summary>
  Private DistanceChanged As Boolean
  ''' <summary>
  ''' Besides returning the value in the current unit, this updates every cached unit, the decimal
  ''' places and DistanceChanged.
  ''' </summary>
  Public Function ConvertDistances(Value As Decimal) As Decimal
    Dim tmp As Decimal = Distance_Samples

    Select Case _Unit_Index
      Case Unit_Index_e.Meter
        Distance_Samples = Value / 0.00714583333333333D
      Case Unit_Index_e.ms
        Distance_Samples = Value / 0.0208333333333333D
      Case Unit_Index_e.Feet
        Distance_Samples = Value / 0.0234443350831146D
      Case Unit_Index_e.Samples
        Distance_Samples = Value
    End Select
    ' Whole samples are the common quantum, so meters, feet and ms below are always exact
    ' multiples of one sample's worth.
    Distance_Samples = Math.Round(Distance_Samples, 0)

    Distance_Meter = Distance_Samples * 0.00714583333333333D
    Distance_Feet = Distance_Samples * 0.0234443350831146D
    _Delay_ms = Distance_Samples * 0.0208333333333333D

    If _Unit_Index = Unit_Index_e.Samples Then
      NUD_Distance_DecimalPlaces = 0
    Else
      NUD_Distance_DecimalPlaces = GetDecimalPlaces(NUD_Distance_Value)
      If MaxMS <= 10 And _Unit_Index = Unit_Index_e.Meter And MaxMS_Zero = False Then NUD_Distance_DecimalPlaces = 2
    End If
    ' Compares the sample count before and after the conversion, not the value in the entered
    ' unit.
    DistanceChanged = CBool(IIf(tmp = Distance_Samples, False, True))


    Select Case _Unit_Index
      Case Unit_Index_e.Meter
        Return Distance_Meter
      Case Unit_Index_e.ms
        Return _Delay_ms
      Case Unit_Index_e.Feet
        Return Distance_Feet
      Case Unit_Index_e.Samples
        Return Distance_Samples
      Case Else
        Return 0
    End Select
  End Function
  ''' <summary>
  ''' Sets NUD_Distance_Maximum for the selected unit. Outside a group it also clamps the current
  ''' distance by writing through NUD_Distance_Value, so the clamp is resampled and synced.
  ''' </summary>
  Private Sub Set_Maximum_and_limit_Distance()
    ' Groups only get the new maximum, and none at all when MaxMS_Zero is True; their current
    ' value is not clamped here.
    If Is_Group = True Then
      If MaxMS_Zero = False Then
        Select Case _Unit_Index
          Case Unit_Index_e.Meter
            NUD_Distance_Maximum = MaxMeter
          Case Unit_Index_e.Feet
            NUD_Distance_Maximum = MaxFeet
          Case Unit_Index_e.ms
            NUD_Distance_Maximum = MaxMS
          Case Unit_Index_e.Samples
            NUD_Distance_Maximum = MaxSample
        End Select
      End If
    Else
      Select Case _Unit_Index
        Case Unit_Index_e.Meter
          NUD_Distance_Maximum = MaxMeter
          If Distance_Meter > MaxMeter Then
            Distance_Meter = MaxMeter
            NUD_Distance_Value = Distance_Meter
          End If
        Case Unit_Index_e.Feet
          NUD_Distance_Maximum = MaxFeet
          If Distance_Feet > MaxFeet Then
            Distance_Feet = MaxFeet
            NUD_Distance_Value = Distance_Feet
          End If
        Case Unit_Index_e.ms
          NUD_Distance_Maximum = MaxMS
          If _Delay_ms > MaxMS Then
            _Delay_ms = MaxMS
            NUD_Distance_Value = _Delay_ms
          End If
        ' The sample case assigns through the setter only, because the setter compares against the
        ' old Distance_Samples to detect a change.
        Case Unit_Index_e.Samples
          NUD_Distance_Maximum = MaxSample
          If Distance_Samples > MaxSample Then
            NUD_Distance_Value = MaxSample
          End If
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Chooses MaxMS from group tables, device status or settings, then derives the limits for the
  ''' other units and re-applies them.
  ''' </summary>
  Public Sub SetMaxDistance_Class()

    Dim temp_Distance_Ch_ms_gr As Decimal

    If Is_Group = True Then
      ' If the group table is Nothing, the temporary stays 0, so MaxMS becomes 0 with MaxMS_Zero
      ' False.
      If IsNothing(G_Group_MaxMS_In) = False Then
        temp_Distance_Ch_ms_gr = CDec(IIf(IoC = IoC_te.e_In, G_Group_MaxMS_In(Group_Nr), G_Group_MaxMS_Ch(Group_Nr)))
      End If

      ' A group maximum of -1 keeps the previous MaxMS and sets MaxMS_Zero, which disables the
      ' upper clamps.
      MaxMS = CDec(IIf(temp_Distance_Ch_ms_gr = -1, MaxMS, temp_Distance_Ch_ms_gr))
      MaxMS_Zero = CBool(IIf(temp_Distance_Ch_ms_gr = -1, True, False))
    Else
      If IoC = IoC_te.e_Ch Then
        ' A negative master index means no device, so the limit comes from settings; otherwise it
        ' comes from the device's factory or default values.
        If G_MasterRENBELIX > -1 Then
          If G_Factory_stored_in_Flash_Delays_F = True Then
            ' Factory arrays are indexed by IoCNr - 1, so IoCNr is treated as one-based here.
            MaxMS = CDec(RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_Ch_ms(IoCNr - 1))
          Else
            ' With G_RENBELIX23 set, channel 3 gets no delay range at all.
            If G_RENBELIX23 = True And IoCNr = 3 Then
              MaxMS = 0
            Else
              MaxMS = CDec(RENBELIX_Status(G_MasterRENBELIX).Default_Delay_per_Ch_ms)
            End If
          End If
        Else
          MaxMS = CDec(Settings_RENBELIX_Max_ms_Channel)
        End If
      Else
        If G_MasterRENBELIX > -1 Then
          If G_Factory_stored_in_Flash_Delays_F = True Then
            MaxMS = CDec(RENBELIX_Status(G_MasterRENBELIX).Factory_Delay_In_ms(IoCNr - 1))
          Else
            MaxMS = CDec(RENBELIX_Status(G_MasterRENBELIX).Default_Delay_per_In_ms)
          End If
        Else
          MaxMS = CDec(Settings_RENBELIX_Max_ms_Input)
        End If
      End If
    End If
    ' For example MaxMS 20 gives MaxFeet 22.5066, MaxMeter 6.86 and MaxSample 960.
    MaxFeet = MaxMS * 1.1253280839895D
    MaxMeter = MaxMS * 0.343D
    MaxSample = Math.Round(MaxMS * 48, 0)
    Set_Maximum_and_limit_Distance()
  End Sub
  ''' <summary>
  ''' Must run before SetMaxDistance_Class, because that method reads IoC and IoCNr to pick the
  ''' limit.
  ''' </summary>
  Public Sub InitMe(ByVal _IoC As IoC_te, ByVal _IoCNr As IoC_Nr_te)
    IoC = _IoC
    IoCNr = CInt(_IoCNr)
  End Sub

  Public Sub New()
  End Sub
End Class
