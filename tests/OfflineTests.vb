''' <summary>
''' Jobs that work without a controller: start "Not connected", choose a model, edit, files,
''' calculation.
''' </summary>
<Collection("ui")>
Public Class OfflineTests

    ''' <summary>Starts the program as it starts itself and chooses Not connected, then model.</summary>
    Friend Shared Sub StartOffline(ByVal model As String, ByVal point As Boolean)
        Ui.Run(Sub()
                   Dim com = Ui.Forms.COM設定
                   com.Show()
                   com.COM_BOX.Text = "Not connected"
                   com.COM_SET.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Ui.Forms.SelectForm_SelectController.Visible)
        Ui.Run(Sub()
                   Dim sel = Ui.Forms.SelectForm_SelectController
                   sel.SelectForm.Text = model
                   sel.PointCheckButton.Checked = point
                   sel.PalseCheckButton.Checked = Not point
                   sel.TYPE_SET.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Ui.Forms.Main_Form.Visible)
    End Sub

    <Fact>
    Public Sub NotConnectedStartShowsMainWindowWithModelGrids()
        StartOffline("85:EWHA24A", True)
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   Assert.Equal("85:EWHA24A", m.PRM0_Text.Text)
                   Assert.True(m.DataGrid_HandPNT.Visible)
                   Assert.Equal(7, m.DataGrid_HandPNT.ColumnCount)
                   Assert.Equal(64, m.DataGrid_HandPNT.RowCount)
                   Assert.Equal("85", CStr(m.DataGrid_HandPointPRM.Item(1, 0).Value))
               End Sub)
        Assert.Empty(Ui.Snapshot())
    End Sub
End Class
