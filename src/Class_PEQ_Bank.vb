' Keeps the seven single-filter objects of one input or channel, or of a group, and its EQ bank
' on/off switch. InitMe must run first: it sets the input or channel kind and number, the group
' flag and the group control, and hands P_Preset and Group_Nr to each filter as they stand at that
' moment. Changing EQ_Bank_OnOff marks the item in the shared changed flags, stores the value in
' the preset and passes it on through either the group sync or the single-item sync.
Imports A_FilterRoutines
Imports System.Drawing.Drawing2D
Imports A_Communication
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Class_PEQ_Bank
	Public IoC As IoC_te
	Public IoCNr As IoC_Nr_te
	Public P_Preset As S_Preset
	Public Group_Nr As Integer
	Public IsGroup As Boolean
	Public P_Group_Control_Base As Group_Control_Base
	''' <summary>
	''' InitMe fills slots 1 to 7; slot 0 stays Nothing.
	''' </summary>
	Public P_Class_Single_Filter(7) As Class_Single_Filter
	Public MeName As String

	'EQ_Bank
	Private _EQ_Bank_OnOff As Boolean
	Private GNr As Integer

	Public Sub InitMe(_IoC As IoC_te, _IoCNr As IoC_Nr_te, _Is_Group As Boolean, Base As Group_Control_Base)
		IoC = _IoC
		IoCNr = _IoCNr
		IsGroup = _Is_Group
		P_Group_Control_Base = Base
		' Both branches give 7, so inputs and channels each get seven filter objects.
		Dim ii As Integer = IIf(IoC = IoC_te.e_In, 7, 7)
		For i = 1 To ii
			P_Class_Single_Filter(i) = New Class_Single_Filter
			' For channels, slots 6 and 7 are built as filters and the rest as EQs; for inputs all
			' seven are EQs.
			Dim FoE As Filter_or_EQ_e = IIf(IoC = IoC_te.e_Ch And i > 5, Filter_or_EQ_e.e_Filter, Filter_or_EQ_e.e_EQ)
			P_Class_Single_Filter(i).Init_xxx_Me(IoCNr, i, FoE, _IoC)
			P_Class_Single_Filter(i)._Group_Control_Base = Base
			P_Class_Single_Filter(i).L_Preset_sFI = P_Preset
			P_Class_Single_Filter(i).Is_Group = _Is_Group
			P_Class_Single_Filter(i).Group_Nr = Group_Nr
		Next
		' Slot 6 becomes the low pass and slot 7 the high pass for inputs and channels alike.
		P_Class_Single_Filter(6).Durchlassbereich = Durchlassbereich_e.e_LoPass
		P_Class_Single_Filter(7).Durchlassbereich = Durchlassbereich_e.e_HiPass
		IoCNr = IoCNr
	End Sub

	Public Property EQ_Bank_OnOff As Boolean
		Get
			Return _EQ_Bank_OnOff
		End Get
		Set(value As Boolean)
			' Setting the same value again does nothing, so no flag is raised and nothing is
			' synced.
			If _EQ_Bank_OnOff <> value Then
				' Flag_Nr_changed
				Select Case IoC
					Case IoC_te.e_In
						In_Fi_OnOff_changed_Bank = IoCNr
						' IoCNr is 1-based, so input 3 sets bit 2, adding 4 to the mask.
						In_Nr_changed = In_Nr_changed Or (1 << (IoCNr - 1))
					Case IoC_te.e_Ch
						Ch_Fi_OnOff_changed_Bank = IoCNr
						Ch_Nr_changed = Ch_Nr_changed Or (1 << (IoCNr - 1))
				End Select
				_EQ_Bank_OnOff = value
				' A group stores the value at index 1 of the preset, syncs under the group number
				' taken from the group control and then redraws its graph; a single item uses its
				' own index and Sync1.
				If IsGroup Then
					Select Case IoC
						Case IoC_te.e_In
							P_Preset.In(1).EQ_Bank_OnOff = value
						Case IoC_te.e_Ch
							P_Preset.Ch(1).EQ_Bank_OnOff = value
					End Select
					GNr = P_Group_Control_Base.Group_Nr
					Select Case IoC
						Case IoC_te.e_In
							Sync_Group(GNr, Param_Handler_te.e_In_EQ_On_Off, IoC, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamEQOnOff, Index_e.e_Index_1, Detailed_Parameter_te.e_In_EQ_OnOff, value, P_Group_Control_Base)
						Case IoC_te.e_Ch
							Sync_Group(GNr, Param_Handler_te.e_Ch_EQ_On_Off, IoC, IoC_Nr_te.e_IoC_Nr_nothing, OLD_RENBELIX_Parameter_13_te.eParamEQOnOff, Index_e.e_Index_1, Detailed_Parameter_te.e_Ch_EQ_OnOff, value, P_Group_Control_Base)
					End Select
					P_Group_Control_Base.Draw_Graph(Group_Setup_Filter.Group_Filter_Command_e.Draw_Graph, 255)
				Else
					Select Case IoC
						Case IoC_te.e_In
							P_Preset.In(IoCNr).EQ_Bank_OnOff = value
						Case IoC_te.e_Ch
							P_Preset.Ch(IoCNr).EQ_Bank_OnOff = value
					End Select

					Select Case IoC
						Case IoC_te.e_In
							Sync1(Param_Handler_te.e_In_EQ_On_Off, IoC_te.e_In, IoCNr, OLD_RENBELIX_Parameter_13_te.eParamEQOnOff, Index_e.e_Index_1, Detailed_Parameter_te.e_In_EQ_OnOff)
						Case IoC_te.e_Ch
							Sync1(Param_Handler_te.e_Ch_EQ_On_Off, IoC_te.e_Ch, IoCNr, OLD_RENBELIX_Parameter_13_te.eParamEQOnOff, Index_e.e_Index_1, Detailed_Parameter_te.e_Ch_EQ_OnOff)
					End Select
				End If
			End If
		End Set
	End Property

End Class
