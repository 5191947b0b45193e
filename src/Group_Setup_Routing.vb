' Shows and edits a group's channel routing, held as a bit mask in a Class_Routing and displayed
' by a UserC_Routing that are both created in Me_Load. No per-slot copies are kept: store does
' nothing, load only refreshes the editor, and Fill_Presete always writes the current routing into
' the chosen preset. Members_Changed trims the routing to the bits the group allows and then
' redraws and resizes. GC_On_activated disables editing while G_Group_Control_OnOff is set.
Imports LANREVIO.W_Group_Control_Funktionen

Public Class Group_Setup_Routing
    Inherits Group_Control_Base
    Public P_UserC_Routing As UserC_Routing
    Public P_Class_Routing As Class_Routing
    Public Size_before_Load As Integer = 20

    Public Overrides Sub Invalidate_CRCs()
        MyBase.Invalidate_CRCs()

    End Sub

    ''' <summary>
    ''' Writes the group's current routing into channel IoCNr of member RENBELIX_List_Nr in group preset
    ''' PNr. PNr picks only the target preset; the value always comes from P_Class_Routing.
    ''' </summary>
    Public Overrides Sub Fill_Presete(ByVal RENBELIX_List_Nr As Integer, ByVal PNr As Integer, ByVal IoCNr As IoC_Nr_te)

        Dim V1 As UInteger

        With G_Group_Preset(PNr).RENBELIX_Preset(RENBELIX_List_Nr)

            ' CByte limits the routing to 0 to 255, and a larger value raises an OverflowException
            ' here.
            V1 = CByte(P_Class_Routing.Routing)

            ' The value is assigned only when it differs, so the channel setter does not run for
            ' an unchanged routing.
            If CByte(.Ch(IoCNr).Routing) = V1 Then : Else : .Ch(IoCNr).Routing = CByte(V1) : End If

            If with_message Then
                debug_string &= ", IoC Gain: Group: " & Group_Nr & ", " & RENBELIX_List_Name(RENBELIX_List_Nr) & ", IoC: " & IoCNr & ", Channel Routing: " & V1 & vbNewLine

            End If
            print_debug_string = True
        End With
    End Sub

    Public Overrides Sub Execute_Controls_Command()
        MyBase.Execute_Controls_Command()

        Select Case G_Controls_Command

            Case G_Controls_Command_e.e_fill_Preset_0
            Case G_Controls_Command_e.e_Store_Preset
            Case G_Controls_Command_e.e_Load_Preset
                ' There are no stored slots here, so a load only redraws the editor from the
                ' current model.
                If G_Group_Setup_Preset_Nr > 0 Then
                    P_UserC_Routing.Refresh_Elements()
                End If

            Case G_Controls_Command_e.e_Group_Setup_Visible
                Me.Visible = True

            Case G_Controls_Command_e.e_Group_Setup_Konflikt

        End Select
    End Sub

    Public Overrides Sub MyMouseWheel(ByVal Direction As Integer)

    End Sub

    Public Overrides Sub GC_On_activated()
        ' This is set before the base call, so the base logic sees the new Enabled state.
        Me.Enabled = Not CBool(G_Group_Control_OnOff)
        MyBase.GC_On_activated()


    End Sub


    Public Overrides Sub Call_from_Timer()
        MyBase.Call_from_Timer()

    End Sub

    Public Overrides Sub Refresh_Group_Nr()
        MyBase.Refresh_Group_Nr()

    End Sub

    Public Overrides Sub Size_Changed(ByVal S As Size)
        MyBase.Size_Changed(S)

    End Sub


    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

    End Sub


    Public Overrides Sub Members_Changed()
        MyBase.Members_Changed()
        ' (1 << n) - 1 keeps the lowest n bits, with n from G_Group_Max_Routing for this group.
        ' For n = 3 the mask is 7, so a routing of 13 (binary 1101) becomes 5. The shift count on
        ' an Integer 1 is taken modulo 32, and n = 0 clears every bit.
        P_Class_Routing.Routing_without_Group_Handling = P_Class_Routing.Routing And (1 << G_Group_Max_Routing(Group_Nr)) - 1
        P_UserC_Routing.Refresh_Elements()
        Change_Size()
    End Sub

    Private Sub Change_Size()
        ' The size adds 1 pixel plus 20 for the header to the editor's extents, for example 301 by
        ' 221 when the editor reaches 300 by 200, and it does not depend on Setup_View.
        Set_Root_Size(New Size(Get_X(P_UserC_Routing) + 1, Get_Y(P_UserC_Routing) + 1 + 20))
        Postion_Symbols()

        Me.Invalidate()
    End Sub


    Private Sub B_View_MouseClick(sender As Object, e As MouseEventArgs) Handles B_View.MouseClick

        Setup_View = Setup_View Xor 1
        Change_Size()

    End Sub

    Public Overrides Sub Me_Load()

        Setup_ID = Setup_ID_e.Ch_Rou
        L_Header = "Routing"
        ' Editor and model are created and linked in the same order as the limiter setup. The
        ' starting mask goes to Routing_without_Group_Handling, and Open must come before
        ' Refresh_Elements.
        P_UserC_Routing = New UserC_Routing(IoC, True)
        P_UserC_Routing.IoC = IoC
        P_UserC_Routing.Left = 1
        P_UserC_Routing.Top = 25
        P_Class_Routing = New Class_Routing
        P_Class_Routing._Group_Control_Base = Me
        P_Class_Routing.Group_Nr = Group_Nr
        P_Class_Routing.Is_Group = True
        P_Class_Routing.InitMe(IoC, IoC_Nr_te.e_IoC_Nr_1)
        P_Class_Routing.Routing_without_Group_Handling = e_Routing.eInRouting_00000001

        P_UserC_Routing.Open(P_Class_Routing)
        Me.Controls.Add(P_UserC_Routing)

        P_UserC_Routing.Refresh_Elements()
        P_UserC_Routing.Parent_Group_Setup_Routing = Me

        Get_DSCs()
        Change_Size()
        Refresh_Group_Nr()
        L_Header_Left = True

        ' The colours are set last, after Refresh_Group_Nr.
        Me.BackColor = Dark_30
        P_UserC_Routing.BackColor = Dark_30
        L_Group_Nr.BackColor = Dark_30
        L_Group_Nr.ForeColor = Dark_150_Button_Fore_Disabled
    End Sub

    Public Overrides Sub Me_Dispose()
    End Sub

    Public Sub New()

        InitializeComponent()


        ' Exceptions while the base properties are set are caught and discarded, so construction
        ' always finishes.
        Try
            Min_Width = 10
            Min_Height = 10
            Me.BackColor = Dark_48_Button_Back_Enabled
            PB_Resize_Visible = False

        Catch ex As Exception
            Dim ok = 1
        End Try
    End Sub

End Class
