''' <summary>
''' Collects debug output helpers: sender-filtered writes, an indented call trace, tag-filtered
''' messages and stopwatch-style timing kept per level. The trace pairs DS, which prints an entry
''' and deepens the indentation through ADD_S, with DE, which shallows it through REM_S and prints
''' the outcome. NrOfSpaces and NrOfBlanks are the depth state both share. Timing starts a level
''' with Delta_Time_Take and Nr 0, records intervals with Nr 1 to 10, and the print and average
''' routines read what was stored. The trace also goes to W_Network.RTB_Log when W_Network.CB_Debug
''' is checked.
''' </summary>
Module A_Debug_Funktionen

    ''' <summary>
    ''' Trace depth; each ADD_S adds one and each REM_S removes one, so it always matches
    ''' Len(NrOfSpaces) while calls stay paired.
    ''' </summary>
    Public NrOfBlanks As Integer
    Public NrOfSpaces As String = ""

    ''' <summary>
    ''' Stays False until set elsewhere; while False, DS_FT and DE_FT print nothing.
    ''' </summary>
    Public FunctionTrace As Boolean 'fefault = false --> muss mit OK aktiviert werden!

    Public Const Do_FunctionTrace As Boolean = True

    Private Debug_Write_Message__Graph As Boolean = False
    Private Debug_Write_Message__Filterkurven As Boolean = False
    Private Debug_Write_Message__A_MouseMove_Handler As Boolean = False

    Private Debug_Write_Message__OK As Boolean = False
    Private Debug_Write_Message__INFO As Boolean = False
    Private Debug_Write_Message__ERROR As Boolean = True
    Private Debug_Write_Message__TASK As Boolean = False
    Private Debug_Write_Message__TODO As Boolean = True
    Private Debug_Write_Message__FUNCTION As Boolean = True

    Public Debug_Write_Message__TimeStamp As Boolean = True

    ''' <summary>
    ''' Sender_Name has no declared type, so Contains is resolved at run time and the argument must
    ''' provide it, as a String does. The first matching substring wins, and unknown senders are
    ''' silenced.
    ''' </summary>
    Private Function Get_Sender_Permission(Sender_Name) As Boolean

        If Sender_Name.contains("UC_Graph") Then 'Set Debug Output Data by name
            Return Debug_Write_Message__Graph
        ElseIf Sender_Name.contains("A_Filterkurven") Then 'Set Debug Output Data by name
            Return Debug_Write_Message__Filterkurven
        ElseIf Sender_Name.contains("A_MouseMove_Handler") Then 'Set Debug Output Data by name
            Return Debug_Write_Message__A_MouseMove_Handler

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Prints only when the sender's flag is on and RC1.Debug_Write_FunctionNames is also True.
    ''' </summary>
    Public Sub DWL_F(Sender_Name As String, message As String)

        If (Get_Sender_Permission(Sender_Name)) Then
            If LANREVIO.RC1.Debug_Write_FunctionNames = True Then
                Debug.WriteLine(message)
            End If
        End If

    End Sub

    Public Sub DW(Sender As Object, message As String)

        If (Get_Sender_Permission(Sender)) Then
            Debug.Write(message)
        End If

    End Sub
    Public Sub DWL(Sender As Object, message As String)
        If (Get_Sender_Permission(Sender)) Then
            Debug.WriteLine(message)
        End If
    End Sub

    ''' <summary>
    ''' Every trace line goes to the debug output, and is appended to the log box only while its
    ''' checkbox is set.
    ''' </summary>
    Private Sub Debug_Write(value As String)

        Debug.Write(value)
        If W_Network.CB_Debug.Checked Then       'and if display set
            W_Network.RTB_Log.Text += value
        End If

    End Sub

    Private Sub Debug_WriteLine(value As String)

        Debug.WriteLine(value)
        If W_Network.CB_Debug.Checked Then       'and if display set
            W_Network.RTB_Log.Text += value & vbCrLf
        End If


    End Sub
    Public Function ADD_S() As String

        'Add blank(s) at end of sting
        NrOfSpaces += " "

        NrOfBlanks += 1

        Return NrOfSpaces

    End Function
    ''' <summary>
    ''' Must follow a matching ADD_S; Left is called with Len - 1, which needs at least one space to
    ''' remove.
    ''' </summary>
    Public Function REM_S() As String

        ' remove 1 blank from string
        NrOfSpaces = Left(NrOfSpaces, Len(NrOfSpaces) - 1)

        NrOfBlanks -= 1

        Return NrOfSpaces

    End Function
    Public Sub DS_FT(value As String)
        If FunctionTrace Then
            DS("FT: " & value)
        End If
    End Sub
    ''' <summary>
    ''' Prints a blank line, then the indented "depth - text" line. The call then deepens the trace
    ''' so that later entries indent further until DE closes it.
    ''' </summary>
    Public Sub DS(value As String)

        value = Convert.ToString(NrOfBlanks) & " - " & value

        Debug_WriteLine("")
        Debug_WriteLine(NrOfSpaces & value)

        ' Text ending in ":" is underlined. Example: at depth 0, DS("Init:") prints "0 - Init:"
        ' and then nine dashes, one per character of the prefixed value, shifted right by the
        ' current indentation.
        If Mid(NrOfSpaces & value, Len(NrOfSpaces & value), 1) = ":" Then

            Dim ny As String = ""
            For x As Integer = 0 To Len(NrOfSpaces) - 1
                ny &= " "
            Next

            For x As Integer = 0 To Len(value) - 1
                ny &= "-"
            Next

            Debug_WriteLine(ny)


        End If

        ADD_S()
    End Sub

    Public Sub DW1(value As String)

        Debug_Write(NrOfSpaces & value)

    End Sub

    Public Sub DW2(value As String) 'is identical to DW1(without blanks)

        Debug_Write(value)

    End Sub
    Public Sub DW3(value As String)
        Debug_WriteLine(value)
    End Sub

    Public Sub DWL_old(value As String)

        Debug_WriteLine(NrOfSpaces & value)

    End Sub

    Public Sub DE_FT()
        If FunctionTrace Then
            DE(True)
        End If

    End Sub

    ''' <summary>
    ''' Closes the level opened by the last DS. Example: after DS at depth 0, DE(True) brings the
    ''' depth back to 0, prints "0 - SUCCESS" and then a blank line because the trace is back at the
    ''' top.
    ''' </summary>
    Public Sub DE(status As Boolean)

        REM_S()

        Debug_WriteLine(NrOfSpaces & NrOfBlanks & " - " & IIf(status, "SUCCESS", "ERROR"))

        If NrOfBlanks = 0 Then
            Debug_WriteLine("")
        End If

    End Sub


    ''' <summary>
    ''' Every timing array has 11 slots per level (indices 0 to 10), so Level and Nr must stay in
    ''' that range.
    ''' </summary>
    Public first_time_stamp() As Date = New Date(10) {}
    Public last_time_stamp() As Date = New Date(10) {}
    Public last_time_stamp_min_ms() As Double = New Double(10) {}
    Public last_time_stamp_max_ms() As Double = New Double(10) {}

    Public Delta_Time_ms(,) As Double = New Double(10, 10) {}
    Dim max_nr() As Integer = New Integer(10) {}

    ''' <summary>
    ''' Only columns 0 to 9 are used, since the sample counter wraps at 10.
    ''' </summary>
    Dim Delta_Time_Average(,) As Double = New Double(10, 100) {}
    Dim Delta_Time_Average_Cnt() As Integer = New Integer(10) {}

    'Setup Counter in main initialisieren:
    Public Timer_Toggle_Stamp As Integer
    Public Timer_Toggle_Count As Integer


    Public Sub Delta_Time_Take_and_Print(Level As Integer) 'Prints Actual_Time - Last_Time, then replace last_time by actual_time
        ' An unset Date compares equal to Nothing, so the first call for a level only stores the
        ' time and prints nothing.
        If last_time_stamp(Level) = Nothing Then
            last_time_stamp(Level) = Date.Now
        Else
            Dim Delta_Time_Double As Double
            Dim Delta_Time_Str As String = ""
            Delta_Time_Double = (Date.Now - last_time_stamp(Level)).TotalMilliseconds
            last_time_stamp(Level) = Date.Now
            Delta_Time_Str += Math.Round(Delta_Time_Double, 2).ToString("0.00")
            Debug.WriteLine("Time [ms]: " & Delta_Time_Str)
        End If
    End Sub

    ''' <summary>
    ''' Nr 0 starts a run and sets both stamps. Nr 1 to 10 stores the time since the previous stamp
    ''' under that Nr, and a larger Nr is ignored. Example: Nr 0 at 0 ms, Nr 1 at 5 ms and Nr 2 at
    ''' 12 ms store 5 and 7.
    ''' </summary>
    Public Sub Delta_Time_Take(Level As Integer, Nr As Integer) 'Stores Actual_Time - Last_Time, then replace last_time by actual_time
        If Debug_Write_Message__TimeStamp = True Then
            If Nr = 0 Then
                first_time_stamp(Level) = Date.Now
                last_time_stamp(Level) = first_time_stamp(Level)
                max_nr(Level) = 0
            Else
                If Nr <= 10 Then
                    ' max_nr tells Delta_Time_Print how many intervals to list.
                    If max_nr(Level) < Nr Then max_nr(Level) = Nr
                    Delta_Time_ms(Level, Nr) = (Date.Now - last_time_stamp(Level)).TotalMilliseconds
                    last_time_stamp(Level) = Date.Now
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills a 10-slot buffer per level and prints the mean only on every tenth call. Example:
    ''' samples of 1 to 10 ms print 5.5.
    ''' </summary>
    Public Sub Print_Delta_Time_Average(Level As Integer, Nr As Integer)
        'Prints Average over 10 loops
        If Debug_Write_Message__TimeStamp = True Then
            Dim Delta_Time_Average_val As Double
            Delta_Time_Average(Level, Delta_Time_Average_Cnt(Level)) = Delta_Time_ms(Level, Nr)
            Delta_Time_Average_Cnt(Level) += 1
            If Delta_Time_Average_Cnt(Level) = 10 Then
                Delta_Time_Average_Cnt(Level) = 0
                ' The sum starts at 0 on each call because the local variable is reinitialised.
                For n = 0 To 9 Step 1
                    Delta_Time_Average_val += Delta_Time_Average(Level, n)
                Next
                Delta_Time_Average_val /= 10
                Debug.WriteLine("Average 10x [ms] (" & Level & ", " & Nr & "): " & Delta_Time_Average_val)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same averaging as Print_Delta_Time_Average, but the result is written to TB instead of the
    ''' debug output. Both share the buffer and counter of a level.
    ''' </summary>
    Public Sub Print_Delta_Time_Average_EVAL_WINDOW(Level As Integer, Nr As Integer, TB As TextBox)
        'Prints Average over 10 loops
        If Debug_Write_Message__TimeStamp = True Then
            Dim Delta_Time_Average_val As Double
            Delta_Time_Average(Level, Delta_Time_Average_Cnt(Level)) = Delta_Time_ms(Level, Nr)
            Delta_Time_Average_Cnt(Level) += 1
            If Delta_Time_Average_Cnt(Level) = 10 Then
                Delta_Time_Average_Cnt(Level) = 0
                For n = 0 To 9 Step 1
                    Delta_Time_Average_val += Delta_Time_Average(Level, n)
                Next
                Delta_Time_Average_val /= 10

                TB.Text = Delta_Time_Average_val
            End If
        End If
    End Sub


    Public Sub Delta_Time_Print(nr As Integer, Optional MyText As String = "")
        If Debug_Write_Message__TimeStamp = True Then

            Dim Delta_Time_Str As String = ""

            ' Labels each interval with a letter from Chr(64 + n), so Nr 1 is "A" and Nr 2 is "B".
            ' With the example above this prints "A: 5.00 B: 7.00" and TTL 12, the span from the
            ' Nr 0 stamp to the last stamp.
            For n = 1 To max_nr(nr)
                Delta_Time_Str += Chr(64 + n) & ": " & Math.Round(Delta_Time_ms(nr, n), 2).ToString("0.00") & " "
            Next

            Debug.WriteLine("Time " & nr & " [ms]: " & Delta_Time_Str & " - TTL:" & (last_time_stamp(nr) - first_time_stamp(nr)).TotalMilliseconds & " ' " & MyText)

        End If
    End Sub

    ''' <summary>
    ''' Shows the total span of the last run and keeps a running min and max for it.
    ''' Delta_Time_Min_Max_Reset should run first, or the min stays at its default of 0.
    ''' </summary>
    Public Sub Delta_Time_Print_EVAL_WINDOW(nr As Integer, TB As TextBox, TB_min As TextBox, TB_max As TextBox)

        If Debug_Write_Message__TimeStamp Then
            Dim Delta_Time_ms_double As Double
            Delta_Time_ms_double = (last_time_stamp(nr) - first_time_stamp(nr)).TotalMilliseconds
            If last_time_stamp_min_ms(nr) > Delta_Time_ms_double Then last_time_stamp_min_ms(nr) = Delta_Time_ms_double
            If last_time_stamp_max_ms(nr) < Delta_Time_ms_double Then last_time_stamp_max_ms(nr) = Delta_Time_ms_double

            TB.Text = Delta_Time_ms_double.ToString("0.0")
            TB_min.Text = last_time_stamp_min_ms(nr).ToString("0.0")
            TB_max.Text = last_time_stamp_max_ms(nr).ToString("0.0")

        End If

    End Sub


    Public Sub Delta_Time_Min_Max_Reset(nr As Integer)

        ' A large start value lets the first real measurement become the minimum.
        last_time_stamp_min_ms(nr) = 10000000.0
        last_time_stamp_max_ms(nr) = 0
        Delta_Time_Average_Cnt(nr) = 0
        For n = 0 To 9 Step 1
            Delta_Time_Average(nr, n) = 0
        Next
    End Sub


    ''' <summary>
    ''' Holds the latest "TASK:" message so the next "ERROR:" can be printed with its context.
    ''' </summary>
    Dim last_task As String

    ''' <summary>
    ''' Each tag is tested on its own, so a message that holds several tags can be printed more than
    ''' once.
    ''' </summary>
    Public Sub Debug_WriteLine_MESSAGE_WITH_FILTER(message As String)

        'Message-Format: INFO: Function_Name(x): message_text(xx) 

        If message.Contains("INFO:") Then
            If Debug_Write_Message__INFO Then Debug.WriteLine(message)
        End If
        If message.Contains("OK:") Then
            If Debug_Write_Message__OK = True Then Debug.WriteLine(message)
        End If
        ' An error is printed only while a task is recorded. The ERROR check runs before the TASK
        ' check, so a message holding both tags is reported with the previous task and then
        ' becomes the new last_task.
        If message.Contains("ERROR:") Then
            If Debug_Write_Message__ERROR = True Then
                If last_task <> "" Then
                    Debug.WriteLine("Last Task: " & last_task)
                    Debug.WriteLine("vvvvv" & vbCrLf & message & vbCrLf & "^^^^^")
                    last_task = "" 'reset status after error, but keep 1 error message
                End If
            End If
        End If
        If message.Contains("TASK:") Then
            last_task = message
            If Debug_Write_Message__TASK = True Then
                Debug.WriteLine(message)
            End If
        End If
        If message.Contains("TODO:") Then
            If Debug_Write_Message__TODO = True Then
                Debug.WriteLine(message)
            End If
        End If
        If message.Contains("FUNCTION:") Then
            If Debug_Write_Message__FUNCTION = True Then
                Debug.WriteLine(message)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same filtering without line breaks, but an error here does not clear last_task, so every
    ''' later error repeats the same task text.
    ''' </summary>
    Public Sub Debug_Write_MESSAGE_WITH_FILTER(message As String)

        'Message-Format: INFO: Function_Name(x): message_text(xx) 

        If message.Contains("INFO:") Then
            If Debug_Write_Message__INFO Then Debug.Write(message)
        End If
        If message.Contains("OK:") Then
            If Debug_Write_Message__OK = True Then Debug.Write(message)
        End If
        If message.Contains("ERROR:") Then
            If Debug_Write_Message__ERROR = True Then
                If last_task <> "" Then
                    Debug.Write(last_task)
                    Debug.Write("vvvvv" & vbCrLf & message & vbCrLf & "^^^^^")
                End If
            End If
        End If
        If message.Contains("TASK:") Then
            last_task = message
            If Debug_Write_Message__TASK = True Then
                Debug.Write(message)
            End If
        End If
        If message.Contains("TODO:") Then
            If Debug_Write_Message__TODO = True Then
                Debug.Write(message)
            End If
        End If
        If message.Contains("FUNCTION:") Then
            If Debug_Write_Message__FUNCTION = True Then
                Debug.Write(message)
            End If
        End If

    End Sub

End Module
