''' <summary>
''' Checks that RichTextBox1 logs what is sent and RichTextBox2 logs what comes back, with an
''' optional time stamp. Also covers saving the received log, clearing both logs and opening the
''' command list.
''' </summary>
Public Class LogTests
    <Fact>
    Public Sub SendLogsTheQueryAndItsReply()
        Connect()
        Click(Form.Button3)
        Send("FCC?")
        ' The simulator answers FCC? with the stored value 0.
        Assert.True(Until(Function() LastLine(Form.RichTextBox1) = "FCC?" AndAlso LastLine(Form.RichTextBox2) = "0"))
        Send("CVV 2")
        Assert.True(Until(Function() Form.TextBox33.Text.StartsWith("2.0000")))
        Click(Form.Button2)
        Send("FCC?")
        ' Once disconnected, a send must show Error.
        Assert.True(ErrorShown())
    End Sub

    <Fact>
    Public Sub TimeStampLeadsEachLine()
        Connect()
        Ui(Sub() Form.CheckBox16.Checked = True)
        Send("OUT?")
        ' OUT? answers a single digit, so each stamped line is hh:mm:ss, a space, then the text.
        Assert.True(Until(Function() Text.RegularExpressions.Regex.IsMatch(LastLine(Form.RichTextBox2), "^\d\d:\d\d:\d\d \d$")))
        Assert.Matches("^\d\d:\d\d:\d\d OUT\?$", Ui(Function() LastLine(Form.RichTextBox1)))
        ' Stamps are turned off again so later tests can compare bare lines.
        Ui(Sub() Form.CheckBox16.Checked = False)
    End Sub

    <Fact>
    Public Sub SaveWritesTheReceivedLog()
        Dim file As String = IO.Path.GetTempFileName()
        ' The file is removed so that its existence alone shows the save happened.
        IO.File.Delete(file)
        Ui(Sub() Form.RichTextBox2.Text = "1" & vbLf & "2.0000")
        SaveAs(file, "Cancel")
        Assert.False(IO.File.Exists(file))
        SaveAs(file, "Save")
        Assert.True(Until(Function() IO.File.Exists(file)))
        ' The file must hold the box text exactly, with LF line ends.
        Assert.Equal("1" & vbLf & "2.0000", IO.File.ReadAllText(file))
    End Sub

    ''' <summary>
    ''' Presses Save and answers its dialog with the file name and the button labelled button.
    ''' </summary>
    Private Sub SaveAs(ByVal file As String, ByVal button As String)
        Click(Form.Button22)
        Assert.True(Answer("Save As", Sub(box)
                                          ' The file name box is the dialog's one ComboBox in
                                          ' DropDown style.
                                          box.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                          box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                                      End Sub))
        ' Mono ends the dialog's modal loop a little after the dialog leaves OpenForms.
        Threading.Thread.Sleep(500)
    End Sub

    <Fact>
    Public Sub ClearEmptiesBothLogs()
        Ui(Sub() Form.RichTextBox1.Text = "FCC?")
        Ui(Sub() Form.RichTextBox2.Text = "0")
        Click(Form.Button20)
        Assert.True(Until(Function() Form.RichTextBox1.Text = "" AndAlso Form.RichTextBox2.Text = ""))
    End Sub

    <Fact>
    Public Sub CommandListShowsForm2()
        Click(Form.Button23)
        Assert.True(Until(Function() Application.OpenForms("Form2") IsNot Nothing))
        Assert.Contains("RDT?", Ui(Function() CType(Application.OpenForms("Form2"), Form2).TextBox1.Text))
    End Sub
End Class
