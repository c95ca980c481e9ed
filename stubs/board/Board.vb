' Stand-in for the I/O board, which is a device: it answers the serial protocol that
' src/main.vb sends and parses. socat hands it the serial line on file descriptors 3 (in) and
' 4 (out), see the README. An input's level is given in counts 0..1023 as PIN=COUNTS, on the
' command line and as lines on standard input. Each command and its reply or the state it
' changed is printed, one line each.
Imports System.Runtime.InteropServices

Module Board
    <DllImport("libc")> Function read(ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Function write(ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    End Function

    ReadOnly state As New Object
    ReadOnly outputs As New Dictionary(Of String, Boolean)
    ReadOnly levels As New Dictionary(Of String, Integer)
    ReadOnly counts As New Dictionary(Of String, Integer)

    Sub Main(ByVal args() As String)
        For Each arg In args
            SetLevel(arg)
        Next
        Dim serial As New Threading.Thread(AddressOf Serve)
        serial.Start()
        Dim line = Console.ReadLine()
        While line IsNot Nothing
            SetLevel(line)
            line = Console.ReadLine()
        End While
    End Sub

    Sub SetLevel(ByVal text As String)
        Dim parts = text.Trim().ToUpper().Split("="c)
        Dim value As Integer
        If parts.Length = 2 AndAlso Integer.TryParse(parts(1), value) Then
            SyncLock state
                counts(parts(0)) = value
            End SyncLock
            Console.WriteLine(parts(0) & " input at " & value)
        ElseIf parts(0) <> "" Then
            Console.WriteLine("not PIN=COUNTS: " & text)
        End If
    End Sub

    ' Reads commands framed "(...)" until the line closes, then ends the program.
    Sub Serve()
        Dim command As String = Nothing
        Dim one(0) As Byte
        While read(3, one, New IntPtr(1)).ToInt32() = 1
            Dim b = one(0)
            If b = AscW("(") Then
                command = ""
            ElseIf b = AscW(")") AndAlso command IsNot Nothing Then
                Dim reply = Answer(command)
                If reply IsNot Nothing Then
                    Dim bytes = Text.Encoding.ASCII.GetBytes(reply)
                    write(4, bytes, New IntPtr(bytes.Length))
                End If
                command = Nothing
            ElseIf command IsNot Nothing Then
                command &= ChrW(b)
            End If
        End While
        Environment.Exit(0)
    End Sub

    ' Returns the reply to a command, or Nothing where the board gives none.
    Function Answer(ByVal command As String) As String
        Dim reply As String = Nothing
        Dim said As String = Nothing
        SyncLock state
            If command = "MDI" OrElse command = "MAN" Then
                said = If(command = "MDI", "digital", "analog") & " mode"
            ElseIf command.Length = 4 AndAlso command(0) = "R"c Then
                Dim pin = command.Substring(1, 2)
                Select Case command(3)
                    Case "o"c, "i"c
                        outputs(pin) = command(3) = "o"c
                        said = pin & If(outputs(pin), " output", " input")
                    Case Else
                        levels(pin) = If(command(3) = "1"c, 1, 0)
                        said = pin & If(levels(pin) = 1, " high", " low")
                End Select
            ElseIf command.Length = 3 AndAlso command.StartsWith("DP") Then
                reply = "<" & command
                For n = 0 To 7
                    reply &= Bit(command(2) & n)
                Next
                reply &= ">"
            ElseIf command.Length = 4 AndAlso command(0) = "A"c AndAlso command(3) = "c"c Then
                reply = "<" & command & ">"
            ElseIf command.Length = 4 AndAlso command(0) = "A"c AndAlso command(3) = "r"c Then
                reply = "<" & command & "   " & Count(command.Substring(1, 2)).ToString("0000") & ">"
            Else
                said = "unknown"
            End If
        End SyncLock
        Console.WriteLine("(" & command & ") " & If(reply, said))
        Return reply
    End Function

    ' An output reads back its level; an input reads 1 at 512 counts or more.
    Function Bit(ByVal pin As String) As Integer
        If outputs.ContainsKey(pin) AndAlso outputs(pin) Then
            Return If(levels.ContainsKey(pin), levels(pin), 0)
        End If
        Return If(Count(pin) >= 512, 1, 0)
    End Function

    Function Count(ByVal pin As String) As Integer
        Return If(counts.ContainsKey(pin), counts(pin), 0)
    End Function
End Module
