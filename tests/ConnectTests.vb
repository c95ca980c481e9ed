Imports Xunit

Public Class ConnectTests
    Inherits FormTest

    <Fact>
    Public Sub ConnectSendsModeAndDirectionsAndDisconnectCloses()
        Connect()
        ' The board prints each command it takes with what it changed, so finding a pin's "input"
        ' line proves the form sent that pin's direction command.
        Assert.True(board.Said("(MDI) digital mode"))
        For Each pin In {"A0", "A1", "A2", "A3", "A5", "B2", "B0", "B1", "C0", "C1", "C2", "C6", "C7"}
            Assert.True(board.Said("(R" & pin & "i) " & pin & " input"), pin)
        Next
        Assert.Equal("Disconnect", form.cmdConnect.Text)
        Assert.True(form.gbPort.Enabled)

        ' The same button disconnects, so one click closes the port and gives the pin group back
        ' to the port box.
        form.cmdConnect.PerformClick()
        Assert.False(form.SerialPort1.IsOpen)
        Assert.Equal("Connect", form.cmdConnect.Text)
        Assert.False(form.gbPort.Enabled)
        Assert.True(form.cboPort.Enabled)
    End Sub

    <Fact>
    Public Sub PortBoxListsTheBoardsPortWhileDisconnected()
        ' Only the pty link is made here, without connecting, and the port box fills in its own
        ' time, so the test waits rather than checking once.
        board = New Board({})
        Assert.True(WaitFor(Function() form.cboPort.Items.Contains(Port)))
    End Sub

    <Fact>
    Public Sub LostBoardDisconnects()
        Connect()
        ' Disposing of the board kills socat and deletes the link, so the port vanishes while the
        ' form holds it open.
        board.Dispose()
        Assert.True(WaitFor(Function() messages.Contains("Port " & Port & " is Disconnected")))
        Assert.Equal("Connect", form.cmdConnect.Text)
        Assert.False(form.Timer1.Enabled)
        Assert.True(form.cboPort.Enabled)
        Assert.False(form.gbPort.Enabled)
        Assert.False(form.gbMode.Enabled)
    End Sub

    <Fact>
    Public Sub PortThatCannotBeOpenedIsUnavailable()
        ' Nothing serves this path, so opening fails, and messages holds exactly the one box text
        ' the harness closed.
        form.cboPort.Text = "/dev/ttyUSB8"
        form.cmdConnect.PerformClick()
        Assert.Equal({"Port /dev/ttyUSB8 is Unavailable"}, messages)
        Assert.False(form.SerialPort1.IsOpen)
        Assert.Equal("Connect", form.cmdConnect.Text)
        Assert.False(form.gbPort.Enabled)
    End Sub
End Class
