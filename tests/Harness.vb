Imports System.IO
Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test opens the form as the program does and disposes of it, and of its board, at the end.
Public MustInherit Class FormTest
    Implements IDisposable

    Public Const Port As String = "/dev/ttyUSB7"
    Protected ReadOnly form As New iCP12_DAQ.main
    Protected ReadOnly messages As New List(Of String)
    Protected board As Board
    ReadOnly closer As New Timer With {.Interval = 50}

    Sub New()
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
        closer.Start()
        form.Show()
        Application.DoEvents()
    End Sub

    ' Message boxes are closed as they come, and their texts kept in messages.
    Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) TypeOf f IsNot iCP12_DAQ.main).ToArray()
            messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
            box.Close()
        Next
    End Sub

    ' Runs the message loop until the condition holds or five seconds have passed.
    Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim watch = Stopwatch.StartNew()
        While Not condition()
            If watch.ElapsedMilliseconds > 5000 Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return True
    End Function

    ' The history of channel 1..6 (sg1Buf..sg6Buf), as plot_graph draws it.
    Protected Function History(ByVal channel As Integer) As Short()
        Return form.GetType().GetField("sg" & channel & "Buf", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    ' How many pixels of the graph's row y are of the colour.
    Protected Function PixelsInRow(ByVal colour As Color, ByVal y As Integer) As Integer
        Dim graph = CType(form.pictureBox1.Image, Bitmap)
        Return Enumerable.Range(0, graph.Width).Count(Function(x) graph.GetPixel(x, y).ToArgb() = colour.ToArgb())
    End Function

    ' How many pixels of A0's trace, red, lie at 2.5 V.
    Protected Function RedPixelsAt2V5() As Integer
        Return PixelsInRow(Color.Red, 150)
    End Function

    ' Starts the board stand-in on Port and connects to it through the form's own buttons.
    Protected Sub Connect(ByVal ParamArray levels() As String)
        board = New Board(levels)
        form.cboPort.Text = Port
        form.cmdConnect.PerformClick()
        Assert.Empty(messages)
        Assert.True(WaitFor(Function() board.Said("(RC7i) C7 input")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Dispose()
        form.Dispose()
        If board IsNot Nothing Then board.Dispose()
    End Sub
End Class

' The board stand-in, started with its pty as the README starts it.
Public Class Board
    Implements IDisposable

    ReadOnly socat As Process
    ReadOnly printed As New List(Of String)

    Sub New(ByVal levels() As String)
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Board.exe")
        Dim info As New ProcessStartInfo("socat", "PTY,link=" & FormTest.Port & ",raw,echo=0 ""EXEC:mono " & exe & " " & String.Join(" ", levels) & ",fdin=3,fdout=4""")
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        info.RedirectStandardOutput = True
        socat = Process.Start(info)
        AddHandler socat.OutputDataReceived, Sub(sender, e)
                                                 SyncLock printed
                                                     printed.Add(e.Data)
                                                 End SyncLock
                                             End Sub
        socat.BeginOutputReadLine()
        FormTest.WaitFor(Function() File.Exists(FormTest.Port))
    End Sub

    Function Said(ByVal line As String) As Boolean
        Return Lines().Contains(line)
    End Function

    ' What the board has printed since it started or was last told to forget.
    Function Lines() As String()
        SyncLock printed
            Return printed.ToArray()
        End SyncLock
    End Function

    Sub Forget()
        SyncLock printed
            printed.Clear()
        End SyncLock
    End Sub

    ' Gives a level in counts on the board's standard input, as PIN=COUNTS, and waits until it is taken.
    Sub SetLevel(ByVal pin As String, ByVal counts As Integer)
        socat.StandardInput.WriteLine(pin & "=" & counts)
        socat.StandardInput.Flush()
        FormTest.WaitFor(Function() Said(pin & " input at " & counts))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not socat.HasExited Then socat.Kill()
        socat.WaitForExit()
        File.Delete(FormTest.Port)
    End Sub
End Class
