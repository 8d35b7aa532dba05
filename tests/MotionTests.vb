''' <summary>
''' Motion commands against the controller stand-in: origin return, moves, servo, brake, zone
''' operations, stop, teaching, size detection and the free command terminal.
''' </summary>
<Collection("ui")>
Public Class MotionTests
    Private Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>Waits until the command loop runs (it restarts after an error) and is idle.</summary>
    Private Shared Sub Idle()
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim cmd = m.GetType().GetField("Button_Command", Hidden)
        Ui.WaitFor(Function() m.Timer2.Enabled And Not m.Timer3.Enabled And CInt(cmd.GetValue(m)) >= AllCommand.POS_AND_READ_DIO)
    End Sub

    ''' <summary>Starts a command as the user does and waits for a message; answers go to its boxes.</summary>
    Private Shared Sub Go(ByVal start As Action, ByVal message As String, ParamArray answers() As String)
        Ui.Clear()
        Ui.Answer(answers)
        Ui.Post(start)
        Ui.WaitMessage(message)
    End Sub

    ''' <summary>A main window command: from an idle loop to an idle loop.</summary>
    Private Shared Sub RunCommand(ByVal start As Action, ByVal message As String, ParamArray answers() As String)
        Idle()
        Go(start, message, answers)
        Idle()
    End Sub

    ''' <summary>Starts a command, presses a stop once it moves, and waits for its last message.</summary>
    Private Shared Sub Interrupt(ByVal start As Action, ByVal moving As String, ByVal halt As Action, ByVal message As String, ParamArray answers() As String)
        Go(start, moving, answers)
        Thread.Sleep(400)
        Ui.Post(halt)
        Ui.WaitMessage(message)
    End Sub

    ''' <summary>What the stand-in received and answered so far.</summary>
    Private Shared Function Traffic() As String
        Return IO.File.ReadAllText(IO.Path.Combine(StandIn.Folder, "controller.log"))
    End Function

    ''' <summary>Sets hand point n to mode A at pos, sends the points and makes the row current.</summary>
    Private Shared Sub SendPoint(ByVal n As Integer, ByVal pos As String)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Ui.Run(Sub()
                   m.DataGrid_HandPNT.Item(1, n).Value = "A"
                   m.DataGrid_HandPNT.Item(2, n).Value = pos
                   m.DataGrid_HandPNT.Item(3, n).Value = "50"
                   m.DataGrid_HandPNT.CurrentCell = m.DataGrid_HandPNT.Item(1, n)
               End Sub)
        RunCommand(Sub() m.W_PNT.PerformClick(), "Sending complete.")
    End Sub

    ''' <summary>A click on a grid cell: it becomes current and the grid's CellMouseDown runs.</summary>
    Private Shared Sub ClickCell(ByVal g As DataGridView, ByVal col As Integer, ByVal row As Integer)
        Ui.Run(Sub()
                   g.CurrentCell = g.Item(col, row)
                   g.GetType().GetMethod("OnCellMouseDown", Hidden).Invoke(g, {New DataGridViewCellMouseEventArgs(col, row, 2, 2, New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))})
               End Sub)
    End Sub

    ''' <summary>In the open teaching window: chooses the method, starts, waits for the position.</summary>
    Private Shared Sub StartTeaching(ByVal direct As Boolean, ByVal message As String)
        Dim t = Ui.Read(Function() Ui.Forms.TeachingForm)
        Ui.Run(Sub()
                   t.Direct_Input.Checked = direct
                   t.Teach_Input.Checked = Not direct
                   t.MethodSelectButton.PerformClick()
                   t.TeachingForm_TextBox.Text = ""
               End Sub)
        Dim start = If(direct, t.Direct_StartButton, t.Teach_StartButton)
        Go(Sub() start.PerformClick(), message)
        Ui.WaitFor(Function() t.TeachingForm_TextBox.Visible And t.TeachingForm_TextBox.Text <> "")
    End Sub

    ''' <summary>Presses or releases the left mouse button on a control, as a user does.</summary>
    Private Shared Sub Mouse(ByVal c As Control, ByVal down As Boolean)
        Dim p = Ui.Read(Function() c.PointToScreen(New Drawing.Point(c.Width \ 2, c.Height \ 2)))
        Process.Start("xdotool", $"mousemove {p.X} {p.Y} mouse{If(down, "down", "up")} 1").WaitForExit(10000)
    End Sub

    ''' <summary>Types lines into the free command terminal key by key, a pause after each.</summary>
    Private Shared Sub Type(ParamArray lines() As String)
        For Each line In lines
            Ui.Run(Sub()
                       Dim box = Ui.Forms.FreeCommandForm.CommunucationText
                       For Each c In line
                           box.GetType().GetMethod("OnKeyPress", Hidden).Invoke(box, {New KeyPressEventArgs(c)})
                       Next
                   End Sub)
            Thread.Sleep(300)
        Next
    End Sub

    <Fact>
    Public Sub PointMovesOriginReturnAndServoOff()
        StandIn.Connect(84, 0)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim pos = Function() Ui.Read(Function() m.NOW_POS.Text)
        ' a move to point 5, which is not set: the controller answers NG
        Ui.Run(Sub() m.DataGrid_HandPNT.CurrentCell = m.DataGrid_HandPNT.Item(1, 5))
        RunCommand(Sub() m.MOVP.PerformClick(), "An error was generated.")
        SendPoint(1, "3.50")
        RunCommand(Sub() m.MOVP.PerformClick(), "The point shift has finished.")
        Assert.Equal("3.50", pos())
        RunCommand(Sub() m.原点復帰ToolStripMenuItem.PerformClick(), "Completed.")
        Assert.Equal("0.00", pos())
        RunCommand(Sub() m.スタートToolStripMenuItem.PerformClick(), "Do you want to start?", "No")
        RunCommand(Sub() m.スタートToolStripMenuItem.PerformClick(), "The point shift has finished.")
        Assert.Equal("3.50", pos())
        ' servo off: a move is refused (NG) until homing has turned it on again
        RunCommand(Sub() m.SERVO.PerformClick(), "The servo has been turned off.")
        Ui.WaitFor(Function() Not データ.SERVOType)
        RunCommand(Sub() m.MOVP.PerformClick(), "An error was generated.")
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
        Ui.WaitFor(Function() データ.SERVOType And m.NOW_POS.Text = "0.00")
        RunCommand(Sub() m.サーボOFFToolStripMenuItem.PerformClick(), "The servo has been turned off.")
        Ui.WaitFor(Function() Not データ.SERVOType)
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
    End Sub

    <Fact>
    Public Sub StopDuringMoveAndHoming()
        StandIn.Connect(84, 0)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim pos = Function() Ui.Read(Function() CDbl(m.NOW_POS.Text))
        SendPoint(2, "-6.00")
        Interrupt(Sub() m.MOVP.PerformClick(), "Do you want to start?", Sub() m.STOP_C.PerformClick(), "An error was generated.")
        Idle()
        Dim p = pos()
        Assert.InRange(p, -5.9, -0.1)
        Assert.True(Ui.Read(Function() m.STOP_C.Enabled))
        Interrupt(Sub() m.ORG.PerformClick(), "Do you want to return to origin?", Sub() m.ストップToolStripMenuItem.PerformClick(), "An error was generated.")
        Idle()
        Assert.InRange(pos(), p + 0.1, -0.1)
        Assert.True(Ui.Read(Function() m.STOP_C.Enabled And m.ストップToolStripMenuItem.Enabled))
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
        Assert.Equal("0.00", Ui.Read(Function() m.NOW_POS.Text))
    End Sub

    <Fact>
    Public Sub DirectTeachingSetAndCancelFromPointGrid()
        StandIn.Connect(84, 0)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim t = Ui.Read(Function() Ui.Forms.TeachingForm)
        Dim cell = Function(row As Integer) Ui.Read(Function() CStr(m.DataGrid_HandPNT.Item(2, row).Value))
        SendPoint(3, "3.50")
        ' Set on point 3: homed, servo off, the live position goes into the grid, servo on again
        ClickCell(m.DataGrid_HandPNT, 6, 3)
        Assert.True(Ui.Read(Function() t.Visible And t.Mokuhyou.Checked And Not m.Visible))
        StartTeaching(True, "Set the P3 value.")
        Assert.Equal("0.00", Ui.Read(Function() t.TeachingForm_TextBox.Text))
        Assert.Contains("< @?ORG|> 1|OK|< @SRVO 0|> OK|< @?POS", Traffic().Replace(vbLf, "|"))
        データ.SERVOType = False
        Go(Sub() t.Direct_DatSetButton.PerformClick(), "Direct teaching has finished.")
        Ui.WaitFor(Function() データ.SERVOType)
        Assert.Equal("0.00", cell(3))
        ' Cancel on point 1: the grid keeps its value, the servo is on again
        Ui.Run(Sub()
                   t.ReturnButton.PerformClick()
                   m.DataGrid_HandPNT.Item(2, 1).Value = "1.25"
               End Sub)
        ClickCell(m.DataGrid_HandPNT, 6, 1)
        StartTeaching(True, "Set the P1 value.")
        データ.SERVOType = False
        Go(Sub() t.Direct_CancelButton.PerformClick(), "Direct teaching has finished.")
        Ui.WaitFor(Function() データ.SERVOType)
        Assert.Equal("1.25", cell(1))
        Ui.Run(Sub() t.ReturnButton.PerformClick())
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
    End Sub

    <Fact>
    Public Sub TeachingPlaybackJogSetAndCancel()
        StandIn.Connect(84, 0)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim t = Ui.Read(Function() Ui.Forms.TeachingForm)
        Dim pos = Function() Ui.Read(Function() CDbl(t.TeachingForm_TextBox.Text))
        ClickCell(m.DataGrid_HandPNT, 6, 2)
        StartTeaching(False, "Set the P2 value.")
        ' held: three small steps, then large ones; released in the middle of a large one, which
        ' stops it there (no error: STOP is the jog step's own answer)
        Mouse(t.Kai, True)
        Ui.WaitFor(Function() Traffic().EndsWith("< @XINC" & vbLf))
        Thread.Sleep(200)
        Mouse(t.Kai, False)
        Thread.Sleep(1500)
        Dim p = pos()
        Assert.InRange(p, 0.35, 1.25)
        Assert.DoesNotContain(Ui.Snapshot(), Function(x) x.Contains("error"))
        Assert.Contains("< @X+|> OK|< @X+|> OK|< @X+|> OK|< @XINC|< ^C|> STOP", String.Join("|", Traffic().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) Not l.Contains("POS") And Not l.Contains("."))))
        ' a click: one small step back; Set writes the position into point 2
        Mouse(t.Hei, True)
        Mouse(t.Hei, False)
        Ui.WaitFor(Function() CDbl(t.TeachingForm_TextBox.Text) < p)
        Thread.Sleep(1000)
        Assert.Equal(p - 0.1, pos(), 2)
        Go(Sub() t.Teach_DatSetButton.PerformClick(), "Finish the teaching shift.")
        Dim taught = (p - 0.1).ToString("0.00")
        Assert.Equal(taught, Ui.Read(Function() CStr(m.DataGrid_HandPNT.Item(2, 2).Value)))
        ' started again, stopped while homing (the window's Stop); started, moved and cancelled
        Interrupt(Sub() t.Teach_StartButton.PerformClick(), "Execute return to origin.", Sub() t.StopButton.PerformClick(), "An error has occurred or a stop has been input.")
        Ui.WaitFor(Function() t.Teach_StartButton.Enabled And Not t.StopButton.Visible And pos() < p - 0.15)
        Assert.True(pos() > 0.05)
        StartTeaching(False, "Set the P2 value.")
        Mouse(t.Hei, True)
        Mouse(t.Hei, False)
        Ui.WaitFor(Function() pos() = -0.1)
        Go(Sub() t.Teach_CancelButton.PerformClick(), "Finish the teaching shift.")
        Assert.Equal(taught, Ui.Read(Function() CStr(m.DataGrid_HandPNT.Item(2, 2).Value)))
        Ui.Run(Sub() t.ReturnButton.PerformClick())
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
    End Sub

    <Fact>
    Public Sub VirtualOriginTaughtFromMenu()
        StandIn.Connect(84, 0)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim t = Ui.Read(Function() Ui.Forms.TeachingForm)
        Ui.Run(Sub() m.ティーチング設定ToolStripMenuItem.PerformClick())
        Assert.True(Ui.Read(Function() t.Visible And t.Kasou.Checked And Not m.Visible))
        ' by playback: one step, Set writes PRM35 = -10 into the grid and to the controller
        StartTeaching(False, "Use the open and close buttons")
        Mouse(t.Hei, True)
        Mouse(t.Hei, False)
        Ui.WaitFor(Function() t.TeachingForm_TextBox.Text = "-0.10")
        Go(Sub() t.Teach_DatSetButton.PerformClick(), "Completed.")
        Idle()
        Assert.Equal("-10", Ui.Read(Function() CStr(m.DataGrid_HandPointPRM.Item(1, 17).Value)))
        ' directly: the box shows the position plus PRM35; cancelled, then set, and after both
        ' the servo is on again
        For Each finish In {t.Direct_CancelButton, t.Direct_DatSetButton}
            StartTeaching(True, "Turn off excitation")
            Assert.Equal("-0.10", Ui.Read(Function() t.TeachingForm_TextBox.Text))
            データ.SERVOType = False
            Go(Sub() finish.PerformClick(), If(finish Is t.Direct_CancelButton, "Direct teaching has finished.", "Completed."))
            Ui.WaitFor(Function() データ.SERVOType)
            Idle()
        Next
        Go(Sub() t.ReturnButton.PerformClick(), "Always do a return to origin")
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
    End Sub

    <Fact>
    Public Sub SizeDetectionEnableDetectSendAndStop()
        StandIn.Connect(84, 0)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim f = Ui.Read(Function() Ui.Forms.SizeDetectForm)
        Dim prm = Function(row As Integer) Ui.Read(Function() CStr(m.DataGrid_HandPointPRM.Item(1, row).Value))
        Ui.Run(Sub() m.SetSize_Button.PerformClick())
        Assert.True(Ui.Read(Function() f.Visible And Not m.Visible))
        Ui.Run(Sub() f.SIZE_Yuukou.Checked = True)
        RunCommand(Sub() f.SIZE_YuukouMukouButton.PerformClick(), "Size detection has been set to enabled.")
        Assert.Equal("1", prm(16))
        Assert.Contains("< PRM33=1|< ^Z|> OK|< @?PRM 33", Traffic().Replace(vbLf, "|"))
        Ui.Run(Sub() f.SIZE_Mukou.Checked = True)
        RunCommand(Sub() f.SIZE_YuukouMukouButton.PerformClick(), "Size detection has been set to disabled.")
        Assert.Equal("0", prm(16))
        ' no acceleration: refused before anything is sent
        Ui.Run(Sub()
                   f.TabControl1.SelectedIndex = 1
                   f.SIZE_Sokudo.Text = ""
               End Sub)
        Ui.WaitFor(Function() f.SIZE_Saidai.CanSelect)
        RunCommand(Sub() f.SIZE_Saidai.PerformClick(), "Check the acceleration.")
        ' maximum with homing first, minimum without; the values come back from PRM31/32
        Ui.Run(Sub()
                   f.SIZE_Sokudo.Text = "50"
                   f.SIZE_Hajiryoku.Text = "5"
                   f.SIZE_Houkou.Text = "Close side"
               End Sub)
        RunCommand(Sub() f.SIZE_Saidai.PerformClick(), "Size was detected.")
        Assert.Equal("-2.80 -280", Ui.Read(Function() f.SIZE_Saidai_Iti.Text) & " " & prm(14))
        RunCommand(Sub() f.SIZE_Saisyou.PerformClick(), "Size was detected.", "Yes", "No")
        Assert.Equal("-4.90 -490", Ui.Read(Function() f.SIZE_Saisyou_Iti.Text) & " " & prm(15))
        Assert.Contains("< @ORG|> OK|< @GMAX C,50,5", Traffic().Replace(vbLf, "|"))
        Assert.Contains("< @GMIN C,50,5", Traffic())
        ' the positions typed are sent and read back
        Ui.Run(Sub()
                   f.SIZE_Saidai_Iti.Text = "-2.5"
                   f.SIZE_Saisyou_Iti.Text = "-4"
               End Sub)
        RunCommand(Sub() f.SIZE_Set.PerformClick(), "Size was sent.")
        Assert.Equal("-2.50 -400", Ui.Read(Function() f.SIZE_Saidai_Iti.Text) & " " & prm(15))
        ' a stop while detecting (the window has no stop control: the main window's is used)
        Ui.Run(Sub() f.SIZE_Houkou.Text = "Open side")
        Interrupt(Sub() f.SIZE_Saidai.PerformClick(), "Do a size detection.", Sub() m.STOP_C_Click(Nothing, Nothing), "An error has occurred or a stop has been input.", "Yes", "No")
        Idle()
        Assert.Contains("< @GMAX O,50,5|< ^C|> STOP", Traffic().Replace(vbLf, "|"))
        Assert.Equal("-2.50", Ui.Read(Function() f.SIZE_Saidai_Iti.Text))
        Ui.Run(Sub() f.ReturnButton.PerformClick())
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
    End Sub

    <Fact>
    Public Sub FreeCommandTerminalThenZoneOperations()
        StandIn.Connect(84, 1)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim f = Ui.Read(Function() Ui.Forms.FreeCommandForm)
        Dim shown = Function(s As String) f.CommunucationText.Text.Contains(s)
        Idle()
        Ui.Run(Sub() m.COMMAND_Button.PerformClick())
        ' The hand-over clears the send buffer with DoEvents between; keys typed before the main
        ' loop has returned would be cleared with it.
        Ui.WaitFor(Function() f.Visible And Not m.Visible And f.ZoneReceiveButton.Enabled And
                       Not New StackTrace().GetFrames().Any(Function(s) s.GetMethod().Name = "M_LOOP_1"))
        Type("@?VER" & vbCr)
        Ui.WaitFor(Function() shown("1.05"))
        ' a typo, and a move to a point that does not exist (an alarm): NG
        Type("@VER" & vbCr, "@MOVP 99" & vbCr)
        Ui.WaitFor(Function() shown("NG 1") And shown("NG 2"))
        ' a move cut by Ctrl-C; cleared; where it stopped
        Type("@MOVD -5,10" & vbCr, Chr(3))
        Ui.WaitFor(Function() shown("STOP"))
        Ui.Run(Sub() f.表示クリアToolStripMenuItem.PerformClick())
        Assert.Equal("", Ui.Read(Function() f.CommunucationText.Text))
        ' a line typed and dropped by Ctrl-C is not sent
        Type("xy", Chr(3), "@?POS" & vbCr)
        Ui.WaitFor(Function() shown("OK"))
        Dim p = Ui.Read(Function() CDbl(Val(f.CommunucationText.Text)))
        Assert.InRange(p, -4.9, -0.1)
        ' a parameter block closed by Ctrl-Z from the keyboard, past the text box's own keys: the
        ' log stays
        Type("@WRITE PRM" & vbCr)
        Mouse(f.CommunucationText, True)
        Mouse(f.CommunucationText, False)
        Process.Start("xdotool", "type PRM35=25").WaitForExit(10000)
        Process.Start("xdotool", "key Return").WaitForExit(10000)
        Thread.Sleep(500)
        Dim log = Ui.Read(Function() f.CommunucationText.Text)
        Process.Start("xdotool", "key ctrl+z").WaitForExit(10000)
        Ui.WaitFor(Function() f.CommunucationText.Text <> log And f.CommunucationText.Text.EndsWith("OK" & vbCrLf))
        Assert.StartsWith(log, Ui.Read(Function() f.CommunucationText.Text))
        Type("@?PRM 35" & vbCr)
        Ui.WaitFor(Function() shown("25" & vbCrLf & "OK"))
        ' the table buttons answer in the right box; a typed line not yet sent is not sent with them
        Type("@?PRM 35 unsent")
        Ui.Run(Sub() f.ZoneReceiveButton.PerformClick())
        Ui.WaitFor(Function() f.PointParameterZoneReceiveText.Text.StartsWith("@READ ZON") And f.PointParameterZoneReceiveText.Text.Contains("OK"))
        Ui.Run(Sub() f.ParameterReceiveButton.PerformClick())
        Ui.WaitFor(Function() f.PointParameterZoneReceiveText.Text.Contains("PRM35=25"))
        ' line off: nothing is sent and the buttons are off; line on again
        Ui.Run(Sub() f.回線OFFToolStripMenuItem.PerformClick())
        Ui.WaitFor(Function() f.FREE_Port_Stetas.Text = "cutoff" And Not f.ParameterReceiveButton.Enabled)
        Type("@?VER" & vbCr)
        Ui.Run(Sub() f.回線ONToolStripMenuItem.PerformClick())
        Ui.WaitFor(Function() f.FREE_Port_Stetas.Text = "connected" And f.ParameterReceiveButton.Enabled)
        Thread.Sleep(500)
        Assert.False(Ui.Read(Function() shown("1.05")))
        ' back to the main window: it polls again (the alarm: not ready) and its zone commands run
        Ui.Run(Sub() f.メニューToolStripMenuItem.PerformClick())
        Assert.True(Ui.Read(Function() m.Visible And Not f.Visible))
        Ui.WaitFor(Function() m.O_READY.BackColor = Drawing.Color.Silver And m.ZONE_NOW_POS.Text = p.ToString("0.00"))
        RunCommand(Sub() m.ZONE_ALARM_CLEAR.PerformClick(), "Completed.")
        Ui.WaitFor(Function() m.O_READY.BackColor = Drawing.Color.Magenta)
        Interrupt(Sub() m.ZONE_ORG.PerformClick(), "Do you want to return to origin?", Sub() m.ZONE_STOP.PerformClick(), "An error was generated.")
        Idle()
        Dim q = Ui.Read(Function() CDbl(m.ZONE_NOW_POS.Text))
        Assert.InRange(q, p + 0.05, -0.05)
        RunCommand(Sub() m.ZONE_COUNTER_CLEAR.PerformClick(), "Do you want to clear the counter?", "No")
        Assert.Equal(q, Ui.Read(Function() CDbl(m.ZONE_NOW_POS.Text)))
        RunCommand(Sub() m.カウンタクリアToolStripMenuItem.PerformClick(), "Completed.")
        Assert.Equal("0.00", Ui.Read(Function() m.ZONE_NOW_POS.Text))
        ' with a point type controller the point button is offered instead of the zone button
        StandIn.Connect(84, 0)
        Idle()
        Ui.Run(Sub() m.COMMAND_Button.PerformClick())
        Ui.WaitFor(Function() f.Visible And f.PointReceiveButton.Visible And Not f.ZoneReceiveButton.Visible)
        Ui.Run(Sub() f.PointReceiveButton.PerformClick())
        Ui.WaitFor(Function() f.PointParameterZoneReceiveText.Text.StartsWith("@READ PNT") And f.PointParameterZoneReceiveText.Text.Contains("OK"))
        Ui.Run(Sub() f.メニューToolStripMenuItem.PerformClick())
        RunCommand(Sub() m.ORG.PerformClick(), "Completed.")
    End Sub

    <Fact>
    Public Sub ZoneServoMoveChangeAndZoneTeaching()
        StandIn.Connect(84, 1)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim t = Ui.Read(Function() Ui.Forms.TeachingForm)
        Dim zone = Function() Ui.Read(Function() m.DataGrid_HandZON.Item(1, 1).Value & " " & m.DataGrid_HandZON.Item(2, 1).Value)
        Ui.WaitFor(Function() データ.SERVOType)
        RunCommand(Sub() m.ZONE_SERVO.PerformClick(), "The servo status has changed.")
        Assert.False(データ.SERVOType)
        RunCommand(Sub() m.サーボToolStripMenuItem.PerformClick(), "The servo status has changed.")
        Assert.True(データ.SERVOType)
        RunCommand(Sub() m.ZONE_MOVE_CHANGE.PerformClick(), "Do you want to change the operation mode?", "No")
        Assert.False(データ.PRSType)
        RunCommand(Sub() m.ZONE_MOVE_CHANGE.PerformClick(), "Completed.")
        Assert.True(データ.PRSType)
        RunCommand(Sub() m.動作切替ToolStripMenuItem.PerformClick(), "Completed.")
        Assert.False(データ.PRSType)
        ' zone 1 taught directly (playback is not offered): column 5 sets its second value,
        ' column 4 its first
        Ui.Run(Sub()
                   m.DataGrid_HandZON.Item(1, 1).Value = "1.00"
                   m.DataGrid_HandZON.Item(2, 1).Value = "2.00"
               End Sub)
        For Each col In {5, 4}
            ClickCell(m.DataGrid_HandZON, col, 1)
            Assert.False(Ui.Read(Function() t.Teach_Input.Enabled))
            StartTeaching(True, "Set the Z1 value.")
            Go(Sub() t.Direct_DatSetButton.PerformClick(), "Direct teaching has finished.")
            Idle()
            Ui.Run(Sub() t.ReturnButton.PerformClick())
            Assert.Equal(If(col = 5, "1.00 0.00", "0.00 0.00"), zone())
        Next
    End Sub

    <Fact>
    Public Sub RotaryBrakeAndTeachingFromRotaryGrids()
        StandIn.Connect(50, 0)
        Dim m = Ui.Read(Function() Ui.Forms.Main_Form)
        Dim t = Ui.Read(Function() Ui.Forms.TeachingForm)
        Idle()
        Assert.False(データ.BRKType)
        RunCommand(Sub() m.BRK.PerformClick(), "The brake status has changed.")
        Assert.True(データ.BRKType)
        RunCommand(Sub() m.ブレーキToolStripMenuItem.PerformClick(), "Do you want to change the brake status?", "No")
        Assert.True(データ.BRKType)
        RunCommand(Sub() m.ブレーキToolStripMenuItem.PerformClick(), "The brake status has changed.")
        Assert.False(データ.BRKType)
        ' a B point opens no teaching; point 4 is taught with CW
        Ui.Run(Sub() m.DataGrid_RotaryPNT.Item(1, 3).Value = "B")
        ClickCell(m.DataGrid_RotaryPNT, 5, 3)
        Assert.False(Ui.Read(Function() t.Visible))
        ClickCell(m.DataGrid_RotaryPNT, 5, 4)
        StartTeaching(False, "Use the CW and CCW buttons")
        Assert.Equal("CW", Ui.Read(Function() t.Kai.Text))
        Mouse(t.Kai, True)
        Mouse(t.Kai, False)
        Ui.WaitFor(Function() t.TeachingForm_TextBox.Text = "0.50")
        Go(Sub() t.Teach_DatSetButton.PerformClick(), "Finish the teaching shift.")
        Assert.Equal("0.50", Ui.Read(Function() CStr(m.DataGrid_RotaryPNT.Item(2, 4).Value)))
        Ui.Run(Sub() t.ReturnButton.PerformClick())
        ' a pulse type rotary: the zone buttons' brake, and its zone grid
        StandIn.Connect(50, 1)
        Idle()
        RunCommand(Sub() m.ZONE_BRK.PerformClick(), "The brake status has changed.")
        Assert.True(データ.BRKType)
        Ui.Run(Sub() m.DataGrid_RotaryZON.Item(2, 0).Value = "90")
        ClickCell(m.DataGrid_RotaryZON, 5, 0)
        StartTeaching(True, "Set the Z0 value.")
        Go(Sub() t.Direct_DatSetButton.PerformClick(), "Direct teaching has finished.")
        Idle()
        Assert.Equal("0.00", Ui.Read(Function() CStr(m.DataGrid_RotaryZON.Item(2, 0).Value)))
        Ui.Run(Sub() t.ReturnButton.PerformClick())
    End Sub
End Class
