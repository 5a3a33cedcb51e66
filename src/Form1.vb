' Drives a serial instrument from a Windows Forms window. Timer2 polls five state values and
' redraws the buttons, setpoint editors and readings to match them, and the button handlers send
' commands through WriteInvoke. All port traffic runs on the UI thread, and each command is
' followed at once by any ReadLine it needs, which keeps every reply paired with its command.
' InEdit is shared between the setpoint editors and the poll, so text being typed is not
' overwritten before SetAll sends it. A step program of up to fifteen rows runs on Timer1 with
' polling off, and Button24_Click ends it and turns polling back on.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Form - Variables "
    ''' <summary>
    ''' Set when any setpoint editor gets focus. While it is set, Timer2_Tick leaves the setpoint
    ''' boxes alone. It is cleared only after SetAll has sent the edit from Button27, a Set button
    ''' or leaving GroupBox2.
    ''' </summary>
    Private InEdit As Boolean
    ''' <summary>
    ''' The source function polled by "FCC?". Values 0 to 4 pick the highlighted button, the enabled
    ''' editor, the monitor query and the setpoint command. It also indexes the command array in
    ''' Button27_Click.
    ''' </summary>
    Private FCC As Integer

    ''' <summary>
    ''' The measure function polled by "FCM?". Values 0 to 4 pick the highlighted button and the
    ''' query in MeasureQuery and Button26_Click. Value 0 means no measurement.
    ''' </summary>
    Private FCM As Integer

    ''' <summary>
    ''' The output state polled by "OUT?". Only 1 lets MonitorQuery read the monitor and enables
    ''' Button27.
    ''' </summary>
    Private OUT As Integer

    ''' <summary>
    ''' Polled by "ROV?". Any nonzero value makes Timer3 blink Label12, and 0 stops the blinking and
    ''' hides the label.
    ''' </summary>
    Private ROV As Integer

    ''' <summary>
    ''' Polled by "RBT?". Any nonzero value makes Timer4 blink Label14, and 0 hides it.
    ''' </summary>
    Private RBT As Integer

    ''' <summary>
    ''' The step program's present row (1 to 15), its present pass and the passes in all.
    ''' </summary>
    Private Row As Integer

    ''' <summary>
    ''' Starts at 1 in Button19_Click, and Timer1_Tick raises it each time the rows wrap past 15.
    ''' </summary>
    Private Pass As Integer

    ''' <summary>
    ''' Read from TextBox32. Because Timer1_Tick stops at the first wrap where Pass is not below it,
    ''' a value of 0 or less runs one pass, the same as 1.
    ''' </summary>
    Private Passes As Integer
#End Region

#Region " Form - Controls "
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
#End Region

#Region " Form - Methods "
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ' Indexed by FCM, so the order must follow the FCM cases in Timer2_Tick. Slot 0 is empty
        ' because FCM 0 sends nothing. An FCM above 4 raises IndexOutOfRangeException, which is
        ' shown as an error.
        Dim Command As String() = New String(4) {"", "RDV?", "RDV?", "RDC?", "RDT?"}

        Try

            If FCM > 0 Then

                ' The command ends in "?", so WriteInvoke reads the reading back and logs it in
                ' RichTextBox2, rather than showing it in Label8 as the poll does.
                WriteInvoke(Command(FCM))

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        ' Any pending setpoint edit is sent before the monitor query, so the reading reflects the
        ' value just typed.
        If InEdit = True Then
            SetAll()
            InEdit = False
        End If

        ' Indexed by FCC 0 to 4, giving the same monitor query each FCC case of Timer2_Tick
        ' uses. Any other FCC throws and is reported in the catch.
        Dim command As String() = New String(4) {"RMV?", "RMV?", "RMC?", "RMT?", "RMT?"}

        Try

            WriteInvoke(command(FCC))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' The four editors share this handler. Focusing any one of them pauses setpoint refresh for
    ''' all of them.
    ''' </summary>
    Private Sub Edit_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox33.Enter, TextBox35.Enter, ComboBox2.Enter, TextBox37.Enter
        InEdit = True

    End Sub

    ''' <summary>
    ''' Leaving the group counts as finishing the edit, so the typed value is sent without pressing
    ''' a Set button.
    ''' </summary>
    Private Sub GroupBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.Leave
        If InEdit = True Then
            SetAll()
            InEdit = False
        End If
    End Sub
    ''' <summary>
    ''' Reads the monitor value only while OUT is 1, with the unit text shown beside it. Any
    ''' other OUT clears both labels without touching the port.
    ''' </summary>
    Private Sub MonitorQuery(ByVal command As String, ByVal unit As String)
        Try

            If OUT = 1 Then
                SerialPort1.WriteLine(command)

                Label5.Text = SerialPort1.ReadLine()
                ' ReadLine leaves the CR that ends the device's reply, so the error text is
                ' matched with it. A "CMD ERR" reply shows without a unit.
                If Label5.Text = "CMD ERR" & vbCr Then
                    Label11.Text = ""

                Else
                    Label11.Text = unit

                End If

            Else
                Label5.Text = ""
                Label11.Text = ""

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            ' Drops a reply that comes after the timeout, or the next query would read it.
            SerialPort1.DiscardInBuffer()
        End Try

    End Sub
    ''' <summary>
    ''' Unlike MonitorQuery, this runs whatever OUT is. The caller chooses command and unit from
    ''' FCM, and FCM 0 never calls it.
    ''' </summary>
    Private Sub MeasureQuery(ByVal command As String, ByVal unit As String)
        Try
            SerialPort1.WriteLine(command)
            Label8.Text = SerialPort1.ReadLine()
            If Label8.Text = "CMD ERR" & vbCr Then
                Label16.Text = ""

            Else
                Label16.Text = unit

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            SerialPort1.DiscardInBuffer()

        End Try
    End Sub

    ''' <summary>
    ''' Polls the instrument state and redraws the form. It runs on the UI thread, so each tick
    ''' blocks for several serial round trips in a row. Timer2 is off until the tick ends, so an
    ''' error box, which pumps messages, cannot start another poll.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick sets the interval again. Because Timer2 is re-enabled only at the end, the
        ' next poll comes about 200 ms after this tick finishes, not after it started.
        Timer2.Interval = 200
        Timer2.Enabled = False
        ' The five queries run in a fixed order, and each ReadLine takes the reply to the line
        ' just written. Integer.Parse accepts the trailing CR as white space. A timeout or a reply
        ' that is not a number counts as a lost link.
        Try
            SerialPort1.WriteLine("FCC?")
            FCC = Integer.Parse(SerialPort1.ReadLine())

            SerialPort1.WriteLine("FCM?")
            FCM = Integer.Parse(SerialPort1.ReadLine())

            SerialPort1.WriteLine("OUT?")
            OUT = Integer.Parse(SerialPort1.ReadLine())

            SerialPort1.WriteLine("ROV?")
            ROV = Integer.Parse(SerialPort1.ReadLine())

            SerialPort1.WriteLine("RBT?")
            RBT = Integer.Parse(SerialPort1.ReadLine())
        Catch ex As Exception
            ' Exit Sub skips the re-enable at the end, so polling stays off until Button1 connects
            ' again.
            Timer2.Enabled = False
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MessageBox.Show("Please Reconnect.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Disconnect()
            Exit Sub
        End Try

        ' OUT 0 highlights Button12 and OUT 1 turns Button11 red. Any other value clears both
        ' highlights and leaves Button27 as it was.
        Select Case OUT
            Case 0
                Button11.BackColor = System.Drawing.SystemColors.Control
                Button12.BackColor = System.Drawing.Color.PaleTurquoise
                Button27.Enabled = False
            Case 1
                Button11.BackColor = System.Drawing.Color.Red
                Button12.BackColor = System.Drawing.SystemColors.Control
                Button27.Enabled = True
            Case Else
                Button11.BackColor = System.Drawing.SystemColors.Control
                Button12.BackColor = System.Drawing.SystemColors.Control
        End Select

        ' Each case from 0 to 4 highlights one of Button3 to Button7, enables only the editor and
        ' Set button that fit that function, reads the monitor, and then refreshes the setpoint.
        ' Cases 0 and 1 share the "CVV" setpoint and cases 3 and 4 share "TCC", matching SetAll.
        Select Case FCC
            Case 0
                Button3.BackColor = System.Drawing.Color.PaleTurquoise
                Button4.BackColor = System.Drawing.SystemColors.Control
                Button5.BackColor = System.Drawing.SystemColors.Control
                Button6.BackColor = System.Drawing.SystemColors.Control
                Button7.BackColor = System.Drawing.SystemColors.Control
                TextBox33.Enabled = True
                Button30.Enabled = True
                TextBox35.Enabled = False
                Button31.Enabled = False
                TextBox37.Enabled = False
                ComboBox2.Enabled = False
                Label13.Enabled = False
                Button32.Enabled = False
                MonitorQuery("RMV?", "mA")
                ' The setpoint box is only refreshed while no edit is pending, so the poll never
                ' replaces text being typed.
                If InEdit = False Then
                    Try
                        SerialPort1.WriteLine("CVV?")
                        TextBox33.Text = SerialPort1.ReadLine()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        SerialPort1.DiscardInBuffer()
                    End Try

                End If
            Case 1
                Button3.BackColor = System.Drawing.SystemColors.Control
                Button4.BackColor = System.Drawing.Color.PaleTurquoise
                Button5.BackColor = System.Drawing.SystemColors.Control
                Button6.BackColor = System.Drawing.SystemColors.Control
                Button7.BackColor = System.Drawing.SystemColors.Control
                TextBox33.Enabled = True
                Button30.Enabled = True
                TextBox35.Enabled = False
                Button31.Enabled = False
                TextBox37.Enabled = False
                ComboBox2.Enabled = False
                Label13.Enabled = False
                Button32.Enabled = False
                MonitorQuery("RMV?", "mA")

                If InEdit = False Then
                    Try
                        SerialPort1.WriteLine("CVV?")
                        TextBox33.Text = SerialPort1.ReadLine()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        SerialPort1.DiscardInBuffer()
                    End Try

                End If
            Case 2
                Button3.BackColor = System.Drawing.SystemColors.Control
                Button4.BackColor = System.Drawing.SystemColors.Control
                Button5.BackColor = System.Drawing.Color.PaleTurquoise
                Button6.BackColor = System.Drawing.SystemColors.Control
                Button7.BackColor = System.Drawing.SystemColors.Control
                TextBox33.Enabled = False
                Button30.Enabled = False
                TextBox35.Enabled = True
                Button31.Enabled = True
                TextBox37.Enabled = False
                ComboBox2.Enabled = False
                Label13.Enabled = False
                Button32.Enabled = False
                MonitorQuery("RMC?", "V")

                If InEdit = False Then
                    Try
                        SerialPort1.WriteLine("CCA?")
                        TextBox35.Text = SerialPort1.ReadLine()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        SerialPort1.DiscardInBuffer()
                    End Try

                End If
            Case 3
                Button3.BackColor = System.Drawing.SystemColors.Control
                Button4.BackColor = System.Drawing.SystemColors.Control
                Button5.BackColor = System.Drawing.SystemColors.Control
                Button6.BackColor = System.Drawing.Color.PaleTurquoise
                Button7.BackColor = System.Drawing.SystemColors.Control
                TextBox33.Enabled = False
                Button30.Enabled = False
                TextBox35.Enabled = False
                Button31.Enabled = False
                TextBox37.Enabled = True
                ComboBox2.Enabled = True
                Label13.Enabled = True
                Button32.Enabled = True
                MonitorQuery("RMT?", "℃")

                If InEdit = False Then
                    Try
                        SerialPort1.WriteLine("TCC?")
                        ' The reply is split on commas. For example, "X,25" puts "X" in ComboBox2
                        ' and "25" in TextBox37, while a single field "25" sets only TextBox37.
                        Dim arrStatus As String() = SerialPort1.ReadLine().Split(New Char() {","c})
                        If arrStatus.Length > 1 Then
                            ComboBox2.Text = arrStatus(0)
                            TextBox37.Text = arrStatus(1)
                        Else
                            TextBox37.Text = arrStatus(0)

                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        SerialPort1.DiscardInBuffer()
                    End Try
                End If
            Case 4
                Button3.BackColor = System.Drawing.SystemColors.Control
                Button4.BackColor = System.Drawing.SystemColors.Control
                Button5.BackColor = System.Drawing.SystemColors.Control
                Button6.BackColor = System.Drawing.SystemColors.Control
                Button7.BackColor = System.Drawing.Color.PaleTurquoise
                TextBox33.Enabled = False
                Button30.Enabled = False
                TextBox35.Enabled = False
                Button31.Enabled = False
                TextBox37.Enabled = True
                ComboBox2.Enabled = True
                Label13.Enabled = True
                Button32.Enabled = True
                MonitorQuery("RMT?", "℃")

                If InEdit = False Then
                    Try
                        SerialPort1.WriteLine("TCC?")
                        Dim arrStatus As String() = SerialPort1.ReadLine().Split(New Char() {","c})
                        If arrStatus.Length > 1 Then
                            ComboBox2.Text = arrStatus(0)
                            TextBox37.Text = arrStatus(1)
                        Else
                            TextBox37.Text = arrStatus(0)

                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        SerialPort1.DiscardInBuffer()

                    End Try


                End If
            ' For an unknown function every editor is enabled, and the monitor labels are cleared
            ' without any query.
            Case Else
                Button3.BackColor = System.Drawing.SystemColors.Control
                Button4.BackColor = System.Drawing.SystemColors.Control
                Button5.BackColor = System.Drawing.SystemColors.Control
                Button6.BackColor = System.Drawing.SystemColors.Control
                Button7.BackColor = System.Drawing.SystemColors.Control
                TextBox33.Enabled = True
                Button30.Enabled = True
                TextBox35.Enabled = True
                Button31.Enabled = True
                TextBox37.Enabled = True
                ComboBox2.Enabled = True
                Label13.Enabled = True
                Button32.Enabled = True
                Label5.Text = ""
                Label11.Text = ""

        End Select

        ' Values 0 to 4 map to Button18, Button14, Button15, Button16 and Button17. Button26 is
        ' enabled for 1 to 4, and Button13 only for 1 to 3. An unknown value clears the readings
        ' and leaves both buttons as they were.
        Select Case FCM
            Case 0
                Button18.BackColor = System.Drawing.Color.PaleTurquoise
                Button14.BackColor = System.Drawing.SystemColors.Control
                Button15.BackColor = System.Drawing.SystemColors.Control
                Button16.BackColor = System.Drawing.SystemColors.Control
                Button17.BackColor = System.Drawing.SystemColors.Control
                Button26.Enabled = False
                Button13.Enabled = False
                Label8.Text = ""
                Label16.Text = ""

            Case 1
                Button18.BackColor = System.Drawing.SystemColors.Control
                Button14.BackColor = System.Drawing.Color.PaleTurquoise
                Button15.BackColor = System.Drawing.SystemColors.Control
                Button16.BackColor = System.Drawing.SystemColors.Control
                Button17.BackColor = System.Drawing.SystemColors.Control
                Button26.Enabled = True
                Button13.Enabled = True
                MeasureQuery("RDV?", "V")

            Case 2
                Button18.BackColor = System.Drawing.SystemColors.Control
                Button14.BackColor = System.Drawing.SystemColors.Control
                Button15.BackColor = System.Drawing.Color.PaleTurquoise
                Button16.BackColor = System.Drawing.SystemColors.Control
                Button17.BackColor = System.Drawing.SystemColors.Control
                Button26.Enabled = True
                Button13.Enabled = True
                MeasureQuery("RDV?", "V")

            Case 3
                Button18.BackColor = System.Drawing.SystemColors.Control
                Button14.BackColor = System.Drawing.SystemColors.Control
                Button15.BackColor = System.Drawing.SystemColors.Control
                Button16.BackColor = System.Drawing.Color.PaleTurquoise
                Button17.BackColor = System.Drawing.SystemColors.Control
                Button26.Enabled = True
                Button13.Enabled = True
                MeasureQuery("RDC?", "mA")

            Case 4
                Button18.BackColor = System.Drawing.SystemColors.Control
                Button14.BackColor = System.Drawing.SystemColors.Control
                Button15.BackColor = System.Drawing.SystemColors.Control
                Button16.BackColor = System.Drawing.SystemColors.Control
                Button17.BackColor = System.Drawing.Color.PaleTurquoise
                Button26.Enabled = True
                Button13.Enabled = False
                MeasureQuery("RDT?", "℃")

            Case Else
                Button18.BackColor = System.Drawing.SystemColors.Control
                Button14.BackColor = System.Drawing.SystemColors.Control
                Button15.BackColor = System.Drawing.SystemColors.Control
                Button16.BackColor = System.Drawing.SystemColors.Control
                Button17.BackColor = System.Drawing.SystemColors.Control
                Label8.Text = ""
                Label16.Text = ""

        End Select

        ' Timer3 toggles Label12 on each of its ticks, so a nonzero ROV makes it blink. Setting it
        ' to 0 both stops the timer and hides the label, so the blink never stops halfway with the
        ' label showing.
        If ROV = 0 Then
            Label12.Visible = False
            Timer3.Enabled = False
        Else
            Timer3.Enabled = True

        End If

        ' Same handling as ROV, with Timer4 and Label14.
        If RBT = 0 Then
            Label14.Visible = False
            Timer4.Enabled = False
        Else
            Timer4.Enabled = True

        End If

        ' Re-enabling restarts the 200 ms countdown from now, so polls never overlap.
        Timer2.Enabled = True
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Label12.Visible = Not Label12.Visible
    End Sub

    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Label14.Visible = Not Label14.Visible
    End Sub

    ''' <summary>
    ''' Used by WriteInvoke with Invoke. All its callers here run on the UI thread, so the delegate
    ''' runs at once, before WriteInvoke goes on.
    ''' </summary>
    Public Delegate Sub AddDataDelegate(ByVal str As String)

    Public Delegate Sub AddDataDelegate2(ByVal str As String)

    ''' <summary>
    ''' Sends one command and logs it in RichTextBox1. A query (ending in "?") reads its reply at
    ''' once, so query and reply stay paired, and logs the reply in RichTextBox2. Exceptions reach
    ''' the caller, which shows them.
    ''' </summary>
    Private Sub WriteInvoke(ByVal cmd As String)
        SerialPort1.WriteLine(cmd)
        Invoke(New AddDataDelegate(AddressOf AddData), cmd)
        ' Only commands ending in "?" read a reply. Any other command is written and logged with
        ' no ReadLine.
        If cmd.EndsWith("?") Then
            Invoke(New AddDataDelegate2(AddressOf AddData2), SerialPort1.ReadLine())
        End If
    End Sub

    Private Sub AddData(ByVal str As String)
        RichTextBox1.AppendText(LogLine(str))
    End Sub

    Private Sub AddData2(ByVal str As String)
        RichTextBox2.AppendText(LogLine(str))
    End Sub

    ''' <summary>
    ''' One log line without the reply's CR, led by the time while CheckBox16 is checked.
    ''' </summary>
    Private Function LogLine(ByVal str As String) As String
        If CheckBox16.Checked Then
            ' For example, "RDV?" sent at 14:03:07 is logged as "14:03:07 RDV?".
            str = Now.ToString("HH:mm:ss") & " " & str
        End If
        ' For example, a reply "1.234" followed by CR becomes "1.234" followed by LF, so each
        ' entry takes its own line in the box.
        Return str.TrimEnd(ControlChars.Cr) & vbLf
    End Function

    ''' <summary>
    ''' Sends the setpoint of the present FCC. Its callers have no Try, so errors are shown here.
    ''' </summary>
    Private Sub SetAll()
        Try
            ' The text is taken from the editor that matches FCC, whichever button called. For
            ' example, FCC 2 with TextBox35 "0.5" sends "CCA 0.5". An FCC outside 0 to 4 sends
            ' nothing.
            Select Case FCC
                Case 0, 1
                    WriteInvoke("CVV " & TextBox33.Text)
                Case 2
                    WriteInvoke("CCA " & TextBox35.Text)
                Case 3, 4
                    ' The two values are joined with a comma, in the same order as the "TCC?"
                    ' reply that Timer2_Tick splits.
                    WriteInvoke("TCC " & ComboBox2.Text & "," & TextBox37.Text)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Stops every timer, hides the warnings and closes the port.
    ''' </summary>
    Private Sub Disconnect()
        ' Timer1 is stopped as well, so a running step program ends. The warning labels are hidden
        ' because Timer3 and Timer4 may have left them visible.
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        Label12.Visible = False
        Label14.Visible = False
        SerialPort1.Close()
    End Sub

    ''' <summary>
    ''' Lists the serial ports. ComboBox1 stays editable, so a port path can be typed as well.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is read once at load. A port that appears later can only be used by typing its
        ' name.
        ComboBox1.Items.AddRange(SerialPort.GetPortNames())
    End Sub

    ''' <summary>
    ''' Opens the port named in ComboBox1 and starts polling.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' PortName is set before Open, because SerialPort refuses a new name while open.
            ' Clicking again while connected therefore shows an error and leaves the port as it
            ' was.
            SerialPort1.PortName = ComboBox1.Text
            SerialPort1.Open()
            ' Reached only if Open succeeded, so polling never starts on a closed port.
            Timer2.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Disconnect()
    End Sub

    ''' <summary>
    ''' Sends one command, showing any error.
    ''' </summary>
    Private Sub Send(ByVal cmd As String)
        Try
            WriteInvoke(cmd)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Button3 to Button7 select source function 0 to 4.
    ''' </summary>
    Private Sub FCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click
        ' The command uses the sender's place in the array. For example, Button5 sends "FCC 2".
        ' The highlight changes on the next poll, once the instrument reports the new value.
        Send("FCC " & Array.IndexOf(New Button() {Button3, Button4, Button5, Button6, Button7}, sender))
    End Sub

    ''' <summary>
    ''' Button18, Button14, Button15, Button16 and Button17 select measure function 0 to 4, in the
    ''' order Timer2_Tick highlights them.
    ''' </summary>
    Private Sub FCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click
        ' For example, Button14 sends "FCM 1" and Button18 sends "FCM 0".
        Send("FCM " & Array.IndexOf(New Button() {Button18, Button14, Button15, Button16, Button17}, sender))
    End Sub

    ''' <summary>
    ''' Button11 turns the output on, Button12 off.
    ''' </summary>
    Private Sub OUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click, Button12.Click
        ' Any sender other than Button11 sends "OUT 0".
        Send(If(sender Is Button11, "OUT 1", "OUT 0"))
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' The poll enables Button13 only while FCM is 1 to 3.
        Send("ZER")
    End Sub

    ''' <summary>
    ''' The Set buttons send the setpoint and end the edit, as Button27 does.
    ''' </summary>
    Private Sub Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click, Button31.Click, Button32.Click
        ' All three buttons call SetAll, which picks the value by FCC. When FCC is 0 to 4, the
        ' poll enables only the button that matches, so the other two cannot send.
        SetAll()
        InEdit = False
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' The text goes out exactly as typed, so one ending in "?" reads its reply through
        ' WriteInvoke.
        Send(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Saves the received log (RichTextBox2) to a text file.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' WriteAllText replaces any existing file. Only the received log is saved, not the
                ' commands sent.
                System.IO.File.WriteAllText(SaveFileDialog1.FileName, RichTextBox2.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        End If
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Only the on-screen logs are cleared. Nothing is sent to the instrument.
        RichTextBox1.Clear()
        RichTextBox2.Clear()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Form2 is shown through its default instance.
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Button8 checks every row of the step program, Button9 unchecks them.
    ''' </summary>
    Private Sub AllOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, Button9.Click
        For i As Integer = 1 To 15
            ' Each checkbox is found by name, for example "CheckBox7" for row 7. Button8 checks
            ' them and Button9 unchecks them.
            CType(Controls("CheckBox" & i), CheckBox).Checked = (sender Is Button8)
        Next
    End Sub

    ''' <summary>
    ''' Empties the command and time boxes of every row.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        For i As Integer = 1 To 15
            ' For example, row 3 clears TextBox6 and TextBox7. The row checkboxes are left as they
            ' are.
            Controls("TextBox" & 2 * i).Text = ""
            Controls("TextBox" & 2 * i + 1).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Starts the step program: polling stops, Form3 shows the pass and the progress over the
    ''' rows in use, and Timer1 sends the rows.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Try
            ' A non-integer count stops here, before polling is turned off or Form3 is shown.
            Passes = Integer.Parse(TextBox32.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try
        ' Polling is paused so its queries cannot interleave with step commands and their replies
        ' on the port.
        Timer2.Enabled = False
        Pass = 1
        ' Row starts at 0 because Timer1_Tick adds 1 before use, so the first row checked is row
        ' 1.
        Row = 0
        Form3.Show()
        Form3.Label4.Text = Pass
        Form3.Label1.Text = Passes
        Form3.ProgressBar1.Value = 0
        ' Maximum becomes the number of checked rows, for example 4 when four rows are checked.
        ' Value is reset at the start of each pass.
        Form3.ProgressBar1.Maximum = 0
        For i As Integer = 1 To 15
            If CType(Controls("CheckBox" & i), CheckBox).Checked Then
                Form3.ProgressBar1.Maximum += 1
            End If
        Next
        ' The first row is sent 100 ms after the start. Later intervals come from each row's
        ' seconds.
        Timer1.Interval = 100
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the next row in use, then waits that row's seconds. After the last row the next pass
    ''' begins; after the last pass the program ends.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Rows with no check are skipped. For example, with rows 2 and 5 checked and Passes 2,
            ' the ticks send 2, 5, 2, 5 and then stop. With no row checked, one tick walks every
            ' pass without sending anything and then ends the program.
            Do
                Row += 1
                If Row > 15 Then
                    If Pass >= Passes Then
                        Button24_Click(sender, e)
                        Exit Sub
                    End If
                    Pass += 1
                    Row = 1
                    Form3.Label4.Text = Pass
                    Form3.ProgressBar1.Value = 0
                End If
            Loop Until CType(Controls("CheckBox" & Row), CheckBox).Checked
            ' For example, row 3 sends the text of TextBox6 and waits the seconds in TextBox7.
            WriteInvoke(Controls("TextBox" & 2 * Row).Text)
            ' Seconds become milliseconds, so "1.5" gives 1500. The interval is the time before
            ' the next row is sent. A time of 0, or text that is not a number, raises an error
            ' that ends the program through the catch.
            Timer1.Interval = Double.Parse(Controls("TextBox" & 2 * Row + 1).Text) * 1000
            Form3.ProgressBar1.Value += 1
        Catch ex As Exception
            ' Timer1 is stopped before the message box is shown, so no further row is sent while
            ' the box is open.
            Button24_Click(sender, e)
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Ends the step program: Timer1 off, Form3 closed, polling on again.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Timer1.Enabled = False
        Form3.Close()
        ' Polling resumes only if the port is still open, which is not the case after Disconnect
        ' or a failed poll.
        Timer2.Enabled = SerialPort1.IsOpen
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' Shows a fixed information box, with no port traffic.
        MessageBox.Show("SS7012 Sample Software" & vbCrLf & "ver. 1.02" & vbCrLf & "Copyright (C) 2009 Example Instruments Co., Ltd. All Rights Reserved.", "SS7012 Sample Software", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

End Class
