Imports LANREVIO.A_Communication
Imports LANREVIO.A_FilterRoutines
''' <summary>
''' Holds one channel's input routing, one bit per input (e_Routing). A change goes to
''' P_Preset.Ch(IoCNr) and to the unit through Sync1, or in group mode to every linked channel
''' through Sync_Group.
''' </summary>
Public Class Class_Routing
    Public IoC As IoC_te
    Public IoCNr As IoC_Nr_te
    Public P_Preset As S_Preset 'punktiert also
    Public Group_Nr As Integer 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
    Public Is_Group As Boolean 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
    Public _Group_Control_Base As Group_Control_Base 'wird nur benötigt, wenn die Klasse in einem Group_Control verwendet wird
    Private _Routing As e_Routing

    Public Property Routing As e_Routing
        Get
            Return _Routing
        End Get
        Set(value As e_Routing)
            If _Routing = value Then Exit Property
            Routing_without_Group_Handling = value
            If Is_Group Then
                Sync_Group(_Group_Control_Base.Group_Nr, Param_Handler_te.e_Ch_Routing, IoC_te.e_Ch, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamChRouting, 0, Detailed_Parameter_te.e_Ch_Routing, value, _Group_Control_Base)
            Else
                Sync1(Param_Handler_te.e_Ch_Routing, IoC_te.e_Ch, IoCNr, OLD_RENBELIX_Parameter_13_te.eParamChRouting, 0, Detailed_Parameter_te.e_Ch_Routing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sets the routing without sending it; a single channel also gets it in its preset entry.
    ''' </summary>
    Public WriteOnly Property Routing_without_Group_Handling As e_Routing
        Set(value As e_Routing)
            _Routing = value
            If Not Is_Group Then P_Preset.Ch(IoCNr).Routing = value
        End Set
    End Property

    Public Sub InitMe(ByVal _IoC As IoC_te, ByVal _IoCNr As IoC_Nr_te)
        IoC = _IoC
        IoCNr = _IoCNr
    End Sub

End Class
