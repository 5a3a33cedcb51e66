''' <summary>
''' Runs the step program: Start fills rows of command and time, checks rows that have a command,
''' sets the repeat count and presses Button19. While a program runs, Form3 shows its progress,
''' Timer1 steps it, and the Timer2 poll stays off until the program ends, is paused or is stopped.
''' </summary>
Public Class ProgramTests
    ''' <summary>
    ''' The program's Form3 while it is open, else Nothing.
    ''' </summary>
    Private Function Form3() As Form3
        Return CType(Application.OpenForms("Form3"), Form3)
    End Function

    Private Function Form3Open() As Boolean
        Return Form3() IsNot Nothing
    End Function

    ''' <summary>
    ''' Fills the rows with the commands and times given, checks those with a command and starts
    ''' repeat passes.
    ''' </summary>
    Private Sub Start(ByVal repeat As String, ByVal ParamArray rows As String())
        Ui(Sub()
               Form.Button9.PerformClick()
               Form.Button10.PerformClick()
               For i As Integer = 0 To rows.Length - 1 Step 2
                   ' Pair k of rows, counted from 0, goes to TextBox 2k+2 and 2k+3 and CheckBox
                   ' k+1. For example, the third pair uses TextBox6, TextBox7 and CheckBox3.
                   Form.Controls("TextBox" & (i + 2)).Text = rows(i)
                   Form.Controls("TextBox" & (i + 3)).Text = rows(i + 1)
                   CType(Form.Controls("CheckBox" & (i \ 2 + 1)), CheckBox).Checked = rows(i) <> ""
               Next
               Form.TextBox32.Text = repeat
               ' The sent log is cleared so that it ends up holding only the program's commands.
               Form.RichTextBox1.Clear()
           End Sub)
        Click(Form.Button19)
    End Sub

    <Fact>
    Public Sub ProgramRunsItsRowsInUseEveryPass()
        Connect()
        Click(Form.Button3)
        ' The empty middle row stays unchecked and is skipped, so each of the two passes sends CVV
        ' 1 then CVV 2.
        Start("2", "CVV 1", "0.3", "", "", "CVV 2", "0.3")
        Assert.True(Until(Function() Form3Open() AndAlso Not Form.Timer2.Enabled AndAlso Form3().Label1.Text = "2" AndAlso Form3().Label4.Text = "1"))
        ' ProgressBar1's maximum is 2, the number of checked rows.
        Assert.True(Until(Function() Form3Open() AndAlso Form3().Label4.Text = "2" AndAlso Form3().ProgressBar1.Maximum = 2))
        Assert.True(Until(Function() Not Form3Open() AndAlso Form.Timer2.Enabled))
        Assert.Equal("CVV 1" & vbLf & "CVV 2" & vbLf & "CVV 1" & vbLf & "CVV 2" & vbLf, Ui(Function() Form.RichTextBox1.Text))
        Assert.True(Until(Function() Form.TextBox33.Text.StartsWith("2.0000")))
    End Sub

    <Fact>
    Public Sub RepeatThatIsNoNumberStartsNothing()
        Connect()
        Start("two", "CVV 1", "0.3")
        ' A repeat count that is not a number shows Error; no program starts and polling goes on.
        Assert.True(ErrorShown())
        Assert.False(Ui(Function() Form3Open() OrElse Form.Timer1.Enabled OrElse Not Form.Timer2.Enabled))
    End Sub

    <Fact>
    Public Sub PauseAndRestartHoldTheProgram()
        Connect()
        Start("1", "FCC?", "1", "FCC?", "1")
        ' A long time of 5 is set later so that Form3 is still open when Stop is pressed.
        Assert.True(Until(Function() Form3Open() AndAlso Form3().ProgressBar1.Value = 1))
        Click(Form3().Button1)
        ' Pause stops Timer1, resumes polling and relabels the button Restart; Restart reverses
        ' all three.
        Assert.True(Until(Function() Not Form.Timer1.Enabled AndAlso Form.Timer2.Enabled AndAlso Form3().Button1.Text = "Restart"))
        Click(Form3().Button1)
        Assert.True(Until(Function() Form.Timer1.Enabled AndAlso Not Form.Timer2.Enabled))
        Assert.True(Until(Function() Not Form3Open()))
    End Sub

    <Fact>
    Public Sub StopEndsTheProgramAtOnce()
        Connect()
        Start("3", "FCC?", "5")
        Assert.True(Until(Function() Form3Open()))
        Click(Form.Button24)
        Assert.True(Until(Function() Not Form3Open() AndAlso Not Form.Timer1.Enabled AndAlso Form.Timer2.Enabled))
    End Sub

    <Fact>
    Public Sub AllOnAllOffAndClearWorkOnEveryRow()
        ' TextBox30 and TextBox31 belong to the fifteenth and last row.
        Ui(Sub() Form.TextBox30.Text = "OUT 1")
        Ui(Sub() Form.TextBox31.Text = "1")
        Click(Form.Button8)
        Assert.True(Until(Function() Enumerable.Range(1, 15).All(Function(i) CType(Form.Controls("CheckBox" & i), CheckBox).Checked)))
        Click(Form.Button9)
        Assert.True(Until(Function() Enumerable.Range(1, 15).All(Function(i) Not CType(Form.Controls("CheckBox" & i), CheckBox).Checked)))
        Click(Form.Button10)
        Assert.True(Until(Function() Form.TextBox30.Text = "" AndAlso Form.TextBox31.Text = ""))
    End Sub
End Class
