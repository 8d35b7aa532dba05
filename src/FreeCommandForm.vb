Public Class FreeCommandForm

    ''' <summary>
    ''' Next free index in データ.SendData, which is also the count of queued bytes; typed bytes go
    ''' here and backspace steps it back.
    ''' </summary>
    Private PutSendDataPosition As Integer                              'データ送信場所
    Private PutSetData As String                                        '表示文字格納場所
    ''' <summary>
    ''' Set by Enter, Ctrl+C, Ctrl+Z or a read button; while True the next tick sends instead of
    ''' reading, and a running read quits at its next check.
    ''' </summary>
    Private SendTiming As Boolean                                       '送信状態
    ''' <summary>
    ''' When a line feed makes Lines.Length exceed this, the log is rebuilt from its newest 24 text
    ''' lines.
    ''' </summary>
    Private DisplayLength As Integer = 25                               '表示制御　25行
    ''' <summary>
    ''' True routes received text to CommunucationText, False to PointParameterZoneReceiveText; a
    ''' read button clears it and any key press sets it again.
    ''' </summary>
    Private DisplayText As Boolean                                      '文字表示タイミング
    Private Const NormalTimerInterval As Integer = 50
    ''' <summary>
    ''' Used for one tick after a read button, giving the device half a second before reading
    ''' starts; command_jusin puts the 50 ms interval back.
    ''' </summary>
    Private Const ButtonTimerInterval As Integer = 500
    Private Sub FreeCommandForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FreeCommandLoad()
    End Sub

    ''' <summary>
    ''' Load fires only when the form is first shown, and closing merely hides it, so a later reset
    ''' has to come from calling this method directly.
    ''' </summary>
    Public Sub FreeCommandLoad()
        CommunucationText.Text = ""           'フォームを開いたときに、テキストをクリアする
        PointParameterZoneReceiveText.Text = ""
        PutSendDataPosition = 0             '送信オフセットクリア
        PutSetData = ""                     '入力文字クリア
        SendTiming = False                  '送信禁止
        DisplayText = True                  'データ受信中
        Timer1.Interval = NormalTimerInterval                     'Timer設定
        ' PulseType chooses whether the zone or the point read button is offered; the parameter
        ' read button is left as it is.
        If データ.PulseType = True Then     'ゾーン
            PointParameterZoneReceiveLabel.Text = "receive zone parameters"
            ZoneReceiveButton.Visible = True
            PointReceiveButton.Visible = False
        Else                                'ポイント
            PointParameterZoneReceiveLabel.Text = "receive point parameters"
            ZoneReceiveButton.Visible = False
            PointReceiveButton.Visible = True
        End If
        Dim muCnt01 As Integer              'ワーク
        ' A zeroed buffer matters because Enter writes CR LF right after the typed bytes, and
        ' stale bytes beyond them would otherwise be sent up to the next zero.
        For muCnt01 = 0 To データ.SendDataNumber - 1
            Application.DoEvents()
            データ.SendData(muCnt01) = 0
        Next muCnt01
        Timer1.Enabled = True
    End Sub
    Private Sub メニューToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles メニューToolStripMenuItem.Click
        ReturnSyori()
    End Sub
    Private Sub FreeCommandForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the form object and its state alive; ReturnSyori hides it so it can be
        ' shown again.
        e.Cancel = True
        ReturnSyori()
    End Sub
    ''' <summary>
    ''' Only brings the menus and read buttons in line with a port that is already open; it never
    ''' opens the port itself.
    ''' </summary>
    Public Sub OpenSyori()
        If COM設定.SerialPort1.IsOpen Then
            回線OFFToolStripMenuItem.Enabled = True
            回線ONToolStripMenuItem.Enabled = False
            EnableOn()
        End If
    End Sub

    Private Sub ReturnSyori()
        Main_Form.Show()
        '#########################################################
        'COM ポートの状態設定
        If Main_Form.COM_Hyouji.Text = "Not connected" And COM設定.SerialPort1.IsOpen = True Then
            ' Main_Form's label decides the state handed back: the port is closed or reopened so
            ' it agrees with what the main window shows.
            COM設定.SerialPort1.Close()
        ElseIf Main_Form.COM_Hyouji.Text <> "Not connected" And COM設定.SerialPort1.IsOpen = False Then
            COM設定.SerialPort1.Open()
        End If
        '#########################################################
        Main_Form.Timer3.Enabled = True     '元画面のタイマーセット
        ' With Timer1 stopped the hidden form no longer reads replies meant for the main window,
        ' while Main_Form's Timer3 is started again.
        Timer1.Enabled = False              'タイマーセット
        回線ONToolStripMenuItem.Enabled = True
        回線OFFToolStripMenuItem.Enabled = False
        FREE_Port_Stetas.Text = "connected"
        EnableOff()
        Me.Hide()
    End Sub

    Private Sub 回線ONToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 回線ONToolStripMenuItem.Click
        If COM設定.SerialPort1.IsOpen = False Then
            COM設定.SerialPort1.Open()          '回線ONに
            回線OFFToolStripMenuItem.Enabled = True
            回線ONToolStripMenuItem.Enabled = False
            EnableOn()
        End If
    End Sub

    Private Sub 回線OFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 回線OFFToolStripMenuItem.Click
        If COM設定.SerialPort1.IsOpen = True Then
            COM設定.SerialPort1.Close()         '回線OFFに
            回線ONToolStripMenuItem.Enabled = True
            回線OFFToolStripMenuItem.Enabled = False
            EnableOff()
        End If
    End Sub

    Private Sub 表示クリアToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表示クリアToolStripMenuItem.Click
        CommunucationText.Text = ""
        PointParameterZoneReceiveText.Text = ""
    End Sub

    Private Sub command_sousin()
        ' Turning the timer off first stops a tick from re-entering the send while DoEvents runs.
        Timer1.Enabled = False                  '送信中
        Dim muCnt01 As Integer              'ワーク
        For muCnt01 = 0 To データ.SendDataNumber - 1
            Application.DoEvents()
            If COM設定.SerialPort1.IsOpen = True Then
                Application.DoEvents()      'ほっとする　応答が無いときはここでロック
                ' The buffer is zero-terminated: sending stops at the first zero byte, so a NUL
                ' can never go out as data.
                If データ.SendData(muCnt01) = 0 Then
                    Exit For
                Else
                    Try
                        ' Bytes go out one at a time with DoEvents between them; a write timeout
                        ' drops only that byte and sending goes on with the next.
                        COM設定.SerialPort1.Write(データ.SendData, muCnt01, 1)
                        Application.DoEvents()
                    Catch ex As TimeoutException
                        Application.DoEvents()
                    End Try
                End If
            End If
        Next muCnt01
        ' Clearing the whole buffer means stale bytes from a longer earlier line can't follow a
        ' shorter later one.
        For muCnt01 = 0 To データ.SendDataNumber - 1
            Application.DoEvents()
            データ.SendData(muCnt01) = 0
        Next muCnt01
        PutSendDataPosition = 0             '送信キー入力オフセットクリア
        SendTiming = False
        ' Return may have hidden the form during the DoEvents above; the timer then stays off, or
        ' the hidden terminal would go on reading the main window's replies.
        Timer1.Enabled = Visible            '制御
    End Sub

    Private Sub command_jusin()
        Dim i As Integer                    'ワーク
        Dim rendNumber As Integer           '受信数
        Dim muCnt01 As Integer              'ワーク
        Dim LineCount As Integer            'ワーク
        Dim you As Integer                  'ワーク
        Dim DisplayArray() As String        '2012.09.04 変数宣言
        ' Any runtime error ends the read at LogicExit, which still re-arms the timer.
        On Error GoTo LogicExit
        Timer1.Enabled = False              'タイマーを止める
        Timer1.Interval = NormalTimerInterval
        ' Each pass reads only the count waiting at its start; bytes arriving meanwhile are taken
        ' by the next pass of the While.
        While COM設定.SerialPort1.BytesToRead <> 0
            If COM設定.SerialPort1.BytesToRead = 0 Then Exit While          'dammyであったときは戻る
            For muCnt01 = 0 To データ.RendDataNumber - 1    '受信データクリア
                データ.RendData(muCnt01) = 0
                Application.DoEvents()
                ' Leaving as soon as a key or button asks to send lets the next tick send; unread
                ' bytes stay in the port for a later tick.
                If SendTiming = True Then GoTo LogicExit                         '送信中だったら終わる
            Next muCnt01
            rendNumber = COM設定.SerialPort1.BytesToRead    'データ受信サイズゲット
            Application.DoEvents()
            If DisplayText = False Then
                For i = 0 To rendNumber - 1
                    If COM設定.SerialPort1.IsOpen = True Then
                        COM設定.SerialPort1.Read(データ.RendData, i, 1) '読み込み
                        Application.DoEvents()
                        PointParameterZoneReceiveText.Text = PointParameterZoneReceiveText.Text & Chr(データ.RendData(i))
                        If SendTiming = True Then GoTo LogicExit
                    End If
                Next i
            Else
                ' The For bound is evaluated once, so reusing rendNumber below as a line index
                ' doesn't shorten this loop.
                For i = 0 To rendNumber - 1
                    If COM設定.SerialPort1.IsOpen = True Then
                        COM設定.SerialPort1.Read(データ.RendData, i, 1) '読み込み
                        Application.DoEvents()
                        CommunucationText.Text = CommunucationText.Text & Chr(データ.RendData(i))
                        If SendTiming = True Then GoTo LogicExit
                    End If
                    If データ.RendData(i) = 10 Then
                        LineCount = CommunucationText.Lines.Length
                        If LineCount > DisplayLength Then
                            DisplayArray = CommunucationText.Lines '2012.09.04 窓からずれてしまうのを防ぐ
                            CommunucationText.Text = ""
                            For you = 0 To DisplayLength - 2
                                rendNumber = LineCount - DisplayLength + you
                                ' Lines entries normally carry no line break, so CR LF is added
                                ' back to any entry without a line feed.
                                If InStr(DisplayArray(rendNumber), vbLf) = 0 Then
                                    DisplayArray(rendNumber) = DisplayArray(rendNumber) & vbCrLf
                                End If
                                CommunucationText.Text = CommunucationText.Text & DisplayArray(rendNumber)
                            Next you
                        End If
                    End If
                Next i
                ' Scrolling only once the port is drained avoids moving the view for every chunk.
                If COM設定.SerialPort1.BytesToRead = 0 Then       '受信終了
                    CommunucationText.SelectionStart = CommunucationText.Text.Length
                    CommunucationText.Focus()
                    CommunucationText.ScrollToCaret()
                End If
            End If
        End While
