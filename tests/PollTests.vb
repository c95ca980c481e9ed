Imports Xunit

Public Class PollTests
    Inherits FormTest

    <Fact>
    Public Sub DigitalPollShowsEachInputsLevel()
        Connect()
        board.SetLevel("A5", 1023)
        board.SetLevel("B2", 600)
        board.SetLevel("C7", 512)
        For Each status In {form.cmdStatusA5, form.cmdStatusB2, form.cmdStatusC7}
            Assert.True(WaitFor(Function() status.Text = "High"), status.Name)
            Assert.Equal(Color.Red, status.BackColor)
        Next
        Assert.Equal("Low", form.cmdStatusC6.Text)

        board.SetLevel("B2", 0)
        Assert.True(WaitFor(Function() form.cmdStatusB2.Text = "Low"))
        Assert.Equal(Color.Lime, form.cmdStatusB2.BackColor)
    End Sub
End Class
