''' <summary>
''' Acts as a secondary window that forwards each button click and key press to the matching handler
''' on Main_Form, so the size-detection logic and state stay there. Returning or closing only hides
''' this form and shows Main_Form again.
''' </summary>
Public Class SizeDetectForm
    Private Sub SIZE_Saidai_Iti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SIZE_Saidai_Iti.KeyPress
        Main_Form.suuji_KeyPress(sender, e, True, True)
    End Sub

    Private Sub SIZE_Saisyou_Iti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SIZE_Saisyou_Iti.KeyPress
        Main_Form.suuji_KeyPress(sender, e, True, True)
    End Sub

    Private Sub SIZE_Sokudo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SIZE_Sokudo.KeyPress
        ' The speed field passes False for both flags, while the two position fields pass True;
        ' suuji_KeyPress decides what each flag permits.
        Main_Form.suuji_KeyPress(sender, e, False, False)
    End Sub

    Private Sub SIZE_YuukouMukouButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SIZE_YuukouMukouButton.Click
        ' The checkbox state chooses which Main_Form handler runs, so one button both enables and
        ' disables.
        If SIZE_Yuukou.Checked Then
            Main_Form.SIZE_Yuukou_Click(sender, e)
        Else
            Main_Form.SIZE_Mukou_Click(sender, e)
        End If
    End Sub

    Private Sub SIZE_Saidai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SIZE_Saidai.Click
        Main_Form.SIZE_Saidai_Click(sender, e)
    End Sub

    Private Sub SIZE_Saisyou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SIZE_Saisyou.Click
        Main_Form.SIZE_Saisyou_Click(sender, e)
    End Sub

    Private Sub SIZE_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SIZE_Set.Click
        Main_Form.Size_Set_Click(sender, e)
    End Sub

    Private Sub ReturnButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnButton.Click
        Main_Form.Visible = True
        Me.Hide()
    End Sub

    Private Sub SizeDetectForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps the form open, so the title-bar close acts like ReturnButton.
        e.Cancel = True
        Main_Form.Visible = True
        Me.Hide()
    End Sub


End Class
