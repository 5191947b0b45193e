' Form handlers that redraw channel curves when the trackbar moves, and redraw filter slots 5 and
' 6 for every channel on a button click. Both work on the shared Main_Graph_AoA object, and the
' click handler may also write through the shared writer sw.
Imports System.IO

Public Class Data

   ' ----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
   Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll

      ' The Integer value is implicitly converted to a string for the text box.
      TextBox1.Text = TrackBar1.Value
      Call CalculatePhaseAdder(Main_Graph_AoA)
      Call DrawChannelCourves(Main_Graph_AoA)

   End Sub

   Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

      RichTextBox1.Text = ""
      ' File.CreateText overwrites any existing file, and sw stays open through the loop.
      If EVAL_PrintCoeToFile Then sw = File.CreateText("C:\1) My\FilterCoe.txt")

      ' Channels are indexed 1 to 8, and their settings and gain come from Preset(0).
      For ChannelIndex As Integer = 1 To 8
         Call DrawOneFilter(Main_Graph_AoA, IoC_te.e_Ch, ChannelIndex, 5, Preset(0).Ch(ChannelIndex).Filter_Set(5), Preset(0).Ch(ChannelIndex).Channel__Gain, Main_Graph_AoA.Ch_Courves(ChannelIndex).A_Single_EQFilter(5).Data, Main_Graph_AoA.Ch_Courves(ChannelIndex).P_Single_EQFilter(5).Data, Main_Graph_AoA.Array_Ch_EQ_Filter(ChannelIndex).P_Class_Single_Filter(5).Type____Name)
         Call DrawOneFilter(Main_Graph_AoA, IoC_te.e_Ch, ChannelIndex, 6, Preset(0).Ch(ChannelIndex).Filter_Set(6), Preset(0).Ch(ChannelIndex).Channel__Gain, Main_Graph_AoA.Ch_Courves(ChannelIndex).A_Single_EQFilter(6).Data, Main_Graph_AoA.Ch_Courves(ChannelIndex).P_Single_EQFilter(6).Data, Main_Graph_AoA.Array_Ch_EQ_Filter(ChannelIndex).P_Class_Single_Filter(6).Type____Name)
      Next ChannelIndex

      ' Every comma becomes a period, so "0,125" becomes "0.125".
      RichTextBox1.Text = Replace(RichTextBox1.Text, ",", ".")

      If EVAL_PrintCoeToFile Then
         ' The writer is flushed and closed only under the same flag that opened it.
         sw.Flush()
         sw.Close()
      End If


   End Sub

End Class
