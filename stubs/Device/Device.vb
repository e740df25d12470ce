' Stand-in for the slave boards (string-monitoring boards) that VelteRa reads and writes.
' It is not the boards' firmware: a small console program on 127.0.0.1 that answers the
' frames VelteRa builds (src/Funzioni_Programma.vb) from 16-bit registers kept in memory.
'
' Command line:   Device <protocol> <port> [registers file | -] [channels]
'   protocol        kernel | modbus-tcp | modbus-rtu | iec101
'   port            TCP port on 127.0.0.1. Clients are served one after another; serial
'                   users (modbus-rtu, iec101, kernel on serial) join it through socat.
'   registers file  one "slave register value" per line, decimal; blank lines and lines
'                   starting with # are ignored; "-" means no file. Only the slaves named
'                   in the file answer; with no file every address answers. A register
'                   never set reads 0; writes are stored in memory only.
'                   The register is the number the frame carries: Kernel the 4-hex-digit
'                   address (e.g. 256), Modbus the 16-bit field as sent (e.g. 30002, 40036),
'                   IEC101 the information object address 1..M of the measured values.
'   channels        iec101 only, default 8. VelteRa expects exactly
'                   10 + ArrayNumChans(RealNumChans) measured values in phase 7, so start
'                   the device with the channel count configured in VelteRa. The frame
'                   then carries M = 10 + channels objects; object k is register k+1.
'
' Every frame received and sent is printed as one hex line ("R << ..." / "T >> ...").
' A frame that cannot be parsed (bad checksum or CRC, unknown slave, garbage) is ignored.

Module Device
    Private Protocol As String
    Private Registers As New Dictionary(Of Tuple(Of Integer, Integer), Integer)
    Private Slaves As HashSet(Of Integer) = Nothing ' Nothing: every address answers
    Private Channels As Integer = 8
    Private Pending As New Dictionary(Of Integer, Queue(Of Byte())) ' IEC101 frames per slave

    Function Main(args() As String) As Integer
        Dim stdout As New IO.StreamWriter(Console.OpenStandardOutput())
        stdout.AutoFlush = True
        Console.SetOut(stdout)

        Dim protocols() As String = {"kernel", "modbus-tcp", "modbus-rtu", "iec101"}
        If args.Length < 2 OrElse Array.IndexOf(protocols, args(0)) < 0 Then
            Console.WriteLine("usage: Device kernel|modbus-tcp|modbus-rtu|iec101 <port> [registers file|-] [channels]")
            Return 1
        End If
        Protocol = args(0)
        Dim port As Integer = CInt(args(1))
        If args.Length >= 3 AndAlso args(2) <> "-" Then LoadRegisters(args(2))
        If args.Length >= 4 Then Channels = CInt(args(3))

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("device " & Protocol & " listening on 127.0.0.1:" & port &
                          If(Slaves Is Nothing, " (all slaves)", " (slaves " & String.Join(",", Slaves) & ")") &
                          If(Protocol = "iec101", " channels " & Channels, ""))
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Console.WriteLine("client connected " & client.Client.RemoteEndPoint.ToString())
                Serve(client.GetStream())
                Console.WriteLine("client closed")
            End Using
        Loop
    End Function

    ' Reads "slave register value" lines; every slave named becomes one that answers.
    Sub LoadRegisters(path As String)
        Slaves = New HashSet(Of Integer)
        For Each line As String In IO.File.ReadAllLines(path)
            Dim t As String = line.Trim()
            If t = "" OrElse t.StartsWith("#") Then Continue For
            Dim f() As String = t.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Slaves.Add(CInt(f(0)))
            SetReg(CInt(f(0)), CInt(f(1)), CInt(f(2)))
        Next
    End Sub

    Function GetReg(slave As Integer, reg As Integer) As Integer
        Dim v As Integer = 0
        Registers.TryGetValue(Tuple.Create(slave, reg), v)
        Return v
    End Function

    Sub SetReg(slave As Integer, reg As Integer, value As Integer)
        Registers(Tuple.Create(slave, reg)) = value And &HFFFF
    End Sub

    Function Answers(slave As Integer) As Boolean
        Return Slaves Is Nothing OrElse Slaves.Contains(slave)
    End Function

    Function HexText(b As IEnumerable(Of Byte)) As String
        Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
    End Function

    ' Buffers the bytes of one client, cuts frames and answers them until the client closes.
    Sub Serve(stream As NetworkStream)
        Dim buf As New List(Of Byte)
        Dim chunk(4095) As Byte
        Try
            Do
                Dim n As Integer = stream.Read(chunk, 0, chunk.Length)
                If n <= 0 Then Return
                buf.AddRange(chunk.Take(n))
                Do
                    Dim frame As Byte() = Nothing
                    Dim reply As Byte() = Nothing
                    Dim note As String
                    Select Case Protocol
                        Case "kernel" : note = KernelFrame(buf, frame, reply)
                        Case "modbus-tcp" : note = ModbusTcpFrame(buf, frame, reply)
                        Case "modbus-rtu" : note = ModbusRtuFrame(buf, frame, reply)
                        Case Else : note = IecFrame(buf, frame, reply)
                    End Select
                    If frame Is Nothing Then Exit Do ' need more bytes
                    buf.RemoveRange(0, frame.Length)
                    Console.WriteLine("R << " & HexText(frame) & "   -- " & note)
                    If reply IsNot Nothing Then
                        Console.WriteLine("T >> " & HexText(reply))
                        stream.Write(reply, 0, reply.Length)
                    End If
                Loop
            Loop
        Catch ex As Exception
            Console.WriteLine("connection error: " & ex.Message)
        End Try
    End Sub

