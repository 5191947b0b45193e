' Computes IIR biquad coefficients for crossover filters and equalizers and evaluates their
' frequency response for plotting, next to the enums and structures that describe routing,
' filters, channels, inputs and presets. Init__ReDim_CoeSet must allocate the shared CoeSet before
' CalculateCoe fills rows 0..NrBiquad of it. CalculateCoe takes the filter's type, slope and pass
' band plus a frequency, Q, gain and sample rate. CalcAmp, CalcPha and CalcAmpAndPha then read one
' CoeSet row at a time and return dB or degrees at a given frequency. The two phase routines share
' ReOld to unwrap the arctangent across consecutive calls, and the point conversions map between a
' logarithmic frequency axis and chart positions.
Option Explicit On

Imports System.Math

Public Module A_FilterRoutines
    ' In assignment we assume the same routing as master. the first value in the array is the nr fot subwoofers routing
    '  00000001	'          1
    '  00000010	'          2
    '  00000100	'          4
    '  00001000	'          8
    '  00010000	'         16
    '  00100000	'         32
    '  01000000	'         64
    '  10000000	'        128

    '  00000011	'          3       Stereo
    '  00000111	'          7       7.1
    '  00001111	'          15
    '  00001011	'          11
    '  00000101   5
    '  00001101	'          13      04.2
    '  00001001	'          9
    '  00000110   6
    '  00001110	'         14
    '  00001010	'         10
    '  00001100	'         12      4.0
    '  --------	'CH6CH56CH4CH34CH2 CH8CH78 
    Public Enum e_Routing As Byte
        ''' <summary>
        ''' Each member name spells the bit pattern of its value, so eInRouting_1011 is &amp;HB; the
        ''' combined members use only the low four bits.
        ''' </summary>
        eInRouting_00000000 = &H0
        eInRouting_00000001 = &H1  ' subwoofers routing
        eInRouting_00000010 = &H2
        eInRouting_00000100 = &H4
        eInRouting_00001000 = &H8
        eInRouting_00010000 = &H10
        eInRouting_00100000 = &H20
        eInRouting_01000000 = &H40
        eInRouting_10000000 = &H80

        eInRouting_0011 = &H3
        eInRouting_0111 = &H7
        eInRouting_1111 = &HF
        eInRouting_1011 = &HB
        eInRouting_0101 = &H5
        eInRouting_1101 = &HD
        eInRouting_1001 = &H9
        eInRouting_0110 = &H6
        eInRouting_1110 = &HE
        eInRouting_1010 = &HA
        eInRouting_1100 = &HC   '4.0
    End Enum

    ''' <summary>
    ''' Maps a selection index 0..14 to a routing mask; Bit2Input undoes it, e.g. Input2Bit(4) = 3
    ''' and Bit2Input(3) = 4.
    ''' </summary>
    Public Input2Bit() As Byte = {1, 2, 4, 8, 3, 7, 15, 11, 5, 13, 9, 6, 14, 10, 12}
    ''' <summary>
    ''' Indexed by mask value, so only masks 0..15 can be looked up; masks 0 and 1 both give index
    ''' 0.
    ''' </summary>
    Public Bit2Input() As Byte = {0, 0, 1, 4, 2, 8, 11, 5, 3, 10, 13, 7, 14, 9, 12, 6}

    Public Enum eWiz_2Ch_WizardType_te As Integer
        eWiz_off = 0
        eWiz_2Ch_FR = 1
        eWiz_2Ch_2W = 2
        eWiz_2Ch_SatSub_br = 3
    End Enum

    Public Enum eWiz_4Ch_WizardType_te As Integer
        eWiz_off = 0
        eWiz_4Ch_FR = 1
        eWiz_4Ch_2W_Stereo = 2
        eWiz_4Ch_3W_br = 3
        eWiz_4Ch_4W = 4
        eWiz_4Ch_SatSub_br = 5
    End Enum

    Public EVAL_FiNr As Byte
    ''' <summary>
    ''' Real part of the previous evaluated response point, kept between calls by CalcAmpAndPha and
    ''' CalcPha for phase unwrapping; 0 means there is no previous point.
    ''' </summary>
    Public ReOld As Single
    Public _Do_Not_Sync_ As Boolean
    Public _Do_Not_Sync1_ As Boolean

    ''' <summary>
    ''' Coefficients of one stage: a is the numerator, b the denominator.
    ''' </summary>
    Public Structure S_COE
        Dim a() As Decimal
        Dim b() As Decimal
    End Structure
    ''' <summary>
    ''' Row is the biquad stage and column the coefficient index 0..2; after CalculateCoe each row's
    ''' b(row, 0) is 1.
    ''' </summary>
    Public Structure S_Coeffizenten
        Dim a(,) As Decimal
        Dim b(,) As Decimal
    End Structure
    ''' <summary>
    ''' One shared working set: every CalculateCoe call overwrites it and the response routines read
    ''' from it, so a filter's response has to be taken before the next filter is computed.
    ''' </summary>
    Public CoeSet As S_Coeffizenten
    ''' <summary>
    ''' ReDim without Preserve allocates 8 stages of 3 zeroed coefficients; it has to run before the
    ''' first CalculateCoe, and calling it again discards the last result.
    ''' </summary>
    Public Sub Init__ReDim_CoeSet()
        ReDim CoeSet.a(7, 2)
        ReDim CoeSet.b(7, 2)
    End Sub


#Region "create Filter"
    Public Enum Filter_or_EQ_e As Byte
        e_EQ = &H1
        e_Filter = &H2
    End Enum
    ''' <summary>
    ''' CalculateCoe uses index + 1 as the filter order, so each step adds 6 dB per octave; e_24dB
    ''' gives order 4, which is built from two biquad stages.
    ''' </summary>
    Public Enum Slope_Index_e
        e_6dB = 0
        e_12dB = 1
        e_18dB = 2
        e_24dB = 3
        e_30dB = 4
        e_36dB = 5
        e_42dB = 6
        e_48dB = 7
    End Enum
    ''' <summary>
    ''' Value 4 is unused. Types without a Case in CalculateCoe, such as the bass subterms, leave
    ''' the coefficients at unity.
    ''' </summary>
    Public Enum FilterType_Index_e As Byte
        Bypass = 0
        Butterworth = 1
        Bessel = 2
        Linkwitz = 3
        Bell = 5
        ShelvLo_6dB = 6
        ShelvLo_12dB = 7
        ShelvHi_6dB = 8
        ShelvHi_12dB = 9
        Notch = 10
        Allpass_180 = 11
        Allpass_360 = 12
        VariQ_Lo = 13
        VariQ_Hi = 14
        e_FilterEQ_Index_max = &HF
        ' The bass subterm types (UserC_Graph: always Fc); values are the next free ones, nothing fixes them.
        Bass_1Band_PEQ_Subterm = 16
        Bass_Notch_7Band_Subterm = 17
        Bass_Shelv_Lo_6_Subterm = 18
    End Enum
    ''' <summary>
    ''' CalculateCoe reads Type___Index, Slope__Index and C_HiLo from here and writes NrBiQuad back;
    ''' frequency, Q and gain reach it as separate arguments.
    ''' </summary>
    Public Structure S_Filter_Set
        Dim FilterEQ_IoC As IoC_te
        Dim FilterEQ_IoC_Nr As IoC_Nr_te
        Dim FilterIndex As Index_e
        Dim Filter_OnOff As Boolean
        Dim Type___Index As FilterType_Index_e
        Dim Slope__Index As Slope_Index_e
        ''' <summary>
        ''' Index of the last used CoeSet row, not a count: 0 means one stage.
        ''' </summary>
        Dim NrBiQuad As Integer

        Dim Gain__Single As Decimal
        Dim Fc____Single As Decimal
        Dim Q_____Single As Decimal

        ''' <summary>
        ''' Chooses lowpass or highpass for the Bessel, Butterworth and Linkwitz types; the other
        ''' types ignore it.
        ''' </summary>
        Dim C_HiLo As Durchlassbereich_e
        Dim C_Style As Filter_or_EQ_e
        Dim PointFc As UInt32
        Dim Lable As String

        ' INternal Variables
        Dim Fc_Pixel_X As Integer       ' Position of Fc-Marker
        Dim Fc_Pixel_Y As Integer       ' Position of Fc-Marker
        Dim FilterType_Name As String
        Dim FC_min As Decimal
        Dim FC_Max As Decimal
    End Structure

    Public Enum Durchlassbereich_e As Byte
        e_LoPass = 0
        e_HiPass = 1
    End Enum

    Public Const C_NrOf_Max_InCh As Integer = 7

    Public Const C_NrOf_In_EQ As Integer = 7
    Public Const C_NrOf_Ch_EQ As Integer = 5

    Public Const C_NrOf_Ch_EQ_plus_Filter As Integer = C_NrOf_In_EQ

    Public Const C_NrOF_LPF As Integer = 6
    Public Const C_NrOF_HPF As Integer = 7

    Public Const C_NrOf_Filter As Integer = 2

    Public Const C_NrOf_Preset As Integer = 20

    Public Const C_NrOf_Inputs As Integer = 8
    Public Const C_NrOf_Input_Links As Integer = 7
    Public Const C_NrOf_Channels As Integer = 8
    Public Const C_NrOf_Channel_Links As Integer = 8
    Public Const C_NrOf_SubGroups As Integer = 4

    ''' <summary>
    ''' Same 300 chart points that ConvertHzToPoint_Fix uses.
    ''' </summary>
    Public Const C_NrOf_Points As Integer = 300
    Structure S_Data
        Dim Data() As Single
    End Structure
    Structure S_Input
        Dim Input_is_used As Boolean
        Dim Input_Source As Class_Source.Source_e

        Dim EQ_Bank_OnOff As Boolean

        Dim Filter_Set() As S_Filter_Set

        Dim Delay As S_Delay

        Dim PointLabelA As UInt32
        Dim PointLabelB As UInt32
    End Structure
    Structure S_Channel
        Dim Channel_is_used As Boolean
        Dim Channel_OnOff As Boolean
        Dim Channel__Gain As Decimal
        Dim Channel_Phase As Boolean

        Dim Routing As e_Routing

        Dim SameRoutingAsMaster As Boolean      ' only for extension channels
        Dim IsInA_RoutingNr As Integer          ' Routing Extension Channels
        Dim EQ_Bank_OnOff As Boolean

        Dim Filter_Set() As S_Filter_Set

        Dim Delay As S_Delay
        Dim Limiter As S_Limiter
        Dim PointLabelA As UInt32
        Dim PointLabelB As UInt32
    End Structure
    Structure S_Limiter
        Dim Limiter_OnOff As Boolean
        Dim Attack_____ms As Decimal
        Dim Release____ms As Decimal
        Dim Threshold__dB As Decimal
        Dim CutOff_____Hz As Decimal
    End Structure
    Structure S_Delay
        Dim Delay_OnOff As Boolean
        Dim ms_Value As Decimal   ' Multiply "cm" by 1.0887 und "ft" by 0.338976
    End Structure

    Structure S_Preset
        Dim Preset_Name_Origin As String
        Dim valid As Boolean
        Dim CRC As UInt32
        Dim MAC_Short As String   ' Device Serial, i.e RENBELIX-RC11-1
        Dim Preset_Nr As Integer

        Dim Preset_Name As String
        Dim Description As String
        Dim WizardType As Byte
        Dim PresetProtected As Boolean

        Dim NrofIn As Integer
        Dim NrofCh As Integer

        'Preset
        Dim Ch() As S_Channel
        Dim [In]() As S_Input

        Dim PointLabelA() As UInt32
        Dim PointLabelB() As UInt32

        Dim Mono12 As Boolean
        Dim Mono34 As Boolean
        Dim Mono56 As Boolean
        Dim Mono78 As Boolean
    End Structure

    Structure S_InCourves
        Dim A_In_Sum_all_EQ As S_Data
        Dim P_In_Sum_all_EQ As S_Data
        Dim A_Single_EQ() As S_Data
        Dim P_Single_EQ() As S_Data
    End Structure

    Structure S_ChCourves
        Dim A_Sum_all_EQFilter As S_Data
        Dim P_Sum_all_EQFilter As S_Data
        Dim A_Single_EQFilter() As S_Data
        Dim P_Single_EQFilter() As S_Data
    End Structure

    ' Only Settings for display a fixed Frequency-Range, Offset
    '---------------------------------------------------------------------------
    Structure S_ScaleValues
        Dim Punkte As Long
        Dim von As Long
        Dim bis As Long
    End Structure
    Structure S_ChartVar
        Dim xScaleValues As S_ScaleValues
        Dim yScaleValues As S_ScaleValues
    End Structure

    '---------------------------------------------------------------------------
#End Region

#Region "Convert Point to Hz"
    ''' <summary>
    ''' Logarithmic axis: point 0 maps to von2 and point Punkte to bis2. With 20..24000 Hz over 300
    ''' points, point 150 gives 10^((log 20 + log 24000) / 2) = sqrt(480000), about 693 Hz.
    ''' </summary>
    Function ConvertPointToHz(ByVal Point As Long,
                              ByVal von2 As Double, ByVal bis2 As Double,
                              ByVal Punkte As Double) As Double
        Dim von As Double = Math.Log10(von2)
        Dim bis As Double = Math.Log10(bis2)
        ConvertPointToHz = 10 ^ ((Point / Punkte * (bis - von)) + von)
    End Function
    ''' <summary>
    ''' Inverse of ConvertPointToHz. Hz = 0 returns point 0 directly because Log10(0) would be
    ''' negative infinity.
    ''' </summary>
    Function ConvertHzToPoint(ByVal Hz As Long,
                              ByVal von2 As Double, ByVal bis2 As Double,
                              ByVal Punkte As Double) As Double
        If Hz = 0 Then Return 0
        Dim von As Double = Math.Log10(von2)
        Dim bis As Double = Math.Log10(bis2)
        Dim faktor As Double = Math.Log10(Hz)
        ConvertHzToPoint = (faktor - von) / (bis - von) * Punkte
    End Function
    ''' <summary>
    ''' Same mapping with the range fixed at 20..24000 Hz over 300 points; 1000 Hz gives (3 − 1.301)
    ''' / (4.380 − 1.301) × 300 ≈ 165.5. Hz = 0 is not special-cased, so the result is negative
    ''' infinity.
    ''' </summary>
    Function ConvertHzToPoint_Fix(ByVal Hz As Long) As Double
        Dim von As Double = 20
        Dim bis As Double = 24000
        von = Math.Log10(von)
        bis = Math.Log10(bis)
        Dim faktor As Double = Math.Log10(Hz)
        ConvertHzToPoint_Fix = (faktor - von) / (bis - von) * 300
    End Function
    ''' <summary>
    ''' One entry each for stages 0 and 1; the a and b arrays inside start as Nothing.
    ''' </summary>
    Public EVAL_CoeSet_RENBELIX(C_NrOf_Filter - 1) As S_COE
    Public EVAL_CoeSet_PC(C_NrOf_Filter - 1) As S_COE
#End Region

#Region "Bessel Tabellen"
    ''' <summary>
    ''' Row n − 1 serves order n and holds one (b1, b2) pair per stage in consecutive columns. A
    ''' pair with b2 = 0 marks the first-order stage that odd orders end with.
    ''' </summary>
    Private bessel(,) As Single = {
        {1, 0, 0, 0, 0, 0, 0, 0},
        {1.361654, 0.618034, 0, 0, 0, 0, 0, 0},
        {0.999629, 0.477191, 0.756043, 0, 0, 0, 0, 0},
        {0.774254, 0.388991, 1.339664, 0.488904, 0, 0, 0, 0},
        {0.621595, 0.324533, 1.140177, 0.412845, 0.665639, 0, 0, 0},
        {0.513054, 0.275641, 0.968607, 0.350473, 1.221734, 0.388718, 0, 0},
        {0.433228, 0.238072, 0.830363, 0.301095, 1.094437, 0.339457, 0.593694, 0},
        {0.372765, 0.208745, 0.720236, 0.262125, 0.975366, 0.297924, 1.11125, 0.316161}
     }
#End Region

#Region "CalculateCoefficents"

    ''' <summary>
    ''' Fills CoeSet rows 0..NrBiquad with normalized biquads whose cascade forms the chosen filter,
    ''' then stores the last row index in Filter_Set.NrBiQuad. The OnOff argument, not
    ''' Filter_Set.Filter_OnOff, decides whether the filter is bypassed.
    ''' </summary>
    Public Sub CalculateCoe(ByRef Filter_Set As S_Filter_Set,
                            ByVal Fc As Decimal, ByVal Q As Decimal, ByVal GaindB As Decimal, ByVal FS As Decimal,
                            ByVal OnOff As Boolean)
        Dim _OnOff As Boolean = Filter_Set.Filter_OnOff
        Dim DSP As IoC_te = Filter_Set.Filter_OnOff
        Dim _ab_IoC_Nr As IoC_Nr_te = Filter_Set.FilterEQ_IoC_Nr
        ' Slope index 0..7 gives order 1..8. NrBiquad is the last stage index: order 8 gives 3
        ' (four stages), and order 3 gives 1 (a second-order stage plus a first-order stage).
        Dim NrOrder As Long = Filter_Set.Slope__Index + 1
        Dim NrBiquad As Long = CLng(Fix((NrOrder - 1) / 2))

        Dim Ta As Decimal
        ' Bilinear pre-warping: wNorm works out to 2·FS·tan(π·Fc/FS), so after the transform the
        ' digital cutoff lands exactly on Fc; c = 2·FS is the constant in s = c(1 − z⁻¹)/(1 +
        ' z⁻¹).
        Ta = FS / PI * Tan(PI * Fc / FS)
        Dim wNorm As Decimal
        wNorm = 2 * PI * Ta
        Dim wNormSq As Decimal
        wNormSq = wNorm * wNorm
        Dim c As Decimal
        c = 2.0 * FS
        Dim cSq As Decimal
        cSq = c * c
        Dim w As Decimal
        ' w is the unwarped analog frequency, used by the first-order shelves and the allpasses;
        ' wDigi is the same frequency in radians per sample.
        w = 2 * PI * Fc
        Dim wDigi As Decimal
        wDigi = 2 * PI * Fc / FS
        Dim A As Decimal
        ' 0.025 = 1/40, so A is the square root of the linear gain of |GaindB| (6 dB gives A ≈
        ' 1.413). Alin keeps the sign of the gain. AplusOne is the linear magnitude of |GaindB|
        ' minus one, about 0.995 for 6 dB.
        A = 10 ^ (Abs(GaindB) * 0.025)
        Dim Alin As Decimal
        Alin = 10 ^ (GaindB / 20)
        Dim AplusOne As Decimal
        AplusOne = 10 ^ (Abs(GaindB) / 20) - 1
        Dim AA As Decimal
        Dim BB As Decimal
        Dim CC As Decimal

        ' Init COEfficent ------------------------
        Dim i As Long
        ' Only rows 0..3 are reset to a unity stage, which covers every NrBiquad this routine
        ' produces (at most 3); an unused row left at unity passes the signal unchanged.
        For i = 0 To 3
            CoeSet.a(i, 0) = 1  ' a(0)=1 !!
            CoeSet.a(i, 1) = 0
            CoeSet.a(i, 2) = 0

            CoeSet.b(i, 0) = 1
            CoeSet.b(i, 1) = 0
            CoeSet.b(i, 2) = 0
        Next

        ' Fc = 0 is caught here because the first-order low shelf divides by w. On this early exit
        ' Filter_Set.NrBiQuad keeps its previous value.
        If OnOff = False Or Fc = 0 Or Filter_Set.Type___Index = FilterType_Index_e.Bypass Then
            CoeSet.a(0, 0) = 1
            CoeSet.b(0, 0) = 1
            Exit Sub
        End If

        Select Case Filter_Set.Type___Index
            Case FilterType_Index_e.Bessel
                Dim TanFak As Single
                Dim TanFakSq As Single
                Dim b1 As Single
                Dim b2 As Single
                Dim a0 As Single

                ' TanFak is the pre-warped normalized frequency. Each stage i takes its (b1, b2)
                ' pair from the table row for the order, and b2 = 0 selects a first-order section
                ' with a(i,2) = b(i,2) = 0.
                TanFak = Tan(Fc * PI / FS)
                TanFakSq = TanFak ^ 2
                Select Case Filter_Set.C_HiLo
                    Case Durchlassbereich_e.e_LoPass
                        For i = 0 To NrBiquad
                            b1 = bessel(NrOrder - 1, i * 2)
                            b2 = bessel(NrOrder - 1, i * 2 + 1)
                            ' a0 scales every coefficient of the stage while b(i,0) is set to 1
                            ' directly, so the final normalization divides by 1.
                            a0 = 1.0 / (TanFakSq + b1 * TanFak + b2)
                            If b2 = 0 Then
                                CoeSet.a(i, 0) = TanFakSq * a0
                                CoeSet.a(i, 1) = TanFakSq * a0
                                CoeSet.a(i, 2) = 0
                                CoeSet.b(i, 0) = 1
                                CoeSet.b(i, 1) = (TanFakSq - b1 * TanFak + b2) * a0
                                CoeSet.b(i, 2) = 0
                            Else
                                CoeSet.a(i, 0) = TanFakSq * a0
                                CoeSet.a(i, 1) = TanFakSq * a0 * 2.0
                                CoeSet.a(i, 2) = TanFakSq * a0
                                CoeSet.b(i, 0) = 1
                                CoeSet.b(i, 1) = 2.0 * (TanFakSq - b2) * a0
                                CoeSet.b(i, 2) = (TanFakSq - b1 * TanFak + b2) * a0
                            End If
                        Next
                    Case Durchlassbereich_e.e_HiPass
                        For i = 0 To NrBiquad
                            b1 = bessel(NrOrder - 1, i * 2)
                            b2 = bessel(NrOrder - 1, i * 2 + 1)
                            a0 = 1.0 / (1.0 + b1 * TanFak + b2 * TanFakSq)
                            If b2 = 0 Then
                                CoeSet.a(i, 0) = a0
                                CoeSet.a(i, 1) = -a0
                                CoeSet.a(i, 2) = 0
                                CoeSet.b(i, 0) = 1
                                CoeSet.b(i, 1) = -(1.0 - b1 * TanFak + b2 * TanFakSq) * a0
                                CoeSet.b(i, 2) = 0
                            Else
                                CoeSet.a(i, 0) = a0
                                CoeSet.a(i, 1) = a0 * -2.0
                                CoeSet.a(i, 2) = a0
                                CoeSet.b(i, 0) = 1
                                CoeSet.b(i, 1) = 2.0 * (b2 * TanFakSq - 1.0) * a0
                                CoeSet.b(i, 2) = (1.0 - b1 * TanFak + b2 * TanFakSq) * a0
                            End If
                        Next
                End Select
            ' First-order allpass: the numerator (BB, 1) mirrors the denominator (1, BB), so the
            ' magnitude is 1 at every frequency and only the phase changes around Fc.
            Case FilterType_Index_e.Allpass_180
                BB = -(1 - Tan(w / 2 / FS)) / (1 + Tan(w / 2 / FS))
                CoeSet.a(0, 0) = BB
                CoeSet.a(0, 1) = 1
                CoeSet.a(0, 2) = 0
                CoeSet.b(0, 0) = 1
                CoeSet.b(0, 1) = BB
                CoeSet.b(0, 2) = 0

            ' Square of the Allpass_180 stage folded into one biquad: (BB + z⁻¹)² over (1 +
            ' BB·z⁻¹)² expands to BB², 2BB, 1 over 1, 2BB, BB², which doubles the phase shift.
            Case FilterType_Index_e.Allpass_360
                BB = -(1 - Tan(w / 2 / FS)) / (1 + Tan(w / 2 / FS))
                CoeSet.a(0, 0) = BB * BB
                CoeSet.a(0, 1) = BB * 2
                CoeSet.a(0, 2) = 1
                CoeSet.b(0, 0) = 1
                CoeSet.b(0, 1) = BB * 2
                CoeSet.b(0, 2) = BB * BB

            ' Second-order lowpass wNorm²/(s² + s·wNorm/Q + wNorm²) through the bilinear
            ' transform. Q comes from the argument and must be nonzero, because Decimal division
            ' by zero throws.
            Case FilterType_Index_e.VariQ_Lo
                CoeSet.a(0, 0) = wNormSq
                CoeSet.a(0, 1) = 2 * wNormSq
                CoeSet.a(0, 2) = wNormSq

                CoeSet.b(0, 0) = wNormSq + cSq + wNorm * c / Q
                CoeSet.b(0, 1) = 2 * wNormSq - 2 * cSq
                CoeSet.b(0, 2) = wNormSq + cSq - wNorm * c / Q

            ' Same denominator as VariQ_Lo; the numerator c²(1 − z⁻¹)² turns it into a highpass.
            Case FilterType_Index_e.VariQ_Hi
                CoeSet.a(0, 0) = cSq
                CoeSet.a(0, 1) = -2 * cSq
                CoeSet.a(0, 2) = cSq

                CoeSet.b(0, 0) = wNormSq + cSq + wNorm * c / Q
                CoeSet.b(0, 1) = 2 * wNormSq - 2 * cSq
                CoeSet.b(0, 2) = wNormSq + cSq - wNorm * c / Q

            ' Poles lie on a circle of radius wNorm at angle π·((2i+1)/(2N) + 1/2). For N = 3, i =
            ' 0 gives real −0.5·wNorm and imag 0.866·wNorm, and i = 1 lands on the real axis.
            Case FilterType_Index_e.Butterworth, FilterType_Index_e.Linkwitz
                ' Linkwitz is a Butterworth of half the order applied twice: for e_24dB, NrOrder
                ' becomes 2 and NrBiquad 0, and the copy below turns that single stage into rows 0
                ' and 1.
                If Filter_Set.Type___Index = FilterType_Index_e.Linkwitz Then
                    NrOrder = NrOrder / 2
                    NrBiquad = Fix(NrBiquad / 2)

                End If
                Dim real(7) As Decimal
                Dim imag(7) As Decimal

                For i = 0 To NrBiquad
                    AA = (2 * i + 1) / 2 / NrOrder + 1 / 2
                    real(i) = wNorm * Math.Cos(PI * AA)
                    imag(i) = wNorm * Math.Sin(PI * AA)
                Next
                Select Case Filter_Set.C_HiLo

                    Case Durchlassbereich_e.e_LoPass
                        For i = 0 To NrBiquad
                            ' Only a real-axis pole (odd N, last i) has imag near zero. It becomes
                            ' the first-order stage wNorm(1 + z⁻¹) / ((wNorm + c) + (wNorm −
                            ' c)z⁻¹).
                            If imag(i) < 0.001 Then
                                CoeSet.a(i, 0) = wNorm
                                CoeSet.a(i, 1) = wNorm
                                CoeSet.a(i, 2) = 0

                                CoeSet.b(i, 0) = wNorm + c
                                CoeSet.b(i, 1) = wNorm - c
                                CoeSet.b(i, 2) = 0

                            Else
                                ' Conjugate pole pair: the denominator s² − 2·real·s + real² +
                                ' imag² is mapped with s = c(1 − z⁻¹)/(1 + z⁻¹); the numerator
                                ' wNorm²(1 + z⁻¹)² puts both zeros at Nyquist.
                                CoeSet.a(i, 0) = wNormSq
                                CoeSet.a(i, 1) = wNormSq * 2
                                CoeSet.a(i, 2) = wNormSq

                                CoeSet.b(i, 0) = _
                                    cSq - 2 * real(i) * c + real(i) * real(i) + imag(i) * _
                                    imag(i)
                                CoeSet.b(i, 1) = _
                                    -2 * cSq + 2 * (real(i) * real(i) + imag(i) * _
                                    imag(i))
                                CoeSet.b(i, 2) = _
                                    cSq + 2 * real(i) * c + real(i) * real(i) + _
                                    imag(i) * imag(i)

                            End If
                        Next

                    ' Same poles as the lowpass; only the numerators change, to c(1 − z⁻¹) and
                    ' c²(1 − z⁻¹)², which moves the zeros to DC.
                    Case Durchlassbereich_e.e_HiPass
                        For i = 0 To NrBiquad
                            If imag(i) < 0.001 Then
                                CoeSet.a(i, 0) = c
                                CoeSet.a(i, 1) = -(c)
                                CoeSet.a(i, 2) = 0

                                CoeSet.b(i, 0) = wNorm + c
                                CoeSet.b(i, 1) = wNorm - c
                                CoeSet.b(i, 2) = 0

                            Else
                                CoeSet.a(i, 0) = cSq
                                CoeSet.a(i, 1) = cSq * -2
                                CoeSet.a(i, 2) = cSq

                                CoeSet.b(i, 0) = _
                                    cSq - 2 * real(i) * c + real(i) * real(i) + imag(i) * _
                                    imag(i)
                                CoeSet.b(i, 1) = _
                                    -2 * cSq + 2 * (real(i) * real(i) + imag(i) * _
                                    imag(i))
                                CoeSet.b(i, 2) = _
                                    cSq + 2 * real(i) * c + real(i) * real(i) + _
                                    imag(i) * imag(i)

                            End If
                        Next

                End Select
                ' Copies rows 0..NrBiquad into the following rows so the half-order Butterworth
                ' runs twice in cascade; NrBiquad then covers both copies (0 becomes 1, 1 becomes
                ' 3).
                If Filter_Set.Type___Index = FilterType_Index_e.Linkwitz Then
                    For i = 0 To NrBiquad Step 1
                        CoeSet.a(i + NrBiquad + 1, 0) = CoeSet.a(i, 0)
                        CoeSet.a(i + NrBiquad + 1, 1) = CoeSet.a(i, 1)
                        CoeSet.a(i + NrBiquad + 1, 2) = CoeSet.a(i, 2)
                        CoeSet.b(i + NrBiquad + 1, 0) = CoeSet.b(i, 0)
                        CoeSet.b(i + NrBiquad + 1, 1) = CoeSet.b(i, 1)
                        CoeSet.b(i + NrBiquad + 1, 2) = CoeSet.b(i, 2)

                    Next i
                    NrBiquad = NrBiquad * 2 + 1

                End If

            ' Peaking EQ in a half-scaled form: BB comes from the bandwidth wDigi/Q, AA and CC
            ' follow from BB, and a boost adds AplusOne·AA to the numerator. At DC the numerator
            ' and denominator sums both equal (0.5 + BB)(1 − cos wDigi), so the gain there is 0
            ' dB.
            Case FilterType_Index_e.Bell
                BB = 1 / 2 * (1 - Tan(wDigi / 2 / Q)) / (1 + Tan(wDigi / 2 / Q))
                AA = (1 / 2 - BB) / 2
                CC = -(1 / 2 + BB) * Cos(wDigi)
                ' A cut swaps the numerator and denominator of the boost with the same |GaindB|,
                ' so +6 dB and −6 dB are exact mirror images in dB. GaindB = 0 matches neither
                ' case, and row 0 stays unity.
                Select Case Math.Sign(GaindB)
                    Case -1
                        CoeSet.b(0, 0) = 1 / 2 + AplusOne * AA
                        CoeSet.b(0, 1) = CC
                        CoeSet.b(0, 2) = BB - AplusOne * AA
                        CoeSet.a(0, 0) = 1 / 2
                        CoeSet.a(0, 1) = CC
                        CoeSet.a(0, 2) = BB
                    Case 1
                        CoeSet.a(0, 0) = 1 / 2 + AplusOne * AA
                        CoeSet.a(0, 1) = CC
                        CoeSet.a(0, 2) = BB - AplusOne * AA
                        CoeSet.b(0, 0) = 1 / 2
                        CoeSet.b(0, 1) = CC
                        CoeSet.b(0, 2) = BB
                End Select

            ' Analog prototype (s² + s·Alin·wNorm/Q + wNorm²)/(s² + s·wNorm/Q + wNorm²) through
            ' the bilinear transform, with 2·BB·c carrying the numerator's s term. At Fc the gain
            ' is Alin, so −20 dB gives 0.1, and 0 dB makes numerator equal denominator, which is
            ' flat.
            Case FilterType_Index_e.Notch
                BB = Alin * 0.5 * wNorm / Q

                CoeSet.a(0, 0) = wNormSq + 2 * BB * c + cSq
                CoeSet.a(0, 1) = 2 * (wNormSq - cSq)
                CoeSet.a(0, 2) = wNormSq - 2 * BB * c + cSq

                CoeSet.b(0, 0) = wNormSq + wNorm * c / Q + cSq
                CoeSet.b(0, 1) = 2 * (wNormSq - cSq)
                CoeSet.b(0, 2) = wNormSq - wNorm * c / Q + cSq

            ' Q is forced to 1, which zeroes the (A + 1/A)(1/Q − 1) term, so AA = sin(wDigi)/2·√2
            ' (w/FS equals wDigi) and BB = 2·AA·√A. A boost puts the A-scaled terms in the
            ' numerator a; a cut moves them into the denominator b.
            Case FilterType_Index_e.ShelvLo_12dB
                Q = 1
                AA = Sin(w / FS) / 2 * Sqrt((CSng(A) + 1 / CSng(A)) * (1 / CSng(Q) - 1) + 2)
                BB = 2 * CSng(AA) * Sqrt(A)
                If GaindB >= 0 Then
                    CoeSet.b(0, 0) = CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) + BB
                    CoeSet.b(0, 1) = (CSng(A) - 1 + (CSng(A) + 1) * Cos(wDigi)) * -2
                    CoeSet.b(0, 2) = CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) - BB
                    CoeSet.a(0, 0) = A * (CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) + BB)
                    CoeSet.a(0, 1) = A * (CSng(A) - 1 - (CSng(A) + 1) * Cos(wDigi)) * 2
                    CoeSet.a(0, 2) = A * (CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) - BB)
                Else
                    CoeSet.a(0, 0) = CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) + BB
                    CoeSet.a(0, 1) = (CSng(A) - 1 + (CSng(A) + 1) * Cos(wDigi)) * -2
                    CoeSet.a(0, 2) = CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) - BB
                    CoeSet.b(0, 0) = A * (CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) + BB)
                    CoeSet.b(0, 1) = A * (CSng(A) - 1 - (CSng(A) + 1) * Cos(wDigi)) * 2
                    CoeSet.b(0, 2) = A * (CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) - BB)
                End If


            ' First-order shelf built from the unwarped w. For a boost, DC (z = 1) gives 2(1 +
            ' AplusOne)/2 = 10^(|GaindB|/20), about 1.995 for +6 dB, while Nyquist (z = −1) gives
            ' (2c/w)/(2c/w) = 1. A cut swaps a and b, which inverts that response.
            Case FilterType_Index_e.ShelvLo_6dB
                If GaindB >= 0 Then
                    CoeSet.a(0, 0) = 1 + AplusOne + c / w
                    CoeSet.a(0, 1) = (1 + AplusOne) - (c / w)
                    CoeSet.a(0, 2) = 0
                    CoeSet.b(0, 0) = 1 + c / w
                    CoeSet.b(0, 1) = 1 - c / w
                    CoeSet.b(0, 2) = 0
                Else
                    CoeSet.b(0, 0) = 1 + AplusOne + c / w
                    CoeSet.b(0, 1) = (1 + AplusOne) - (c / w)
                    CoeSet.b(0, 2) = 0
                    CoeSet.a(0, 0) = 1 + c / w
                    CoeSet.a(0, 1) = 1 - c / w
                    CoeSet.a(0, 2) = 0
                End If

            ' Mirror of ShelvLo_12dB with the signs of the cos terms flipped, so the A-scaled gain
            ' acts at high frequencies; Q is again forced to 1.
            Case FilterType_Index_e.ShelvHi_12dB
                Q = 1
                AA = Sin(w / FS) / 2 * Sqrt((CSng(A) + 1 / CSng(A)) * (1 / CSng(Q) - 1) + 2)
                BB = 2 * CSng(AA) * Sqrt(A)
                If GaindB >= 0 Then
                    CoeSet.b(0, 0) = CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) + BB
                    CoeSet.b(0, 1) = (CSng(A) - 1 - (CSng(A) + 1) * Cos(wDigi)) * 2
                    CoeSet.b(0, 2) = CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) - BB
                    CoeSet.a(0, 0) = A * (CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) + BB)
                    CoeSet.a(0, 1) = A * (CSng(A) - 1 + (CSng(A) + 1) * Cos(wDigi)) * -2
                    CoeSet.a(0, 2) = A * (CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) - BB)
                Else
                    CoeSet.a(0, 0) = CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) + BB
                    CoeSet.a(0, 1) = (CSng(A) - 1 - (CSng(A) + 1) * Cos(wDigi)) * 2
                    CoeSet.a(0, 2) = CSng(A) + 1 - (CSng(A) - 1) * Cos(wDigi) - BB
                    CoeSet.b(0, 0) = A * (CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) + BB)
                    CoeSet.b(0, 1) = A * (CSng(A) - 1 + (CSng(A) + 1) * Cos(wDigi)) * -2
                    CoeSet.b(0, 2) = A * (CSng(A) + 1 + (CSng(A) - 1) * Cos(wDigi) - BB)
                End If
            ' Mirror of ShelvLo_6dB: DC gives (2w/c)/(2w/c) = 1, and Nyquist gives 2(1 +
            ' AplusOne)/2, the full shelf gain.
            Case FilterType_Index_e.ShelvHi_6dB
                If GaindB >= 0 Then
                    CoeSet.a(0, 0) = w / c + 1 + AplusOne
                    CoeSet.a(0, 1) = w / c - 1 - AplusOne
                    CoeSet.a(0, 2) = 0
                    CoeSet.b(0, 0) = w / c + 1
                    CoeSet.b(0, 1) = w / c - 1
                    CoeSet.b(0, 2) = 0
                Else
                    CoeSet.b(0, 0) = w / c + 1 + AplusOne
                    CoeSet.b(0, 1) = w / c - 1 - AplusOne
                    CoeSet.b(0, 2) = 0
                    CoeSet.a(0, 0) = w / c + 1
                    CoeSet.a(0, 1) = w / c - 1
                    CoeSet.a(0, 2) = 0
                End If

        End Select
        ' Divides each stage by b(i,0) so the stored denominator starts with 1. b(i,0) is set last
        ' because the other divisions still need its old value, and unity rows divide by 1 and
        ' stay unchanged.
        For i = 0 To NrBiquad
            CoeSet.a(i, 0) = CoeSet.a(i, 0) / CoeSet.b(i, 0)
            CoeSet.a(i, 1) = CoeSet.a(i, 1) / CoeSet.b(i, 0)
            CoeSet.a(i, 2) = CoeSet.a(i, 2) / CoeSet.b(i, 0)

            CoeSet.b(i, 1) = CoeSet.b(i, 1) / CoeSet.b(i, 0)
            CoeSet.b(i, 2) = CoeSet.b(i, 2) / CoeSet.b(i, 0)
            CoeSet.b(i, 0) = 1

        Next

        ' NrBiQuad follows the slope even for single-stage types such as Bell, so rows 1..NrBiQuad
        ' are unity stages in that case.
        Filter_Set.NrBiQuad = NrBiquad

        ' Copies stages 0 and 1 into EVAL_CoeSet_PC and lists them in Data.RichTextBox1; b(0) is
        ' not copied because it is 1 after normalization. Application.DoEvents lets the form
        ' repaint during the calculation.
        If EVAL_SendCOEtoPC Then
            EVAL_CoeSet_PC(0).a(0) = CoeSet.a(0, 0)
            EVAL_CoeSet_PC(0).a(1) = CoeSet.a(0, 1)
            EVAL_CoeSet_PC(0).a(2) = CoeSet.a(0, 2)

            EVAL_CoeSet_PC(0).b(1) = CoeSet.b(0, 1)
            EVAL_CoeSet_PC(0).b(2) = CoeSet.b(0, 2)

            EVAL_CoeSet_PC(1).a(0) = CoeSet.a(1, 0)
            EVAL_CoeSet_PC(1).a(1) = CoeSet.a(1, 1)
            EVAL_CoeSet_PC(1).a(2) = CoeSet.a(1, 2)

            EVAL_CoeSet_PC(1).b(1) = CoeSet.b(1, 1)
            EVAL_CoeSet_PC(1).b(2) = CoeSet.b(1, 2)

            Select Case Filter_Set.Type___Index
                Case FilterType_Index_e.Butterworth, FilterType_Index_e.Linkwitz
                    Data.RichTextBox1.Text = "Butter/Link" + vbCrLf + vbCrLf
                    Data.RichTextBox1.Text += "a0: " & CoeSet.a(0, 0) & vbCrLf
                    Data.RichTextBox1.Text += "a1: " & CoeSet.a(0, 1) & vbCrLf
                    Data.RichTextBox1.Text += "a2: " & CoeSet.a(0, 2) & vbCrLf
                    Data.RichTextBox1.Text += "b1: " & CoeSet.b(0, 1) & vbCrLf
                    Data.RichTextBox1.Text += "b2: " & CoeSet.b(0, 2) & vbCrLf & vbCrLf
                    Data.RichTextBox1.Text += "a0: " & CoeSet.a(1, 0) & vbCrLf
                    Data.RichTextBox1.Text += "a1: " & CoeSet.a(1, 1) & vbCrLf
                    Data.RichTextBox1.Text += "a2: " & CoeSet.a(1, 2) & vbCrLf
                    Data.RichTextBox1.Text += "b1: " & CoeSet.b(1, 1) & vbCrLf
                    Data.RichTextBox1.Text += "b2: " & CoeSet.b(1, 2) & vbCrLf & vbCrLf
                    Data.RichTextBox1.Text += "wNorm    : " & wNorm & vbCrLf
                    Data.RichTextBox1.Text += "c        : " & c & vbCrLf
                    Data.RichTextBox1.Text += "AA       : " & AA & vbCrLf & vbCrLf
                ' Every type other than Butterworth and Linkwitz is labelled Bell in this listing.
                Case Else
                    Data.RichTextBox1.Text = "Bell" + vbCrLf + vbCrLf
                    Data.RichTextBox1.Text += "a0: " & CoeSet.a(0, 0) & vbCrLf
                    Data.RichTextBox1.Text += "a1: " & CoeSet.a(0, 1) & vbCrLf
                    Data.RichTextBox1.Text += "a2: " & CoeSet.a(0, 2) & vbCrLf
                    Data.RichTextBox1.Text += "b1: " & CoeSet.b(0, 1) & vbCrLf
                    Data.RichTextBox1.Text += "b2: " & CoeSet.b(0, 2) & vbCrLf & vbCrLf
                    Data.RichTextBox1.Text += "w        : " & wDigi & vbCrLf
                    Data.RichTextBox1.Text += "GainShelv: " & A & vbCrLf
                    Data.RichTextBox1.Text += "AA       : " & AA & vbCrLf
                    Data.RichTextBox1.Text += "BB       : " & BB & vbCrLf
            End Select
            Application.DoEvents()
        End If
        ' Appends stages 0 and 1 whatever NrBiquad is. With EVAL_PrintCoeToFile also set, it
        ' writes them to sw as one value per line under an order header.
        If EVAL_PrintCoe Then
            For i = 0 To 1
                Data.RichTextBox1.Text += CoeSet.a(i, 0) & vbCrLf
                Data.RichTextBox1.Text += CoeSet.a(i, 1) & vbCrLf
                Data.RichTextBox1.Text += CoeSet.a(i, 2) & vbCrLf
                Data.RichTextBox1.Text += CoeSet.b(i, 1) & vbCrLf
                Data.RichTextBox1.Text += CoeSet.b(i, 2) & vbCrLf

                If EVAL_PrintCoeToFile Then
                    sw.WriteLine("Order " & i.ToString & " (" & Fc & ")")
                    Dim tmp As String
                    tmp = CoeSet.a(i, 0)
                    ' Decimal-to-String conversion follows the current culture, which may use a
                    ' comma as the decimal separator; replacing it yields dot-separated numbers.
                    tmp = Replace(tmp, ",", ".")
                    sw.WriteLine(tmp)
                    tmp = CoeSet.a(i, 1)
                    tmp = Replace(tmp, ",", ".")
                    sw.WriteLine(tmp)
                    tmp = CoeSet.a(i, 2)
                    tmp = Replace(tmp, ",", ".")
                    sw.WriteLine(tmp)
                    tmp = CoeSet.b(i, 1)
                    tmp = Replace(tmp, ",", ".")
                    sw.WriteLine(tmp)
                    tmp = CoeSet.b(i, 2)
                    tmp = Replace(tmp, ",", ".")
                    sw.WriteLine(tmp)
                    sw.WriteLine("")

                End If

            Next
            Data.RichTextBox1.Text = Replace(Data.RichTextBox1.Text, ",", ".")
        End If

    End Sub
    ''' <summary>
    ''' Evaluates CoeSet stage OrderNr at frequency Xin for sample rate Fa and returns the magnitude
    ''' in dB and the unwrapped phase in degrees through Amp and Pha. PhaAdder is the running ±180
    ''' degree offset and, like ReOld, has to carry over between calls along a sweep.
    ''' </summary>
    Public Sub CalcAmpAndPha(ByRef Amp As Single, ByRef Pha As Single, ByVal Xin As Single, ByVal Fa As Single, ByVal OrderNr As Long, ByRef PhaAdder As Single)
        Dim zaehlerReal As Double
        Dim zaehlerImag As Double
        Dim nennerReal As Double
        Dim nennerImag As Double

        Dim a(2) As Double
        Dim b(2) As Double
        ' Halving all six coefficients scales numerator and denominator equally, so neither
        ' magnitude nor phase changes.
        a(0) = CoeSet.a(OrderNr, 0) / 2
        a(1) = CoeSet.a(OrderNr, 1) / 2
        a(2) = CoeSet.a(OrderNr, 2) / 2
        b(0) = CoeSet.b(OrderNr, 0) / 2
        b(1) = CoeSet.b(OrderNr, 1) / 2
        b(2) = CoeSet.b(OrderNr, 2) / 2

        zaehlerReal = 0
        zaehlerImag = 0
        nennerReal = 0
        nennerImag = 0
        Dim sinPK As Double
        Dim cosPK As Double
        Dim Wink As Double
        ' Sums coefficient·e^(+j·i·ω) for i = 0..2. With real coefficients this is the complex
        ' conjugate of the response at e^(−j·i·ω), which is why the phase below is negated.
        For i = 0 To 2
            Wink = (i * 2 * PI * Xin / Fa)
            sinPK = Sin(Wink)
            cosPK = Cos(Wink)
            zaehlerReal += (a(i) * cosPK)
            zaehlerImag += (a(i) * sinPK)
            nennerReal += (b(i) * cosPK)
            nennerImag += (b(i) * sinPK)
        Next
        Dim PhaRe As Double
        Dim PhaIm As Double
        ' PhaRe holds the imaginary part and PhaIm the real part of numerator × conj(denominator),
        ' whose angle is the stage's phase.
        PhaRe = zaehlerImag * nennerReal - zaehlerReal * nennerImag
        PhaIm = zaehlerReal * nennerReal + zaehlerImag * nennerImag

        ' Atan covers only −90..90 degrees, so each sign change of PhaIm against the previous
        ' point shifts PhaAdder by −180. ReOld = 0 means there is no previous point; in that case
        ' a first point in the third quadrant adds +180 instead.
        If ReOld <> 0 Then
            If ((ReOld < 0) And (PhaIm > 0)) Or ((ReOld > 0) And (PhaIm < 0)) Then
                PhaAdder = PhaAdder - 180
            End If
        Else
            If (PhaRe < 0) And (PhaIm < 0) Then
                PhaAdder = PhaAdder + 180
            End If
        End If
        ' Shared with CalcPha; a new sweep continues from the last point of the previous one
        ' unless the caller sets ReOld back to 0.
        ReOld = PhaIm
        ' Ratio of |numerator| to |denominator| in dB; ShelvLo_6dB with +6 dB at Xin = 0 gives
        ' 20·log10(1.995) ≈ 6 dB.
        Amp = 20 * Log10(Sqrt((zaehlerReal ^ 2 + zaehlerImag ^ 2) / (nennerReal ^ 2 + nennerImag ^ 2)))
        Pha = (Atan(-(PhaRe) / PhaIm)) * 180 / PI + PhaAdder

    End Sub
    ''' <summary>
    ''' Magnitude only, in dB, of CoeSet stage OrderNr at frequency Xin for sample rate Fa; it
    ''' neither reads nor updates ReOld. At Xin = 0 the sums reduce to the coefficient totals, which
    ''' gives the DC gain.
    ''' </summary>
    Public Function CalcAmp(ByVal Xin As Double, ByVal Fa As Double, ByVal OrderNr As Long) As Double
        Dim Amp As Double

        Dim Fpk As Double = Xin / Fa
        Dim zaehlerReal As Double
        Dim zaehlerImag As Double
        Dim nennerReal As Double
        Dim nennerImag As Double

        Dim a(2) As Double
        Dim b(2) As Double
        a(0) = CoeSet.a(OrderNr, 0)
        a(1) = CoeSet.a(OrderNr, 1)
        a(2) = CoeSet.a(OrderNr, 2)
        b(0) = CoeSet.b(OrderNr, 0)
        b(1) = CoeSet.b(OrderNr, 1)
        b(2) = CoeSet.b(OrderNr, 2)

        zaehlerReal = 0
        zaehlerImag = 0
        nennerReal = 0
        nennerImag = 0
        For i = 0 To 2
            zaehlerReal += a(i) * Cos(2 * i * PI * Fpk)
            zaehlerImag += a(i) * Sin(2 * i * PI * Fpk)
            nennerReal += b(i) * Cos(2 * i * PI * Fpk)
            nennerImag += b(i) * Sin(2 * i * PI * Fpk)
        Next

        ' The 0.5 factor appears in the numerator and the denominator alike and cancels in the
        ' ratio.
        zaehlerReal = 0.5 * zaehlerReal ^ 2
        zaehlerImag = 0.5 * zaehlerImag ^ 2

        nennerReal = 0.5 * nennerReal ^ 2
        nennerImag = 0.5 * nennerImag ^ 2

        Amp = 20 * Log10(Sqrt((zaehlerReal + zaehlerImag) / (nennerReal + nennerImag)))
        Return Amp

    End Function

    ''' <summary>
    ''' Phase of stage OrderNr in degrees, using the same conjugate evaluation and quadrant tracking
    ''' as CalcAmpAndPha. The return value is the raw arctangent in −90..90; the ±180 offset is
    ''' passed back only through PhaAdder.
    ''' </summary>
    Public Function CalcPha(ByVal Xin As Double, ByVal Fa As Double, ByVal OrderNr As Long, ByRef PhaAdder As Double) As Double
        Dim Fpk As Double = Xin / Fa
        Dim zaehlerReal As Double
        Dim zaehlerImag As Double
        Dim nennerReal As Double
        Dim nennerImag As Double

        Dim a(2) As Double
        Dim b(2) As Double
        a(0) = CoeSet.a(OrderNr, 0)
        a(1) = CoeSet.a(OrderNr, 1)
        a(2) = CoeSet.a(OrderNr, 2)
        b(0) = CoeSet.b(OrderNr, 0)
        b(1) = CoeSet.b(OrderNr, 1)
        b(2) = CoeSet.b(OrderNr, 2)

        zaehlerReal = 0
        zaehlerImag = 0
        nennerReal = 0
        nennerImag = 0
        For i = 0 To 2
            zaehlerReal += a(i) * Cos(2 * i * PI * Fpk)
            zaehlerImag += a(i) * Sin(2 * i * PI * Fpk)
            nennerReal += b(i) * Cos(2 * i * PI * Fpk)
            nennerImag += b(i) * Sin(2 * i * PI * Fpk)
        Next
        zaehlerReal = 0.5 * zaehlerReal
        zaehlerImag = 0.5 * zaehlerImag
        nennerReal = 0.5 * nennerReal
        nennerImag = 0.5 * nennerImag

        Dim PhaRe As Double
        Dim PhaIm As Double
        PhaRe = zaehlerImag * nennerReal - zaehlerReal * nennerImag
        PhaIm = zaehlerReal * nennerReal + zaehlerImag * nennerImag
        Dim Pha As Double
        ' When PhaIm is 0, Double division gives ±infinity and Atan returns ±90 degrees.
        Pha = Atan(-(PhaRe) / PhaIm) * 180 / PI
        ' Unlike CalcAmpAndPha, a real part of exactly 0 counts as non-negative here, so a move
        ' from negative to 0 also shifts PhaAdder by −180.
        If ReOld <> 0 Then
            If (ReOld < 0) And (PhaIm >= 0) Then
                PhaAdder = PhaAdder - 180
            End If

            If ((ReOld >= 0) And (PhaIm < 0)) Then
                PhaAdder = PhaAdder - 180
            End If

        Else
            If (PhaRe < 0) And (PhaIm < 0) Then
                PhaAdder = PhaAdder + 180
            End If
        End If
        ' Stored for the next call and shared with CalcAmpAndPha.
        ReOld = PhaIm
        Return Pha

    End Function
#End Region

End Module
