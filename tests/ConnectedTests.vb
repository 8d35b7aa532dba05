''' <summary>
''' Data transfers against the controller stand-in on a pseudo-terminal.
''' </summary>
<Collection("ui")>
Public Class ConnectedTests

    ''' <summary>
    ''' Reads the main window's private Button_Command field. Idle treats 56 as the loop resting
    ''' between polls, and the model-menu race in ParameterInitFromToolbarAndModelMenus looks for
    ''' 52.
    ''' </summary>
    Friend Shared ReadOnly Command As Reflection.FieldInfo = GetType(EVVIZO.Main_Form).GetField("Button_Command", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>Waits until the command loop rests between monitor polls and holds the polls.</summary>
    Private Shared Sub Idle()
        ' R_ERR becomes enabled again once a command has finished, so this waits out any command
        ' still running.
        Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
        ' Turning Timer2 off on the UI thread holds the polls, so the loop can settle into its
        ' resting state instead of starting another poll.
        Ui.Run(Sub() Ui.Forms.Main_Form.Timer2.Enabled = False)
        ' Only when Button_Command reads 56 is it safe to click. Earlier, a poll could still be
        ' running beside the click.
        Ui.WaitFor(Function() CInt(Command.GetValue(Ui.Forms.Main_Form)) = 56)
    End Sub

    ''' <summary>
    ''' Clicks a main window command while the loop rests (a poll running beside it could compare
    ''' state the click just changed), answers the boxes with answers and waits for done.
    ''' </summary>
    Friend Shared Function Cmd(ByVal item As Func(Of EVVIZO.Main_Form, ToolStripItem), ByVal done As String, ParamArray answers() As String) As String()
        ' Idle comes first, because a click that overlaps a poll could compare state the click
        ' just changed.
        Idle()
        ' Messages are cleared before the answers are queued, so the returned snapshot holds only
        ' this command's boxes.
        Ui.Clear()
        Ui.Answer(answers)
        ' The click is posted rather than run. Completion is detected by the done message, not by
        ' the call returning.
        Ui.Post(Sub() item(Ui.Forms.Main_Form).PerformClick())
        Ui.WaitMessage(done)
        ' The done message can appear before the loop finishes its cleanup. Waiting for R_ERR
        ' again keeps the next Cmd from starting early.
        Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
        Return Ui.Snapshot()
    End Function

    ''' <summary>Picks a model by its code in the controller choice, as a user does: family, then model.</summary>
    Private Shared Sub Pick(ByVal sel As EVVIZO.SelectForm_SelectController, ByVal model As Integer)
        ' The family follows the model codes the controller accepts: 84 to 90 hand, 50 and 61 to
        ' 66 rotary, and anything lower slider (30 to 33).
        If model >= 84 Then
            sel.HandRadioButton.Checked = True
        ElseIf model >= 50 Then
            sel.RotaryRadioButton.Checked = True
        Else
            sel.SliderRadioButton.Checked = True
        End If
        ' The model is picked by the item beginning with "<code>:". For example, 32 selects the
        ' item starting "32:". First throws when no item carries that code, so an unlisted model
        ' fails here.
        sel.SelectForm.Text = sel.SelectForm.Items.Cast(Of String)().First(Function(t) t.StartsWith(model & ":"))
    End Sub

    ''' <summary>A model of the parameter initialisation menu: family 0 hand, 1 NS slider, 2 rotary.</summary>
    Private Shared Function ModelMenu(ByVal m As EVVIZO.Main_Form, ByVal family As Integer, ByVal index As Integer) As ToolStripItem
        ' Indexes a family submenu, then a model in it. As the tests use it, (0,1) gives model 85,
        ' (1,2) gives 32 and (2,4) gives 64.
        Return CType(m.初期化パラメータToolStripMenuItem.DropDownItems(family), ToolStripMenuItem).DropDownItems(index)
    End Function

    ''' <summary>
    ''' Opens the controller choice with open and picks model and point/pulse type there once the
    ''' command loop waits for the choice (it clears TYPE_SET.Tag right before it waits).
    ''' </summary>
    Private Shared Sub ChooseModel(ByVal open As Action, ByVal model As Integer, ByVal point As Boolean)
        ' A non-empty marker is written first, so a Tag still empty from an earlier choice cannot
        ' satisfy the wait below.
        Ui.Run(Sub() Ui.Forms.SelectForm_SelectController.TYPE_SET.Tag = "not waiting")
        Ui.Post(open)
        ' Tag turns empty only when the command loop clears it right before waiting. Visible alone
        ' would let the pick happen too early.
        Ui.WaitFor(Function() Ui.Forms.SelectForm_SelectController.Visible And CStr(Ui.Forms.SelectForm_SelectController.TYPE_SET.Tag) = "")
        ' Model, type and the TYPE_SET click run in one UI-thread call, so the loop sees the
        ' complete choice at once. The point and pulse boxes are always set opposite.
        Ui.Run(Sub()
                   Dim sel = Ui.Forms.SelectForm_SelectController
                   Pick(sel, model)
                   sel.PointCheckButton.Checked = point
                   sel.PalseCheckButton.Checked = Not point
                   sel.TYPE_SET.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Chooses a model and point/pulse type with the model change (CH_TYPE) while connected.</summary>
    Private Shared Sub SelectModel(ByVal model As Integer, ByVal point As Boolean)
        Idle()
        ' Idle keeps the model change from overlapping a monitor poll.
        ChooseModel(Sub() Ui.Forms.Main_Form.CH_TYPE.PerformClick(), model, point)
    End Sub

    ''' <summary>The mismatch dialogs (default instances are per thread: read them on the UI thread).</summary>
    Private Shared ReadOnly Property QI As EVVIZO.Question_Init_or_Change_Form
        Get
            ' Read these only inside Ui.Run, because the default instances differ per thread.
            Return Ui.Forms.Question_Init_or_Change_Form
        End Get
    End Property
    Private Shared ReadOnly Property QT As EVVIZO.Question_Change_or_Start_Form
        Get
            Return Ui.Forms.Question_Change_or_Start_Form
        End Get
    End Property

    ''' <summary>
    ''' Writes values from column 1 onward; column 0 is left untouched. Cells(g, 0, "A", "5.00",
    ''' "50", "") fills columns 1 to 4 of row 0.
    ''' </summary>
    Private Shared Sub Cells(ByVal g As DataGridView, ByVal row As Integer, ParamArray values() As String)
        For i = 0 To values.Length - 1
            g.Item(i + 1, row).Value = values(i)
        Next
    End Sub

    Private Shared Function Row(ByVal g As DataGridView, ByVal r As Integer, ByVal n As Integer) As String
        ' Joins columns 1 to n with commas, with an empty cell as "". A cleared four-column row
        ' therefore reads ",,,".
        Return String.Join(",", Enumerable.Range(1, n).Select(Function(c) CStr(g.Item(c, r).Value)))
    End Function

    <Fact>
    Public Sub ConnectOpensMainWindowOnControllersModelAndType()
        ' Type 1 is pulse. The window must take both model and type from the controller, not from
        ' what it showed before.
        StandIn.Connect(87, 1)
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   Assert.Equal(87, Int(Val(m.PRM0_Text.Text)))
                   Assert.True(m.DataGrid_HandZON.Visible Or m.ZON_hyouji.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub PointsSendConnectReceiveVerifyInit()
        StandIn.Connect(84, 0)
        Dim fill = Sub()
                       Dim g = Ui.Forms.Main_Form.DataGrid_HandPNT
                       ' The controller keeps a C point as speed and force with no position, so
                       ' row 1 reads back as "C,,30,20". U needs position, speed and force.
                       Cells(g, 0, "A", "5.00", "50", "")
                       Cells(g, 1, "C", "", "30", "20")
                       Cells(g, 12, "U", "-5.50", "40", "30")
                   End Sub
        Dim clear = Sub()
                        For Each r In {0, 1, 12}
                            Cells(Ui.Forms.Main_Form.DataGrid_HandPNT, r, "", "", "", "")
                        Next
                    End Sub
        Dim check = Sub()
                        Dim g = Ui.Forms.Main_Form.DataGrid_HandPNT
                        Assert.Equal("A,5.00,50,|C,,30,20|U,-5.50,40,30", Row(g, 0, 4) & "|" & Row(g, 1, 4) & "|" & Row(g, 12, 4))
                    End Sub
        Ui.Run(fill)
        Cmd(Function(m) m.W_PNT, "Sending complete.")
        Ui.Run(clear)
        ' The grid was cleared before reconnecting. The check passing afterwards shows that
        ' connecting reads the points back from the controller.
        StandIn.Reconnect()
        Ui.Run(check)
        Ui.Run(clear)
        Cmd(Function(m) m.PNT, "Reception complete.")
        Ui.Run(check)
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
        ' Column 3 is speed. The controller still holds 40, so verification must flag point 12.
        Ui.Run(Sub() Ui.Forms.Main_Form.DataGrid_HandPNT.Item(3, 12).Value = "41")
        Assert.Contains(Cmd(Function(m) m.VERIFICATION, "Match is NG"), Function(t) t.Contains("Point data No.12 is incorrect"))
        ' A position beyond the stroke (7 mm for this model) is refused on its row.
        Ui.Run(Sub() Cells(Ui.Forms.Main_Form.DataGrid_HandPNT, 3, "A", "10.00", "50", ""))
        Cmd(Function(m) m.W_PNT, "There is an error in the No.3 point data")
        Cmd(Function(m) m.I_PNT, "Initialization complete.")
        ' Initialisation empties every point, so row 0 reads ",,,", and the verification below
        ' matches an empty grid with an empty controller.
        Ui.Run(Sub() Assert.Equal(",,,", Row(Ui.Forms.Main_Form.DataGrid_HandPNT, 0, 4)))
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
    End Sub

    <Fact>
    Public Sub ParametersSendReceiveVerify()
        StandIn.Connect(85, 0)
        ' No cancels the command: it is neither sent nor asked again.
        Cmd(Function(m) m.W_PRM, "Do you want to send parameter data?", "No")
        Idle()
        Assert.Equal(1, Ui.Snapshot().Length)
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandPointPRM
                   ' Rows 1, 4 and 11 of the value column are edited, sent, blanked and then
                   ' received back.
                   g.Item(1, 1).Value = "15"
                   g.Item(1, 4).Value = "1"
                   g.Item(1, 11).Value = "12"
               End Sub)
        Cmd(Function(m) m.W_PRM, "Sending complete.")
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandPointPRM
                   g.Item(1, 1).Value = "" : g.Item(1, 4).Value = "" : g.Item(1, 11).Value = ""
               End Sub)
        Cmd(Function(m) m.PRM, "Reception complete.")
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandPointPRM
                   Assert.Equal("15", CStr(g.Item(1, 1).Value))
                   Assert.Equal("1", CStr(g.Item(1, 4).Value))
                   Assert.Equal("12", CStr(g.Item(1, 11).Value))
               End Sub)
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
        Ui.Run(Sub() Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(1, 4).Value = "0")
        ' Grid row 4 is the row this message reports as number 5.
        Assert.Contains(Cmd(Function(m) m.VERIFICATION, "Match is NG"), Function(t) t.Contains("Parameter data No.5 is incorrect"))
    End Sub

    <Fact>
    Public Sub ZonesSendReceiveVerify()
        ' Type 1 (pulse) shows the zone grid. Rows 0 and 2 are filled and row 1 is left empty.
        StandIn.Connect(84, 1)
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandZON
                   Cells(g, 0, "1.00", "2.50")
                   Cells(g, 2, "-3.00", "4.25")
               End Sub)
        Cmd(Function(m) m.W_ZON, "Sending complete.")
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandZON
                   Cells(g, 0, "", "") : Cells(g, 2, "", "")
               End Sub)
        Cmd(Function(m) m.ZON, "Reception complete.")
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandZON
                   ' The controller stores zones in two-decimal form, so the received text matches
                   ' what was typed.
                   Assert.Equal("1.00,2.50", Row(g, 0, 2))
                   Assert.Equal(",", Row(g, 1, 2))
                   Assert.Equal("-3.00,4.25", Row(g, 2, 2))
               End Sub)
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
        Ui.Run(Sub() Ui.Forms.Main_Form.DataGrid_HandZON.Item(2, 2).Value = "4.00")
        Assert.Contains(Cmd(Function(m) m.VERIFICATION, "Match is NG"), Function(t) t.Contains("Zone data No.2 is incorrect"))
        Cmd(Function(m) m.I_ZON, "Initialization complete.")
        Ui.Run(Sub() Assert.Equal(",", Row(Ui.Forms.Main_Form.DataGrid_HandZON, 0, 2)))
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
    End Sub

    <Fact>
    Public Sub VersionErrorHistoryAndOrigin()
        StandIn.Connect(84, 0)
        ' The controller reports its version as 1.05.
        Assert.Contains(Cmd(Function(m) m.Ver, "Controller version"), Function(t) t.Contains("Ver.1.05"))
        ' Moves to a point that is not set fail and are kept in the error history.
        Cmd(Function(m) m.I_PNT, "Initialization complete.")
        ' With every point cleared, a start has no point to move to. The controller refuses with
        ' code 3 and puts it at the front of its error history.
        Cmd(Function(m) m.スタートToolStripMenuItem, "An error was generated.")
        Cmd(Function(m) m.スタートToolStripMenuItem, "An error was generated.")
        Cmd(Function(m) m.R_ERR, "Reception complete.")
        ' Two failures fill E0 and E1. Every slot after the recorded errors reads 00, because the
        ' history is always listed as eight entries.
        Ui.Run(Sub() Assert.Contains("E0=03" & vbCrLf & "E1=03" & vbCrLf & "E2=00", Ui.Forms.Main_Form.Err_Rireki.Text))
        Cmd(Function(m) m.I_ERR, "Initialization complete.")
        Ui.Run(Sub() Assert.Equal("", Ui.Forms.Main_Form.Err_Rireki.Text))
        Cmd(Function(m) m.R_ERR, "Reception complete.")
        Ui.Run(Sub() Assert.Contains("E0=00", Ui.Forms.Main_Form.Err_Rireki.Text))
        Cmd(Function(m) m.I_ORG, "Initialization complete.")
    End Sub

    <Fact>
    Public Sub ParameterInitFromToolbarAndModelMenus()
        StandIn.Connect(84, 0)
        Ui.Run(Sub() Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(1, 1).Value = "15")
        Cmd(Function(m) m.W_PRM, "Sending complete.")
        Cmd(Function(m) m.I_PRM, "Initialization complete.")
        ' Initialising model 84 restores PRM1 to 20, replacing the 15 just sent.
        Ui.Run(Sub() Assert.Equal("20", CStr(Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(1, 1).Value)))
        Cmd(Function(m) ModelMenu(m, 0, 1), "Initialization complete.")
        Ui.Run(Sub() Assert.Equal(85, Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text))))
        ' Choosing a model in the model box initialises the controller to it.
        Idle()
        Ui.Clear()
        ' Items(2) is the model that row 0 then shows as 86.
        Ui.Post(Sub() Ui.Forms.Main_Form.PRM0_Text.Text = CStr(Ui.Forms.Main_Form.PRM0_Text.Items(2)))
        Ui.WaitMessage("Initialization complete.")
        Ui.Run(Sub() Assert.Equal("86", CStr(Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(1, 0).Value)))
        ' A model menu clicked while a monitor poll awaits the controller's model still
        ' initialises the chosen model, with no mismatch dialog.
        Dim clicked = False
        Dim click As EventHandler = Sub()
                                        Dim m = Ui.Forms.Main_Form
                                        ' This fires only once, and only while Button_Command is
                                        ' 52 and the received text already holds the model reply
                                        ' "86" then OK, so the menu click races that poll.
                                        If Not clicked And CInt(Command.GetValue(m)) = 52 And m.受信データ.Text.Contains("86" & vbCrLf & "OK") Then
                                            clicked = True
                                            ModelMenu(m, 1, 2).PerformClick()
                                        End If
                                    End Sub
        Ui.Clear()
        Ui.Run(Sub() AddHandler Ui.Forms.Main_Form.受信データ.TextChanged, click)
        Try
            Ui.WaitMessage("Initialization complete.")
        Finally
            ' The handler is removed even when the wait fails, so it cannot fire during later
            ' tests.
            Ui.Run(Sub() RemoveHandler Ui.Forms.Main_Form.受信データ.TextChanged, click)
        End Try
        Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
        Ui.Run(Sub()
                   Assert.Equal(32, Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text)))
                   ' Slider 32 gets stroke 2000, and a slider's PRM1 is its stroke, hence 2000.
                   Assert.Equal("2000", CStr(Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(1, 1).Value))
               End Sub)
        Cmd(Function(m) ModelMenu(m, 2, 4), "Initialization complete.")
        Ui.Run(Sub()
                   Assert.Equal(64, Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text)))
                   Assert.True(Ui.Forms.Main_Form.DataGrid_RotaryPointPRM.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub MonitorShowsPositionAndIoWhileIdle()
        StandIn.Connect(84, 0)
        ' The window outlives earlier tests, so its lamps are blanked and a fresh reading is awaited.
        Dim lamps = Function(m As Main_Form) {m.O_INPOS, m.O_BUSY, m.O_READY, m.I_P0}
        Ui.Run(Sub()
                   For Each l In lamps(Ui.Forms.Main_Form) : l.BackColor = Drawing.Color.Black : Next
               End Sub)
        ' Blanked lamps turn non-black only after a new poll, so this waits for a reading taken
        ' now.
        Ui.WaitFor(Function() Ui.Forms.Main_Form.NOW_POS.Text = "0.00" And Ui.Forms.Main_Form.O_READY.BackColor = Drawing.Color.Magenta And
                       Not lamps(Ui.Forms.Main_Form).Any(Function(l) l.BackColor = Drawing.Color.Black))
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   ' Idle with servo on gives INPOS lit and BUSY unlit. READY also needs the alarm
                   ' code to be 0. P0 stays unlit because no point move is running.
                   Assert.Equal(Drawing.Color.Magenta, m.O_INPOS.BackColor)
                   Assert.Equal(Drawing.Color.Silver, m.O_BUSY.BackColor)
                   Assert.Equal(Drawing.Color.Silver, m.I_P0.BackColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModelMismatchDialogBranches()
        StandIn.Connect(84, 0)
        SelectModel(31, True)
        Ui.WaitFor(Function() QI.Visible)
        Ui.Clear()
        ' Different keeps the controller's model, 84, with no message boxes, and returns the
        ' window to that model.
        Ui.Run(Sub() QI.DifferentButton.PerformClick())
        Ui.WaitFor(Function() Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text)) = 84 And Ui.Forms.Main_Form.Enabled)
        Idle()
        Assert.Empty(Ui.Snapshot())
        ' The whole window follows the controller's family, not only the model box.
        Ui.Run(Sub()
                   Assert.EndsWith("(Hand)", Ui.Forms.Main_Form.Text)
                   Assert.Equal("84 - 90", CStr(Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(2, 0).Value))
               End Sub)
        SelectModel(30, True)
        Ui.WaitFor(Function() QI.Visible)
        Ui.Run(Sub()
                   Assert.True(QI.InitButton.Visible)
                   ' Stay keeps the chosen slider although the controller is a hand. Sending
                   ' points must then be refused.
                   QI.StayButton.PerformClick()
               End Sub)
        Cmd(Function(m) m.W_PNT, "Points cannot be transmitted because the actuator type is different.")
        SelectModel(31, True)
        Ui.WaitFor(Function() QI.Visible)
        Ui.Clear()
        ' Init reopens the choice, and picking 32 initialises the controller to that model.
        ChooseModel(Sub() QI.InitButton.PerformClick(), 32, True)
        Ui.WaitMessage("Initialization complete.")
        Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
        Ui.Run(Sub() Assert.Equal("32", CStr(Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(1, 0).Value)))
        Ui.Run(Sub() Assert.Equal(32, Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text))))
    End Sub

    <Fact>
    Public Sub TypeMismatchDialogBranches()
        StandIn.Connect(84, 0)
        ' The model matches but the type does not (pulse chosen for a point controller), so the
        ' type dialog appears instead.
        SelectModel(84, False)
        Ui.WaitFor(Function() QT.Visible)
        Ui.Run(Sub() QT.StayButton.PerformClick())
        ' After Stay, commands are refused for the type difference.
        Cmd(Function(m) m.I_ZON, "Initialization cannot be done because the controller type is different.")
        SelectModel(84, False)
        Ui.WaitFor(Function() QT.Visible)
        Ui.Run(Sub() QT.ChangeButton.PerformClick())
        ' Change brings back the controller's point type, which is why the point display returns
        ' and receiving points works.
        Ui.WaitFor(Function() Ui.Forms.Main_Form.PNT_hyouji.Visible And Ui.Forms.Main_Form.Enabled)
        Cmd(Function(m) m.PNT, "Reception complete.")
        SelectModel(84, False)
        Ui.WaitFor(Function() QT.Visible)
        Ui.Run(Sub() QT.StartButton.PerformClick())
        ' Start returns to the connection window.
        Ui.WaitFor(Function() Ui.Forms.COM設定.Visible)
    End Sub

    <Fact>
    Public Sub NsSliderModelChange()
        StandIn.Connect(86, 0)
        Idle()
        Ui.Clear()
        ' Changing from hand 86 to slider 33 asks the NS slider question before initialising.
        ChooseModel(Sub() Ui.Forms.Main_Form.NS_CHANGE.PerformClick(), 33, True)
        Ui.WaitMessage("Initialization complete.")
        Assert.Contains("Do you want to switch the controller to the NS slider?", Ui.Snapshot())
        Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   Assert.Equal(33, Int(Val(m.PRM0_Text.Text)))
                   Assert.Equal("33", CStr(m.DataGrid_HandPointPRM.Item(1, 0).Value))
                   ' Slider 33 gets stroke 4000 as PRM1.
                   Assert.Equal("4000", CStr(m.DataGrid_HandPointPRM.Item(1, 1).Value))
                   Assert.False(m.NS_CHANGE.Visible)
               End Sub)
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
    End Sub

    <Fact>
    Public Sub ComPortChangeAndCloseWhileConnected()
        StandIn.Connect(84, 0)
        Idle()
        Ui.Clear()
        Ui.Answer("Cancel")
        ' Both Close and COM_SETTEI are answered Cancel. The connection must survive both, as the
        ' later point reception proves.
        Ui.Post(Sub() Ui.Forms.Main_Form.Close())
        Ui.WaitMessage("Do you want to save the data?")
        Ui.Answer("Cancel")
        Ui.Post(Sub() Ui.Forms.Main_Form.COM_SETTEI.PerformClick())
        ' Two messages are expected: the save question and one box from COM_SETTEI.
        Ui.WaitFor(Function() Ui.Snapshot().Length = 2)
        Cmd(Function(m) m.PNT, "Reception complete.")
        StandIn.ToComWindow()
        Ui.Run(Sub()
                   Assert.False(Ui.Forms.COM設定.SerialPort1.IsOpen)
                   Assert.False(Ui.Forms.Main_Form.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SilentControllerTimesOut()
        StandIn.Connect(84, 0)
        Idle()
        ' SIGSTOP freezes the controller process, so no reply ever arrives.
        Process.Start("kill", "-STOP " & StandIn.Pid).WaitForExit()
        Try
            ' A command is dropped after its question when the version check gets no answer.
            Ui.Clear()
            Ui.Post(Sub() Ui.Forms.Main_Form.PNT.PerformClick())
            Ui.WaitMessage("Do you want to receive point data?")
            Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
            ' The question is the only message. The command is dropped without a further box.
            Assert.Equal(1, Ui.Snapshot().Length)
            ' Connecting offers the controller choice again.
            StandIn.ToComWindow()
            Ui.Run(Sub()
                       Ui.Forms.COM設定.COM_BOX.SelectedItem = "COM1"
                       Ui.Forms.COM設定.COM_SET.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() Ui.Forms.SelectForm_SelectController.GroupBox1.Visible And Ui.Forms.SelectForm_SelectController.TYPE_SET.Visible)
        Finally
            ' SIGCONT runs even when an assertion fails, so the controller is never left frozen
            ' for later tests.
            Process.Start("kill", "-CONT " & StandIn.Pid).WaitForExit()
        End Try
        ' With the controller answering again, choosing hand 84 with point type completes the
        ' connection, and point reception must then work.
        Ui.Run(Sub()
                   Pick(Ui.Forms.SelectForm_SelectController, 84)
                   Ui.Forms.SelectForm_SelectController.PointCheckButton.Checked = True
                   Ui.Forms.SelectForm_SelectController.TYPE_SET.PerformClick()
               End Sub)
        Cmd(Function(m) m.PNT, "Reception complete.")
    End Sub
End Class