#Region "Kernel"
    ' Same as the program's CalcolaCheck: sum of the character codes mod 256, two upper-case hex digits.
    Function KernelCheck(s As String) As String
        Dim sum As Integer = 0
        For Each c As Char In s
            sum += AscW(c)
        Next
        Return (sum Mod 256).ToString("X2")
    End Function

    ' Read:  STX ss "d" rrrr "01"|"02" cc ETX  ->  STX vvvv[vvvv] cc ETX
    ' Write: STX ss "D" rrrr vvvv EOT cc ETX     ->  STX ACK ETX
    Function KernelFrame(buf As List(Of Byte), ByRef frame As Byte(), ByRef reply As Byte()) As String
        Dim stx As Integer = buf.IndexOf(CByte(2))
        If stx <> 0 Then
            If buf.Count = 0 Then Return ""
            frame = buf.Take(If(stx < 0, buf.Count, stx)).ToArray()
            Return "ignored (bytes before STX)"
        End If
        Dim etx As Integer = buf.IndexOf(CByte(3), 1)
        If etx < 0 Then Return ""
        frame = buf.Take(etx + 1).ToArray()
        Dim text As String = Encoding.ASCII.GetString(frame, 1, frame.Length - 2)
        If text.Length < 5 Then Return "ignored (too short)"
        Dim body As String = text.Substring(0, text.Length - 2)
        If KernelCheck(body) <> text.Substring(text.Length - 2) Then Return "ignored (bad checksum)"
        Try
            Dim slave As Integer = Convert.ToInt32(body.Substring(0, 2), 16)
            If Not Answers(slave) Then Return "ignored (unknown slave " & slave & ")"
            Dim reg As Integer = Convert.ToInt32(body.Substring(3, 4), 16)
            If body.Length = 9 AndAlso body(2) = "d"c AndAlso (body.EndsWith("01") OrElse body.EndsWith("02")) Then
                Dim digits As String = GetReg(slave, reg).ToString("X4")
                If body.EndsWith("02") Then digits &= GetReg(slave, reg + 1).ToString("X4")
                reply = Encoding.ASCII.GetBytes(ChrW(2) & digits & KernelCheck(digits) & ChrW(3))
                Return "read slave " & slave & " reg " & reg & " = " & digits
            ElseIf body.Length = 12 AndAlso body(2) = "D"c AndAlso body(11) = ChrW(4) Then
                Dim value As Integer = Convert.ToInt32(body.Substring(7, 4), 16)
                SetReg(slave, reg, value)
                reply = {2, 6, 3}
                Return "write slave " & slave & " reg " & reg & " = " & value
            End If
        Catch ex As FormatException
            Return "ignored (not hex)"
        End Try
        Return "ignored (unknown command)"
    End Function
#End Region

