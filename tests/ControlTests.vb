Imports Xunit

''' <summary>
''' Clicks on the form's buttons are checked against the commands the board printed and against the
''' buttons' new texts.
''' </summary>
Public Class ControlTests
    Inherits FormTest

    <Fact>
    Public Sub ModeSwitchesBetweenDigitalAndAnalog()
        Connect()
        ' From digital, the mode button sends MAN; afterwards the six analog slots read Off, while
        ' B0, outside them, keeps Input.
        form.cmdMode.PerformClick()
        Assert.True(WaitFor(Function() board.Said("(MAN) analog mode")))
        Assert.Equal("Analog", form.cmdMode.Text)
        For Each type In {form.cmdTypeA0, form.cmdTypeA1, form.cmdTypeA2, form.cmdTypeA3, form.cmdTypeA5, form.cmdTypeB2}
            Assert.Equal("Off", type.Text)
        Next
        Assert.Equal("Input", form.cmdTypeB0.Text)
        Assert.True(form.gbGraph.Enabled)
        Assert.True(form.gbTimer.Enabled)

        ' Forget clears the printed lines, so the checks below see only what the second click sent
        ' and not what Connect already caused.
        board.Forget()
        form.cmdMode.PerformClick()
        ' The board prints commands in the order they arrive, so waiting on B2's direction and
        ' then checking the others at once relies on B2's being sent after MDI and the A pins.
        Assert.True(WaitFor(Function() board.Said("(RB2i) B2 input")))
        Assert.True(board.Said("(MDI) digital mode"))
        For Each pin In {"A0", "A1", "A2", "A3", "A5"}
            Assert.True(board.Said("(R" & pin & "i) " & pin & " input"), pin)
        Next
        Assert.Equal("Digital", form.cmdMode.Text)
        Assert.Equal("Input", form.cmdTypeA0.Text)
        Assert.False(form.gbGraph.Enabled)
        Assert.False(form.gbTimer.Enabled)
    End Sub

    <Fact>
    Public Sub PinDirectionTogglesAndAnalogSlotsTogglePlotting()
        Connect()
        For Each pin In {"A0", "C6"}
            board.Forget() ' Connect already had the board print each pin's "input".
            ' The buttons are looked up by name in gbPort, so the same steps cover an analog slot
            ' pin and a port C pin.
            Dim type As Button = form.gbPort.Controls("cmdType" & pin)
            Dim status As Button = form.gbPort.Controls("cmdStatus" & pin)
            type.PerformClick()
            Assert.True(WaitFor(Function() board.Said("(R" & pin & "o) " & pin & " output")), pin)
            Assert.Equal("Output", type.Text)
            Assert.True(status.Enabled)
            type.PerformClick()
            Assert.True(WaitFor(Function() board.Said("(R" & pin & "i) " & pin & " input")), pin)
            Assert.Equal("Input", type.Text)
            ' The status button is enabled only while its pin is an output.
            Assert.False(status.Enabled)
        Next

        board.Forget()
        form.cmdMode.PerformClick()
        ' In analog mode A0's type button toggles between On and Off, and the check below shows
        ' that these clicks send no R command.
        form.cmdTypeA0.PerformClick()
        Assert.Equal("On", form.cmdTypeA0.Text)
        form.cmdTypeA0.PerformClick()
        Assert.Equal("Off", form.cmdTypeA0.Text)
        ' The board takes commands in the order sent, so once a poll after (MAN) is answered, any
        ' command from the clicks would have been printed.
        Assert.True(WaitFor(Function() board.Lines().SkipWhile(Function(line) line <> "(MAN) analog mode").Any(Function(line) line.StartsWith("(DPC)"))))
        ' Any line starting with "(R" would be a direction or level command sent by the clicks in
        ' analog mode.
        Assert.DoesNotContain(board.Lines(), Function(line) line.StartsWith("(R"))
    End Sub

    <Fact>
    Public Sub OutputLevelTogglesHighAndLow()
        Connect()
        ' C6 is made an output first so that its status button is enabled; high then shows red and
        ' low shows lime.
        form.cmdTypeC6.PerformClick()
        form.cmdStatusC6.PerformClick()
        Assert.True(WaitFor(Function() board.Said("(RC61) C6 high")))
        Assert.Equal("High", form.cmdStatusC6.Text)
        Assert.Equal(Color.Red, form.cmdStatusC6.BackColor)
        form.cmdStatusC6.PerformClick()
        Assert.True(WaitFor(Function() board.Said("(RC60) C6 low")))
        Assert.Equal("Low", form.cmdStatusC6.Text)
        Assert.Equal(Color.Lime, form.cmdStatusC6.BackColor)
    End Sub

    <Fact>
    Public Sub LedsSwitchOnAndOff()
        Connect()
        ' The green and red LED buttons drive pins B4 and B5, and each click sends that pin's
        ' level, 1 and then 0.
        For Each led In {New With {.Button = form.cmdGrnLED, .Pin = "B4"}, New With {.Button = form.cmdRedLED, .Pin = "B5"}}
            led.Button.PerformClick()
            Assert.True(WaitFor(Function() board.Said("(R" & led.Pin & "1) " & led.Pin & " high")))
            Assert.Equal("On", led.Button.Text)
            led.Button.PerformClick()
            Assert.True(WaitFor(Function() board.Said("(R" & led.Pin & "0) " & led.Pin & " low")))
            Assert.Equal("Off", led.Button.Text)
        Next
    End Sub
End Class
