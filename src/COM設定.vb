' Lets the user pick a serial port before the main program runs, either opening it for live
' communication or starting without the central unit. On load the form resets shared data in データ,
' builds the parameter grid, then probes COM1 to COM100 and lists each port that opens, plus a
' "Not connected" entry. The selection is copied into com_p, and the set button either opens
' SerialPort1 or runs Main_Form.First_syori, then hands over to SelectForm_SelectController with
' the timers switched to match. A Ctrl+Shift key press on the button latches the special version.
Imports System.IO.Ports

'--------------------------------------------------------------------
'
' COM設定
'
'--------------------------------------------------------------------
Partial Public Class COM設定
    ''' <summary>
    ''' Port name chosen in COM_BOX; only SelectedIndexChanged writes it, and the connected branch
    ''' of the set button opens this name.
    ''' </summary>
    Dim com_p As String
    ''' <summary>
    ''' Latch for the Ctrl+Shift special-version key press; Timer1 resets it on each tick while
    ''' Special_Version is False.
    ''' </summary>
    Dim ura_1 As Boolean
    '--------------------------------------------------------------------
    '
    ' COM port button click event
    '
    '--------------------------------------------------------------------
    Private Sub COM_SET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COM_SET.Click
        ' Any runtime error below, chiefly SerialPort1.Open failing on a busy or missing port,
        ' jumps to error_1 and shows a message.
        On Error GoTo error_1
        ' グローバル変数の初期化
        データ.ChangeData = False
        データ.DifferentCheck = False
        データ.PointPulseCheck = False
        データ.PRM0TextChanged = False
        ' フォーム２非表示
        SelectForm_SelectController.GroupBox1.Visible = False
        SelectForm_SelectController.GroupBox2.Visible = False
        SelectForm_SelectController.GroupBox3.Visible = False
        SelectForm_SelectController.TransmitLabel.Visible = False
        SelectForm_SelectController.TYPE_SET.Visible = False

        データ.DifferentInitStetas = 0
        ' Stopping Timer1 freezes ura_1, so the key-press choice can no longer be reset after the
        ' button is pressed.
        Timer1.Enabled = False
        ' Cleared again at the end on both the normal and the error path.
        SelectForm_SelectController.TopMost = True
        ' 特殊バージョンを選択したとき
        If データ.Special_Version = True Then
            Main_Form.連続運転ToolStripMenuItem.Visible = True
        Else
            Main_Form.連続運転ToolStripMenuItem.Visible = False
        End If

        ' comポートが設定されていない場合は中央装置無しのプログラムに繋ぐ
        If COM_BOX.Text = "Not connected" Then
            Main_Form.COM_Hyouji.Text = "Not connected"
            Main_Form.PRM0_Text.Tag = "no_check"
            ' The local time as a string with its last three characters dropped; e.g. a value
            ' ending in 12:34:56 is shown ending in 12:34.
            Dim clock_ As String = My.Computer.Clock.LocalTime
            Main_Form.Clock_Hyouji.Text = Mid(clock_, 1, Len(clock_) - 3)
            ' Main_Formの設定
            Main_Form.First_syori()

            Main_Form.STOP_C.Enabled = False
            Main_Form.ZONE_STOP.Enabled = False
            Me.Hide()

            データ.InitControl = False
            ' Without a device the selection form opens with all groups shown and hand mode
            ' preselected, Timer3 (current value read) off and Timer5 (input check) on; the
            ' connected branch does the opposite.
            SelectForm_SelectController.GroupBox1.Visible = True
            SelectForm_SelectController.GroupBox2.Visible = True
            SelectForm_SelectController.GroupBox3.Visible = True
            SelectForm_SelectController.HandRadioButton.Checked = True
            SelectForm_SelectController.TYPE_SET.Visible = True
            SelectForm_SelectController.Show()
            ' 現在値取得が無効
            Main_Form.Timer3.Enabled = False
            ' 入力項目チェックを有効にする
            Main_Form.Timer5.Enabled = True
        Else
            ' COM port名の設定
            With SerialPort1
                .PortName = com_p
                .Open()
            End With
            データ.InitControl = True
            Main_Form.PRM0_Text.Tag = "no_check"
            Main_Form.COM_Hyouji.Text = com_p
            Main_Form.STOP_C.Enabled = True
            Main_Form.ZONE_STOP.Enabled = True
            Me.Hide()
            SelectForm_SelectController.TransmitLabel.Visible = True
            SelectForm_SelectController.Show()
            ' 現在値取得が有効
            Main_Form.Timer3.Enabled = True
            ' 入力項目チェックを無効にする
            Main_Form.Timer5.Enabled = False
        End If
        ' COM port設定ボタンの有効
        Main_Form.COM_SETTEI.Enabled = True

        ' Processes pending window messages so the shown forms draw before TopMost is dropped.
        My.Application.DoEvents()
        SelectForm_SelectController.TopMost = False
        Exit Sub