LogicExit:                          '何もないときはタイマーを生かしてCancel
        Timer1.Enabled = Visible            '制御 (off when Return came during the read, as above)
    End Sub

    'Timer1
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim rendTiming As String
        FREE_COM_Hyouji.Text = COM設定.SerialPort1.PortName
        Application.DoEvents()                              '時間を見る為にシステムに制御を渡す
        If COM設定.SerialPort1.IsOpen = False Then
            FREE_Port_Stetas.Text = "cutoff"
        Else
            FREE_Port_Stetas.Text = "connected"
        End If
        rendTiming = My.Computer.Clock.LocalTime
        ' Keeps all but the last three characters of the time text, so "12:34:56" shows as
        ' "12:34".
        FREE_Clock_Hyouji.Text = Mid(rendTiming, 1, Len(rendTiming) - 3)
        Application.DoEvents()                              '時間を見る為にシステムに制御を渡す
        ' Exactly one of send or read runs per tick.
        If SendTiming = False Then
            command_jusin()                                 '受信コマンド処理
        Else
            command_sousin()                                '送信コマンド処理
            ' After a read button this gives one 500 ms wait before the first read of the reply;
            ' command_jusin restores 50 ms.
            If DisplayText = False Then
                Timer1.Interval = ButtonTimerInterval
            End If
        End If
    End Sub

    ' Mono's text box runs its own undo for Ctrl+Z before KeyPress, and that undo breaks on the
    ' rewritten log. Handled here, the key still reaches KeyPress, which sends ^Z.
    Private Sub CommunucationText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommunucationText.KeyDown
        If e.Control And e.KeyCode = Keys.Z Then e.Handled = True
    End Sub

    '2012.10.23 その場でコピーが取れないため、一応。
    Private Sub CommunucationText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CommunucationText.KeyPress
        ' The caret is moved to the end before the key is handled, so the view follows the newest
        ' text.
        CommunucationText.SelectionStart = CommunucationText.Text.Length
        CommunucationText.Focus()
        CommunucationText.ScrollToCaret()
        If COM設定.SerialPort1.IsOpen = False Then Exit Sub     '回線OFFだったら戻る
        Dim typeKey As Char
        DisplayText = True
        typeKey = e.KeyChar
        ' Ctrl+C discards any partly typed line and queues the single byte 3, sent alone at the
        ' next tick without CR LF; Ctrl+Z below works the same with 26.
        If typeKey = Chr(3) Then                 'キー無効のとき(ＣＴＲＬ＋ＣでIBM SUPPORTを実行制御
            Array.Clear(データ.SendData, 0, データ.SendData.Length)
            データ.SendData(0) = 3
            PutSendDataPosition = 1
            SendTiming = True
        ElseIf typeKey = Chr(8) Then            '戻しキー入力
            ' Backspace removes the last queued byte, but not a queued Ctrl+Z, which sits as 26 at
            ' index 0.
            If PutSendDataPosition > 0 And データ.SendData(0) <> 26 Then            'データがあったら
                データ.SendData(PutSendDataPosition - 1) = 0
                PutSendDataPosition = PutSendDataPosition - 1
            End If
        ElseIf typeKey = Chr(13) Then           '改行キー入力
            データ.SendData(PutSendDataPosition) = 13
            PutSendDataPosition = PutSendDataPosition + 1
            データ.SendData(PutSendDataPosition) = 10
            PutSendDataPosition = PutSendDataPosition + 1
            ' The limit on ordinary characters leaves two slots, so CR and LF land at most at
            ' SendDataNumber - 2 and SendDataNumber - 1.
            SendTiming = True                       '送信開始
        ElseIf typeKey = Chr(26) Then
            Array.Clear(データ.SendData, 0, データ.SendData.Length)
            データ.SendData(0) = 26
            PutSendDataPosition = 1
            SendTiming = True
        ElseIf PutSendDataPosition < データ.SendDataNumber - 2 Then    ' room is kept for CR LF; more is not sent
            データ.SendData(PutSendDataPosition) = Asc(e.KeyChar)        '送信データ格納
            ' Once the position reaches SendDataNumber - 2, further ordinary keys are not stored.
            PutSendDataPosition = PutSendDataPosition + 1           '送信オフセット
        End If
    End Sub

    Private Sub PointReceiveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PointReceiveButton.Click
        PointParameterZone("@READ PNT" & Chr(13) & Chr(10))
    End Sub

    Private Sub ParameterReceiveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParameterReceiveButton.Click
        PointParameterZone("@READ PRM" & Chr(13) & Chr(10))
    End Sub

    Private Sub ZoneReceiveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoneReceiveButton.Click
        PointParameterZone("@READ ZON" & Chr(13) & Chr(10))
    End Sub

    ''' <summary>
    ''' The command is sent at once with the timer off; SendTiming then makes the next tick call
    ''' command_sousin again, which finds byte 0 zero, sends nothing and clears SendTiming, while
    ''' DisplayText False sets the 500 ms wait and routes the reply to the parameter box.
    ''' </summary>
    Private Sub PointParameterZone(ByVal command As String)
        If COM設定.SerialPort1.IsOpen = False Then Exit Sub     '回線OFFだったら戻る
        Dim muCnt01 As Integer
        ' The command is copied from index 0. The byte after it must be zero, so a typed line not
        ' yet sent is cleared first.
        Array.Clear(データ.SendData, 0, データ.SendData.Length)
        For muCnt01 = 0 To Len(command) - 1
            データ.SendData(muCnt01) = Asc(Mid(command, muCnt01 + 1, 1))
        Next muCnt01
        ' The box starts with the command text, so the reply is appended after it.
        PointParameterZoneReceiveText.Text = command
        command_sousin()
        SendTiming = True
        DisplayText = False
    End Sub

    ''' <summary>
    ''' The read buttons are usable only while the port is open; EnableOff disables the same three.
    ''' </summary>
    Private Sub EnableOn()
        PointReceiveButton.Enabled = True
        ParameterReceiveButton.Enabled = True
        ZoneReceiveButton.Enabled = True
    End Sub

    Private Sub EnableOff()
        PointReceiveButton.Enabled = False
        ParameterReceiveButton.Enabled = False
        ZoneReceiveButton.Enabled = False
    End Sub
End Class
