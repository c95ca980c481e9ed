Imports Xunit

Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub OpensWithPinTableGraphAndTimeAxis()
        ' Before any connection, all 13 pins show Input and Low, and the time axis labels the
        ' default 5 s period and ten times it.
        Dim buttons = form.gbPort.Controls.OfType(Of Button)()
        Dim types = buttons.Where(Function(b) b.Name.StartsWith("cmdType")).ToList()
        Dim statuses = buttons.Where(Function(b) b.Name.StartsWith("cmdStatus")).ToList()
        Assert.Equal(13, types.Count)
        Assert.All(types, Sub(b) Assert.Equal("Input", b.Text))
        Assert.Equal(13, statuses.Count)
        Assert.All(statuses, Sub(b) Assert.Equal("Low", b.Text))
        Assert.NotNull(form.pictureBox1.Image)
        Assert.Equal("5", form.txtPeriod.Text)
        Assert.Equal("5s", form.lblSec1.Text)
        Assert.Equal("50s", form.lblSec10.Text)
    End Sub

    ' The browser stand-in on PATH records each address it opens in stubs/browser/history.
    <Fact>
    Public Sub LogoOpensTheMakersSite()
        ' The history file is found from the test binary's folder, and it is deleted first so that
        ' an entry left from an earlier run cannot pass the check.
        Dim history = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/browser/history")
        IO.File.Delete(history)
        ' OnClick is protected, so it is invoked through reflection to raise the logo's Click as a
        ' user's click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.picbox_logo, {EventArgs.Empty})
        Assert.True(WaitFor(Function() IO.File.Exists(history) AndAlso IO.File.ReadAllLines(history).Contains("http://www.belnetor.com")))
        ' The form stays shown after opening the site.
        Assert.True(form.Visible)
    End Sub
End Class
