''' <summary>
''' Volume scales shared by the faders (MyTrackBar), W_Volume and Group_Control_In_Volume.
''' </summary>
Public Module A_Levels
    ''' <summary>
    ''' Slider position maps to dB through this table. Index 0 is -100 dB and index 59 is 0 dB.
    ''' Steps are 6 dB at the low end, 1 dB in the middle and 0.5 dB from -7 upward. For example,
    ''' index 47 is -6 dB.
    ''' </summary>
    Public In_Volume_dB_Lookup() As String = {-100, -94, -88, -82, -76, -70, -64, -60, -57, -54, -51, -48, -45, -42, -40, -38, -36, -35, -34, -33, -32, -31, -30, -29, -28, -27, -26, -25, -24, -23, -22, -21, -20, -19, -18, -17, -16, -15, -14, -13, -12, -11, -10, -9, -8, -7, -6.5, -6, -5.5, -5, -4.5, -4, -3.5, -3, -2.5, -2, -1.5, -1, -0.5, 0}
    ''' <summary>dB marks of the fader scales, from 0 dB down to -100 dB ("off").</summary>
    Public dB_Values() As String = {0, -3, -6, -10, -15, -20, -26, -32, -40, -60, -100}
End Module
