Imports Xunit

Public Class PollTests
    Inherits FormTest

    <Fact>
    Public Sub DigitalPollShowsEachInputsLevel()
        Connect()
        ' SetLevel waits until the board echoes the level, so later polls use it. An input reads
        ' high from 512 counts, so C7 at exactly 512 is High.
        board.SetLevel("A5", 1023)
        board.SetLevel("B2", 600)
        board.SetLevel("C7", 512)
        For Each status In {form.cmdStatusA5, form.cmdStatusB2, form.cmdStatusC7}
            Assert.True(WaitFor(Function() status.Text = "High"), status.Name)
            Assert.Equal(Color.Red, status.BackColor)
        Next
        ' C6 was never given a level, so it reads 0 counts and stays Low.
        Assert.Equal("Low", form.cmdStatusC6.Text)

        board.SetLevel("B2", 0)
        Assert.True(WaitFor(Function() form.cmdStatusB2.Text = "Low"))
        Assert.Equal(Color.Lime, form.cmdStatusB2.BackColor)
    End Sub

    <Fact>
    Public Sub AnalogAcquisitionShowsVoltsAndMovesTraces()
        Connect("A0=512", "A1=1023")
        form.cmdMode.PerformClick()
        form.cmdTypeA0.PerformClick()
        ' Volts follow counts times 5 over 1024: 512 gives 2.50V, and 1023 gives 4.995, shown as
        ' 5.00V.
        Assert.True(WaitFor(Function() form.cmdStatusA0.Text = "2.50V"))
        Assert.True(WaitFor(Function() form.cmdStatusA1.Text = "5.00V"))

        ' A0's trace grows leftwards from the graph's right end, one step a round.
        Assert.True(WaitFor(Function() RedPixelsAt2V5() > 0))
        ' Counting again after more rounds shows the trace growing rather than merely drawn once.
        Dim first = RedPixelsAt2V5()
        Assert.True(WaitFor(Function() RedPixelsAt2V5() > first + 10))
        Assert.Equal(0, PixelsInRow(Color.Orange, 0))
    End Sub
End Class