#Region "Modbus"
    ' Modbus CRC-16: init FFFF, reflected polynomial A001.
    Function Crc16(data As IList(Of Byte), count As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            crc = crc Xor data(i)
            For j As Integer = 1 To 8
                If (crc And 1) <> 0 Then crc = (crc >> 1) Xor &HA001 Else crc = crc >> 1
            Next
        Next
        Return crc
    End Function

    ' Answers the PDU "function register count|value" of one slave; returns the reply PDU
    ' without address (Nothing for no answer) and a note.
    Function ModbusPdu(slave As Integer, pdu() As Byte, ByRef note As String) As Byte()
        Dim func As Integer = pdu(0)
        Dim reg As Integer = pdu(1) * 256 + pdu(2)
        Dim arg As Integer = pdu(3) * 256 + pdu(4)
        If Not Answers(slave) Then note = "ignored (unknown slave " & slave & ")" : Return Nothing
        If (func = 3 OrElse func = 4) AndAlso arg >= 1 AndAlso arg <= 125 Then
            Dim r As New List(Of Byte) From {CByte(func), CByte(2 * arg)}
            Dim vals As New List(Of String)
            For i As Integer = 0 To arg - 1
                Dim v As Integer = GetReg(slave, reg + i)
                r.Add(CByte(v >> 8)) : r.Add(CByte(v And &HFF))
                vals.Add(v.ToString())
            Next
            note = "read slave " & slave & " reg " & reg & " = " & String.Join(" ", vals)
            Return r.ToArray()
        ElseIf func = 6 Then
            SetReg(slave, reg, arg)
            note = "write slave " & slave & " reg " & reg & " = " & arg
            Return pdu.Take(5).ToArray()
        End If
        note = "ignored (function " & func & ")"
        Return Nothing
    End Function

    ' MBAP (transaction, 0000, length) + unit + PDU.
    Function ModbusTcpFrame(buf As List(Of Byte), ByRef frame As Byte(), ByRef reply As Byte()) As String
        If buf.Count < 6 Then Return ""
        Dim len As Integer = buf(4) * 256 + buf(5)
        If buf(2) <> 0 OrElse buf(3) <> 0 OrElse len < 2 OrElse len > 254 Then
            frame = {buf(0)}
            Return "ignored (garbage)"
        End If
        If buf.Count < 6 + len Then Return ""
        frame = buf.Take(6 + len).ToArray()
        If len <> 6 Then Return "ignored (length " & len & ")"
        Dim note As String = ""
        Dim pdu() As Byte = ModbusPdu(frame(6), frame.Skip(7).ToArray(), note)
        If pdu IsNot Nothing Then
            Dim r As New List(Of Byte) From {frame(0), frame(1), 0, 0, 0, CByte(pdu.Length + 1), frame(6)}
            r.AddRange(pdu)
            reply = r.ToArray()
        End If
        Return note
    End Function

    ' slave + function + register + count|value + CRC (low byte first); resync one byte on a bad CRC.
    Function ModbusRtuFrame(buf As List(Of Byte), ByRef frame As Byte(), ByRef reply As Byte()) As String
        If buf.Count < 8 Then Return ""
        Dim crc As Integer = Crc16(buf, 6)
        If buf(6) <> (crc And &HFF) OrElse buf(7) <> (crc >> 8) Then
            frame = {buf(0)}
            Return "ignored (bad CRC, dropping one byte)"
        End If
        frame = buf.Take(8).ToArray()
        Dim note As String = ""
        Dim pdu() As Byte = ModbusPdu(frame(0), frame.Skip(1).ToArray(), note)
        If pdu IsNot Nothing Then
            Dim r As New List(Of Byte) From {frame(0)}
            r.AddRange(pdu)
            Dim c As Integer = Crc16(r, r.Count)
            r.Add(CByte(c And &HFF)) : r.Add(CByte(c >> 8))
            reply = r.ToArray()
        End If
        Return note
    End Function
#End Region

#Region "IEC 60870-5-101"
    Function Fixed(c As Integer, a As Integer) As Byte()
        Return {&H10, CByte(c), CByte(a), CByte((c + a) Mod 256), &H16}
    End Function

    ' Variable frame from the slave: 68 L L 68, C=08, A, TYPE, VSQ, COT, CA, payload, CS, 16.
    Function Variable(a As Integer, type As Integer, vsq As Integer, cot As Integer, ca As Integer, payload As IEnumerable(Of Byte)) As Byte()
        Dim body As New List(Of Byte) From {8, CByte(a), CByte(type), CByte(vsq), CByte(cot), CByte(ca)}
        body.AddRange(payload)
        Dim r As New List(Of Byte) From {&H68, CByte(body.Count), CByte(body.Count), &H68}
        r.AddRange(body)
        r.Add(CByte(body.Sum(Function(x) CInt(x)) Mod 256))
        r.Add(&H16)
        Return r.ToArray()
    End Function

    ' TYPE 9, one object per value: IOA lo, IOA hi, value lo, value hi, quality 0.
    Function Measured(a As Integer, ca As Integer) As Byte()
        Dim m As Integer = 10 + Channels
        Dim payload As New List(Of Byte)
        For k As Integer = 0 To m - 1
            Dim v As Integer = GetReg(a, k + 1)
            payload.AddRange({CByte((k + 1) And &HFF), CByte((k + 1) >> 8), CByte(v And &HFF), CByte(v >> 8), 0})
        Next
        Return Variable(a, 9, m, 20, ca, payload)
    End Function

    Function QueueOf(a As Integer) As Queue(Of Byte())
        If Not Pending.ContainsKey(a) Then Pending(a) = New Queue(Of Byte())
        Return Pending(a)
    End Function

    Function IecFrame(buf As List(Of Byte), ByRef frame As Byte(), ByRef reply As Byte()) As String
        If buf.Count = 0 Then Return ""
        If buf(0) = &H10 Then
            If buf.Count < 5 Then Return ""
            If buf(4) <> &H16 OrElse buf(3) <> (CInt(buf(1)) + buf(2)) Mod 256 Then
                frame = {buf(0)}
                Return "ignored (bad fixed frame, dropping one byte)"
            End If
            frame = buf.Take(5).ToArray()
            Return IecFixed(frame(1), frame(2), reply)
        ElseIf buf(0) = &H68 Then
            If buf.Count < 4 Then Return ""
            Dim l As Integer = buf(1)
            If buf(2) <> l OrElse buf(3) <> &H68 Then
                frame = {buf(0)}
                Return "ignored (bad header, dropping one byte)"
            End If
            If buf.Count < l + 6 Then Return ""
            Dim sum As Integer = buf.Skip(4).Take(l).Sum(Function(x) CInt(x)) Mod 256
            If buf(4 + l) <> sum OrElse buf(5 + l) <> &H16 Then
                frame = {buf(0)}
                Return "ignored (bad checksum, dropping one byte)"
            End If
            frame = buf.Take(l + 6).ToArray()
            If l < 9 Then Return "ignored (too short)"
            Return IecVariable(frame, reply)
        End If
        frame = {buf(0)}
        Return "ignored (garbage)"
    End Function

    Function IecFixed(c As Integer, a As Integer, ByRef reply As Byte()) As String
        If Not Answers(a) Then Return "ignored (unknown slave " & a & ")"
        Dim q As Queue(Of Byte()) = QueueOf(a)
        Select Case c And &HF
            Case 0
                q.Clear()
                q.Enqueue(Variable(a, 70, 1, 4, 255, {0, 0, 0}))
                reply = Fixed(&H0, a)
                Return "reset link slave " & a
            Case 9
                reply = Fixed(&HB, a)
                Return "link status slave " & a
            Case 11
                If q.Count > 0 Then
                    reply = q.Dequeue()
                    Return "class 2 slave " & a & ", sending queued frame"
                End If
                reply = Fixed(&H9, a)
                Return "class 2 slave " & a & ", no data"
            Case 10
                reply = Fixed(&H9, a)
                Return "class 1 slave " & a & ", no data"
        End Select
        Return "ignored (function " & (c And &HF) & ")"
    End Function

    Function IecVariable(f() As Byte, ByRef reply As Byte()) As String
        Dim a As Integer = f(5), type As Integer = f(6), ca As Integer = f(9)
        If Not Answers(a) Then Return "ignored (unknown slave " & a & ")"
        Dim q As Queue(Of Byte()) = QueueOf(a)
        Select Case type
            Case 100, 101
                Dim qual As Byte = f(12)
                q.Enqueue(Variable(a, type, 1, 7, ca, {0, 0, qual}))
                If type = 100 Then q.Enqueue(Measured(a, ca))
                q.Enqueue(Variable(a, type, 1, 10, ca, {0, 0, qual}))
                reply = Fixed(&H0, a)
                Return If(type = 100, "general", "counter") & " interrogation slave " & a & " qualifier " & qual
            Case 103
                If f.Length < 21 Then Return "ignored (clock frame too short)"
                Dim payload As New List(Of Byte) From {0, 0}
                payload.AddRange(f.Skip(12).Take(7))
                q.Enqueue(Variable(a, 103, 1, 7, ca, payload))
                q.Enqueue(Variable(a, 103, 1, 10, ca, payload))
                reply = Fixed(&H0, a)
                Return "clock synchronisation slave " & a & " time " & HexText(f.Skip(12).Take(7))
        End Select
        Return "ignored (type " & type & ")"
    End Function
#End Region
End Module
