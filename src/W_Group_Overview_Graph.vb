''' <summary>
''' Form that shows one group overview graph, filling the area below its header. The constructor
''' builds a single Array_of_Arrays_C configured for a group overview and hands that same object to
''' the embedded graph control, so the control and Rebuild_Graph_from_Scratch work on shared state.
''' Rebuild_Graph_from_Scratch loads preset 0 of group preset 0 into that object and the control,
''' marks every input and channel for redraw, and runs the drawing steps in a fixed order. Resizing
''' the form re-applies the margins and asks the chart to resize.
''' </summary>
Public Class W_Group_Overview_Graph


    ''' <summary>
    ''' Created in the constructor and also assigned as the graph control's Graph_AoA, so settings
    ''' made here reach the control without passing the object again.
    ''' </summary>
    Dim L_AoA As Array_of_Arrays_C
    Public Sub Rebuild_Graph_from_Scratch()

        ' Does nothing until group presets exist or while the form is hidden, so no drawing work
        ' is done for an unseen window.
        If IsNothing(W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset) Then Exit Sub
        If Not Visible Then Exit Sub

        Dim MyRENBELIXNr As Integer
        Dim MyDSCC As Integer = 0
        If Not IsNothing(W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(MyDSCC).Ch) Then
            MyRENBELIXNr = W_Group_Setup_Funktionen.RENBELIXNr_to_MAC_Short(MyDSCC).RENBELIXNr
            ' A negative number means no matching unit is known for slot 0, so nothing is drawn.
            If MyRENBELIXNr > -1 Then

                UC_Group_Overview_Graph.Preset_Zero = W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(MyDSCC)
                L_AoA.A_Preset = W_Group_Control_Presets.G_Group_Preset(0).RENBELIX_Preset(MyDSCC)
                ' Builds a mask with one bit per channel, and the same for inputs on the next
                ' line: with 4 channels, 2^4 - 1 = 15 (binary 1111) flags all four for redraw.
                Redraw_Bits_Ch = 2 ^ A_HID.RENBELIX_Status(MyRENBELIXNr).NrOfCh - 1
                Redraw_Bits_In = 2 ^ A_HID.RENBELIX_Status(MyRENBELIXNr).NrOfIn - 1
                Redraw_Bits_EQ_Filter = 254
                L_AoA.IoC = IoC_te.e_Ch


                DrawInputCourves(L_AoA)
                ShowInCourves(L_AoA)
                Draw_Routing_Sum_for_Channels(L_AoA)    'raus/rein aber gleich alles
                ' Sets channel mode again because the same object went through the input and
                ' routing steps; the channel and sum curves must not depend on what those steps
                ' left in IoC.
                L_AoA.IoC = IoC_te.e_Ch
                DrawChannelCourves(L_AoA)
                DrawSumCourves(L_AoA)
                ShowChCourves(L_AoA)
                ' Clears the filter redraw flags after drawing so they only apply to this full
                ' rebuild.
                Redraw_Bits_EQ_Filter = 0

            End If
        End If

    End Sub
    Private Sub Main_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        Set_Graph_Location_and_Size()


    End Sub
    Private Sub Set_Graph_Location_and_Size()

        ' Keeps a G_Distance margin on the left, right and bottom, and puts the top below the
        ' header: with Height 400, header 25 and G_Distance 5, Top is 30 and Height is 400 - 5 -
        ' 30 = 365.
        UC_Group_Overview_Graph.Left = G_Distance
        UC_Group_Overview_Graph.Top = My_Form_Header_Heigth + G_Distance
        UC_Group_Overview_Graph.Width = Me.Width - 2 * G_Distance
        UC_Group_Overview_Graph.Height = Me.Height - G_Distance - UC_Group_Overview_Graph.Top

        UC_Group_Overview_Graph.Chart_Resize()
        Me.Invalidate()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        L_AoA = New Array_of_Arrays_C
        L_AoA.IsGroup = True
        L_AoA.Is_Overview_Graph = True
        L_AoA.IoCNr = IoC_Nr_te.e_IoC_Nr_1

        ' Allocates the arrays against an empty preset so the graph has a layout before any real
        ' preset is loaded.
        L_AoA.Set_All_Arrays_New(New S_Preset, UC_Group_Overview_Graph, 18, IoC, 0, 1)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        UC_Group_Overview_Graph.Graph_AoA = L_AoA
        UC_Group_Overview_Graph.Graph_AoA.IsGroup = True 'für voll statt gedimmt
        UC_Group_Overview_Graph.UC_Graph_InitMe(L_AoA)    'als 0 sind keine Daten Vorhanden, allgemeiner Aufbau Graph
        Set_Graph_Location_and_Size()

        My_Dock_Form = My.Forms.GC
        My_Form_Header_Heigth = 25
        My_Form_Header_State = True
        BackColor = Dark_48_Button_Back_Enabled
        DoubleBuffered = True
    End Sub


End Class
