''' <summary>
''' Asks whether to initialise, switch models or keep the current model, then hides itself and
''' records the answer in DifferentInitStetas: 2 for initialise, 3 for switch, 4 for keep. Each
''' button also sets SoftLaunchFirst to False and makes InitButton visible again. The switch and
''' keep buttons also set Main_Form.TopMost. Closing the window gives status 1 instead.
''' </summary>
Public Class Question_Init_or_Change_Form


    '初期化ボタンが押されたときの処理です。
    Private Sub InitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitButton.Click

        'ソフト上はじめての通信ならfalseにする
        SoftLaunchFirst = False

        '画面を非表示にします。
        Me.Hide()

        '初期化ステータスを２に設定する
        DifferentInitStetas = 2

        'ウィンドウ対策
        InitButton.Visible = True
    End Sub
    '違うモデルに変更するボタンが押されたときの処理です。
    Private Sub DifferentButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DifferentButton.Click

        'ソフト上はじめての通信ならfalseにする
        SoftLaunchFirst = False

        '前面表示にする
        Main_Form.TopMost = True

        '画面を非表示にします。
        Me.Hide()

        '違うモデルの時変更するステータスを3に設定する
        DifferentInitStetas = 3

        'ウィンドウ対策
        InitButton.Visible = True
    End Sub

    ''現在のサポートソフトのモデルを継続する[StayButton]が押されたときの処理です。
    Private Sub StayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StayButton.Click

        'ソフト上はじめての通信ならfalseにする
        SoftLaunchFirst = False

        '前面表示にする
        Main_Form.TopMost = True

        '画面を非表示にします。
        Me.Hide()

        '違うモデルの時継続するステータスを4に設定する
        DifferentInitStetas = 4

        'ウィンドウ対策
        InitButton.Visible = True
    End Sub

    ''×ボタンを押されたとき
    Private Sub Question_Init_or_Change_Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close hides the form rather than disposing it, and status 1 marks that
        ' none of the three buttons was chosen; unlike the buttons, this path leaves
        ' SoftLaunchFirst and InitButton unchanged.
        e.Cancel = True

        '画面を非表示にします。
        Me.Hide()

        '違うモデルの時初期化してもいいステータスを1に設定する
        DifferentInitStetas = 1

    End Sub

End Class
