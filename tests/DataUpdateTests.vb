Imports Xunit

Public Class DataUpdateTests
    Inherits FormTest

    <Fact>
    Public Sub B2TakesOnlyItsOwnReading()
        Connect()
        form.cmdMode.PerformClick()
        Dim history = Me.History(6)

        ' One round's replies from A5 on, each handed on as the serial line brings it.
        form.dataUpdate("<AA5r   1023>")
        form.dataUpdate("<AB2c>")
        Assert.Equal("0", form.cmdStatusB2.Text)
        form.dataUpdate("<AB2r   0700>")
        Assert.Equal("3.42V", form.cmdStatusB2.Text)
        Assert.Equal(1024 - 700, history(100))
        Assert.Equal(1024, history(99))
    End Sub
End Class
