''' <summary>
''' Data jobs against the controller stand-in on a pseudo-terminal.
''' </summary>
<Collection("ui")>
Public Class ConnectedTests

    Private Shared ReadOnly Command As Reflection.FieldInfo = GetType(EVVIZO.Main_Form).GetField("Button_Command", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>
    ''' Clicks a main window command once the command loop rests between monitor polls (a poll
    ''' racing a model menu compares the new model with the controller's), answers the boxes with
    ''' answers and waits for a message containing done.
    ''' </summary>
    Private Shared Function Cmd(ByVal item As Func(Of EVVIZO.Main_Form, ToolStripItem), ByVal done As String, ParamArray answers() As String) As String()
        Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
        Ui.Run(Sub() Ui.Forms.Main_Form.Timer2.Enabled = False)
        Ui.WaitFor(Function() CInt(Command.GetValue(Ui.Forms.Main_Form)) = 56)
        Ui.Clear()
        Ui.Answer(answers)
        Ui.Post(Sub() item(Ui.Forms.Main_Form).PerformClick())
        Ui.WaitMessage(done)
        Ui.WaitFor(Function() Ui.Forms.Main_Form.R_ERR.Enabled)
        Return Ui.Snapshot()
    End Function

    Private Shared Sub Cells(ByVal g As DataGridView, ByVal row As Integer, ParamArray values() As String)
        For i = 0 To values.Length - 1
            g.Item(i + 1, row).Value = values(i)
        Next
    End Sub

    Private Shared Function Row(ByVal g As DataGridView, ByVal r As Integer, ByVal n As Integer) As String
        Return String.Join(",", Enumerable.Range(1, n).Select(Function(c) CStr(g.Item(c, r).Value)))
    End Function

    <Fact>
    Public Sub ConnectOpensMainWindowOnControllersModelAndType()
        StandIn.Connect(87, 1)
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   Assert.Equal(87, Int(Val(m.PRM0_Text.Text)))
                   Assert.True(m.DataGrid_HandZON.Visible Or m.ZON_hyouji.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub PointsSendReceiveVerify()
        StandIn.Connect(84, 0)
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandPNT
                   Cells(g, 0, "A", "5.00", "50", "")
                   Cells(g, 1, "C", "", "30", "20")
                   Cells(g, 2, "U", "-5.50", "40", "30")
               End Sub)
        Cmd(Function(m) m.W_PNT, "Sending complete.")
        Ui.Run(Sub()
                   For r = 0 To 2
                       Cells(Ui.Forms.Main_Form.DataGrid_HandPNT, r, "", "", "", "")
                   Next
               End Sub)
        Cmd(Function(m) m.PNT, "Reception complete.")
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandPNT
                   Assert.Equal("A,5.00,50,", Row(g, 0, 4))
                   Assert.Equal("C,,30,20", Row(g, 1, 4))
                   Assert.Equal("U,-5.50,40,30", Row(g, 2, 4))
               End Sub)
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
        Ui.Run(Sub() Ui.Forms.Main_Form.DataGrid_HandPNT.Item(3, 1).Value = "31")
        Dim msgs = Cmd(Function(m) m.VERIFICATION, "Match is NG")
        Assert.Contains(msgs, Function(t) t.Contains("Point data No.1 is incorrect"))
        Ui.Run(Sub() Cells(Ui.Forms.Main_Form.DataGrid_HandPNT, 3, "A", "10.00", "50", ""))
        Cmd(Function(m) m.W_PNT, "There is an error in the No.3 point data")
        Cmd(Function(m) m.VERIFICATION, "Match is NG")
    End Sub

    <Fact>
    Public Sub ParametersSendReceiveVerify()
        StandIn.Connect(85, 0)
        Ui.Run(Sub()
                   Dim g = Ui.Forms.Main_Form.DataGrid_HandPointPRM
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
        Dim msgs = Cmd(Function(m) m.VERIFICATION, "Match is NG")
        Assert.Contains(msgs, Function(t) t.Contains("Parameter data No.5 is incorrect"))
    End Sub

    <Fact>
    Public Sub ZonesSendReceiveVerify()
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
                   Assert.Equal("1.00,2.50", Row(g, 0, 2))
                   Assert.Equal(",", Row(g, 1, 2))
                   Assert.Equal("-3.00,4.25", Row(g, 2, 2))
               End Sub)
        Cmd(Function(m) m.VERIFICATION, "Match is OK.")
        Ui.Run(Sub() Ui.Forms.Main_Form.DataGrid_HandZON.Item(2, 2).Value = "4.00")
        Dim msgs = Cmd(Function(m) m.VERIFICATION, "Match is NG")
        Assert.Contains(msgs, Function(t) t.Contains("Zone data No.2 is incorrect"))
    End Sub

    <Fact>
    Public Sub VersionErrorHistoryAndInits()
        StandIn.Connect(84, 0)
        Dim msgs = Cmd(Function(m) m.Ver, "Controller version")
        Assert.Contains(msgs, Function(t) t.Contains("Ver.1.05"))
        Cmd(Function(m) m.R_ERR, "Reception complete.")
        Ui.Run(Sub() Assert.Contains("E0=00", Ui.Forms.Main_Form.Err_Rireki.Text))
        Cmd(Function(m) m.I_ERR, "Initialization complete.")
        Cmd(Function(m) m.I_ORG, "Initialization complete.")
        Cmd(Function(m) m.I_PNT, "Initialization complete.")
        Cmd(Function(m) m.I_PRM, "Initialization complete.")
        Cmd(Function(m) m.EWHA24AToolStripMenuItem, "Initialization complete.")
        Ui.Run(Sub() Assert.Equal(85, Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text))))
        Cmd(Function(m) m.EWM5H_20ToolStripMenuItem, "Initialization complete.")
        Ui.Run(Sub() Assert.Equal(32, Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text))))
        Ui.Run(Sub() Assert.Equal("2000", CStr(Ui.Forms.Main_Form.DataGrid_HandPointPRM.Item(1, 1).Value)))
        Cmd(Function(m) m.EWHRT20AToolStripMenuItem, "Initialization complete.")
        Ui.Run(Sub() Assert.Equal(64, Int(Val(Ui.Forms.Main_Form.PRM0_Text.Text))))
        Ui.Run(Sub() Assert.True(Ui.Forms.Main_Form.DataGrid_RotaryPointPRM.Visible))
    End Sub
End Class
