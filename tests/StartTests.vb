''' <summary>
''' Checks the main form is visible, with TextBox33 inside GroupBox2, an About button and the eight
''' TCC types.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub OpensWithItsControls()
        Assert.True(Ui(Function() Form.Visible AndAlso Form.GroupBox2.Contains(Form.TextBox33)))
        Assert.Equal("About", Ui(Function() Form.Button28.Text))
        Assert.Equal({"K", "J", "T", "E", "N", "R", "S", "B"}, Ui(Function() Form.ComboBox2.Items.Cast(Of String).ToArray()))
    End Sub
End Class
