' STAND-IN: the model-rocket altimeter at the device end of a pseudo-terminal pair, so mDACS can be
' run without the hardware. It answers the serial protocol that src/CommSupport.vb speaks, taking
' every reply from the plain text files of a data folder and writing back what the program changes
' (erased flights, reset log stats, written settings). It logs each command it answers to stdout.
' Usage: mono Altimeter.exe DEVICE DATAFOLDER
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading

Module Altimeter

    Private DataDir As String
    Private TxStream As FileStream
    Private ReadOnly Rx As New BlockingCollection(Of Byte)
    Private HostMode As Boolean
    ''' <summary>Settings received by M, saved to settings.txt on W.</summary>
    Private Staged As List(Of Integer)

    Function Main(ByVal args As String()) As Integer
        If args.Length < 2 OrElse Not Directory.Exists(args(1)) Then
            Console.Error.WriteLine("usage: Altimeter DEVICE DATAFOLDER")
            Return 2
        End If
        DataDir = args(1)
        ' Separate streams for reading and writing: one shared FileStream on a tty corrupts data.
        Dim rxStream As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        TxStream = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim reader As New Thread(Sub() ReadLoop(rxStream)) With {.IsBackground = True}
        reader.Start()
        Log("ready on " & args(0) & ", data in " & Path.GetFullPath(DataDir))
        Dim b As Byte
        Do
            Try
                b = Rx.Take()
            Catch ex As InvalidOperationException
                Log("device closed")
                Return 0
            End Try
            Try
                Select Case ChrW(b)
                    Case "!"c
                        ' Host connect: '!' and the firmware byte (above 128).
                        HostMode = True
                        Staged = Nothing
                        Dim fw As Integer = Values("firmware.txt")(0)
                        Send(AscW("!"), fw And 255)
                        Log("! host connect, firmware " & fw)
                    Case "&"c, "#"c
                        HostMode = False
                        Send(AscW("&"))
                        Simulate(b = AscW("&"))
                    Case Else
                        If HostMode AndAlso "FDELRCVUBTASMWN".IndexOf(ChrW(b)) >= 0 Then
                            ' Every command is 4 bytes: the letter, an address and two more bytes.
                            Dim f(3) As Byte
                            f(0) = b
                            For i As Integer = 1 To 3
                                If Not Rx.TryTake(f(i), 500) Then Throw New TimeoutException("incomplete command " & ChrW(b))
                            Next
                            Command(f)
                        Else
                            Log("ignored byte " & b)
                        End If
                End Select
            Catch ex As Exception
                Log("error: " & ex.Message)
            End Try
        Loop
    End Function

    Private Sub ReadLoop(ByVal s As FileStream)
        Dim buf(255) As Byte, n As Integer
        Try
            Do
                n = s.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                For i As Integer = 0 To n - 1
                    Rx.Add(buf(i))
                Next
            Loop
        Catch ex As Exception
        End Try
        Rx.CompleteAdding()
    End Sub

    ''' <summary>Answers one 4-byte command. A reply is the letter, a 16-bit value low byte first, and
    ''' ',' when more replies follow or '.' on the last.</summary>
    Private Sub Command(ByVal f As Byte())
        Dim a As Integer = f(1)
        Select Case ChrW(f(0))
            Case "F"c
                ' Segment table: a stored flight's item count, &HFFFF for an empty slot.
                Dim items As List(Of Integer) = Flight(a)
                Reply(f(0), If(items Is Nothing, &HFFFF, items.Count), "F slot " & a & ": " & If(items Is Nothing, "empty", items.Count & " items"))
            Case "D"c
                Dim items As List(Of Integer) = Flight(a)
                If items Is Nothing OrElse items.Count = 0 Then
                    Reply(f(0), &HFFFF, "D slot " & a & ": empty, sent the end mark")
                Else
                    For i As Integer = 0 To items.Count - 1
                        SendValue(f(0), items(i), i = items.Count - 1)
                    Next
                    Log("D slot " & a & ": sent " & items.Count & " items")
                End If
            Case "E"c
                Dim p As String = FlightFile(a)
                Dim had As Boolean = File.Exists(p)
                If had Then File.Delete(p)
                Reply(f(0), a, "E slot " & a & ": " & If(had, "erased " & Path.GetFileName(p), "already empty"))
            Case "L"c
                Dim fl As List(Of Integer) = Values("flightlog.txt")
                Reply(f(0), Item(fl, a \ 2), "L entry " & a \ 2 & " = " & Item(fl, a \ 2))
            Case "R"c
                Dim fl As List(Of Integer) = Values("flightlog.txt")
                Do While fl.Count <= a \ 2
                    fl.Add(0)
                Loop
                fl(a \ 2) = 0
                WriteValues("flightlog.txt", fl)
                Reply(f(0), fl(a \ 2), "R entry " & a \ 2 & " reset to 0 in flightlog.txt")
            Case "C"c
                ' Closes the stats reset; the value is the flight count as it now stands.
                Reply(f(0), Item(Values("flightlog.txt"), 11), "C log stats reset complete")
            Case "V"c
                Dim v As Integer = If(a <= 2, Item(Values("sensors.txt"), a), &HFFFF)
                Reply(f(0), v, "V" & a & " = " & v & " counts (" & (v / 51.42).ToString("0.00") & " V)")
            Case "U"c, "B"c, "T"c
                ' Switch bits; baro in tenths of a mbar; temperature in tenths of a degree C.
                Dim k As Integer = "UBT".IndexOf(ChrW(f(0)))
                Dim v As Integer = Item(Values("sensors.txt"), 3 + k)
                Reply(f(0), v, ChrW(f(0)) & " " & {"switch bits", "baro x0.1 mbar", "temperature x0.1 C"}(k) & " = " & v)
            Case "A"c
                Reply(f(0), a, "A fire output " & a & " (" & If(a = 0, "drogue", If(a = 1, "main", "aux")) & ")")
            Case "S"c
                Dim v As Integer = Item(Values("settings.txt"), a \ 2)
                Reply(f(0), v, "S setting " & a \ 2 & " = " & v)
            Case "M"c
                ' Staged until W; the reply echoes the two value bytes.
                If Staged Is Nothing Then Staged = Values("settings.txt")
                Do While Staged.Count <= a \ 2
                    Staged.Add(0)
                Loop
                Dim v As Integer = f(2) + f(3) * 256
                If v > 32767 Then v -= 65536
                Staged(a \ 2) = v
                Send(f(0), f(2), f(3), AscW("."))
                Log("M setting " & a \ 2 & " = " & v)
            Case "W"c
                Dim n As Integer = If(Staged Is Nothing, 0, Staged.Count)
                If Staged IsNot Nothing Then WriteValues("settings.txt", Staged)
                Staged = Nothing
                Reply(f(0), n, "W wrote " & n & " settings to settings.txt")
            Case "N"c
                Dim bn As Integer = Values("batch.txt")(0)
                Reply(f(0), bn, "N batch number &H" & Hex(bn))
        End Select
    End Sub

    ''' <summary>Simulator: asks for a pressure sample with '^' every 50 ms, turns each 2-byte reply
    ''' into altitude, and ends once the program has stopped answering for a second.</summary>
    Private Sub Simulate(ByVal post As Boolean)
        Log(If(post, "& simulator connect with POST", "# simulator connect without POST"))
        Dim pair As New List(Of Byte), n As Integer, quiet As Integer
        Dim padFt As Double, apogee As Double, b As Byte
        Do While quiet < 1000
            Send(AscW("^"))
            Dim due As DateTime = DateTime.UtcNow.AddMilliseconds(50), got As Boolean = False
            Do While Rx.TryTake(b, Math.Max(0, CInt((due - DateTime.UtcNow).TotalMilliseconds)))
                got = True
                pair.Add(b)
                If pair.Count = 2 Then
                    ' Tenths of a mbar, or below 300 mbar negative hundredths.
                    Dim raw As Short = BitConverter.ToInt16(pair.ToArray(), 0)
                    Dim mbar As Double = If(raw >= 0, raw / 10.0, -raw / 100.0)
                    Dim ft As Double = (1.0 - (mbar / 1013.25) ^ 0.190284) * 145366.45
                    If n = 0 Then padFt = ft
                    apogee = Math.Max(apogee, ft - padFt)
                    n += 1
                    Log("^ sample " & n & ": " & raw & " = " & mbar.ToString("0.00") & " mbar, " & ft.ToString("0") & " ft, " & (ft - padFt).ToString("0") & " ft AGL")
                    pair.Clear()
                End If
            Loop
            quiet = If(got, 0, quiet + 50)
        Loop
        Log("simulation ended after " & n & " samples, apogee " & apogee.ToString("0") & " ft AGL")
    End Sub

    Private Function FlightFile(ByVal slot As Integer) As String
        Return Path.Combine(DataDir, String.Format("flight{0:00}.txt", slot + 1))
    End Function

    ''' <summary>A stored flight's items, or Nothing for an empty slot.</summary>
    Private Function Flight(ByVal slot As Integer) As List(Of Integer)
        Return If(File.Exists(FlightFile(slot)), Values(Path.GetFileName(FlightFile(slot))), Nothing)
    End Function

    Private Function Item(ByVal list As List(Of Integer), ByVal index As Integer) As Integer
        Return If(index < list.Count, list(index), &HFFFF)
    End Function

    ' Data files: one value per line, the first word being the value (decimal or &H hex) and the rest
    ' a note; blank lines and lines starting with # are skipped.
    Private Function FirstWord(ByVal line As String) As String
        Dim t As String = line.Trim()
        If t = "" OrElse t.StartsWith("#") Then Return ""
        Return t.Split(" "c, ChrW(9))(0)
    End Function

    Private Function Values(ByVal name As String) As List(Of Integer)
        Dim list As New List(Of Integer)
        For Each line As String In File.ReadAllLines(Path.Combine(DataDir, name))
            Dim w As String = FirstWord(line)
            If w <> "" Then list.Add(CInt(Val(w)))
        Next
        Return list
    End Function

    ''' <summary>Puts new values in place of the old ones, keeping each line's note.</summary>
    Private Sub WriteValues(ByVal name As String, ByVal vals As List(Of Integer))
        Dim p As String = Path.Combine(DataDir, name)
        Dim lines As New List(Of String)(File.ReadAllLines(p))
        Dim k As Integer = 0
        For i As Integer = 0 To lines.Count - 1
            Dim w As String = FirstWord(lines(i))
            If w <> "" AndAlso k < vals.Count Then
                lines(i) = vals(k).ToString().PadRight(w.Length) & lines(i).TrimStart().Substring(w.Length)
                k += 1
            End If
        Next
        For k = k To vals.Count - 1
            lines.Add(vals(k).ToString())
        Next
        File.WriteAllLines(p, lines)
    End Sub

    Private Sub Reply(ByVal cmd As Byte, ByVal value As Integer, ByVal text As String)
        SendValue(cmd, value, True)
        Log(text)
    End Sub

    Private Sub SendValue(ByVal cmd As Byte, ByVal value As Integer, ByVal last As Boolean)
        Send(cmd, value And 255, (value >> 8) And 255, If(last, AscW("."), AscW(",")))
    End Sub

    Private Sub Send(ByVal ParamArray bytes As Integer())
        Dim buf As Byte() = Array.ConvertAll(bytes, Function(x) CByte(x And 255))
        TxStream.Write(buf, 0, buf.Length)
        TxStream.Flush()
    End Sub

    Private Sub Log(ByVal text As String)
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & text)
        Console.Out.Flush()
    End Sub

End Module
