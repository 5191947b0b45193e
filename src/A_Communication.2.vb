' Stores a pending Single-valued parameter update, with up to three optional companion values, in
' a module-level table indexed by the parameter id found in G_Detailed_Parameter_SyncFlags_shadow,
' then sets something_to_send. Set_Global_Value_Single writes Global_Values using the live handler
' and parameter fields, and only does so while remote control is on or overridden.
' Set_Global_Value_Single_Group writes Global_Values_Group using the shadow fields and has no such
' check. Both read the shadow parameter id, so it must be set before either is called.
Option Explicit On
Option Strict On

Imports System
Imports System.Timers
Imports System.IO.Ports

Partial Public Module A_Communication

    '********************************************************************
    '*************** Partieller Inhalt siehe A_Communication.vb   *******


    '**********************************************************************************************************
    '************************************** Set Global Sync Values ********************************************
    '**********************************************************************************************************


    Private Sub Set_Global_Value_Single(MySingle As Single, Optional MySingle_F As Single = 0, Optional MySingle_G_S As Single = 0, Optional MySingle_Q As Single = 0)
        Dim MyDetailedPar As Detailed_Parameter_te
        ' Returns without writing unless remote control is on or the override flag is set. The
        ' override is cleared on every call that gets past this line, so setting it lets through
        ' one call only.
        If G_RemoteControlOn_F = False And G_OverRule_RCon_F = False Then Exit Sub ' Für Hardware-Bypass, Verstellung der RENBELIX30 umgehen
        G_OverRule_RCon_F = False
        MyDetailedPar = G_Detailed_Parameter_SyncFlags_shadow
        '*** handle Channel-Ganged Parameters:
        If G_EQ_Single_Fc_Gain = True Then
            ' In single Fc/Gain mode an Fc or Gain id is moved to the combined slot, so that both
            ' settings share one entry. For example, e_Ch_EQ_Gain is stored under e_Ch_EQ_Fc_Gain.
            If MyDetailedPar = Detailed_Parameter_te.e_Ch_EQ_Fc Or MyDetailedPar = Detailed_Parameter_te.e_Ch_EQ_Gain Then MyDetailedPar = Detailed_Parameter_te.e_Ch_EQ_Fc_Gain
            If MyDetailedPar = Detailed_Parameter_te.e_In_EQ_Fc Or MyDetailedPar = Detailed_Parameter_te.e_In_EQ_Gain Then MyDetailedPar = Detailed_Parameter_te.e_In_EQ_Fc_Gain
        End If

        ' All fields of the entry are overwritten, so a later call for the same id replaces the
        ' earlier values.
        Global_Values(MyDetailedPar).Type = Global_Values_e.e_Single
        Global_Values(MyDetailedPar).MySingle = MySingle
        Global_Values(MyDetailedPar).MySingle_F = MySingle_F
        Global_Values(MyDetailedPar).MySingle_G_S = MySingle_G_S
        Global_Values(MyDetailedPar).MySingle_Q = MySingle_Q
        Global_Values(MyDetailedPar).Param_Handler_13 = Global_3_Param_Handler
        Global_Values(MyDetailedPar).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13
        Global_Values(MyDetailedPar).SoftUpdate_F = G_SoftUpdate_F
        something_to_send = True

    End Sub ' Set_Global_Value_Single


    Private Sub Set_Global_Value_Single_Group(MySingle As Single, Optional MySingle_F As Single = 0, Optional MySingle_G_S As Single = 0, Optional MySingle_Q As Single = 0)
        Dim MyDetailedPar As Detailed_Parameter_te
        ' Unlike Set_Global_Value_Single, there is no remote-control check here, and
        ' G_OverRule_RCon_F is left untouched.
        MyDetailedPar = G_Detailed_Parameter_SyncFlags_shadow
        '*** handle Channel-Ganged Parameters:
        If G_EQ_Single_Fc_Gain = True Then
            If MyDetailedPar = Detailed_Parameter_te.e_Ch_EQ_Fc Or MyDetailedPar = Detailed_Parameter_te.e_Ch_EQ_Gain Then MyDetailedPar = Detailed_Parameter_te.e_Ch_EQ_Fc_Gain
            If MyDetailedPar = Detailed_Parameter_te.e_In_EQ_Fc Or MyDetailedPar = Detailed_Parameter_te.e_In_EQ_Gain Then MyDetailedPar = Detailed_Parameter_te.e_In_EQ_Fc_Gain
        End If

        Global_Values_Group(MyDetailedPar).Type = Global_Values_e.e_Single
        Global_Values_Group(MyDetailedPar).MySingle = MySingle
        Global_Values_Group(MyDetailedPar).MySingle_F = MySingle_F
        Global_Values_Group(MyDetailedPar).MySingle_G_S = MySingle_G_S
        Global_Values_Group(MyDetailedPar).MySingle_Q = MySingle_Q
        ' Handler and parameter come from the shadow copies rather than the live ones. This entry
        ' also records the do-not-show flag.
        Global_Values_Group(MyDetailedPar).Param_Handler_13 = Global_3_Param_Handler_Shadow
        Global_Values_Group(MyDetailedPar).OLD_RENBELIX_Parameter_13 = Global_5_Parameter_13_Shadow
        Global_Values_Group(MyDetailedPar).SoftUpdate_F = G_SoftUpdate_F
        Global_Values_Group(MyDetailedPar).Do_not_Show_Values_F = G_Do_not_Show_Values_F
        something_to_send = True

    End Sub ' Set_Global_Value_Single_Group

End Module
