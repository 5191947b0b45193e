' Holds one bar's state as plain public fields: its name and RENBELIX number, IoC, input and
' channel numbers, volume encoder settings, and four RENBELIX values kept as current, old and new
' copies. Since it is a Structure, assigning it copies every field, so an edited copy does not
' change the stored original.
Imports System.Windows.Forms

Public Structure Bar_S
    Public Name As String
    Public RENBELIXNr As Integer
    Public IoC As A_Communication.IoC_te
    Public InNr As Integer
    Public ChNr As Integer
    Public Volume_Encoder_Combine As Combine_e
    Public Volume_Encoder_Mute As Boolean
    Public Volume_Encoder_dB As Single
    Public Limiter_OnOff As Boolean
    Public RENBELIX_Drop As Double
    Public RENBELIX_Peak As Double
    Public RENBELIX_Threshold As Double
    Public RENBELIX_Limiter_Gain As Double

    ''' <summary>
    ''' The old and new groups repeat the same four values in the same order: Drop, Peak, Threshold
    ''' and Limiter_Gain.
    ''' </summary>
    Public RENBELIX_old_Drop As Double
    Public RENBELIX_old_Peak As Double
    Public RENBELIX_old_Threshold As Double
    Public RENBELIX_old_Limiter_Gain As Double

    Public RENBELIX_new_Drop As Double
    Public RENBELIX_new_Peak As Double
    Public RENBELIX_new_Threshold As Double
    Public RENBELIX_new_Limiter_Gain As Double

    Public Bars_In_Clip_State_old As Boolean
    Public Volume_Encoder_Mute_old As Boolean
    Public Bars_Ch_Limiter_Gain_old As Boolean
    Public Bars_Ch_Clip_State_old As Boolean

    Public Ch_Mute_old As Boolean
    Public RENBELIX_In_Mute_dB_old As Boolean

End Structure
