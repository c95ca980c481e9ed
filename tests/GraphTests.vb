Imports Xunit

Public Class GraphTests
    Inherits FormTest

    <Fact>
    Public Sub StopHoldsTheRedrawAndClearEmptiesTheHistories()
        ' A0 at 512 counts is drawn on row 150, the 2.5 V row that RedPixelsAt2V5 counts, and B2
        ' at 700 shows when channel 6 has taken a reading.
        Connect("A0=512", "A1=100", "A2=200", "A3=300", "A5=400", "B2=700")
        form.cmdMode.PerformClick()
        form.cmdTypeA0.PerformClick()
        ' A history keeps 1024 minus the count, so B2's 700 appears as 324 in slot 100, the
        ' newest.
        Assert.True(WaitFor(Function() RedPixelsAt2V5() > 0 AndAlso History(6)(100) = 1024 - 700))

        form.cmdRun.PerformClick()
        Assert.Equal("STOP", form.cmdRun.Text)
        ' After STOP, Clear fills the first 101 samples of every channel with 1024, the stored
        ' value for zero counts, and the red trace is gone.
        form.cmdClear.PerformClick()
        For channel = 1 To 6
            Assert.All(History(channel).Take(101), Sub(value) Assert.Equal(1024S, value))
        Next
        Assert.Equal(0, RedPixelsAt2V5())

        ' Two rounds later every channel has two new samples, enough for a level stretch of trace.
        Assert.True(WaitFor(Function() History(1)(99) = 1024 - 512 AndAlso History(6)(99) = 1024 - 700))
        ' While stopped, the histories fill again but the picture is not redrawn, so row 150 stays
        ' clear until RUN.
        Assert.Equal(0, RedPixelsAt2V5())

        form.cmdRun.PerformClick()
        Assert.Equal("RUN", form.cmdRun.Text)
        Assert.True(WaitFor(Function() RedPixelsAt2V5() > 0))
    End Sub

    <Fact>
    Public Sub PeriodIsClampedAndSetsTimerAndAxis()
        Connect()
        form.cmdMode.PerformClick()
        ' Each case gives the typed period, the value kept, the timer interval and three axis
        ' labels. For example, 3 is raised to 5 with an interval of 500 ms, and 100000 is lowered
        ' to 86400, whose 8640000 ms labels in hours.
        Dim cases = {
            ({"3", "5", "500", "0s", "5s", "50s"}),
            ({"90", "90", "9000", "0min", "1.5m", "15.0m"}),
            ({"3600", "3600", "360000", "0hrs", "1.0h", "10.0h"}),
            ({"100000", "86400", "8640000", "0hrs", "24.0h", "240.0h"})}
        For Each c In cases
            form.txtPeriod.Text = c(0)
            form.cmdPeriodSet.PerformClick()
            Assert.Equal(c(1), form.txtPeriod.Text)
            Assert.Equal(CInt(c(2)), form.Timer1.Interval)
            Assert.Equal({c(3), c(4), c(5)}, {form.lblSec0.Text, form.lblSec1.Text, form.lblSec10.Text})
        Next
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub PeriodThatIsNotANumberIsInvalid()
        Connect()
        form.cmdMode.PerformClick()
        form.txtPeriod.Text = "ten"
        form.cmdPeriodSet.PerformClick()
        ' A period that is not a number leaves the old one in place: the text goes back to 5 and
        ' the interval stays 500, even after the mode is switched twice.
        Assert.Equal({"Invalid Value!"}, messages)
        Assert.Equal(500, form.Timer1.Interval)
        Assert.Equal("50s", form.lblSec10.Text)
        Assert.Equal("5", form.txtPeriod.Text)
        form.cmdMode.PerformClick()
        form.cmdMode.PerformClick()
        Assert.Equal(500, form.Timer1.Interval)
    End Sub
End Class
