''' <summary>
''' Asks how to respond to a model difference, then hides itself and records the answer in
''' DifferentTypeStetas: 1 for the change button, 2 for the start button or closing the window, 3
''' for the stay button. The change and stay buttons also set Main_Form.TopMost before hiding, while
''' the start button and closing do not.
''' </summary>
Public Class Question_Change_or_Start_Form

    '現在のサポートソフトのモデルに変更ボタンが押された時の処理です。
    Private Sub ChangeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeButton.Click

        '前面表示にする
        Main_Form.TopMost = True

        '画面を非表示にします。
        Me.Hide()

        '違うモデル用のステータスを１に設定する
        DifferentTypeStetas = 1

    End Sub

    '画面を切り替えるボタンが押された時の処理です。
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        '画面を非表示にします。
        Me.Hide()

        '違うモデル用のステータスを２に設定する
        DifferentTypeStetas = 2
    End Sub

    ''現在のサポートソフトのモデルを継続する[StayButton]が押されたときの処理です。
    Private Sub StayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StayButton.Click

        '前面表示にする
        Main_Form.TopMost = True

        '画面を非表示にします。
        Me.Hide()

        '切り替えがないステータスを３に設定する
        DifferentTypeStetas = 3
    End Sub

    ''×ボタンを押されたとき
    Private Sub Question_Change_or_Start_Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps this form instance alive so it can be shown again later, and
        ' closing with the X gives the same status, 2, as the start button.
        e.Cancel = True

        '画面を非表示にします。
        Me.Hide()

        '違うモデル用のステータスを２に設定する
        DifferentTypeStetas = 2
    End Sub
End Class
