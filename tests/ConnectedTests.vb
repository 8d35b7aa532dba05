''' <summary>
''' Data jobs against the controller stand-in on a pseudo-terminal.
''' </summary>
<Collection("ui")>
Public Class ConnectedTests

    <Fact>
    Public Sub ConnectOpensMainWindowOnControllersModelAndType()
        StandIn.Connect(87, 1)
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   Assert.Equal(87, Int(Val(m.PRM0_Text.Text)))
                   Assert.True(m.DataGrid_HandZON.Visible Or m.ZON_hyouji.Visible)
               End Sub)
    End Sub
End Class
