' Paints a small readout of the filter currently selected in the main graph, one 15-pixel row per
' parameter, then resizes itself to fit those rows. OnPaint reads the selected input or channel
' and the filter number from shared globals, pulls type, Fc, gain and Q from preset 0 in
' A_Filterkurven, and hands each label/value pair to Draw_Line. Both methods share the rectangle
' R: OnPaint resets it to the top before the first row, each Draw_Line call moves it down one row,
' and the final R.Y becomes the control height.
Option Strict Off

Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

Public Class MyFilterForm
  Inherits Control
  '--------------------------------
  Private W_L As Integer = 40, W_R As Integer = 40

  ''' <summary>
  ''' Display names indexed by the filter type index; entries 0, 2 and 4 are empty and paint a blank
  ''' type name. Index 5 is Bell, 10 Notch, 13 and 14 the VariQ types, which the Q rows below depend
  ''' on.
  ''' </summary>
  Private FilterType As String() =
    {"",
    "BW",
    "",
    "LW",
    "",
    "Bell",
    "Shelv Lo 6dB",
    "Shelv Lo 12dB",
    "Shelv Hi 6dB",
    "Shelv Hi 12dB",
    "Notch",
    "Allpass 180",
    "Allpass 360",
    "VariQ Lo",
    "VariQ Hi"}

  ''' <summary>
  ''' Row cursor shared with Draw_Line: X and Width switch between the two columns, Y grows by 15
  ''' for every drawn row.
  ''' </summary>
  Private R As Rectangle
  '----------------------------------------------------------------------------------
  Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
    Dim Txt_L As String
    Dim Txt_R As String

    '-----------------------------------------------------
    Me.DoubleBuffered = True
    e.Graphics.Clear(A_Colors.Dark_30)
    '-----------------------------------------------------
    Dim marked As Boolean
    Dim Input_Nr As A_Communication.IoC_Nr_te

    ' Rows are drawn only when a parameter is selected (nonzero), a filter number of 0 or more is
    ' set and an input or channel number above 0 is chosen; otherwise the panel is just the
    ' cleared background and keeps its previous size.
    If G_Winkel_Parameter <> 0 AndAlso (W_RC1_Funktionen.Main_Graph_AoA.Graph.G_FilterNr >= 0 And Global_2_InputOrChannel_Nr > 0) Then
      'Mouse über Filter
      Dim FilterNr As Integer = W_RC1_Funktionen.Main_Graph_AoA.Graph.G_FilterNr
      W_L = 40
      W_R = 55


      Input_Nr = Global_2_InputOrChannel_Nr
      ' R must start at Y = 0 on each paint, since Draw_Line only ever adds to R.Y and the height
      ' below is read from it.
      R = New Rectangle(0, 0, W_L, 15)
      Select Case Global_1_InputOrChannel
        ' Txt_R holds the row label, which Draw_Line paints in the left column, e.g. "E3:" for
        ' filter 3, with the type name beside it.
        Case IoC_te.e_In : Txt_R = "E" & FilterNr & ":"
          Dim FT As A_FilterRoutines.FilterType_Index_e = A_Filterkurven.Preset(0).In(Input_Nr).Filter_Set(FilterNr).Type___Index
          Dim Fc As Double = A_Filterkurven.Preset(0).In(Input_Nr).Filter_Set(FilterNr).Fc____Single
          Dim Gain As Double = A_Filterkurven.Preset(0).In(Input_Nr).Filter_Set(FilterNr).Gain__Single
          Dim Q As Double = A_Filterkurven.Preset(0).In(Input_Nr).Filter_Set(FilterNr).Q_____Single
          Txt_L = FilterType(FT)
          Draw_Line(e.Graphics, Txt_R, Txt_L, G_Winkel_Parameter = e_FPT.Type)

          ' For FC_and_Gain both the Fc row and the Gain row light up. Fc is shown without
          ' decimals, e.g. 1000 as "1,000Hz" under a comma-grouping culture.
          Draw_Line(e.Graphics, "Fc:", String.Format("{0:n0}", Fc) & "Hz", G_Winkel_Parameter = e_FPT.Fc Or G_Winkel_Parameter = e_FPT.FC_and_Gain)

          Draw_Line(e.Graphics, "Gain:", String.Format("{0:n1}", Gain) & "dB", G_Winkel_Parameter = e_FPT.Gain_EQ Or G_Winkel_Parameter = e_FPT.FC_and_Gain)

          Select Case FT
            ' Only Bell and Notch (5, 10) get a Q row with one decimal and the VariQ types (13,
            ' 14) one with two; any other type draws no Q row, making the panel one row shorter.
            Case 5, 10
              Draw_Line(e.Graphics, "Q:", String.Format("{0:n1}", Q), G_Winkel_Parameter = e_FPT.Q)
            Case 13, 14
              Draw_Line(e.Graphics, "Q:", String.Format("{0:n2}", Q), G_Winkel_Parameter = e_FPT.Q)
          End Select
        Case IoC_te.e_Ch
          Dim FT As A_FilterRoutines.FilterType_Index_e = A_Filterkurven.Preset(0).Ch(Input_Nr).Filter_Set(FilterNr).Type___Index
          Dim Fc As Double = A_Filterkurven.Preset(0).Ch(Input_Nr).Filter_Set(FilterNr).Fc____Single
          Dim Gain As Double = A_Filterkurven.Preset(0).Ch(Input_Nr).Filter_Set(FilterNr).Gain__Single
          Dim Q As Double = A_Filterkurven.Preset(0).Ch(Input_Nr).Filter_Set(FilterNr).Q_____Single

          ' Channel slots: 0 is the channel itself, 1 to 5 are EQ bands, 6 and 7 the low- and
          ' high-pass filters; any other number draws no rows and the height below becomes 0.
          Select Case FilterNr
            Case 0
              Txt_R = "Ch:"
              Gain = A_Filterkurven.Preset(0).Ch(Input_Nr).Channel__Gain
              ' Channel letter from its number: Chr(64 + 1) is "A", 2 gives "B".
              Txt_L = Chr(64 + Input_Nr)
              marked = True

              Draw_Line(e.Graphics, Txt_R, Txt_L, G_Winkel_Parameter = e_FPT.Type)

              ' Shows the channel gain rather than the slot's filter gain, highlighted only for
              ' Gain_EQ.
              Draw_Line(e.Graphics, "Gain:", String.Format("{0:n1}", Gain) & "dB", G_Winkel_Parameter = e_FPT.Gain_EQ)
            Case 1 To 5
              Txt_R = "E" & FilterNr & ":"
              FT = A_Filterkurven.Preset(0).Ch(Input_Nr).Filter_Set(FilterNr).Type___Index
              Txt_L = FilterType(FT)
              Draw_Line(e.Graphics, Txt_R, Txt_L, G_Winkel_Parameter = e_FPT.Type)
              Draw_Line(e.Graphics, "Fc:", String.Format("{0:n0}", Fc) & "Hz", G_Winkel_Parameter = e_FPT.Fc Or G_Winkel_Parameter = e_FPT.FC_and_Gain)
              Draw_Line(e.Graphics, "Gain:", String.Format("{0:n1}", Gain) & "dB", G_Winkel_Parameter = e_FPT.Gain_EQ Or G_Winkel_Parameter = e_FPT.FC_and_Gain)

              Select Case FT
                Case 5, 10 'Bell, Notch
                  Draw_Line(e.Graphics, "Q:", String.Format("{0:n1}", Q), G_Winkel_Parameter = e_FPT.Q)
                Case 13, 14 'VariQ
                  Draw_Line(e.Graphics, "Q:", String.Format("{0:n2}", Q), G_Winkel_Parameter = e_FPT.Q)
              End Select
            Case 6
              Txt_R = "LPF:"

              ' Type name and slope name share one row, the slope chosen by Slope__Index of slot
              ' 6; pass filters get only this row and the Fc row.
              Txt_L = FilterType(FT) & " " & A_Filterkurven.Slope_Names(A_Filterkurven.Preset(0).Ch(Input_Nr).Filter_Set(6).Slope__Index)

              Gain = A_Filterkurven.Preset(0).Ch(Input_Nr).Channel__Gain

              Draw_Line(e.Graphics, Txt_R, Txt_L, G_Winkel_Parameter = e_FPT.Type)
              Draw_Line(e.Graphics, "Fc:", String.Format("{0:n0}", Fc) & "Hz", G_Winkel_Parameter = e_FPT.Fc)

            Case 7
              Txt_R = "HPF:"
              Txt_L = FilterType(FT) & " " & A_Filterkurven.Slope_Names(A_Filterkurven.Preset(0).Ch(Input_Nr).Filter_Set(7).Slope__Index)
              Gain = A_Filterkurven.Preset(0).Ch(Input_Nr).Channel__Gain

              Draw_Line(e.Graphics, Txt_R, Txt_L, G_Winkel_Parameter = e_FPT.Type)
              Draw_Line(e.Graphics, "Fc:", String.Format("{0:n0}", Fc) & "Hz", G_Winkel_Parameter = e_FPT.Fc)

          End Select
      End Select

      ' Height is 15 times the row count, e.g. four rows give 60; width is 40 + 55 = 95.
      Me.Height = R.Y
      Me.Width = W_L + W_R
    End If
  End Sub

  ''' <summary>
  ''' Draws one row at R.Y: the label right-aligned in the W_L column, the value left-aligned in the
  ''' W_R column that starts at X = W_L. A marked row gets a DimGray fill in both cells and brighter
  ''' text. Adding 15 to R.Y at the end is what stacks successive calls.
  ''' </summary>
  Private Sub Draw_Line(g As Graphics, TL As String, TR As String, marked As Boolean)
    R.X = 0
    R.Width = W_L
    If marked Then g.FillRectangle(Brushes.DimGray, R)

    TextRenderer.DrawText(
      g,
      TL,
      A_Filterkurven.Font_11,
      R,
      CType(IIf(marked, A_Colors.Dark_220, A_Colors.Dark_150_Button_Fore_Disabled), Color),
      TextFormatFlags.Right)

    R.X += W_L
    R.Width = W_R
    If marked Then g.FillRectangle(Brushes.DimGray, R)
    TextRenderer.DrawText(
      g,
      TR,
      A_Filterkurven.Font_11,
      R,
      CType(IIf(marked, A_Colors.Dark_220, A_Colors.Dark_150_Button_Fore_Disabled), Color),
      TextFormatFlags.Default)

    R.Y += 15
  End Sub

End Class
