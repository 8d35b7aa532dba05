''' <summary>
''' Continuous operation window of the special version (Tools menu). Closing it brings the main
''' window back, as FreeCommandForm does on return.
''' </summary>
Public Class 連続運転
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "continuous operation"
    End Sub

    Private Sub 連続運転_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is never disposed. It is hidden, so the same instance can be shown again.
        e.Cancel = True
        Main_Form.Show()
        Main_Form.Timer3.Enabled = True     '元画面のタイマーセット
        Me.Hide()
    End Sub
End Class
