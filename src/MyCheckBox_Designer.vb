''' <summary>
''' Design-time designer of MyCheckBox (MyControls.vb); it keeps the standard control behaviour.
''' </summary>
Public Class MyCheckBox_Designer : Inherits System.Windows.Forms.Design.ControlDesigner
End Class
