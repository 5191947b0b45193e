' A TextBox that also carries a W_Group_Overview.Names_S value in its public Names field.
Imports System.Windows.Forms

Public Class MyTextBox_IoC_Names
  Inherits TextBox
  Public Names As W_Group_Overview.Names_S
End Class
