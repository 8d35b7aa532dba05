''' <summary>
''' Drives a teaching screen where the user picks direct teaching or teaching playback, and a target
''' position or a virtual origin, then shows only the labels and buttons for that choice. Button and
''' mouse events are passed to handlers on Main_Form, so this class mostly switches which controls
''' are visible and enabled. The intended order is: choose a mode, press MethodSelectButton, press a
''' start button, then set or cancel, and finally return. The choice is stored in データ.Teach_Sentaku,
''' and ReturnButton.Tag marks whether returning should first ask for confirmation.
''' </summary>
Public Class TeachingForm

    ''' <summary>
    ''' One handler serves both mode radio buttons, so any change of mode resets the form to the
    ''' explanation view and drops any half-finished setting controls.
    ''' </summary>
    Private Sub Teach_Input_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teach_Input.CheckedChanged, Direct_Input.CheckedChanged
        Explanation_VisibleOn()                     '説明を表示にする

    End Sub

    Private Sub MethodSelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MethodSelectButton.Click
        'ダイレクトティーチングまたはティーチングプレイバックで始める為の動作選択を行う。
        Explanation_Label.Visible = False           '説明は非表示にする
        ' The group is made visible before any branch runs, so it still appears when no branch
        ' below matches.
        TeachingFormTeachingGroup.Visible = True    'ティーチングやセットするフォームを表示

        ' Only the four mode and position combinations are handled. Teach_Sentaku is True for the
        ' target position and False for the virtual origin. If either radio pair has nothing
        ' checked, no branch runs and Teach_Sentaku keeps its old value.
        If Direct_Input.Checked = True And Mokuhyou.Checked = True Then
            '"ダイレクトティーチング"かつ"目標位置"が選択されている。
            MethodSelect_Direct_VisibleOn()         '選択された動作に合った表示に変更する 
            データ.Teach_Sentaku = True
        ElseIf Direct_Input.Checked = True And Kasou.Checked = True Then
            '"ダイレクトティーチング"かつ"仮想原点"が選択されている。
            MethodSelect_Direct_VisibleOn()         '選択された動作に合った表示に変更する 
            データ.Teach_Sentaku = False
        ElseIf Teach_Input.Checked = True And Mokuhyou.Checked = True Then
            '"ティーチングプレイバック"かつ"目標位置"が選択されている。
            MethodSelect_Teach_VisibleOn()
            データ.Teach_Sentaku = True
        ElseIf Teach_Input.Checked = True And Kasou.Checked = True Then
            '"ティーチングプレイバック"かつ"仮想原点"が選択されている。
            MethodSelect_Teach_VisibleOn()
            データ.Teach_Sentaku = False
        End If
    End Sub

    '＜＜＜動作実行ボタンを押した場合＞＞＞
    Private Sub Direct_StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Direct_StartButton.Click
        ' Returning is blocked while the motion runs. The VisibleOff methods and
        ' Explanation_VisibleOn are what turn ReturnButton back on.
        ReturnButton.Enabled = False                'ボタン操作を無効にする
        ' The sender passed on is this form's button, not a control on Main_Form.
        Main_Form.Direct_Input_Click(sender, e)     'メインの"ダイレクトティーチング"イベント動作を実行。
    End Sub
    Private Sub Teach_StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teach_StartButton.Click
        ReturnButton.Enabled = False                'ボタン操作を無効にする
        Main_Form.Teach_Input_Click(sender, e)      'メインの"ティーチングプレイバック"イベント動作を実行。
    End Sub

    '＜＜＜設定ボタンを押した場合＞＞＞
    Private Sub Teach_DatSetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teach_DatSetButton.Click, Direct_DatSetButton.Click
        ' Both set buttons share this handler, so Main_Form.Teach_Set_Click cannot tell the two
        ' modes apart except through sender or its own state.
        Main_Form.Teach_Set_Click(sender, e)        'メインの"ティーチング設定"イベント動作を実行。
    End Sub

    '＜＜＜キャンセルボタンを押した場合＞＞＞
    Private Sub Teach_CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teach_CancelButton.Click, Direct_CancelButton.Click
        ' Both cancel buttons share this handler, just as the set buttons do.
        Main_Form.Teach_Cancel_Click(sender, e)     'メインの"キャンセル"イベント動作を実行。
    End Sub

    '＜＜＜説明を表示にする＞＞＞
    Public Sub Explanation_VisibleOn()
        'ダイレクトティーチングとティーチングの説明
        Direct_Label1.Visible = False
        ' Explanation_VisibleOn is the full reset: it hides every control for either mode,
        ' whatever state the form was in.
        Direct_Label2.Visible = False
        Direct_Label3.Visible = False
        Direct_Label4.Visible = False

        Teach_Label1.Visible = False
        Teach_Label2.Visible = False
        Teach_Label3.Visible = False
        Teach_Label4.Visible = False
        Teach_Label5.Visible = False
        Teach_Label6.Visible = False

        Direct_StartButton.Visible = False
        Direct_DatSetButton.Visible = False
        Direct_CancelButton.Visible = False

        Teach_StartButton.Visible = False
        Teach_DatSetButton.Visible = False
        Teach_CancelButton.Visible = False

        TeachingForm_TextBox.Visible = False
        TeachingForm_LabelDeg.Visible = False
        TeachingForm_LabelMm.Visible = False
        Kai.Visible = False
        Hei.Visible = False

        ' The Enabled flags are restored here because Direct_VisibleOn and Teach_VisibleOn turn
        ' them off.
        Direct_StartButton.Enabled = True   '動作実行ボタンは押せる
        Teach_StartButton.Enabled = True    '動作実行ボタンは押せる
        TeachMethodGroup.Enabled = True     'ティーチング項目選択は可
        MethodSelectButton.Enabled = True   '動作選択ボタンは押せる

        Explanation_Label.Visible = True    '説明を表示にする
        ReturnButton.Enabled = True         '戻るボタン押せる
    End Sub

    '＜＜＜動作実行後に設定する方法を表示にする＞＞＞
    Public Sub Direct_VisibleOn()
        Direct_StartButton.Enabled = False '動作実行ボタンは押せない

        Direct_Label3.Visible = True        '説明を表示にする
        Direct_Label4.Visible = True

        Direct_DatSetButton.Visible = True  '設定ボタン表示にする
        Direct_CancelButton.Visible = True  'キャンセルボタン表示にする
        TeachingForm_TextBox.Visible = True 'テキストボックスを表示にする

        ' Only one of the two unit labels is turned on here. Both are hidden by Direct_VisibleOff
        ' and Explanation_VisibleOn.
        Dim f_prm As Integer = データ.INIT_PRM_Menu

        ' The range is inclusive, so 50 and 66 show the degree label, while 49 or 67 fall to the
        ' mm label.
        If f_prm >= 50 And f_prm <= 66 Then
            TeachingForm_LabelDeg.Visible = True
        Else
            TeachingForm_LabelMm.Visible = True 'テキストボックスの単位を表示にする
        End If

        ' The mode radio buttons are locked because a change would call Explanation_VisibleOn and
        ' hide the setting controls in the middle of a setting.
        TeachMethodGroup.Enabled = False    'ティーチング項目選択は不可
        ReturnButton.Enabled = False        '戻るボタン押せない

    End Sub

    '＜＜＜動作実行後に設定する方法を非表示にする＞＞＞
    Public Sub Direct_VisibleOff()
        ' This undoes Direct_VisibleOn only. Direct_Label1, Direct_Label2 and the start button's
        ' visibility stay as MethodSelect_Direct_VisibleOn left them.
        Direct_StartButton.Enabled = True '動作実行ボタンは押せる

        Direct_Label3.Visible = False        '説明を非表示にする
        Direct_Label4.Visible = False

        Direct_DatSetButton.Visible = False  '設定ボタン非表示にする
        Direct_CancelButton.Visible = False  'キャンセルボタン非表示にする
        TeachingForm_TextBox.Visible = False 'テキストボックスを非表示にする
        TeachingForm_LabelDeg.Visible = False   'テキストボックスの単位を非表示にする
        TeachingForm_LabelMm.Visible = False    'テキストボックスの単位を非表示にする

        TeachMethodGroup.Enabled = True     'ティーチング項目選択は可 
        ReturnButton.Enabled = True         '戻るボタン押せる
    End Sub

    '＜＜＜動作選択した方法を表示にする  ダイレクトティーチング用＞＞＞
    Public Sub MethodSelect_Direct_VisibleOn()
        ' Only the first two direct labels appear at selection. Labels 3 and 4 are added by
        ' Direct_VisibleOn after the start.
        Direct_Label1.Visible = True         'ダイレクトティーチングの説明を表示にする
        Direct_Label2.Visible = True

        Direct_StartButton.Visible = True '動作実行ボタン表示にする

        Teach_Label1.Visible = False        'ティーチングの説明を非表示にする
        Teach_Label2.Visible = False
        Teach_Label3.Visible = False
        Teach_Label4.Visible = False
        Teach_Label5.Visible = False
        Teach_Label6.Visible = False

        Teach_StartButton.Visible = False '動作実行ボタンは非表示にする
    End Sub

    '＜＜＜動作選択した方法を表示にする  ティーチング用＞＞＞
    Public Sub MethodSelect_Teach_VisibleOn()
        ' Playback shows labels 1 to 3 at selection, and Teach_VisibleOn adds 4 to 6 later. All
        ' four direct labels are hidden, so switching from direct mode leaves none behind.
        Teach_Label1.Visible = True         'ティーチングの説明を表示にする
        Teach_Label2.Visible = True
        Teach_Label3.Visible = True
        Teach_StartButton.Visible = True '動作実行ボタン表示にする

        Direct_Label1.Visible = False      'ダイレクトティーチングの説明を非表示にする
        Direct_Label2.Visible = False
        Direct_Label3.Visible = False
        Direct_Label4.Visible = False
        Direct_StartButton.Visible = False '動作実行ボタンは非表示にする
    End Sub

    '＜＜＜動作実行後にティーチング設定に必要なものを表示にする＞＞＞
    Public Sub Teach_VisibleOn()
        ' Unlike the direct path, this disables MethodSelectButton instead of TeachMethodGroup. It
        ' also shows the Kai and Hei jog buttons.
        Teach_StartButton.Enabled = False      '動作実行ボタンは押せない
        Teach_DatSetButton.Visible = True    '保存ボタン表示にする
        Teach_CancelButton.Visible = True  'キャンセルボタン表示にする
        TeachingForm_TextBox.Visible = True '距離を表示するテキストボックス表示にする

        Teach_Label4.Visible = True         'ティーチングの説明を表示にする
        Teach_Label5.Visible = True
        Teach_Label6.Visible = True

        Kai.Visible = True '開閉ボタンを表示にする
        Hei.Visible = True

        Dim f_prm As Integer = データ.INIT_PRM_Menu

        ' The unit label uses the same 50 to 66 degree rule as Direct_VisibleOn.
        If f_prm >= 50 And f_prm <= 66 Then
            TeachingForm_LabelDeg.Visible = True
        Else
            TeachingForm_LabelMm.Visible = True 'テキストボックスの単位を表示にする
        End If

        ' Pressing MethodSelectButton again now would swap the visible controls while the setting
        ' controls stay shown, so it is locked.
        MethodSelectButton.Enabled = False  '動作選択ボタンは押せない
        ReturnButton.Enabled = False        '戻るボタン押せない
    End Sub

    '＜＜＜動作実行後にティーチング設定に不必要なものを非表示にする＞＞＞
    Public Sub Teach_VisibleOff()
        ' This reverses every change Teach_VisibleOn makes, including both unit labels.
        Teach_StartButton.Enabled = True      '動作実行ボタンは押せる
        Teach_DatSetButton.Visible = False    '保存ボタン非表示にする
        Teach_CancelButton.Visible = False    'キャンセルボタン非表示にする
        TeachingForm_TextBox.Visible = False  '距離を表示するテキストボックス非表示にする
        Teach_Label4.Visible = False          'ティーチングの説明を非表示にする
        Teach_Label5.Visible = False
        Teach_Label6.Visible = False
        Kai.Visible = False                   '開閉ボタンを非表示
        Hei.Visible = False                   '開閉ボタンを非表示
        TeachingForm_LabelDeg.Visible = False   'テキストボックスの単位を非表示にする
        TeachingForm_LabelMm.Visible = False    'テキストボックスの単位を非表示にする
        MethodSelectButton.Enabled = True       '動作選択ボタンは押せる
        ReturnButton.Enabled = True             '戻るボタン押せる
    End Sub

    '＜＜＜開閉ボタンを離した・クリックを離した場合＞＞＞
    Private Sub Hei_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Hei.MouseUp     '閉じ方向
        ' Press and release are forwarded as separate events, so Main_Form sees when the button is
        ' held down and when it is let go.
        Main_Form.Hei_MouseUp(sender, e)    'メインの"閉じ方向ボタンを離した・クリックを離した"イベントを実行。
    End Sub
    Private Sub Hei_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Hei.MouseDown   '閉じ方向
        Main_Form.Hei_MouseDown(sender, e)  'メインの"閉じ方向ボタンを押した・クリックをした"イベントを実行。
    End Sub
    Private Sub Kai_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Kai.MouseUp     '開く方向
        Main_Form.Kai_MouseUp(sender, e)    'メインの"開く方向ボタンを離した・クリックを離した"イベントを実行。
    End Sub
    Private Sub Kai_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Kai.MouseDown         '開く方向
        Main_Form.Kai_MouseDown(sender, e)  'メインの"開く方向ボタンを押した・クリックをした"イベントを実行。 
    End Sub

    '＜＜＜戻るボタンを押した場合＞＞＞
    Private Sub ReturnButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnButton.Click
        ' The confirmation message appears only when Tag holds "OK". Other code sets that flag.
        If ReturnButton.Tag = "OK" Then         'フラグが立っていた場合。
            メッセージ.TeachingReturnMessage()  '確認メッセージを表示。
        End If
        ' The reset runs after the message whatever the user answers, because this code does not
        ' use the message's result.
        Explanation_VisibleOn()                 '説明を表示にする

        Teach_Input.Enabled = True              'ティーチング設定ボタンを押せるようにする
        Main_Form.Visible = True                'メイン操作画面を表示にする
        ' The flag is cleared so that a later return does not ask again unless the flag is set
        ' once more.
        ReturnButton.Tag = ""                   'フラグを折る
        P_Z_SELECT.Text = ""
        NO_SELECT.Text = ""
        ' Hide keeps the instance, so the next show starts from the reset state built above.
        Me.Hide()                               'フォームを隠す
    End Sub

    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopButton.Click
        ' The stop is forwarded first, and then the view is restored. Whenever Direct_Input is not
        ' checked, the playback controls are reset.
        Main_Form.STOP_C_Click(sender, e)
        If Direct_Input.Checked = True Then
            Direct_VisibleOff()
        Else
            Teach_VisibleOff()
        End If
    End Sub

    Private Sub TeachingForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps this form instance alive, so the window's close box hides it
        ' and it can be shown again later. The same cleanup as the Return button runs here, plus a
        ' cancel of the taught target. A shutdown or exit is not held up.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        ' Unlike the Return button, closing never shows the confirmation message; the flag is
        ' simply dropped.
        ReturnButton.Tag = ""            'フラグを折る
        Main_Form.Teach_Cancel_Click(sender, e)
        Explanation_VisibleOn()
        ' The steps from here on match ReturnButton_Click, so the two ways out leave the form in
        ' the same state.
        Teach_Input.Enabled = True              'ティーチング設定ボタンを押せるようにする
        Main_Form.Visible = True                'メイン操作画面を表示にする
        P_Z_SELECT.Text = ""
        NO_SELECT.Text = ""
        Me.Hide()
    End Sub
End Class
