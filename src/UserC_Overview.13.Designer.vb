Partial Class UserC_Overview
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents B_Link34_In_03 As LANREVIO.MyCheckBox
    Friend WithEvents L_In_Link As System.Windows.Forms.Label
    Friend WithEvents B_Routing_Ch_01 As LANREVIO.MyButton
    Friend WithEvents B_Routing_Ch_02 As LANREVIO.MyButton
    Friend WithEvents B_Routing_Ch_03 As LANREVIO.MyButton
    Friend WithEvents B_Routing_Ch_04 As LANREVIO.MyButton
    Friend WithEvents B_FxLink_Ch_08 As LANREVIO.MyCheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenu_EQ As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_EQ_Clear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_EQ_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CB_Mono12 As LANREVIO.MyCheckBox
    Friend WithEvents CB_Mono34 As LANREVIO.MyCheckBox
    Friend WithEvents L_In_Mono As System.Windows.Forms.Label
    Friend WithEvents L_XOVER_Warning As System.Windows.Forms.Label
    Friend WithEvents B_Routing_Ch_08 As LANREVIO.MyButton
    Friend WithEvents B_Routing_Ch_07 As LANREVIO.MyButton
    Friend WithEvents B_Routing_Ch_06 As LANREVIO.MyButton
    Friend WithEvents B_Routing_Ch_05 As LANREVIO.MyButton
    Friend WithEvents B_Link56_In_05 As LANREVIO.MyCheckBox
    Friend WithEvents B_Link58_In_06 As LANREVIO.MyCheckBox
    Friend WithEvents B_Link78_In_07 As LANREVIO.MyCheckBox
    Friend WithEvents B_EQ_In_08 As LANREVIO.MyButton
    Friend WithEvents B_EQ_In_07 As LANREVIO.MyButton
    Friend WithEvents B_EQ_In_06 As LANREVIO.MyButton
    Friend WithEvents B_EQ_In_05 As LANREVIO.MyButton
    Friend WithEvents B_EQ_Ch_08 As LANREVIO.MyButton
    Friend WithEvents B_EQ_Ch_07 As LANREVIO.MyButton
    Friend WithEvents B_EQ_Ch_06 As LANREVIO.MyButton
    Friend WithEvents B_EQ_Ch_05 As LANREVIO.MyButton

    Friend WithEvents B_LinkGH_Ch_07 As LANREVIO.MyCheckBox
    Friend WithEvents B_LinkEH_Ch_06 As LANREVIO.MyCheckBox
    Friend WithEvents B_HPFOnOff_Ch_05 As LANREVIO.MyCheckBox
    Friend WithEvents B_HPFOnOff_Ch_06 As LANREVIO.MyCheckBox
End Class
