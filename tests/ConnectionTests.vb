''' <summary>
''' Drives the one shared Form1 through App's helpers against the simulated SS7012 on SS7012_PORT,
''' checking connect, disconnect, source function, output, setpoint, measure, logging and warning
''' behaviour. Tests run one at a time on the same form and the same simulator, so each begins with
''' Connect, which opens the port only when it is closed. Settings sent to the simulator persist
''' into later tests, which is why a test that sets ROV or RBT to 1 sets it back to 0.
''' </summary>
Public Class ConnectionTests
    <Fact>
    Public Sub ConnectPollsTheTypedPort()
        ' Disconnecting first makes Connect type the port name and click Button1 rather than reuse
        ' an open port.
        Click(Form.Button2)
        Connect()
        Send("OUT 0")
        ' Button12 turns PaleTurquoise only once a poll has read back OUT 0, which proves the
        ' typed port is being polled.
        Assert.True(Until(Function() Form.Button12.BackColor = Drawing.Color.PaleTurquoise))
    End Sub

    <Fact>
    Public Sub ConnectToNoPortShowsTheErrorAndOpensNothing()
        Click(Form.Button2)
        ' An empty port name must show Error and leave both the port and the poll timer off.
        Ui(Sub() Form.ComboBox1.Text = "")
        Click(Form.Button1)
        Assert.True(ErrorShown())
        Assert.False(Ui(Function() Form.SerialPort1.IsOpen OrElse Form.Timer2.Enabled))
    End Sub

    <Fact>
    Public Sub DisconnectStopsPollingAndClosesThePort()
        Connect()
        Send("ROV 1")
        ' ROV 1 makes the poll start Timer3; Disconnect must then stop all three timers and hide
        ' Label12.
        Assert.True(Until(Function() Form.Timer3.Enabled))
        Click(Form.Button2)
        Assert.True(Until(Function() Not Form.SerialPort1.IsOpen AndAlso Not Form.Timer2.Enabled AndAlso Not Form.Timer3.Enabled AndAlso Not Form.Label12.Visible))
        ' A poll that fails asks for a reconnect and disconnects.
        Connect()
        Send("ROV 0")
        ' Closing the port behind the program makes the next poll fail. Each ErrorShown waits for
        ' and closes one Error box, so two boxes must appear in turn.
        Ui(Sub() Form.SerialPort1.Close())
        Assert.True(ErrorShown())
        Assert.True(ErrorShown())
        Assert.False(Ui(Function() Form.Timer2.Enabled))
    End Sub

    <Fact>
    Public Sub SourceFunctionHighlightsItsButtonAndSetpoint()
        Connect()
        Click(Form.Button5)
        Assert.True(Until(Function() Form.Button5.BackColor = Drawing.Color.PaleTurquoise))
        ' Only the setpoint box of the chosen function, TextBox35, may be enabled.
        Assert.True(Ui(Function() Form.TextBox35.Enabled AndAlso Not Form.TextBox33.Enabled AndAlso Not Form.TextBox37.Enabled))
    End Sub

    <Fact>
    Public Sub OutputOnShowsTheMonitorReading()
        Connect()
        Click(Form.Button3)
        Send("CVV 1.5")
        Click(Form.Button11)
        ' In the simulator, CVV 1.5 across the 250 ohm load gives 1.5 / 250 * 1000 = 6 mA, so the
        ' monitor shows 6.0000.
        Assert.True(Until(Function() Form.Button11.BackColor = Drawing.Color.Red AndAlso Form.Label5.Text.StartsWith("6.0000")))
        Assert.Equal("mA", Ui(Function() Form.Label11.Text))
        Click(Form.Button12)
        Assert.True(Until(Function() Form.Label5.Text = ""))
        ' A zero read timeout, set as the poll turns Button27 on just before the monitor read, makes
        ' that read time out and its reply come late: the error shows, and the late reply is not
        ' taken for the next query.
        Dim late As EventHandler = Nothing
        ' The handler removes itself so that the zero timeout is set only once, on the program's
        ' thread.
        late = Sub()
                   RemoveHandler Form.Button27.EnabledChanged, late
                   Form.SerialPort1.ReadTimeout = 0
               End Sub
        Ui(Sub() AddHandler Form.Button27.EnabledChanged, late)
        Click(Form.Button11)
        Assert.True(Answer("Error", Sub(box)
                                        ' The timeout goes back to 1000 before the box closes, so
                                        ' the next poll's read can succeed.
                                        Form.SerialPort1.ReadTimeout = 1000
                                        box.Close()
                                    End Sub))
        ' The next monitor read must again show 6.0000 with the port still open.
        Assert.True(Until(Function() Form.Label5.Text.StartsWith("6.0000") AndAlso Form.SerialPort1.IsOpen))
    End Sub

    <Fact>
    Public Sub SetpointIsSentAndReadBack()
        Connect()
        Click(Form.Button3)
        Assert.True(Until(Function() Form.TextBox33.Enabled))
        Ui(Sub()
               Form.TextBox33.Text = "2.5"
               Form.Button30.PerformClick()
           End Sub)
        ' The simulator formats each setting with four decimals, so 2.5 reads back as 2.5000.
        Assert.True(Until(Function() Form.TextBox33.Text.StartsWith("2.5000")))
        Click(Form.Button6)
        Assert.True(Until(Function() Form.TextBox37.Enabled))
        Ui(Sub()
               Form.ComboBox2.Text = "J"
               Form.TextBox37.Text = "100"
               Form.Button32.PerformClick()
           End Sub)
        ' The simulator stores TCC as type and value, here J,100.0000, and both parts must show.
        Assert.True(Until(Function() Form.ComboBox2.Text = "J" AndAlso Form.TextBox37.Text.StartsWith("100.0000")))
    End Sub

    <Fact>
    Public Sub MeasureShowsTheReadingAndZeroClearsIt()
        Connect()
        Click(Form.Button3)
        Send("CVV 1.5")
        Click(Form.Button11)
        Click(Form.Button14)
        ' RDV? gives the voltage less the zero, 1.5 - 0 = 1.5000. After ZER, the zero equals the
        ' reading, so it gives 0.0000.
        Assert.True(Until(Function() Form.Label8.Text.StartsWith("1.5000") AndAlso Form.Label16.Text = "V"))
        Click(Form.Button13)
        Assert.True(Until(Function() Form.Label8.Text.StartsWith("0.0000")))
        Click(Form.Button18)
        Assert.True(Until(Function() Form.Label8.Text = "" AndAlso Not Form.Button26.Enabled))
    End Sub

    <Fact>
    Public Sub MonitorAndMeasureButtonsLogQueryAndReply()
        Connect()
        Click(Form.Button3)
        Send("CVV 1")
        Click(Form.Button11)
        Click(Form.Button14)
        Assert.True(Until(Function() Form.Button27.Enabled AndAlso Form.Button26.Enabled))
        Click(Form.Button27)
        ' With CVV 1, RMV? answers 1 / 250 * 1000 = 4.0000.
        Assert.True(Until(Function() LastLine(Form.RichTextBox1) = "RMV?" AndAlso LastLine(Form.RichTextBox2) = "4.0000"))
        Click(Form.Button26)
        Assert.True(Until(Function() LastLine(Form.RichTextBox1) = "RDV?"))
    End Sub

    <Fact>
    Public Sub WarningBlinksWhileSet()
        Connect()
        Send("RBT 1")
        ' RBT 1 must make Label14 appear and then hide again, which is the blink.
        Assert.True(Until(Function() Form.Label14.Visible))
        Assert.True(Until(Function() Not Form.Label14.Visible))
        Send("RBT 0")
        ' After RBT 0 the blink timer stops with the label left hidden.
        Assert.True(Until(Function() Not Form.Timer4.Enabled))
        Assert.False(Ui(Function() Form.Label14.Visible))
    End Sub
End Class
