''' <summary>
''' A TextBox holding a numeric value in L_MyValue, limited to MyMin..MyMax and shown with the
''' format in L_MyFormat (default "0.0"). Setting MyValue only formats the number into Text.
''' Set_Value_In_Borders goes the other way: it parses Text back into L_MyValue, clamps it to the
''' limits and rewrites the box. Inc_Dec_Value steps the value by 0.1 and sends the result through
''' that same parse-and-clamp path. MyMin and MyMax start at 0, so until they are set every parsed
''' value clamps to 0.
''' </summary>
Public Class MyTextBox
  Inherits TextBox
  '------------------------------------------------------------------------------------
  'Commands:
  'Dec_Increm
  'Set_Value_In_Borders()
  '--- Get_Text
  '------------------------------------------------------------------------------------
  '------------------------------------------------------------------------------------
  Public Property MyMin As Double
    Get
      Return L_MyMin
    End Get
    Set(value As Double)
      L_MyMin = value
    End Set
  End Property
  Private L_MyMin As Double
  '
  Public Property MyMax As Double
    Get
      Return L_MyMax
    End Get
    Set(value As Double)
      L_MyMax = value
    End Set
  End Property
  Private L_MyMax As Double
  '
  Public Property MyStyle As eStyle
    Get
      Return L_MyStyle
    End Get
    Set(value As eStyle)
      L_MyStyle = value
    End Set
  End Property
  Private L_MyStyle As eStyle
  '
  Public Property MyFormat As String
    Get
      Return L_MyFormat
    End Get
    Set(value As String)
      L_MyFormat = value
    End Set
  End Property
  Private L_MyFormat As String = "0.0"
  Private L_MyIncrement As Double = 0.1
  '
  Private L_MyValue As Double
  Public Property MyValue As Double
    Get
      Return L_MyValue
    End Get
    Set(value As Double)
      ' No clamping here, so a value beyond MyMax is shown as is.
      L_MyValue = value
      Me.Text = GetText()
    End Set
  End Property
  '------------------------------------------------------------------------------------

  '----------------------------------------------------------
  ' Wert eintragen in TextBox
  ' Set Caret at the End of the Text
  '------------------------------------------------------------
  Private Sub PlaceTextInBox(ByVal Value As Double)
    ' Text is written only when the formatted value differs; with format "0.0", 3.456 is written
    ' as "3.5".
    If Me.Text <> Value.ToString(L_MyFormat) Then
      Me.Text = Value.ToString(L_MyFormat)
    End If
    Me.SelectionStart = Me.TextLength + 1
  End Sub
  '-------------------------------------------------------------------------
  '  Prüft, ob der Text in der Textbox gültig ist
  '  Return 
  'False
  '    Eingabe ist Kein Zahlenwert
  '    Zahlenwert in Textbox ist nicht in den Grenzen von Min und Max
  '-------------------------------------------------------------------------
  Private Function Check_if_Text_is_in_Borders() As Boolean
    Dim L_neueWert As Double
    Dim C_OK As Boolean
    ' Inclusive range test: with limits 0 and 10, "10" passes, while "10.1" and non-numeric text
    ' such as "abc" return False because C_OK starts as False.
    If Double.TryParse(Me.Text, L_neueWert) Then
      If L_neueWert >= L_MyMin And L_neueWert <= L_MyMax Then
        C_OK = True
      Else
      End If
    Else
    End If
    Return C_OK
  End Function
  '--------------------------------------------------------------------------------------
  '  Versuche, Eingabe nach Value zu wandeln
  '   Wenn Wandlung Erfolgreich
  '    *---- Setze Wert in Grenzen
  '    *---- Eintragen von Value in TextBox
  '   Wandlung ist gescheitert
  '    *---- Return False
  '-------------------------------------------------------------------------------------------
  Private Function Set_Value_In_Borders() As Boolean
    Dim OK As Boolean = False

    ' Parses straight into L_MyValue; on a failed parse Double.TryParse sets it to 0 and the typed
    ' text stays. With limits 0 to 10, "12" becomes 10 and shows "10.0", "-1" becomes 0 and shows
    ' "0.0".
    If Double.TryParse(Text, L_MyValue) Then
      If L_MyValue < L_MyMin Then
        L_MyValue = L_MyMin
        PlaceTextInBox(L_MyMin)
      ElseIf L_MyValue <= L_MyMax Then
        PlaceTextInBox(L_MyValue)
      Else
        L_MyValue = L_MyMax
        PlaceTextInBox(L_MyMax)
      End If

      OK = True
    Else
      OK = False
    End If

    Return OK
  End Function
  '----------------------------
  Private Sub MyTextBox_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
  End Sub
  '-----------------------------------------------------
  '  
  '----------------------------------------------------
  Private Function GetValue() As Double
    Return Convert.ToDouble(Me.Text)
  End Function
  '----------------------------------------------------
  '  Formatiere Value nach vorgabe
  '       Return 
  '----------------------------------------------------
  Private Function GetText() As String
    Return L_MyValue.ToString(L_MyFormat)
  End Function
  '----Increment / Decrement Input
  Private Sub Inc_Dec_Value(sign As Integer)
    ' sign scales the 0.1 step, so 1 raises and -1 lowers it. The value is re-parsed from the
    ' formatted text, so it is rounded to the format: 3.456 + 0.1 shows "3.6" and L_MyValue
    ' becomes 3.6; with MyMax 10, 10 + 0.1 shows "10.1" and is clamped back to 10.
    L_MyValue += L_MyIncrement * sign
    Me.Text = GetText()
    Set_Value_In_Borders()
  End Sub
  '----------------------------------------
  Private BackupColor As Color = Color.LightGray
  '-------------------------------------------------------
  Private Sub Me_Keyup(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

  End Sub
  '-------------------------------------------------------
  Enum eStyle As Byte
    Standard
    ShortDelay
    LongDelay
  End Enum
  '-------------------------------------------------------

End Class
