Public Class StartTests
    <Fact>
    Public Sub OpensWithItsControls()
        Assert.True(Ui(Function() Form.GroupBox2.Contains(Form.TextBox33)))
        Assert.Equal("About", Ui(Function() Form.Button28.Text))
        Assert.Equal(8, Ui(Function() Form.ComboBox2.Items.Count))
    End Sub
End Class
