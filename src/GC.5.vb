' Part of the GC form. It rebuilds the RENBELIX list grid from the member grid and derives access
' flags from it. It handles the form's lifecycle: construction, Load, and closing through RC1. It
' lays the form out on resize and while the container separator or the resize grip is dragged, and
' it routes toolbar, menu and button clicks to the form's other handlers. Shared state such as
' Container_Split, C_Standard_Table_Height_Group_List, MeRect and the G_ flags is written here and
' read by the layout routines (Locate_Container, DGV_Lists__Size_and_Location). Closing hides the
' form while RC1 is visible; otherwise closing is handed to RC1.
Option Strict Off
Option Explicit On


Imports System.Net.Sockets
Imports LANREVIO.A_Communication
Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Drawing

Partial Public Class GC
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Rebuilds DGV_RENBELIX_List from DGV_Member_List, then refreshes RENBELIXNr_to_MAC_Short and the access
  ''' flags. Any exception is only logged, so the list may be left half built.
  ''' </summary>
  Public Sub Rebuild_RENBELIX_List_from_Scratch()

    Debug_WriteLine_MESSAGE_WITH_FILTER(vbCrLf & "FUNCTION: Rebuild_RENBELIX_List_from_Scratch:")

    Try
      Dim Text_Member_ID As String
      Dim Text_Member_Name As String
      Dim Text_Member_MAC_Short As String
      Dim Text_Member_USB_Path As String
      Dim Text_Member_Status As String
      Dim Text_Member_ID_Name As String
      Dim Text_Member_Nr As Integer
      Dim Text_Member_Nr_of_In As String
      Dim Text_Member_Nr_of_Ch As String
      Dim Text_Member_RENBELIX_Model_Nr As RENBELIX_Model_Nr_e


      Dim Text_RENBELIX_List_ID As String
      Dim Text_RENBELIX_List_Name As String
      Dim Text_RENBELIX_List_MAC_Short As String
      Dim Text_RENBELIX_List_ID_Name As String

      Dim RENBELIX_ListNr As Integer
      Dim Member_RENBELIX_Nr As Integer
      Dim NewRow As Boolean

      Dim RENBELIX_Requested As Boolean
      Dim RENBELIX_Reply_Bootloader As Boolean
      Dim RENBELIX_Unlocked As Boolean

      ' Tallies for the access flags set at the end. A row counts as requested when it is orange
      ' or "connected", and as unlocked only when it is "connected".
      Dim Counter_RENBELIX_Requested As Integer
      Dim Counter_RENBELIX_Unlocked As Integer

      'Loeschen aller RENBELIX_List Nummern
      For Each row As DataGridViewRow In DGV_RENBELIX_List.Rows
        Dim Index As Integer
        Index = row.Index
        ' Marks every old row with -2. The removal loop after the rebuild deletes any row still
        ' holding this mark.
        DGV_RENBELIX_List.Rows(Index).Cells("C_RENBELIX_List_Nr").Value = -2

      Next

      ' Liste wird neu aufgebaut aus den Members, da die Liste nicht als Stringarray gespeichert werden kann.
      DGV_RENBELIX_List.Rows.Clear()


      ' Each member either merges into an existing list row or appends a new one, so duplicate
      ' members collapse into one row. For example, two members with the same MAC_Short yield a
      ' single row, and the second member's values overwrite the first's.
      For Each MyRow As DataGridViewRow In DGV_Member_List.Rows
        Dim MyMemberNr As Integer = MyRow.Index
        Text_Member_ID = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_ID").Value
        Text_Member_Name = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_Name").Value
        Text_Member_Status = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_Status").Value

        Text_Member_ID_Name = Text_Member_ID & ":" & Text_Member_Name
        Text_Member_MAC_Short = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_MAC_Short").Value
        Text_Member_USB_Path = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_USB_Path").Value
        Text_Member_Nr = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_Nr").Value
        Text_Member_Nr_of_In = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_Nr_of_In").Value
        Text_Member_Nr_of_Ch = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_Nr_of_Ch").Value
        Text_Member_RENBELIX_Model_Nr = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_RENBELIX_Model_Nr").Value


        NewRow = True


        ' After the inner loop, RENBELIX_ListNr holds the matched row's index on a match. Without
        ' a match, it is replaced below by the index of the appended row.
        RENBELIX_ListNr = -1
        For Each RENBELIX_Row As DataGridViewRow In DGV_RENBELIX_List.Rows
          RENBELIX_ListNr = RENBELIX_Row.Index
          Text_RENBELIX_List_ID = DGV_RENBELIX_List.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_ID").Value
          Text_RENBELIX_List_Name = DGV_RENBELIX_List.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Name").Value
          Text_RENBELIX_List_ID_Name = Text_RENBELIX_List_ID & ":" & Text_RENBELIX_List_Name
          Text_RENBELIX_List_MAC_Short = DGV_RENBELIX_List.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_MAC_Short").Value


          ' Rows match by MAC_Short unless the member's MAC_Short equals this literal. In that
          ' case they match by the "ID:Name" string instead.
          If Not Text_Member_MAC_Short = "F:FF:FF" Then
            If Text_Member_MAC_Short = Text_RENBELIX_List_MAC_Short Then
              NewRow = False
              Exit For
            End If
          ElseIf Not Text_Member_ID_Name = "" And Text_Member_ID_Name = Text_RENBELIX_List_ID_Name Then
            NewRow = False
            Exit For
          End If

        Next



        Dim NewRow_NoName As Boolean = False
        ' A result of -1 or below means the member has no RENBELIX to take live values from.
        Member_RENBELIX_Nr = Get_RENBELIXNr_from_MemberNr(MyMemberNr)

        Dim MyDGV As MyDataGridView = DGV_RENBELIX_List

        If NewRow Then
          MyDGV.Rows.Add()
          RENBELIX_ListNr = MyDGV.Rows.Count - 1
        End If

        If Member_RENBELIX_Nr > -1 Then
          ' A RENBELIX without d_bit_Group_Control is handled as if absent. Its row then shows the
          ' member's own cell values in red.
          If Not RENBELIX_Status(Member_RENBELIX_Nr).d_bit_Group_Control Then Member_RENBELIX_Nr = -1
        End If


        ' Written on every member pass, so a merged row keeps the number of the last member that
        ' matched it.
        MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Nr").Value = Member_RENBELIX_Nr



        If Member_RENBELIX_Nr > -1 Then
          RENBELIX_Reply_Bootloader = RENBELIX_Status(Member_RENBELIX_Nr).Reply_from_Bootloader
          ' The ID cell is left blank while the reply comes from the bootloader. IIf evaluates
          ' both branches, so RENBELIX_ID is read either way.
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_ID").Value = IIf(RENBELIX_Reply_Bootloader, "", RENBELIX_Status(Member_RENBELIX_Nr).RENBELIX_ID)
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Name").Value = RENBELIX_Status(Member_RENBELIX_Nr).RENBELIX_Name
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Status").Value = RENBELIX_Status(Member_RENBELIX_Nr).Status

          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_MAC_Short").Value = RENBELIX_Status(Member_RENBELIX_Nr).MAC_Short

          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_NrIn").Value = Text_Member_Nr_of_In
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_NrCh").Value = Text_Member_Nr_of_Ch
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Model_Nr").Value = RENBELIX_Status(Member_RENBELIX_Nr).RENBELIX_Model_Nr
          RENBELIX_Requested = RENBELIX_Status(Member_RENBELIX_Nr).Password_is_requested
          RENBELIX_Unlocked = RENBELIX_Status(Member_RENBELIX_Nr).Password_is_unlocked

          ' Colour precedence: down is red; password requested but not unlocked is orange; a
          ' status containing "connected" is Gainsboro. Any other state keeps the default colour
          ' and adds to neither counter.
          If Not RENBELIX_Status(Member_RENBELIX_Nr).Status_UP Then
            MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Status").Style.ForeColor = Color.Red
          ElseIf RENBELIX_Requested And Not RENBELIX_Unlocked Then
            MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Status").Style.ForeColor = Color.DarkOrange
            Counter_RENBELIX_Requested += 1
          ElseIf RENBELIX_Status(Member_RENBELIX_Nr).Status.Contains("connected") Then
            MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Status").Style.ForeColor = Color.Gainsboro
            Counter_RENBELIX_Requested += 1
            Counter_RENBELIX_Unlocked += 1
          End If

        Else
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_ID").Value = Text_Member_ID
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Name").Value = Text_Member_Name
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Status").Value = DGV_Member_List.Rows(MyMemberNr).Cells("C_Member_Status").Value

          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_MAC_Short").Value = Text_Member_MAC_Short

          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_NrIn").Value = Text_Member_Nr_of_In
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_NrCh").Value = Text_Member_Nr_of_Ch
          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Model_Nr").Value = Text_Member_RENBELIX_Model_Nr

          MyDGV.Rows(RENBELIX_ListNr).Cells("C_RENBELIX_List_Status").Style.ForeColor = Color.Red
        End If

      Next

      Dim row1 As Integer
      ' Iterates backwards so that RemoveAt does not shift the indexes still to be visited.
      For row1 = DGV_RENBELIX_List.Rows.Count - 1 To 0 Step -1
        If DGV_RENBELIX_List.Rows(row1).Cells("C_RENBELIX_List_Nr").Value = -2 Then
          DGV_RENBELIX_List.Rows.RemoveAt(row1)
        End If
      Next row1

      G_RENBELIX_List_Rows_Count = DGV_RENBELIX_List.Rows.Count
      ' Sized to the final row count, so entry i mirrors list row i. With zero rows this gives an
      ' empty array, and the fill loop below is skipped.
      ReDim RENBELIXNr_to_MAC_Short(0 To G_RENBELIX_List_Rows_Count - 1)

      With DGV_RENBELIX_List
        If .Rows.Count > 0 Then
          Debug.WriteLine("" & vbCrLf & "  ---> RENBELIXNr_to_MAC_Short <---")
          For Each row As DataGridViewRow In .Rows
            RENBELIXNr_to_MAC_Short(row.Index).RENBELIXNr = .Rows(row.Index).Cells("C_RENBELIX_List_Nr").Value
            RENBELIXNr_to_MAC_Short(row.Index).ID = .Rows(row.Index).Cells("C_RENBELIX_List_ID").Value
            RENBELIXNr_to_MAC_Short(row.Index).Name = .Rows(row.Index).Cells("C_RENBELIX_List_Name").Value
            RENBELIXNr_to_MAC_Short(row.Index).RENBELIX_List_Nr = row.Index
            RENBELIXNr_to_MAC_Short(row.Index).MAC_Short = .Rows(row.Index).Cells("C_RENBELIX_List_MAC_Short").Value
            Debug.WriteLine("  RENBELIX_List_Nr: " & row.Index & ", RENBELIXNr: " & RENBELIXNr_to_MAC_Short(row.Index).RENBELIXNr & ", Name: " & RENBELIXNr_to_MAC_Short(row.Index).Name & ", MAC: " & .Rows(row.Index).Cells("C_RENBELIX_List_MAC_Short").Value)
          Next
          Debug.WriteLine("")
        End If
      End With


      ' The stored selection must be a valid row index of the rebuilt list. A larger index throws,
      ' and the Catch then skips TS_Protect and the flag updates below.
      If G_RowNr_Selected_RENBELIX_List >= 0 Then
        DGV_RENBELIX_List.Rows(G_RowNr_Selected_RENBELIX_List).Selected = True
      Else
        DGV_RENBELIX_List.ClearSelection()
        Hide_Arrow(DGV_RENBELIX_List)
      End If


      TS_Protect.Enabled = Convert.ToBoolean(DGV_RENBELIX_List.Rows.Count > 0)
      ' Example: 3 rows, one "connected" and one orange. Unlocked = 1 and Requested = 2, so
      ' not_all is True (1 < 3), no_accessible is False and minimum_1 is True.
      G_GC_ON_RENBELIX_found__not_all_DSCs_could_be_accessible = Convert.ToBoolean(Counter_RENBELIX_Unlocked < DGV_RENBELIX_List.Rows.Count)
      G_GC_ON_RENBELIX_found__no_accessible_DSCs_found = Convert.ToBoolean(Counter_RENBELIX_Requested = 0)
      G_GC_ON_RENBELIX_found__minimum_1_fully_accessable = Convert.ToBoolean(Counter_RENBELIX_Unlocked > 0)


      Debug.WriteLine(" G_GC_ON_RENBELIX_found__not_all_DSCs_could_be_accessible :" & G_GC_ON_RENBELIX_found__not_all_DSCs_could_be_accessible)
      Debug.WriteLine(" G_GC_ON_RENBELIX_found__no_accessible_DSCs_found :" & G_GC_ON_RENBELIX_found__no_accessible_DSCs_found)
      Debug.WriteLine(" G_GC_ON_RENBELIX_found__minimum_1_fully_accessable :" & G_GC_ON_RENBELIX_found__minimum_1_fully_accessable)


    Catch e As Exception
      Debug_WriteLine_MESSAGE_WITH_FILTER("ERROR: 'Rebuild_RENBELIX_List_from_Scratch'!")

    End Try

  End Sub

  Private Sub DGV_RENBELIX_List__Select_full_Row(ByVal RowNr As Integer)

  End Sub

  Private Sub DGV_Group_List__Select_full_Row(ByVal RowNr As Integer)

    If DGV_Group_List.Rows.Count > 0 Then
      ' Setting CurrentCell first moves CurrentRow to RowNr, so the next line selects that row.
      ' RowNr must lie within the rows whenever the list is non-empty.
      DGV_Group_List.CurrentCell = DGV_Group_List.Rows(RowNr).Cells(0)
      DGV_Group_List.CurrentRow.Selected = True
    End If

  End Sub


  Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Verify.Click, B_Store.Click
    If sender Is B_Verify Then
      Veryfy_Preset()
    ElseIf sender Is B_Store Then
      Store_Presets()
    End If
  End Sub


  ''' <summary>
  ''' Fires once per removed control. P_Remove_all_Controls lets a bulk removal skip this
  ''' per-control recount.
  ''' </summary>
  Private Sub GC_Container_Controls_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles GC_Container_Volumina.ControlRemoved, GC_Container_Setup.ControlRemoved, GC_Container_Separator.ControlRemoved

    If P_Remove_all_Controls Then Exit Sub


    ' The buttons are refreshed both before and after Count_all_Setup_and_Controls, so they
    ' reflect the new counts.
    Call Handle_Group_Control_Buttons()
    Call Count_all_Setup_and_Controls()
    Call Handle_Group_Control_Buttons()

    Call Group_Setup__Analyze_G_Group_MaxMS_In()

    Check_if_Layer_is_used(True)

    ' Only the handler of the active container is notified; any other G_Container value sends no
    ' command.
    Select Case G_Container
      Case Container_e.Setup
        Call Handler_Execute_Setup_Command(G_Controls_Command_e.e_Element_added)
      Case Container_e.Volumina
        Call Handler_Execute_Volumina_Command(G_Controls_Command_e.e_Element_added)
    End Select


  End Sub


  Public Sub Load_Group()

    ' Presets are loaded before the member grid is built. The group-list selection is reset to row
    ' 0 before the group rows are created and filled. Layers are loaded last.
    Call Me_Load_M_Group_Control_Presets()


    Call Create_DGV_Member_List()
    G_RowNr_Selected_Group_List = 0
    Call DGV_Group_Names_Create_Rows()
    Call DGV_Group_Names_Fill_Rows()
    Call Print_Text_B_Add_Member()

    Call DGV_Header_Cell()

    ' One pixel smaller than the form in each direction, so the rectangle lies inside the client
    ' bounds. For example, 800×600 gives (0,0,799,599).
    MeRect = New Rectangle(0, 0, Me.Size.Width - 1, Me.Size.Height - 1)

    Call Load_Layer()

  End Sub

  Private Sub W_Group_Control_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeEnd
    MeRect = New Rectangle(0, 0, Me.Size.Width - 1, Me.Size.Height - 1)

  End Sub

  Delegate Sub KillMeEventHandler(ByVal Mich As Control)


  Sub DoClose()

    Dim SaveFileOK As Boolean


    SaveFileOK = True
    ' When the project is protected and Volumina storing is disabled, Check_Group_modified is not
    ' called.
    If G_Protected Then
      SaveFileOK = Not CB_disable_Store_Volumina_Checked
    End If

    If SaveFileOK Then
      SaveFileOK = Check_Group_modified()
    End If

    ' With RC1 visible, the group control is switched off, this form is hidden, and the visible
    ' Network and Generator windows are docked to RC1 instead. Otherwise RC1's timer is awaited
    ' and the splash screen is closed.
    If RC1.Visible Then
      Set_Group_Control_OnOff(RC_OnOff_e._off)
      Me.Hide()
      RC1.BringToFront()
      If W_Network.Visible Then
        W_Network.Change_Dock_Form(RC1)
      End If
      If W_Generator.Visible Then
        W_Generator.Change_Dock_Form(RC1)
      End If
    Else
      Call RC1.Wait_Timer1_finished_and_Stop()
      W_SplashScreen.Close()
    End If


  End Sub

  Private Sub W_Group_Control_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    ' Closing is cancelled and the form is only hidden while RC1 is visible; otherwise RC1
    ' performs the close.
    If RC1.Visible Then
      e.Cancel = True
      Me.Hide()
    Else
      Call RC1.DoClose()
    End If

  End Sub

  Sub Print_Width()

  End Sub

  Private Sub W_Group_Control_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    Dim Container_Width_TTL_old As Integer
    Dim Delta_Width As Integer
    Dim Delta_Width_free As Single

    Container_Width_TTL_old = Container_Width_TTL
    Call Calculate_Area_Width()
    ' Positive when the containers shrink. The split is moved by half of this change toward the
    ' container that keeps width. Example: a total width going from 1000 to 960 gives Delta_Width
    ' = 40, so in Setup with a non-zero C width the split drops by 20.
    Delta_Width = Container_Width_TTL_old - Container_Width_TTL
    Delta_Width_free = Me.Width - Width_Configuration - (3 * G_Distance_L) - Container_Width_TTL

    If Width_Configuration > 0 Then
      If G_Container = Container_e.Setup And Not Container_Width_C = 0 Then
        Container_Split -= Delta_Width / 2
      ElseIf Not Container_Width_S = 0 Then
        Container_Split += Delta_Width / 2
      End If
    End If


    Call Print_Width()
    Call Locate_Container()

    Call Locate_controls_after_Hide_Show_Resize()
    Call Configuration_Left()
    Call DGV_Lists__Size_and_Location()

    GC_Container_Setup.Invalidate()

    W_Network.Position_Window()
    W_Generator.Position_Window()
    W_Group_Overview.Position_Window()

  End Sub

  Private Sub L_RENBELIX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_RENBELIX.Click

  End Sub

  Private Sub GC_Container_Buttons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub GC_Container_Separator_MouseDown(sender As Object, e As MouseEventArgs) Handles GC_Container_Separator.MouseDown

    ' Captures the press position and the current split and widths, so MouseMove measures the drag
    ' relative to this moment.
    Mouse_X = MousePosition.X

    Container_Split_Delta = Container_Split
    Container_Width_S_at_MouseDown = Container_Width_S
    Container_Width_C_at_MouseDown = Container_Width_C

  End Sub

  ''' <summary>
  ''' Re-entrancy guard: set while a separator move is relaying out, so nested MouseMove events skip
  ''' the work.
  ''' </summary>
  Private ong As Boolean

  Private Sub GC_Container_Separator_MouseMove(sender As Object, e As MouseEventArgs) Handles GC_Container_Separator.MouseMove

    If MouseButtons = Windows.Forms.MouseButtons.Left Then
      If Not ong Then
        Dim test1 As Integer
        ong = True
        test1 = Container_Split
        ' New split = start split + horizontal mouse travel, rounded to an even number. Example:
        ' start 300, travel 7 → 307/2 = 153.5 → Math.Round to even gives 154 → 308.
        Container_Split = Math.Round((Container_Split_Delta + (MousePosition.X - Mouse_X)) / 2, 0) * 2
        ' Relayout and repaint happen only when the rounded value actually changed.
        If Not test1 = Container_Split Then Locate_Container() : Me.Invalidate()
        ong = False
      Else
        Dim Kast As Integer = 1
      End If
    End If

  End Sub

  Private Sub DGV_Member_List_KeyDown(sender As Object, E As KeyEventArgs) Handles DGV_RENBELIX_List.KeyDown, DGV_Member_List.KeyDown, DGV_Group_List.KeyDown


    ' Delete in any of the three grids acts like clicking B_Remove_Member. Up and Down only set
    ' KeyUD, and other keys are ignored.
    If E.KeyCode = Keys.Delete Then
      Me.B_Remove_Member.PerformClick()
    ElseIf Not (E.KeyCode = Keys.Up Or E.KeyCode = Keys.Down) Then
    Else
      KeyUD = True
    End If

  End Sub

  Private Sub W_Group_Control_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    ' Runs on both show and hide, so the overview window follows this form's visibility.
    W_Group_Overview.Handle_Overview(Me)

  End Sub

  Private Sub TS_Click(sender As Object, E As EventArgs) Handles TS_Protect.Click, TS_InverseScrollDirection.Click, TS_Generator.Click, TS_Show_Overview.Click, TS_Use_Layers.Click, TS_RC1_Software_Info.Click, TS_Go_to_RC1.Click

    If sender Is Nothing Then
    ElseIf sender Is TS_Use_Layers Then
      TS_Use_Layers.Checked = Not TS_Use_Layers.Checked
      Call Handle_Layers()
    ElseIf sender Is TS_Show_Overview Then
      TS_Show_Overview.Checked = Not TS_Show_Overview.Checked
      W_Group_Overview.Handle_Overview(Me)
    ElseIf sender Is TS_Generator Then
      W_Generator.Open_Generator_Window(Me)
    ElseIf sender Is TS_InverseScrollDirection Then
      ' Checked means the inverse direction (-1); RC1's menu checkmark is kept in step with the
      ' result.
      G_Scroll_Direction = IIf(TS_InverseScrollDirection.Checked, -1, 1)
      RC1.Menu_Utilities_InverseScrollDirection.Checked = G_Scroll_Direction = -1
    ElseIf sender Is TS_Protect Then
      Protect()
    ElseIf sender Is TS_RC1_Software_Info Then
      ' Shows a fixed info text in the shared info dialog; nothing else changes.
      Dim Msg_Info = "Digital Sound Control RC1" & vbCrLf & vbCrLf & "(C) 2020 Northwind Audio Works" & vbCrLf & "Version: V1.4     " & vbCrLf & "System Info: 020521-2130 Beta" & vbCrLf & vbCrLf
      myDialog_Info.MyMsgBox(Msg_Info, vbOKOnly, "Info", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
    ElseIf sender Is TS_Go_to_RC1 Then
      If RC1.WindowState = FormWindowState.Minimized Then RC1.WindowState = FormWindowState.Normal
      If Not RC1.Visible Then RC1.Show()
      RC1.BringToFront()
    End If

  End Sub

  ''' <summary>
  ''' Buttons of the button box and of the configuration area. A MyButton drawn disabled
  ''' (My_Enabled False) still raises Click, so such clicks end here.
  ''' </summary>
  Private Sub GC_Buttons_Click(sender As Object, E As EventArgs) Handles B_Add_Control.Click, B_Remove_all_Controls.Click, B_Store_Preset.Click, B_Load_Preset.Click,
                        B_Add_Member.Click, B_Remove_Member.Click, B_Replace_RENBELIX.Click, CB_Setup.Click, CB_Volumina.Click, CB_Configuration.Click, CB_Show_selected_Groups.Click, CB_std_GC_OnOff.Click

    If TypeOf sender Is MyButton AndAlso Not sender.My_Enabled Then Exit Sub
    If sender Is B_Add_Control Then
      Add_Control()
    ElseIf sender Is B_Remove_all_Controls Then
      ' Removing all controls also invalidates the preset CRCs and marks the group modified, so
      ' the group counts as changed.
      Remove_all_Controls_from_Container(G_Container)
      Group_Presets__Invalidate_CRCs("")
      Set_Group_Modified(True)
      Handle_Group_Control_Buttons()
      W_Group_Overview.Refresh_SW_Group_Overview(True, False)
    ElseIf sender Is B_Store_Preset Then
      W_Group_Control_Presets.B_Store_Preset_Click()
    ElseIf sender Is B_Load_Preset Then
      W_Group_Control_Presets.B_Load_Preset_Click()
    ElseIf sender Is B_Add_Member Then
      ' The dialog adds each picked RENBELIX itself (GC.Add_Member); the group number is 1-based.
      myDialog_Select_Group_Member.L_Dialog_Group_Nr = G_RowNr_Selected_Group_List + 1
      If myDialog_Select_Group_Member.InitItems(myDialog_Select_Group_Member.Type_e.RENBELIX_Nr) Then myDialog_Select_Group_Member.ShowDialog()
      Handle_Group_Control_Buttons()
    ElseIf sender Is B_Remove_Member Then
      Remove_Member()
    ElseIf sender Is B_Replace_RENBELIX Then
      B_Change_RENBELIX_Click()
    ElseIf sender Is CB_Setup Or sender Is CB_Volumina Then
      ' AutoCheck is off: the click toggles the pane, Handle_Container shows it and picks the
      ' active container.
      sender.Checked = Not sender.Checked
      Handle_Container(sender, True, 0)
    ElseIf sender Is CB_Configuration Then
      G_Member_Area_visible = CB_Configuration.Checked
      Configuration_Area_Visible()
    ElseIf sender Is CB_Show_selected_Groups Then
      CB_Show_selected_Groups.Checked = Not CB_Show_selected_Groups.Checked
      Handler_Execute_Volumina_Command(G_Controls_Command_e.e_show_selected_Group)
      Handler_Execute_Setup_Command(G_Controls_Command_e.e_show_selected_Group)
    ElseIf sender Is CB_std_GC_OnOff Then
      ' Toggles between _on and _off based on the current G_Group_Control_OnOff.
      Set_Group_Control_OnOff(IIf(G_Group_Control_OnOff = RC_OnOff_e._on, RC_OnOff_e._off, RC_OnOff_e._on))
    End If

  End Sub

  Private Sub W_Group_Control_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
    ' The companion windows reposition themselves relative to this form whenever it moves.
    W_Network.Position_Window()
    W_Generator.Position_Window()
    W_Group_Overview.Position_Window()

  End Sub

  Private Sub TS_Network_Click(sender As Object, E As EventArgs) Handles TS_Network.Click
    W_Network.Show_Network(Me)
  End Sub

  Private Sub TS_Start_With_Click(sender As Object, E As EventArgs) Handles TS_Start_With_Group_Control.Click
    TS_Start_With_Group_Control.Checked = Not TS_Start_With_Group_Control.Checked
    ' Starting with group control hides RC1; RC1's menu entry mirrors this toolstrip checkmark.
    RC1.Menu_Utilities_Start_With_Group_Control.Checked = TS_Start_With_Group_Control.Checked
    RC1.Visible = Not TS_Start_With_Group_Control.Checked
  End Sub


  Friend WithEvents PB_Resize As MyPictureBox_focus
  Dim Mouse_Down_Group_List_Heigth As Integer
  Private Sub PB_Move_MouseDown(sender As Object, E As MouseEventArgs) Handles PB_Resize.MouseDown

    ' Records the screen position and the current table height; MouseMove computes the new height
    ' from these.
    G_Mouse_Down_Position_X = MousePosition.X
    G_Mouse_Down_Position_Y = MousePosition.Y

    If sender Is PB_Resize Then
      Mouse_Down_Group_List_Heigth = C_Standard_Table_Height_Group_List
    End If

  End Sub


  Private Sub PB_Move_MouseMove(sender As Object, E As MouseEventArgs) Handles PB_Resize.MouseMove


    If MouseButtons = Windows.Forms.MouseButtons.Left Then

      Dim Mouse_Down_Position_Y_Delta As Integer

      If sender Is PB_Resize Then

        ' Reads row 0, so DGV_Group_List must have at least one row while the grip is dragged.
        Dim DGV_Group_List_Row_Height As Integer = DGV_Group_List.Rows(0).Height

        ' The height snaps to whole rows minus 5 and is clamped to 39 … 17 + 22 ×
        ' C_Max_Nr_Of_Groups. Example: start 110, drag +30, rows 22 high → 140/22 ≈ 6.36 → 6 rows
        ' → 132 − 5 = 127.
        Mouse_Down_Position_Y_Delta = CInt(Math.Round((MousePosition.Y - G_Mouse_Down_Position_Y + Mouse_Down_Group_List_Heigth) / DGV_Group_List_Row_Height, 0) * DGV_Group_List_Row_Height - 5)
        If Mouse_Down_Position_Y_Delta < 2 * 19 + 1 Then Mouse_Down_Position_Y_Delta = 2 * 19 + 1
        If Mouse_Down_Position_Y_Delta > 17 + 22 * C_Max_Nr_Of_Groups Then Mouse_Down_Position_Y_Delta = 17 + 22 * C_Max_Nr_Of_Groups

        ' Relayout happens only when the snapped height differs from the current one.
        If Not C_Standard_Table_Height_Group_List = Mouse_Down_Position_Y_Delta Then
          C_Standard_Table_Height_Group_List = Mouse_Down_Position_Y_Delta
          Call DGV_Lists__Size_and_Location()
        End If

      End If

    End If

  End Sub

  Public Sub New()

    OffSet = Point.Empty

    ' Any exception during construction, including in InitializeComponent, is swallowed, so the
    ' form can come up partly initialised.
    Try
      ' This call is required by the designer.

      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.

      MS_Group_Control.Renderer = New A_MyRenderer(New MyColorTable)


      ' ResizeRedraw makes the whole form repaint on every resize, not only the newly exposed
      ' area.
      Me.SetStyle(ControlStyles.ResizeRedraw, True)


      SS_Status.BackColor = Dark_Header_Color_DarkBlue

      GC_Container_Separator.BackColor = Dark_80
      GC_Container_Separator.Cursor = Cursors.SizeWE


      ' The resize grip is created in code rather than in the designer and added to the form's own
      ' Controls.
      PB_Resize = New MyPictureBox_focus
      With PB_Resize
        .Image = My.Resources.New_Resize_15_15
        .Cursor = Cursors.SizeNWSE
        .BackColor = Color.Transparent
        .Name = "PB_Size"
        .Size = New Size(17, 17)
      End With
      Me.Controls.Add(PB_Resize)

    Catch ex As Exception
    End Try

  End Sub

  Private Sub W_Group_Control_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    ' Allocates 101 report buffers (indexes 0 to 100), each with elements 0 to 64.
    For Index As Integer = 0 To 100
      ReDim MyVolumeOutputReportBuffer(Index)(0 To 64)
    Next
    Color_Syntax()

    Call Me_Load__Locate_Group_Box_and_included_Buttons()

    Call Set_W_Group_Control_TS_Status_Text("")
    Call Handle_Container(Me, True, Container_e.Volumina)
    Call Locate_controls_after_Hide_Show_Resize()
    Call DGV_Lists__Size_and_Location()
    Call Handle_BorderColor__B_Add_RemoveAll_Store_Load()
    ' Selects the first group row; this requires DGV_Group_List to already contain at least one
    ' row.
    DGV_Group_List.Rows(0).Selected = True
    ' The minimum width keeps room for three margins, the button group box and the configuration
    ' area; the minimum height is unchanged.
    MinimumSize = New Size(3 * G_Distance_L + G_GroupBox_Buttons_W + Width_Configuration, MinimumSize.Height)

    Dim Password_Flag As Boolean = myDialog_Password_Group_Protect.CB_Start_with_last_Group_Control.Checked

    Dim File_Exists As Boolean

    ' A remembered path that no longer exists is reported, and both protection and the path are
    ' cleared, so the reopen branch below is skipped.
    If Not G_Last_Project_File = "" Then
      File_Exists = File.Exists(G_Last_Project_File)

      If Not File_Exists Then
        myDialog_Info.MyMsgBox("File Not Found: " & vbCrLf & vbCrLf & G_Last_Project_File, vbOKOnly, "Protected File Open ", myDialog_Info.eVerhalten.DoNothing, "Segoe UI", 12, "px")
        G_Protected = False
        G_Last_Project_File = ""
      End If
    End If


    If Not G_Last_Project_File = "" And G_Protected And File_Exists Then
      ' Processes pending window messages, such as painting the form, before the possibly long
      ' file open.
      Application.DoEvents()
      Call File_Open(G_Last_Project_File)


    Else
      ' Without a protected reopen, all three disable options are cleared before the buttons are
      ' refreshed.
      CB_disable_File_Open_Checked = False
      CB_disable_Store_Volumina_Checked = False
      CB_disable_Element_reposition_Checked = False
      Call Handle_Group_Control_Buttons()

    End If


  End Sub

End Class
