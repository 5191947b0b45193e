Imports LANREVIO.A_Communication
Imports LANREVIO.A_FilterRoutines
''' <summary>
''' Holds one input's source: the left, the right or both inputs of its pair, two bits per input in
''' the mono byte (Set_Input_Source, Get_Input_Source). Source only fills P_Preset.In(IoCNr);
''' Increment_Source_and_Sync also sends it.
''' </summary>
Public Class Class_Source
    Public Enum Source_e As Byte
        Left = 1
        Right = 2
        Left_and_Right = 3
    End Enum

    Public IoC As IoC_te
    Public IoCNr As IoC_Nr_te
    Public P_Preset As S_Preset 'punktiert also
    Private _Source As Source_e

    Public Property Source As Source_e
        Get
            Return _Source
        End Get
        Set(value As Source_e)
            ' Only the two source bits are kept.
            _Source = value And &H3
            P_Preset.In(IoCNr).Input_Source = _Source
        End Set
    End Property

    Public Function Source_String(ByVal Value As Source_e) As String
        Return {"", "L", "R", "L+R"}(Value And &H3)
    End Function

    ''' <summary>
    ''' Steps Left, Right, Left_and_Right, Left ... and sends the new source; the next overview refresh
    ''' shows it.
    ''' </summary>
    Public Sub Increment_Source_and_Sync()
        Source = _Source Mod 3 + 1
        _Sync1_once_ = True
        Sync1(Param_Handler_te.e_In_Mono_Source, IoC_te.e_In, IoCNr, OLD_RENBELIX_Parameter_13_te.eParamInSource, 0, Detailed_Parameter_te.e_In_Source)
        RC1.UC_Overview1.Set_G_Refresh_Overview_F(True, False)
    End Sub

    Public Sub InitMe(ByVal _IoC As IoC_te, ByVal _IoCNr As IoC_Nr_te)
        IoC = _IoC
        IoCNr = _IoCNr
    End Sub

End Class
