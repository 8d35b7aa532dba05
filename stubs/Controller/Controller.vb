' STAND-IN for the controller device: NOT the real controller and not its firmware.
' A plain console program that answers the program's serial commands on standard input/output
' (start.sh links it to a pseudo-terminal named COM1), written only from what the program in src/
' sends and parses (see shared/notes/protocol.md). It keeps its own state: what the program
' writes is what it reads back.
'   mono Controller.exe <model> <type> [-v]    model 84-90 hand, 50/61-66 rotary, 30-33 slider;
'                                              type 0 point / 1 pulse; -v logs to stderr.
' Replies: every line ends in CR LF. Query: "<value>" "OK". Table: records then "OK". Action: "OK"
' (a move answers when it ends, or "STOP" after Ctrl-C). Error: "NG <code>" with code
' 1 command or line not understood, 2 bad value / out of range, 3 point not set, 4 busy (moving),
' 5 servo off. An accepted @WRITE data line gets no reply at all.

Module Controller
    Dim Prm(63) As Integer
    Dim PMode(63) As String, PPos(63) As Double, PSpd(63) As Integer, PFrc(63) As Integer
    Dim ZA(3) As String, ZB(3) As String
    Dim ErrHist As New List(Of Integer)
    Dim Alarm, Org, Servo, Brake, Press As Integer
    Dim Pos As Double, Holding, Moving As Boolean, MoveId As Integer
    Dim MoveKind As String = "", MovePnt As Integer
    Dim Block As String = ""
    Dim Outp As Stream, Lk As New Object, Verbose As Boolean
    ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Const Ver As String = "1.05"

    Sub Main(ByVal args() As String)
        Dim model As Integer = 84, typ As Integer = 0
        If args.Length > 0 Then model = Val(args(0))
        If args.Length > 1 Then typ = Val(args(1))
        Verbose = Array.IndexOf(args, "-v") >= 0
        If Not ValidModel(model) Or typ < 0 Or typ > 1 Then
            Console.Error.WriteLine("usage: Controller.exe <model 84-90|50|61-66|30-33> <type 0|1> [-v]")
            Environment.Exit(2)
        End If
        CultureInfo.DefaultThreadCurrentCulture = Inv : Thread.CurrentThread.CurrentCulture = Inv
        Defaults(model) : Prm(13) = typ : Servo = 1
        For i = 0 To 63 : PMode(i) = "" : Next
        For i = 0 To 3 : ZA(i) = "" : ZB(i) = "" : Next
        ' Warm-up: the queries run once unheard, so that the first real ones answer within the
        ' program's short wait and are not slowed by compiling.
        Outp = Stream.Null : Verbose = False
        For Each q In {"@?VER", "@?POS", "@?PRM 0", "@?SRVO", "@READ PRM", "@READ PNT", "@READ ZON", "@READ DIO", "@READ ERR"}
            Handle(q)
        Next
        Verbose = Array.IndexOf(args, "-v") >= 0
        Dim inp As Stream = Console.OpenStandardInput()
        Outp = Console.OpenStandardOutput()
        Dim buf(255) As Byte, line As New StringBuilder
        Do
            Dim n = inp.Read(buf, 0, buf.Length)
            If n <= 0 Then Exit Do
            For i = 0 To n - 1
                Select Case buf(i)
                    Case 3      ' Ctrl-C: stop a running move (its reply becomes STOP), else nothing
                        SyncLock Lk
                            Log("< ^C")
                            If Moving Then StopMove()
                        End SyncLock
                    Case 26     ' Ctrl-Z: end of a @WRITE block
                        SyncLock Lk
                            Log("< ^Z") : line.Clear() : Block = "" : Reply("OK")
                        End SyncLock
                    Case 13, 10
                        If line.Length > 0 Then
                            SyncLock Lk
                                Handle(line.ToString().Trim())
                            End SyncLock
                            line.Clear()
                        End If
                    Case Is >= 32   ' other control bytes (XON/XOFF, NUL) are ignored
                        If line.Length < 200 Then line.Append(ChrW(buf(i)))
                End Select
            Next
        Loop
    End Sub

    Sub Log(ByVal s As String)
        If Verbose Then Console.Error.WriteLine(s.Replace(vbCrLf, "|"))
    End Sub

    Sub Reply(ByVal s As String)
        Dim b = Encoding.ASCII.GetBytes(s & vbCrLf)
        Outp.Write(b, 0, b.Length) : Outp.Flush()
        Log("> " & s)
    End Sub

    Function ValidModel(ByVal m As Integer) As Boolean
        Return (m >= 84 And m <= 90) Or (m >= 30 And m <= 33) Or m = 50 Or (m >= 61 And m <= 66)
    End Function
    Function Rotary() As Boolean
        Return Prm(0) >= 50 And Prm(0) <= 66
    End Function
    Function Slider() As Boolean
        Return Prm(0) >= 30 And Prm(0) <= 33
    End Function
    ' Travel limit: +-PRM21 in degrees (rotary) or in 0.01 mm (hand, slider).
    Function Lim() As Double
        Return Math.Max(1, If(Rotary(), Math.Abs(Prm(21)), Math.Abs(Prm(21)) / 100))
    End Function
    Function F2(ByVal v As Double) As String
        Return v.ToString("0.00", Inv)
    End Function
    Function Num(ByVal s As String, ByRef v As Double) As Boolean
        Return Double.TryParse(s, NumberStyles.Float, Inv, v) AndAlso Math.Abs(v) < 100000000
    End Function

    ' Per-model parameter defaults, taken from the program's own default tables (grid rows mapped
    ' to parameter numbers). PRM13 (controller type) is hardware and is kept.
    Sub Defaults(ByVal m As Integer)
        Dim typ = Prm(13)
        Array.Clear(Prm, 0, 64)
        Prm(0) = m : Prm(13) = typ
        If m >= 50 And m <= 66 Then
            Dim k = If(m = 50, 0, m - 60)
            SetList("1=0,2=0,4=100,5=1,21=360,22=1,25=50,30=100,35=0,38=1,39=1,53=1000")
            Prm(3) = {300, 1000, 3000, 2000, 20000, 50, 100}(k)
            Prm(10) = If(m = 50, 50, 10) : Prm(24) = If(m = 50, 50, 20) : Prm(36) = Prm(10)
        Else
            Dim st = If(m >= 84, {700, 1000, 1000, 700, 1100, 1300, 1300}(m - 84), {2000, 4000, 2000, 4000}(m - 30))
            SetList("4=100,5=0,7=10,8=200,9=200,10=5,22=1,24=5,25=10,26=5,30=100,36=5,37=10,38=1,39=1,53=1000")
            Prm(21) = st
            Prm(1) = If(m >= 84, 20, st) : Prm(2) = If(m >= 84, -st, -20)
        End If
    End Sub
    Sub SetList(ByVal s As String)
        For Each kv In s.Split(","c)
            Dim p = kv.Split("="c) : Prm(CInt(p(0))) = CInt(p(1))
        Next
    End Sub

    Sub Handle(ByVal line As String)
        Log("< " & line)
        Dim c = line.ToUpperInvariant()
        If Not c.StartsWith("@") Then
            Dim e = DataLine(c)
            If e <> 0 Then Reply("NG " & e)
            Return
        End If
        Block = ""                              ' any command line closes an open @WRITE block
        Dim sp = c.IndexOf(" "c)
        Dim w = If(sp < 0, c, c.Substring(0, sp)), a = If(sp < 0, "", c.Substring(sp + 1).Trim())
        Dim v As Double, ok = Num(a, v)
        Select Case w
            Case "@?VER" : Reply(Ver & vbCrLf & "OK")
            Case "@?POS" : Reply(F2(Pos) & vbCrLf & "OK")
            Case "@?PRM"
                If ok AndAlso v >= 0 And v <= 63 AndAlso v = Int(v) Then Reply(Prm(v) & vbCrLf & "OK") Else Reply("NG 2")
            Case "@?SRVO", "@?BRK", "@?PRS", "@?ORG"
                Reply({Servo, Brake, Press, Org}(Array.IndexOf({"@?SRVO", "@?BRK", "@?PRS", "@?ORG"}, w)) & vbCrLf & "OK")
            Case "@READ" : ReadTable(a)
            Case "@WRITE"
                If a = "PNT" Or a = "PRM" Or a = "ZON" Then Block = a : Reply("OK") Else Reply("NG 1")
            Case "@INIT" : InitTable(a)
            Case "@SRVO", "@BRK", "@PRESS"
                If Not ok OrElse (v <> 0 And v <> 1) Then Reply("NG 2") : Return
                If w = "@SRVO" Then
                    Servo = v : If v = 0 And Moving Then StopMove()
                ElseIf w = "@BRK" Then
                    Brake = v
                Else
                    Press = v
                End If
                Reply("OK")
            Case "@ALR" : Alarm = 0 : Reply("OK")
            Case "@CCLR"
                If Moving Then Reply("NG 4") Else Pos = 0 : Reply("OK")
            Case "@ORG", "@MOVP", "@X+", "@X-", "@XINC", "@XDEC", "@GMAX", "@GMIN", "@MOVD"
                Motion(w, a)
            Case Else : Reply("NG 1")
        End Select
    End Sub

    Sub ReadTable(ByVal a As String)
        Dim sb As New StringBuilder
        Select Case a
            Case "PRM"
                For i = 0 To 63 : sb.Append("PRM" & i & "=" & Prm(i) & vbCrLf) : Next
            Case "PNT"
                For i = 0 To 63
                    If PMode(i) <> "" Then sb.Append(PointText(i) & vbCrLf)
                Next
            Case "ZON"
                For i = 0 To 3
                    If ZA(i) <> "" Then sb.Append("Z" & i & "=" & ZA(i) & "," & ZB(i) & vbCrLf)
                Next
            Case "DIO"
                Dim pulse = (Prm(13) = 1), inz = False
                For i = 0 To 3
                    If ZA(i) <> "" AndAlso (Pos - ZA(i)) * (Pos - ZB(i)) <= 0.0001 Then inz = True
                Next
                ' outputs: HOLD|ZONE, INPOS, BUSY|ENABLE, READY
                sb.Append("0000" & B(If(pulse, inz, Holding)) & B(Not Moving And Servo = 1) & B(If(pulse, Servo = 1, Moving)) & B(Servo = 1 And Alarm = 0) & vbCrLf)
                ' inputs: ORG, STOP, START|SRVO, P5..P0 | N.C., N.C., PRESS, BRK, CCLR, ALM
                Dim org = B(Moving And MoveKind = "@ORG")
                If pulse Then
                    sb.Append("000" & org & "0" & B(Servo = 1) & "00" & B(Press = 1) & B(Brake = 1) & "0" & B(Alarm <> 0) & vbCrLf)
                Else
                    Dim p = If(Moving And MoveKind = "@MOVP", MovePnt, 0)
                    sb.Append("000" & org & "0" & B(Moving And MoveKind = "@MOVP") & Convert.ToString(p, 2).PadLeft(6, "0"c) & vbCrLf)
                End If
            Case "ERR"
                For i = 0 To 7
                    sb.Append("E" & i & "=" & If(i < ErrHist.Count, ErrHist(i), 0).ToString("00") & vbCrLf)
                Next
            Case Else : Reply("NG 1") : Return
        End Select
        Reply(sb.ToString() & "OK")
    End Sub
    Function B(ByVal x As Boolean) As String
        Return If(x, "1", "0")
    End Function

    Function PointText(ByVal i As Integer) As String
        Dim s = "P" & i & "=" & PMode(i) & ","
        Select Case PMode(i)
            Case "A", "I" : Return s & F2(PPos(i)) & "," & PSpd(i)
            Case "O", "C" : Return s & PSpd(i) & "," & PFrc(i)
            Case "B" : Return s & CInt(PPos(i))
            Case Else : Return s & F2(PPos(i)) & "," & PSpd(i) & "," & PFrc(i)
        End Select
    End Function

    Sub InitTable(ByVal a As String)
        Dim p = a.Split(" "c)
        Select Case p(0)
            Case "PNT" : For i = 0 To 63 : PMode(i) = "" : Next
            Case "ZON" : For i = 0 To 3 : ZA(i) = "" : ZB(i) = "" : Next
            Case "ORG" : Org = 0
            Case "ERR" : ErrHist.Clear()
            Case "PRM"
                Dim m = If(p.Length > 1, CInt(Val(p(p.Length - 1))), Prm(0))
                If Not ValidModel(m) Then Reply("NG 2") : Return
                Defaults(m)
            Case Else : Reply("NG 1") : Return
        End Select
        Reply("OK")
    End Sub

    ' A data line inside a @WRITE block: stored and silent when accepted (0), else NG code 1 or 2.
    Function DataLine(ByVal c As String) As Integer
        Dim eq = c.IndexOf("="c), n As Integer, v As Double
        Dim kind = If(c.StartsWith("PRM"), "PRM", If(c.StartsWith("P"), "PNT", If(c.StartsWith("Z"), "ZON", "")))
        If kind = "" Or kind <> Block Or eq < 2 Then Return 1
        If Not Integer.TryParse(c.Substring(If(kind = "PRM", 3, 1), eq - If(kind = "PRM", 3, 1)), n) Then Return 1
        Dim f = c.Substring(eq + 1).Split(","c)
        Select Case kind
            Case "PRM"
                If n < 0 Or n > 63 Or f.Length <> 1 OrElse Not Num(f(0), v) Then Return 2
                If (n = 0 Or n = 13) And CInt(v) <> Prm(n) Then Return 2    ' model and type are fixed
                Prm(n) = CInt(Math.Round(v))
            Case "ZON"
                Dim v2 As Double
                If n < 0 Or n > 3 Or f.Length <> 2 OrElse Not Num(f(0), v) OrElse Not Num(f(1), v2) Then Return 2
                ZA(n) = F2(v) : ZB(n) = F2(v2)
            Case "PNT"
                Dim m = f(0), x(2) As Double, need = 0
                If n < 0 Or n > 63 Then Return 2
                If Rotary() Then
                    If m = "A" Or m = "I" Then need = 2 Else If m = "B" Then need = 1
                Else
                    If m = "A" Or m = "I" Or m = "O" Or m = "C" Then need = 2 Else If m = "U" Then need = 3
                End If
                If need = 0 Or f.Length <> need + 1 Then Return 2
                For k = 1 To need
                    If Not Num(f(k), x(k - 1)) Then Return 2
                Next
                Dim hasPos = (m <> "O" And m <> "C")
                If m = "B" AndAlso (x(0) < 0 Or x(0) > 1) Then Return 2
                If hasPos AndAlso m <> "B" AndAlso Math.Abs(x(0)) > Lim() + 0.005 Then Return 2
                For k = If(hasPos, 1, 0) To need - 1
                    If x(k) < 1 Or x(k) > 999 Then Return 2              ' speed, force
                Next
                PMode(n) = m
                PPos(n) = If(hasPos, Math.Round(x(0), 2), 0)
                PSpd(n) = If(m = "B", 0, CInt(x(If(hasPos, 1, 0))))
                PFrc(n) = If(m = "U", CInt(x(2)), If(hasPos, 0, CInt(x(1))))
        End Select
        Return 0
    End Function

    ' Motion commands: refused with NG (and logged in the error history) or started; the reply
    ' comes from the move itself when it ends.
    Sub Motion(ByVal w As String, ByVal a As String)
        Dim L = Lim(), tgt As Double = Pos, secs As Double = 0.3, hold = False, v As Double
        Dim step1 = Math.Max(1, Prm(25)) / 100.0
        If Moving Then Fail(4) : Return
        If Servo = 0 And w <> "@ORG" Then Fail(5) : Return
        Select Case w
            Case "@ORG" : tgt = 0 : Servo = 1 : secs = 1.0
            Case "@X+" : tgt = Math.Min(L, Pos + step1)
            Case "@X-" : tgt = Math.Max(-L, Pos - step1)
            Case "@XINC" : tgt = Math.Min(L, Pos + 10 * step1)
            Case "@XDEC" : tgt = Math.Max(-L, Pos - 10 * step1)
            Case "@MOVP"
                If Not Num(a, v) OrElse v < 0 Or v > 63 Then Fail(2) : Return
                Dim n = CInt(v)
                If PMode(n) = "" Then Fail(3) : Return
                MovePnt = n
                Select Case PMode(n)
                    Case "A", "U" : tgt = PPos(n) : hold = (PMode(n) = "U")
                    Case "I" : tgt = Pos + PPos(n)
                    Case "O" : tgt = 0
                    Case "C" : tgt = If(Slider(), 0.6, -0.6) * L : hold = True   ' grips a part
                    Case "B" : tgt = If(PPos(n) >= 1, L, 0)
                End Select
            Case "@GMAX", "@GMIN"
                Dim f = a.Split(","c), v2 As Double
                If f.Length <> 3 OrElse (f(0) <> "O" And f(0) <> "C") OrElse Not Num(f(1), v) OrElse Not Num(f(2), v2) Then Fail(2) : Return
                tgt = If(Slider(), If(f(0) = "C", 1, -1), -1) * If(w = "@GMAX", 0.4, 0.7) * L : hold = True
            Case "@MOVD"
                If Not Num(a.Split(","c)(0), tgt) Then Fail(2) : Return
        End Select
        If Math.Abs(tgt) > L + 0.005 Then Fail(2) : Return
        If w <> "@X+" And w <> "@X-" Then secs = Math.Max(secs, 0.5 + Math.Min(1.0, Math.Abs(tgt - Pos) / L))
        MoveKind = w : Moving = True : Holding = False : MoveId += 1
        Dim id = MoveId, t As New Thread(Sub() RunMove(w, tgt, secs, hold, id))
        t.IsBackground = True : t.Start()
    End Sub

    Sub Fail(ByVal code As Integer)
        ErrHist.Insert(0, code) : If ErrHist.Count > 8 Then ErrHist.RemoveAt(8)
        Alarm = code
        Reply("NG " & code)
    End Sub

    ' A stopped move halts where it is and answers STOP at once; its thread then ends quietly.
    Sub StopMove()
        MoveId += 1 : Moving = False : MoveKind = "" : Reply("STOP")
    End Sub

    Sub RunMove(ByVal w As String, ByVal tgt As Double, ByVal secs As Double, ByVal hold As Boolean, ByVal id As Integer)
        Dim p0 As Double, steps = Math.Max(1, CInt(secs / 0.05))
        SyncLock Lk
            p0 = Pos
        End SyncLock
        For k = 1 To steps
            Thread.Sleep(50)
            SyncLock Lk
                If id <> MoveId Then Return
                Pos = Math.Round(p0 + (tgt - p0) * k / steps, 2)
            End SyncLock
        Next
        SyncLock Lk
            If id <> MoveId Then Return
            Pos = tgt : Moving = False : MoveKind = "" : Holding = hold
            If w = "@ORG" Then Org = 1 : Alarm = 0
            If w = "@GMAX" Then Prm(31) = CInt(Math.Round(tgt * 100))
            If w = "@GMIN" Then Prm(32) = CInt(Math.Round(tgt * 100))
            Reply("OK")
        End SyncLock
    End Sub
End Module
