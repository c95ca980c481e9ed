' Drives a serial-port I/O board from a Windows form: it switches thirteen named pins between
' input and output, toggles outputs, and in analog mode plots six sampled channels as scrolling
' traces. Every command leaves through transmit_command as a parenthesised string, and replies
' arrive as '<...>' frames that dataUpdate assembles into rxBuf and decodes. Timer1 starts each
' polling round. After that, dataUpdate moves tx_step on by one for each received chunk and has
' transmit_step send the next request, until the last step calls pin_update and, in analog mode,
' plot_graph. Setting tx_step to 9999 halts the chain. A failed transmit_command returns the form
' to its disconnected state, with Timer2 refreshing the port list.
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Public Class main

    ''' <summary>
    ''' Sample history for channel A0, index 0 of the pin arrays; sg2Buf to sg6Buf serve indexes 1
    ''' to 5. Slots 0 to 100 are plotted as 101 points, slot 101 receives each new sample before the
    ''' left shift, and 1024 marks an empty slot drawn at the bottom of the graph.
    ''' </summary>
    Dim sg1Buf(110) As Int16
    Dim sg2Buf(110) As Int16
    Dim sg3Buf(110) As Int16
    Dim sg4Buf(110) As Int16
    Dim sg5Buf(110) As Int16
    Dim sg6Buf(110) As Int16
    ''' <summary>
    ''' The scratch block takes 2 bytes per element, the width of Int16. For 111 elements that is
    ''' 222 bytes. It is allocated once and reused by every channel shift.
    ''' </summary>
    Dim sz As Integer = Marshal.SizeOf(GetType(Int16)) * sg1Buf.Length
    Dim pnt As IntPtr = Marshal.AllocHGlobal(sz)

    ''' <summary>
    ''' Only indexes 0 to 12 are filled, by SetControlArray. A type button's text is its state:
    ''' Input or Output for a pin direction, or On and Off for whether analog channels 0 to 5 are
    ''' plotted.
    ''' </summary>
    Dim cmdPinType(20) As Button
    Dim cmdPinStatus(20) As Button
    ''' <summary>
    ''' pinName holds the pin codes sent in R commands; pinStatus holds the last digit a DP reply
    ''' reported for each pin, which pin_update reads.
    ''' </summary>
    Dim pinName(20) As String
    Dim pinStatus(20) As String
    ''' <summary>
    ''' Polling step: 1 to 15 select the request transmit_step sends, 0 follows a completed round,
    ''' and 9999 (any value of 99 or more) stops dataUpdate from sending further requests.
    ''' </summary>
    Dim tx_step As Int16

    ''' <summary>
    ''' rxBuf collects up to 20 characters of the current reply frame, beginning with its '&lt;'.
    ''' buf_cnt is the next write index, and rx_set is raised by '&gt;' so the frame is decoded once
    ''' the whole chunk has been scanned.
    ''' </summary>
    Dim rxBuf(20) As Int16
    Dim buf_cnt As Int16
    Dim rx_set As Int16
    ''' <summary>
    ''' c is the character being scanned; x1, y1 and their _tmp partners are the start and end
    ''' sample of the segment plot_graph is drawing.
    ''' </summary>
    Dim c As Int16
    Dim x1 As Int16
    Dim y1 As Int16
    Dim x1_tmp As Int16
    Dim y1_tmp As Int16

    ''' <summary>
    ''' Set by plot_init from the picture box size: grid cell size in pixels, then pixels per sample
    ''' across (width/100) and per ADC count down (height/1024).
    ''' </summary>
    Dim scaleHeight As Integer
    Dim scaleWidth As Integer
    Dim graphHeight As Double
    Dim graphWidth As Double

    ''' <summary>
    ''' 0 in digital mode, 1 in analog mode; dataUpdate uses it to choose a 3-step or a 15-step
    ''' polling round.
    ''' </summary>
    Dim analog_mode As Int16

    ''' <summary>
    ''' Lets dataUpdate be queued onto the form's thread with BeginInvoke, with the received text as
    ''' its one argument.
    ''' </summary>
    Public Delegate Sub StringSubPointer(ByVal Buffer As String)

    ''' <summary>
    ''' Ties each index 0 to 12 to a pin code and its two buttons. The order must match the pinID
    ''' tables in the click handlers and the pinStatus slots in dataUpdate. Indexes 0 to 5 (A0 to
    ''' A3, A5, B2) are also the six analog channels, in the order transmit_step reads them.
    ''' </summary>
    Sub SetControlArray()

        pinName(0) = "A0"
        pinName(1) = "A1"
        pinName(2) = "A2"
        pinName(3) = "A3"
        pinName(4) = "A5"
        pinName(5) = "B2"
        pinName(6) = "B0"
        pinName(7) = "B1"
        pinName(8) = "C0"
        pinName(9) = "C1"
        pinName(10) = "C2"
        pinName(11) = "C6"
        pinName(12) = "C7"

        cmdPinType(0) = cmdTypeA0
        cmdPinType(1) = cmdTypeA1
        cmdPinType(2) = cmdTypeA2
        cmdPinType(3) = cmdTypeA3
        cmdPinType(4) = cmdTypeA5
        cmdPinType(5) = cmdTypeB2
        cmdPinType(6) = cmdTypeB0
        cmdPinType(7) = cmdTypeB1
        cmdPinType(8) = cmdTypeC0
        cmdPinType(9) = cmdTypeC1
        cmdPinType(10) = cmdTypeC2
        cmdPinType(11) = cmdTypeC6
        cmdPinType(12) = cmdTypeC7

        cmdPinStatus(0) = cmdStatusA0
        cmdPinStatus(1) = cmdStatusA1
        cmdPinStatus(2) = cmdStatusA2
        cmdPinStatus(3) = cmdStatusA3
        cmdPinStatus(4) = cmdStatusA5
        cmdPinStatus(5) = cmdStatusB2
        cmdPinStatus(6) = cmdStatusB0
        cmdPinStatus(7) = cmdStatusB1
        cmdPinStatus(8) = cmdStatusC0
        cmdPinStatus(9) = cmdStatusC1
        cmdPinStatus(10) = cmdStatusC2
        cmdPinStatus(11) = cmdStatusC6
        cmdPinStatus(12) = cmdStatusC7

    End Sub

    ''' <summary>
    ''' Stops the polling chain first so a late reply cannot send more requests, closes the port
    ''' while ignoring any error, then ends the process outright.
    ''' </summary>
    Private Sub main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        tx_step = 9999
        Timer1.Enabled = False
        Try
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
        Catch ex As Exception
        End Try
        Process.GetCurrentProcess().Kill()
    End Sub

    ''' <summary>
    ''' Starts every plotted slot empty, draws the empty grid, and labels the ten time divisions as
    ''' multiples of the period in the box.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Int16

        SetControlArray()
        ' Only slots 0 to 100 are reset, because slot 101 is overwritten by each new sample before
        ' it is shifted in.
        For i = 0 To 100
            sg1Buf(i) = 1024
            sg2Buf(i) = 1024
            sg3Buf(i) = 1024
            sg4Buf(i) = 1024
            sg5Buf(i) = 1024
            sg6Buf(i) = 1024
        Next
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Call plot_init()
        Call plot_graph()

        lblSec1.Text = txtPeriod.Text & "s"
        lblSec2.Text = txtPeriod.Text * 2 & "s"
        lblSec3.Text = txtPeriod.Text * 3 & "s"
        lblSec4.Text = txtPeriod.Text * 4 & "s"
        lblSec5.Text = txtPeriod.Text * 5 & "s"
        lblSec6.Text = txtPeriod.Text * 6 & "s"
        lblSec7.Text = txtPeriod.Text * 7 & "s"
        lblSec8.Text = txtPeriod.Text * 8 & "s"
        lblSec9.Text = txtPeriod.Text * 9 & "s"
        lblSec10.Text = txtPeriod.Text * 10 & "s"

    End Sub

    ''' <summary>
    ''' Divides the picture box into a 10 by 5 grid and derives the sample scale. For a 500 by 256
    ''' box, a cell is 50 by 51 pixels, one sample step is 5 pixels and one ADC count is 0.25
    ''' pixels. It must run before plot_graph, which reads these fields.
    ''' </summary>
    Private Sub plot_init()
        scaleHeight = (pictureBox1.Height) / 5
        scaleWidth = (pictureBox1.Width) / 10

        graphWidth = (pictureBox1.Width / 100)
        graphHeight = pictureBox1.Height / 1024
    End Sub

    ''' <summary>
    ''' Draws the whole graph into a new bitmap, then swaps it into the picture box, so the box
    ''' never shows a half-drawn frame.
    ''' </summary>
    Private Sub plot_graph()
        Dim tmpbmp As New Bitmap(pictureBox1.Width, pictureBox1.Height)
        Dim g As Graphics = Graphics.FromImage(tmpbmp)
        Dim p As New Pen(Color.Black, 1)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.Clear(pictureBox1.BackColor)
        GC.Collect()

        Dim n As Integer
        p.Width = 1
        p.DashStyle = Drawing2D.DashStyle.Dash
        p.Color = Color.White
        ' Four dashed horizontal and nine dashed vertical lines split the area into the 5 by 10
        ' cells set up by plot_init.
        For n = 1 To 4
            g.DrawLine(p, 0, scaleHeight * n, pictureBox1.Width, scaleHeight * n)
        Next
        For n = 1 To 9
            g.DrawLine(p, scaleWidth * n, 0, scaleWidth * n, pictureBox1.Height)
        Next

        p.Width = 2
        p.DashStyle = Drawing2D.DashStyle.Solid

        ' Only channels whose type button reads On are drawn. Each contributes 100 segments
        ' joining samples m and m+1 for m from 0 to 99, which spans the full width at graphWidth
        ' per step.
        For i = 0 To 5
            If (cmdPinType(i).Text = "On") Then
                For m = 0 To 99
                    x1 = m
                    x1_tmp = m + 1

                    Select Case i
                        Case 0
                            y1 = sg1Buf(m)
                            y1_tmp = sg1Buf(m + 1)
                        Case 1
                            y1 = sg2Buf(m)
                            y1_tmp = sg2Buf(m + 1)
                        Case 2
                            y1 = sg3Buf(m)
                            y1_tmp = sg3Buf(m + 1)
                        Case 3
                            y1 = sg4Buf(m)
                            y1_tmp = sg4Buf(m + 1)
                        Case 4
                            y1 = sg5Buf(m)
                            y1_tmp = sg5Buf(m + 1)
                        Case 5
                            y1 = sg6Buf(m)
                            y1_tmp = sg6Buf(m + 1)
                    End Select

                    ' A value of 1024, from an empty slot or a zero reading, would fall on the
                    ' bottom edge (1024 * 0.25 = 256 in a 256-pixel box), so it is lifted 10
                    ' counts: 1014 * 0.25 = 253.5, drawn at pixel 254.
                    If (y1 = 1024) Then
                        y1 = y1 - 10
                    End If

                    If (y1_tmp = 1024) Then
                        y1_tmp = y1_tmp - 10
                    End If

                    ' Samples already hold 1024 minus the reading, so a higher reading gives a
                    ' smaller Y and is drawn nearer the top.
                    Dim pointA_X As Integer = (x1 * graphWidth)
                    Dim pointA_Y As Integer = (y1 * graphHeight)
                    Dim pointB_X As Integer = (x1_tmp * graphWidth)
                    Dim pointB_Y As Integer = (y1_tmp * graphHeight)

                    ' Trace colours match the status-button colours that cmdMode_Click sets for
                    ' analog mode.
                    Select Case i
                        Case 0
                            p.Color = Color.Red
                        Case 1
                            p.Color = Color.Orange
                        Case 2
                            p.Color = Color.Yellow
                        Case 3
                            p.Color = Color.Lime
                        Case 4
                            p.Color = Color.Blue
                        Case 5
                            p.Color = Color.Magenta
                    End Select
                    g.DrawLine(p, pointA_X, pointA_Y, pointB_X, pointB_Y)

                Next
            End If
        Next
        g.Dispose()
        p.Dispose()
        ' The old image is disposed only after the new one is assigned, so the box never refers to
        ' a disposed bitmap.
        Dim shownbmp As Image = pictureBox1.Image
        pictureBox1.Image = tmpbmp
        If shownbmp IsNot Nothing Then shownbmp.Dispose()
        tmpbmp = Nothing
        p = Nothing
    End Sub

    Private Sub cmdPeriodSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPeriodSet.Click
        On Error GoTo L0
        ' Text that is not a number makes the comparison throw, and On Error sends it to the
        ' message at L0 without changing Timer1, whose period goes back into the box, as
        ' cmdMode_Click reads it from there. Values below 5 are raised to 5 and values above
        ' 86400 are cut to 86400. The clamped value is written back to the box before use.
        If txtPeriod.Text = 0 Or txtPeriod.Text < 5 Then
            txtPeriod.Text = 5
        ElseIf txtPeriod.Text > 86400 Then
            txtPeriod.Text = 86400
        End If

        ' Each Timer1 tick starts one polling round, so a round runs every period/10 seconds; a
        ' period of 5 gives 500 ms. With one sample per round and 100 samples across ten grid
        ' columns, each column spans one period, which is why label n shows n times the period.
        Timer1.Interval = txtPeriod.Text * 100

        ' Labels change unit with the period. Below 60 they show plain seconds. Below 3600 they
        ' show minutes with one decimal, so a period of 90 gives 1.5m, 3.0m and so on. Otherwise
        ' they show hours, so 7200 gives 2.0h, 4.0h and so on.
        If (txtPeriod.Text < 60) Then
            lblSec0.Text = "0s"
            lblSec1.Text = txtPeriod.Text & "s"
            lblSec2.Text = txtPeriod.Text * 2 & "s"
            lblSec3.Text = txtPeriod.Text * 3 & "s"
            lblSec4.Text = txtPeriod.Text * 4 & "s"
            lblSec5.Text = txtPeriod.Text * 5 & "s"
            lblSec6.Text = txtPeriod.Text * 6 & "s"
            lblSec7.Text = txtPeriod.Text * 7 & "s"
            lblSec8.Text = txtPeriod.Text * 8 & "s"
            lblSec9.Text = txtPeriod.Text * 9 & "s"
            lblSec10.Text = txtPeriod.Text * 10 & "s"
        ElseIf (txtPeriod.Text < 3600) Then
            lblSec0.Text = "0min"
            lblSec1.Text = Format((txtPeriod.Text * 1 / 60), "0.0") & "m"
            lblSec2.Text = Format((txtPeriod.Text * 2 / 60), "0.0") & "m"
            lblSec3.Text = Format((txtPeriod.Text * 3 / 60), "0.0") & "m"
            lblSec4.Text = Format((txtPeriod.Text * 4 / 60), "0.0") & "m"
            lblSec5.Text = Format((txtPeriod.Text * 5 / 60), "0.0") & "m"
            lblSec6.Text = Format((txtPeriod.Text * 6 / 60), "0.0") & "m"
            lblSec7.Text = Format((txtPeriod.Text * 7 / 60), "0.0") & "m"
            lblSec8.Text = Format((txtPeriod.Text * 8 / 60), "0.0") & "m"
            lblSec9.Text = Format((txtPeriod.Text * 9 / 60), "0.0") & "m"
            lblSec10.Text = Format((txtPeriod.Text * 10 / 60), "0.0") & "m"
        ElseIf (txtPeriod.Text = 3600 Or txtPeriod.Text > 3600) Then
            lblSec0.Text = "0hrs"
            lblSec1.Text = Format((txtPeriod.Text * 1 / 3600), "0.0") & "h"
            lblSec2.Text = Format((txtPeriod.Text * 2 / 3600), "0.0") & "h"
            lblSec3.Text = Format((txtPeriod.Text * 3 / 3600), "0.0") & "h"
            lblSec4.Text = Format((txtPeriod.Text * 4 / 3600), "0.0") & "h"
            lblSec5.Text = Format((txtPeriod.Text * 5 / 3600), "0.0") & "h"
            lblSec6.Text = Format((txtPeriod.Text * 6 / 3600), "0.0") & "h"
            lblSec7.Text = Format((txtPeriod.Text * 7 / 3600), "0.0") & "h"
            lblSec8.Text = Format((txtPeriod.Text * 8 / 3600), "0.0") & "h"
            lblSec9.Text = Format((txtPeriod.Text * 9 / 3600), "0.0") & "h"
            lblSec10.Text = Format((txtPeriod.Text * 10 / 3600), "0.0") & "h"
        End If
        Exit Sub

L0:     MsgBox("Invalid Value!", MsgBoxStyle.Critical, "Error Message:")
        txtPeriod.Text = Timer1.Interval / 100
    End Sub


    ''' <summary>
    ''' Toggles the link. Disconnecting stops the polling chain and Timer1 before closing the port,
    ''' and restarts Timer2 so the port list refreshes. Connecting opens the chosen port, starts
    ''' Timer1, and resends the current mode and each pin's direction so the board follows the
    ''' form's buttons.
    ''' </summary>
    Private Sub cmdConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnect.Click

        If SerialPort1.IsOpen Then
            On Error GoTo Lx_0
            tx_step = 9999
            Timer1.Enabled = False
            SerialPort1.Close()
            Timer2.Enabled = True
            cboPort.Enabled = True
            gbPort.Enabled = False
            gbGraph.Enabled = False
            gbMode.Enabled = False
            gbTimer.Enabled = False
            cmdConnect.Text = "Connect"

        Else
            ' An error raised while setting the port name or opening the port jumps to Lx_1, which
            ' reports the port as unavailable; Lx_0 serves only the close branch.
            On Error GoTo Lx_1
            SerialPort1.PortName = cboPort.Text
            SerialPort1.ReadTimeout = 500
            SerialPort1.Open()
            Timer1.Enabled = True
            Timer2.Enabled = False
            cboPort.Enabled = False
            gbPort.Enabled = True
            gbMode.Enabled = True
            cmdConnect.Text = "Disconnect"

            If cmdMode.Text = "Digital" Then
                transmit_command("M", "D", "I")
                gbGraph.Enabled = False
                gbTimer.Enabled = False
            ElseIf cmdMode.Text = "Analog" Then
                transmit_command("M", "A", "N")
                gbGraph.Enabled = True
                gbTimer.Enabled = True
            End If

            ' Buttons reading On or Off, the analog plot switches, send no direction command here.
            For h = 0 To 12
                If cmdPinType(h).Text = "Output" Then
                    transmit_command("R", pinName(h), "o")
                ElseIf cmdPinType(h).Text = "Input" Then
                    transmit_command("R", pinName(h), "i")
                End If
            Next
        End If

        Exit Sub

Lx_0:   MsgBox("Please reconnect iCP12", MsgBoxStyle.Critical, "Error Message:")
        Exit Sub
Lx_1:   MsgBox("Port " & SerialPort1.PortName & " is Unavailable", MsgBoxStyle.Critical, "Error Message:")
    End Sub


    ''' <summary>
    ''' Runs on the port's worker thread and only drains the waiting text. BeginInvoke queues
    ''' dataUpdate onto the form's thread, so frame assembly and the controls are touched from that
    ''' one thread.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        Dim updateHandler As StringSubPointer
        updateHandler = New StringSubPointer(AddressOf dataUpdate)
        Dim parameters(0) As Object
        parameters(0) = SerialPort1.ReadExisting
        Me.BeginInvoke(updateHandler, parameters)

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Mono never raises DataReceived, so the bytes that wait are handed to dataUpdate here. A
        ' port that has gone throws on BytesToRead; transmit_command finds it on its next write.
        Dim waiting As String = ""
        Try
            If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then
                waiting = SerialPort1.ReadExisting
            End If
        Catch ex As Exception
        End Try
        If waiting <> "" Then dataUpdate(waiting)
    End Sub

    ''' <summary>
    ''' Assembles reply frames from raw text and drives the polling chain. A '&lt;' restarts the
    ''' frame at index 0 and a '&gt;' marks it complete, but the frame is decoded only after the
    ''' whole chunk is scanned. The chain then moves one step per call, whatever the chunk held.
    ''' </summary>
    Public Sub dataUpdate(ByVal Buffer As String)
        Dim iBuf As Int16
        For iBuf = 1 To Len(Buffer)

            c = Asc(Mid(Buffer, iBuf, 1))
            ' Characters outside 1 to 125 (NUL, '~', DEL and anything non-ASCII) are dropped
            ' without moving the index.
            If (c > 0 And c < 126) Then

                If (Chr(c) = "<") Then
                    buf_cnt = 0
                End If

                If (Chr(c) = ">") Then
                    rx_set = 1
                End If

                ' Characters past the twentieth of a frame are ignored, which keeps writes inside
                ' rxBuf; the '<' and '>' are stored like any other character.
                If buf_cnt < 20 Then
                    rxBuf(buf_cnt) = c
                    buf_cnt = buf_cnt + 1
                End If

            End If
        Next

        If rx_set = 1 Then
            rx_set = 0
            ' Shows the frame's first three characters: the '<' and the two-letter reply code.
            TextBox1.Text = Chr(rxBuf(0)) & Chr(rxBuf(1)) & Chr(rxBuf(2))
            ' Digital port reply: rxBuf(3) names the port, and the digit for bit k sits at rxBuf(4
            ' + k), so A5 comes from index 9, C6 from 10 and C7 from 11. Slots follow
            ' SetControlArray order, which is why B2 goes to slot 5.
            If (Chr(rxBuf(1))) = "D" And (Chr(rxBuf(2))) = "P" Then
                Select Case Chr(rxBuf(3))
                    Case "A"
                        pinStatus(0) = Chr(rxBuf(4))
                        pinStatus(1) = Chr(rxBuf(5))
                        pinStatus(2) = Chr(rxBuf(6))
                        pinStatus(3) = Chr(rxBuf(7))
                        pinStatus(4) = Chr(rxBuf(9))
                    Case "B"
                        pinStatus(6) = Chr(rxBuf(4))
                        pinStatus(7) = Chr(rxBuf(5))
                        pinStatus(5) = Chr(rxBuf(6))
                    Case "C"
                        pinStatus(8) = Chr(rxBuf(4))
                        pinStatus(9) = Chr(rxBuf(5))
                        pinStatus(10) = Chr(rxBuf(6))
                        pinStatus(11) = Chr(rxBuf(10))
                        pinStatus(12) = Chr(rxBuf(11))
                    Case Else
                End Select
            End If

            ' Analog read reply: rxBuf(2) is the port letter, rxBuf(3) the channel digit, and
            ' rxBuf(8) to rxBuf(11) a four-digit reading.
            If (Chr(rxBuf(1))) = "A" And (Chr(rxBuf(4))) = "r" Then
                If (Chr(rxBuf(2))) = "A" Then
                    Dim ch As Int16
                    ' '0' has code 48, so the digit becomes 0 to 5. Channel 5 maps to slot 4
                    ' because A5 sits at index 4 in SetControlArray.
                    ch = rxBuf(3) - 48
                    If ch = 5 Then ch = 4
                    Dim ad_sg As Int16
                    ' The four digits are joined and converted to a number, so "0512" becomes 512,
                    ' shown as 512 * 5 / 1024 = 2.50V.
                    ad_sg = Chr(rxBuf(8)) & Chr(rxBuf(9)) & Chr(rxBuf(10)) & Chr(rxBuf(11))
                    cmdPinStatus(ch).Text = Format(((ad_sg * 5) / 1024), "0.00") & "V"
                    Select Case ch
                        Case 0
                            ' Stores the reading inverted (800 becomes 224) in slot 101, then
                            ' shifts left by one. Elements 1 to 110 go to the scratch block and
                            ' 111 come back from its start, so the new sample lands in slot 100,
                            ' the rightmost plotted point, and the old slot 0 is dropped.
                            sg1Buf(101) = 1024 - ad_sg
                            Marshal.Copy(sg1Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg1Buf, 0, 111)
                        Case 1
                            sg2Buf(101) = 1024 - ad_sg
                            Marshal.Copy(sg2Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg2Buf, 0, 111)
                        Case 2
                            sg3Buf(101) = 1024 - ad_sg
                            Marshal.Copy(sg3Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg3Buf, 0, 111)
                        Case 3
                            sg4Buf(101) = 1024 - ad_sg
                            Marshal.Copy(sg4Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg4Buf, 0, 111)
                        Case 4
                            sg5Buf(101) = 1024 - ad_sg
                            Marshal.Copy(sg5Buf, 1, pnt, 110)
                            Marshal.Copy(pnt, sg5Buf, 0, 111)
                    End Select
                End If

                ' B2 is port B's only analog channel here; it is slot 5 and feeds sg6Buf.
                If (Chr(rxBuf(2))) = "B" Then
                    Dim ad_sg As Int16
                    ad_sg = Chr(rxBuf(8)) & Chr(rxBuf(9)) & Chr(rxBuf(10)) & Chr(rxBuf(11))
                    cmdPinStatus(5).Text = Format(((ad_sg * 5) / 1024), "0.00") & "V"
                    sg6Buf(101) = 1024 - ad_sg
                    Marshal.Copy(sg6Buf, 1, pnt, 110)
                    Marshal.Copy(pnt, sg6Buf, 0, 111)
                End If
            End If
        End If

        ' Digital rounds send DP requests for ports A, B and C as steps 1 to 3. When the reply to
        ' step 3 arrives, tx_step is reset to 0 and pin_update runs. Analog rounds run steps 1 to
        ' 15 and add a redraw while cmdRun reads RUN. A tx_step of 99 or more fails both tests, so
        ' no request follows.
        If analog_mode = 0 Then
            If tx_step < 3 Then
                tx_step = tx_step + 1
                Call transmit_step()
            ElseIf tx_step < 99 Then
                tx_step = 0
                Call pin_update()
            End If
        Else
            If tx_step < 15 Then
                tx_step = tx_step + 1
                Call transmit_step()
            ElseIf tx_step < 99 Then
                tx_step = 0
                Call pin_update()
                If cmdRun.Text = "RUN" Then
                    Call plot_graph()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the digits from the last DP replies onto Input buttons only. 1 shows High in red, 0
    ''' shows Low in lime, and any other value leaves the button as it was; Output buttons keep the
    ''' state the user set.
    ''' </summary>
    Private Sub pin_update()
        Dim j As Int16
        tx_step = 0
        For j = 0 To 12
                If (cmdPinType(j).Text = "Input") Then
                    If (pinStatus(j) = "1") Then
                        cmdPinStatus(j).Text = "High"
                        cmdPinStatus(j).BackColor = Color.Red
                    ElseIf (pinStatus(j) = "0") Then
                        cmdPinStatus(j).Text = "Low"
                        cmdPinStatus(j).BackColor = Color.Lime
                    End If
                End If
        Next
    End Sub

    ''' <summary>
    ''' Switches mode. Going to digital, polling runs every 100 ms and the digital mode command is
    ''' sent before pins 0 to 5 are reset to Input and Low, with each pin told so. Going to analog,
    ''' Timer1 takes its period from the box and pins 0 to 5 become unplotted (Off) channels, with
    ''' disabled status buttons in their trace colours. The analog mode command is sent last.
    ''' </summary>
    Private Sub cmdMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMode.Click
        If cmdMode.Text = "Analog" Then
            cmdMode.Text = "Digital"
            gbGraph.Enabled = False
            gbTimer.Enabled = False
            Timer1.Interval = 100
            analog_mode = 0
            transmit_command("M", "D", "I")

            For h = 0 To 5
                cmdPinType(h).Text = "Input"
                cmdPinType(h).ForeColor = Color.Black
                cmdPinStatus(h).Text = "Low"
                cmdPinStatus(h).BackColor = Color.Lime
                transmit_command("R", pinName(h), "i")
            Next
        Else
            cmdMode.Text = "Analog"
            gbGraph.Enabled = True
            gbTimer.Enabled = True
            Timer1.Interval = txtPeriod.Text * 100
            analog_mode = 1

            For h = 0 To 5
                cmdPinType(h).Text = "Off"
                cmdPinType(h).ForeColor = Color.Red
                cmdPinStatus(h).Enabled = False
                cmdPinStatus(h).Text = "0"
                Select Case h
                    Case 0
                        cmdPinStatus(h).BackColor = Color.Red
                    Case 1
                        cmdPinStatus(h).BackColor = Color.Orange
                    Case 2
                        cmdPinStatus(h).BackColor = Color.Yellow
                    Case 3
                        cmdPinStatus(h).BackColor = Color.Lime
                    Case 4
                        cmdPinStatus(h).BackColor = Color.Blue
                    Case 5
                        cmdPinStatus(h).BackColor = Color.Magenta
                End Select
            Next
            transmit_command("M", "A", "N")
        End If
    End Sub

    ''' <summary>
    ''' Finds the pin index from the sender's name in SetControlArray order; a name that matches
    ''' none leaves pinID at 0.
    ''' </summary>
    Private Sub cmdPinType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTypeA0.Click, cmdTypeA1.Click, cmdTypeA2.Click, cmdTypeA3.Click, cmdTypeA5.Click, cmdTypeB0.Click, cmdTypeB1.Click, cmdTypeB2.Click, cmdTypeC0.Click, cmdTypeC1.Click, cmdTypeC2.Click, cmdTypeC6.Click, cmdTypeC7.Click
        Dim ButtonPressed As String
        Dim pinID As Int16

        ButtonPressed = CType(sender, Button).Name
        If (ButtonPressed = cmdTypeA0.Name) Then
            pinID = 0
        ElseIf (ButtonPressed = cmdTypeA1.Name) Then
            pinID = 1
        ElseIf (ButtonPressed = cmdTypeA2.Name) Then
            pinID = 2
        ElseIf (ButtonPressed = cmdTypeA3.Name) Then
            pinID = 3
        ElseIf (ButtonPressed = cmdTypeA5.Name) Then
            pinID = 4
        ElseIf (ButtonPressed = cmdTypeB2.Name) Then
            pinID = 5
        ElseIf (ButtonPressed = cmdTypeB0.Name) Then
            pinID = 6
        ElseIf (ButtonPressed = cmdTypeB1.Name) Then
            pinID = 7
        ElseIf (ButtonPressed = cmdTypeC0.Name) Then
            pinID = 8
        ElseIf (ButtonPressed = cmdTypeC1.Name) Then
            pinID = 9
        ElseIf (ButtonPressed = cmdTypeC2.Name) Then
            pinID = 10
        ElseIf (ButtonPressed = cmdTypeC6.Name) Then
            pinID = 11
        ElseIf (ButtonPressed = cmdTypeC7.Name) Then
            pinID = 12
        End If

        ' Slots 0 to 5 double as analog channels, so their button can also cycle between Off and
        ' On. That only chooses whether plot_graph draws the trace and sends nothing to the board.
        ' Input and Output swaps, on any slot, are sent as an R command ending in o or i.
        If (pinID < 6) Then
            If (cmdPinType(pinID).Text = "Input") Then
                cmdPinType(pinID).Text = "Output"
                cmdPinStatus(pinID).Enabled = True
                transmit_command("R", pinName(pinID), "o")
            ElseIf (cmdPinType(pinID).Text = "Output") Then
                cmdPinType(pinID).Text = "Input"
                cmdPinStatus(pinID).Enabled = False
                transmit_command("R", pinName(pinID), "i")
            ElseIf (cmdPinType(pinID).Text = "Off") Then
                cmdPinType(pinID).Text = "On"
            ElseIf (cmdPinType(pinID).Text = "On") Then
                cmdPinType(pinID).Text = "Off"
            End If
        Else
            If (cmdPinType(pinID).Text = "Input") Then
                cmdPinType(pinID).Text = "Output"
                cmdPinStatus(pinID).Enabled = True
                transmit_command("R", pinName(pinID), "o")
            ElseIf (cmdPinType(pinID).Text = "Output") Then
                cmdPinType(pinID).Text = "Input"
                cmdPinStatus(pinID).Enabled = False
                transmit_command("R", pinName(pinID), "i")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Toggles an output pin: Low goes to High and any other text goes to Low, and the new level is
    ''' sent as 1 or 0.
    ''' </summary>
    Private Sub cmdPinStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStatusA0.Click, cmdStatusA1.Click, cmdStatusA2.Click, cmdStatusA3.Click, cmdStatusA5.Click, cmdStatusB0.Click, cmdStatusB1.Click, cmdStatusB2.Click, cmdStatusC0.Click, cmdStatusC1.Click, cmdStatusC2.Click, cmdStatusC6.Click, cmdStatusC7.Click
        Dim ButtonPressed As String
        Dim pinID As Int16

        ButtonPressed = CType(sender, Button).Name

        If (ButtonPressed = cmdStatusA0.Name) Then
            pinID = 0
        ElseIf (ButtonPressed = cmdStatusA1.Name) Then
            pinID = 1
        ElseIf (ButtonPressed = cmdStatusA2.Name) Then
            pinID = 2
        ElseIf (ButtonPressed = cmdStatusA3.Name) Then
            pinID = 3
        ElseIf (ButtonPressed = cmdStatusA5.Name) Then
            pinID = 4
        ElseIf (ButtonPressed = cmdStatusB2.Name) Then
            pinID = 5
        ElseIf (ButtonPressed = cmdStatusB0.Name) Then
            pinID = 6
        ElseIf (ButtonPressed = cmdStatusB1.Name) Then
            pinID = 7
        ElseIf (ButtonPressed = cmdStatusC0.Name) Then
            pinID = 8
        ElseIf (ButtonPressed = cmdStatusC1.Name) Then
            pinID = 9
        ElseIf (ButtonPressed = cmdStatusC2.Name) Then
            pinID = 10
        ElseIf (ButtonPressed = cmdStatusC6.Name) Then
            pinID = 11
        ElseIf (ButtonPressed = cmdStatusC7.Name) Then
            pinID = 12
        End If
        If (cmdPinStatus(pinID).Text = "Low") Then
            cmdPinStatus(pinID).Text = "High"
            cmdPinStatus(pinID).BackColor = Color.Red
            transmit_command("R", pinName(pinID), "1")
        Else
            cmdPinStatus(pinID).Text = "Low"
            cmdPinStatus(pinID).BackColor = Color.Lime
            transmit_command("R", pinName(pinID), "0")
        End If
    End Sub


    ''' <summary>
    ''' Frames a command as '(' + mode + pin + type + ')', so mode R, pin A0 and type o give (RA0o).
    ''' If the port is closed the If is skipped and control falls straight into Lx_0, the same path
    ''' as a failed write.
    ''' </summary>
    Private Sub transmit_command(ByRef mode As String, ByRef pin As String, ByRef type As String)
        If SerialPort1.IsOpen Then
            On Error GoTo Lx_0
            SerialPort1.Write("(" & mode & pin & type & ")")
            Exit Sub
        End If
' Returns the form to its disconnected state: the polling chain and Timer1 stop, Timer2 resumes
' refreshing ports, and the port box is enabled again.
Lx_0:
        tx_step = 9999
        Timer1.Enabled = False
        Timer2.Enabled = True
        cboPort.Enabled = True
        gbPort.Enabled = False
        gbGraph.Enabled = False
        gbMode.Enabled = False
        gbTimer.Enabled = False
        cmdConnect.Text = "Connect"
        MsgBox("Port " & SerialPort1.PortName & " is Disconnected", MsgBoxStyle.Critical, "Error Message:")

    End Sub

    ''' <summary>
    ''' Each tick restarts a polling round at step 1 by sending the port A digital read; dataUpdate
    ''' sends the later steps as replies arrive.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        tx_step = 1
        Call transmit_step()
    End Sub

    ''' <summary>
    ''' Maps a step to its request. Steps 1 to 3 read digital ports A, B and C. Steps 4 to 15 pair a
    ''' c command and then an r command for each analog channel A0 to A3, A5 and B2. Any other step
    ''' sends nothing.
    ''' </summary>
    Private Sub transmit_step()
        Select Case tx_step
            Case 1
                transmit_command("D", "P", "A")
            Case 2
                transmit_command("D", "P", "B")
            Case 3
                transmit_command("D", "P", "C")
            Case 4
                transmit_command("A", "A", "0c")
            Case 5
                transmit_command("A", "A", "0r")
            Case 6
                transmit_command("A", "A", "1c")
            Case 7
                transmit_command("A", "A", "1r")
            Case 8
                transmit_command("A", "A", "2c")
            Case 9
                transmit_command("A", "A", "2r")
            Case 10
                transmit_command("A", "A", "3c")
            Case 11
                transmit_command("A", "A", "3r")
            Case 12
                transmit_command("A", "A", "5c")
            Case 13
                transmit_command("A", "A", "5r")
            Case 14
                transmit_command("A", "B", "2c")
            Case 15
                transmit_command("A", "B", "2r")
        End Select
    End Sub

    ''' <summary>
    ''' The green and red LED buttons set pins B4 and B5 high or low.
    ''' </summary>
    Private Sub cmdGrnLED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrnLED.Click
        If cmdGrnLED.Text = "Off" Then
            cmdGrnLED.Text = "On"
            transmit_command("R", "B4", "1")
        Else
            cmdGrnLED.Text = "Off"
            transmit_command("R", "B4", "0")
        End If
    End Sub

    Private Sub cmdRedLED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRedLED.Click
        If cmdRedLED.Text = "Off" Then
            cmdRedLED.Text = "On"
            transmit_command("R", "B5", "1")
        Else
            cmdRedLED.Text = "Off"
            transmit_command("R", "B5", "0")
        End If

    End Sub

    ''' <summary>
    ''' Empties plotted slots 0 to 100 and redraws; the shift in dataUpdate then brings new samples
    ''' in from the right.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim i As Integer
        For i = 0 To 100
            sg1Buf(i) = 1024
            sg2Buf(i) = 1024
            sg3Buf(i) = 1024
            sg4Buf(i) = 1024
            sg5Buf(i) = 1024
            sg6Buf(i) = 1024
        Next
        Call plot_graph()
    End Sub

    ''' <summary>
    ''' Only the text changes; dataUpdate redraws at the end of an analog round while the text reads
    ''' RUN.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        If cmdRun.Text = "RUN" Then
            cmdRun.Text = "STOP"
        Else
            cmdRun.Text = "RUN"
        End If
    End Sub

    ''' <summary>
    ''' Runs while disconnected. If the port is found open, it is closed and the list is left alone
    ''' for that tick, with any close error ignored. Otherwise the port box is refilled with the
    ''' port names the system reports.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If SerialPort1.IsOpen Then
            On Error GoTo Lx_0
            SerialPort1.Close()
            Exit Sub
        End If

        cboPort.Items.Clear()
        cboPort.Items.AddRange(SerialPort.GetPortNames)
        Exit Sub
Lx_0:
    End Sub

    ''' <summary>
    ''' Process.Start hands the address to the shell, which opens it with the default handler.
    ''' </summary>
    Private Sub picbox_logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picbox_logo.Click
        Process.Start("http://www.belnetor.com")
    End Sub

End Class