error_1:
        SelectForm_SelectController.TopMost = False
        MsgBox("Can not communicate.", vbCritical + vbOKOnly, "COM port")
    End Sub
    '--------------------------------------------------------------------
    '
    ' COM port form Load event
    '
    '--------------------------------------------------------------------
    Private Sub COM_Settei_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' 立ち上げたとき
        データ.SoftLaunchFirst = True
        ura_1 = False
        ' 「ツール」メニューの「連続運転」のチェック
        データ.Special_Version = False
        ' 送信配列の初期化
        For i = 0 To データ.SendDataNumber - 1
            データ.SendData(i) = 0
        Next i
        ' 受信配列の初期化
        For i = 0 To データ.RendDataNumber - 1
            データ.RendData(i) = 0
        Next i
        ' 「パラメーターグループコントロール」グループコントロールの作成
        立ち上げ.Grid_Make()

        ' Grid_Make must run first; the texts for items 84 and 64 are then filled for the step/dir
        ' type and again for A/B, leaving PulseType False.
        Dim error_text As Exception
        ' パルス信号入力タイプ"step/dir"設定
        データ.PulseType = True
        グリッド変更.Parameter_Grid_Moji_Input(84, True)
        グリッド変更.Parameter_Grid_Moji_Input(64, True)
        ' パルス信号入力タイプ"A/B"設定
        データ.PulseType = False
        グリッド変更.Parameter_Grid_Moji_Input(84, True)
        グリッド変更.Parameter_Grid_Moji_Input(64, True)

        ' A port is listed only if it opens and closes without an exception; missing or busy ports
        ' throw and are skipped. The first port found becomes the default text.
        For i = 1 To 100
            Try
                SerialPort1.PortName = "COM" & CStr(i)
                SerialPort1.Open()
                SerialPort1.Close()
                COM_BOX.Items.Add("COM" & CStr(i))
                If COM_BOX.Text = "" Then
                    COM_BOX.Text = "COM" & CStr(i)
                End If
                My.Application.DoEvents()
            Catch ex As Exception
                error_text = ex
            End Try
        Next
        ' Offered last, and the default when no port opened, so the program can start without the
        ' central unit.
        COM_BOX.Items.Add("Not connected")
        If COM_BOX.Text = "" Then
            COM_BOX.Text = "Not connected"
        End If
        Timer1.Enabled = True
        Main_Form.ClockSet()
    End Sub
    '--------------------------------------------------------------------
    '
    ' Com portを再度探す
    '
    '--------------------------------------------------------------------
    Public Sub COM_Settei_Again()
        Dim i As Integer
        Dim error_text As Exception
        ' Same probe as on load, without resetting data; found ports are added to the existing
        ' list.
        For i = 1 To 100
            Try
                SerialPort1.PortName = "COM" & CStr(i)
                SerialPort1.Open()
                SerialPort1.Close()
                COM_BOX.Items.Add("COM" & CStr(i))
                If COM_BOX.Text = "" Then
                    COM_BOX.Text = "COM" & CStr(i)
                End If
                My.Application.DoEvents()
            Catch ex As Exception
                error_text = ex
            End Try
        Next
        COM_BOX.Items.Add("Not connected")
        If COM_BOX.Text = "" Then
            COM_BOX.Text = "Not connected"
        End If
        Timer1.Enabled = True
    End Sub
    '--------------------------------------------------------------------
    '
    ' COM port SelectedIndexChanged
    '
    '--------------------------------------------------------------------
    Private Sub COM_BOX_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COM_BOX.SelectedIndexChanged
        com_p = COM_BOX.Text
    End Sub
    '--------------------------------------------------------------------
    '
    ' COM portのボタンのキー入力
    '
    '--------------------------------------------------------------------
    Private Sub COM_SET_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles COM_SET.KeyDown

        ' Ctrl and Shift held together sets the latch, which takes effect in this same key press.
        If e.Control And e.Shift Then
            ura_1 = True
        End If
        ' While latched, every key selects the special version and turns the form salmon;
        ' unlatched, Enter leaves the state as is and any other key clears the special version and
        ' restores light blue.
        If ura_1 = True Then
            ' 特殊バージョンを選択
            データ.Special_Version = True
            My.Application.DoEvents()
            Me.BackColor = Color.Salmon
            GroupBox1.BackColor = Color.Salmon
        Else
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If
            ' 特殊バージョンを選択
            データ.Special_Version = False
            My.Application.DoEvents()
            Me.BackColor = Color.LightBlue
            GroupBox1.BackColor = Color.LightBlue
        End If
    End Sub
    '--------------------------------------------------------------------
    '
    ' 「ツール」メニューの「連続運転」の状態変更のタイマー
    '
    '--------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Once the special version is on the latch is kept; otherwise it is cleared each tick, so
        ' Ctrl+Shift must be pressed again.
        If データ.Special_Version = True Then
            Exit Sub
        End If
        ura_1 = False
        My.Application.DoEvents()
    End Sub

End Class
