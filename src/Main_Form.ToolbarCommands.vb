' Turns the main form's toolbar buttons and menu items into work for the device command loop. Most
' handlers only store an AllCommand value in the shared Button_Command, the same field Timer3_Tick
' sets before it runs M_LOOP_1. Timer3_Tick re-arms itself while the serial port stays open and
' the free command form is hidden. The new, open, save and print handlers first reset the grids
' and show the grid view that fits the selected model range and the checked display option, and
' only then call their set routine. Model menu items write データ.INIT_PRM_Menu before they queue
' their command, and the two calculation buttons check the typed values before passing them to a
' time calculation chosen from the model number in PRM0_Text.
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to 0 each time Timer3_Tick starts the command loop and when the COM settings form is
    ''' reopened while not connected.
    ''' </summary>
    Private Pnt_Grid As String
    ''' <summary>
    ''' Tells the print handling which page to draw on each PrintDocument1.Print call: 2 for a pulse
    ''' type, otherwise 0 and then 1 across two calls.
    ''' </summary>
    Private page As Integer

    ''' <summary>
    ''' Declared WithEvents so its print events can be handled by methods with Handles clauses.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument

    ''' <summary>チェック処理（マウスの離し検出）</summary>
    Private Function Mouse_Leave_Check() As Integer
        ' Control.MouseButtons reads the button state at the moment of the call, not from an
        ' event. So the result is 0 while the left button is held down, and 1 once it has been
        ' released or was never pressed.
        If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then '左クリックされていた
            Return 0
        End If
        Return 1
    End Function

    ''' <summary>
    ''' One-shot start step. It turns itself off, enables Timer2, and queues READ_FIRST, or NORMAL when
    ''' データ.InitControl is False, before running M_LOOP_1 once.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' The communication error and response flags are cleared, so a failure from the previous
        ' run does not carry into the new one.
        tuusin_error = False
        outou = False
        Pnt_Grid = 0
        Timer2.Enabled = True
        ' Timer3 is switched off before M_LOOP_1 runs, so it cannot tick again while the loop is
        ' running. The last line of this method is the only place here that turns it back on.
        Timer3.Enabled = False

        ' InitControl picks the first command of the run. Any button pressed later overwrites
        ' Button_Command with its own command.
        If データ.InitControl = True Then
            Button_Command = AllCommand.READ_FIRST
        Else
            Button_Command = AllCommand.NORMAL
        End If
        M_LOOP_1()
        ' The loop also ends after an error or a refused command. It is started again while the
        ' port stays open, unless the free command form has taken the port over.
        If COM設定.SerialPort1.IsOpen = True And FreeCommandForm.Visible = False Then Timer3.Enabled = True
    End Sub

    Private Sub New_Data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Data.Click, 新規作成ToolStripMenuItem.Click
        ' The grids are disabled and at once enabled again before a view is chosen.
        ' Data_Open_Click, Data_Save_Click and Data_Print_Click start with the same pair of calls.
        GRID_ALL_ENABLE(False)
        GRID_ALL_ENABLE(True)
        ' Rotary models (EWHRT1 to EWHRT60) use grid views 4 to 7 and all other models use 0 to 3,
        ' in the same order: point, parameter without pulse, parameter with pulse, zone. For
        ' example, EWHRT10 with PRM_hyouji checked and PulseType False gives view 5, while a hand
        ' model with the same settings gives view 1.
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(4)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(6)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(5)
                        Else
                            ' This is reached only when neither PNT_hyouji nor PRM_hyouji is
                            ' checked, because the two PRM tests above cover both PulseType
                            ' values. If ZON_hyouji is not checked either, no view call is made
                            ' and the current view stays.
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(7)
                            End If
                        End If
                    End If
                End If
            Case Else
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(0)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(2)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(1)
                        Else
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(3)
                            End If
                        End If
                    End If
                End If
        End Select

        ' New_Data_Set gets this handler's own sender and arguments, and only after the grid view
        ' is in place.
        Call New_Data_Set(sender, e)
    End Sub

    Private Sub Data_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data_Open.Click, 開くToolStripMenuItem.Click
        Dim myStream As System.IO.Stream = Nothing
        ' Same grid reset and view choice as New_Data_Click, done before Data_Open_Set runs.
        GRID_ALL_ENABLE(False)
        GRID_ALL_ENABLE(True)
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(4)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(6)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(5)
                        Else
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(7)
                            End If
                        End If
                    End If
                End If
            Case Else
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(0)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(2)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(1)
                        Else
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(3)
                            End If
                        End If
                    End If
                End If
        End Select
        Call Data_Open_Set(sender, e)
    End Sub

    Private Sub Data_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data_Save.Click, 保存ToolStripMenuItem.Click
        ' Same grid reset and view choice as New_Data_Click; Data_Save_Set runs only after the
        ' view is set.
        GRID_ALL_ENABLE(False)
        GRID_ALL_ENABLE(True)
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(4)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(6)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(5)
                        Else
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(7)
                            End If
                        End If
                    End If
                End If
            Case Else
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(0)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(2)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(1)
                        Else
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(3)
                            End If
                        End If
                    End If
                End If
        End Select

        Call Data_Save_Set(sender, e)
    End Sub

    Private Sub Data_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data_Print.Click, 印刷ToolStripMenuItem.Click
        ' The print dialog is shown first and its result is kept until after the grid reset. So
        ' cancelling still refreshes the grid view but prints nothing.
        Dim result As DialogResult = PrintDialog1.ShowDialog()
        GRID_ALL_ENABLE(False)
        GRID_ALL_ENABLE(True)
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(4)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(6)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(5)
                        Else
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(7)
                            End If
                        End If
                    End If
                End If
            Case Else
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(0)
                Else
                    If PRM_hyouji.Checked = True And データ.PulseType = True Then
                        GRID_ALL_VISIBLE(2)
                    Else
                        If PRM_hyouji.Checked = True And データ.PulseType = False Then
                            GRID_ALL_VISIBLE(1)
                        Else
                            If ZON_hyouji.Checked = True Then
                                GRID_ALL_VISIBLE(3)
                            End If
                        End If
                    End If
                End If
        End Select
        page = 0
        If result = DialogResult.OK Then
            ' page is read by the print handling during each Print call, so it has to be set
            ' before each call. With PulseType True one job is printed with page 2. Otherwise two
            ' jobs are printed, with page 0 and then page 1.
            If データ.PulseType = True Then
                page = 2
                PrintDocument1.Print()
            Else
                page = 0
                PrintDocument1.Print()
                page = 1
                PrintDocument1.Print()
            End If
        End If
    End Sub

    Private Sub COM_SETTEI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COM_SETTEI.Click, COMポート変更ToolStripMenuItem.Click
        データ.SoftLaunchFirst = False

        ' Cancel in the message box leaves soutai at its default 0, so Cancel ends the handler the
        ' same way a 0 from Data_Save_Function does.
        Dim soutai As Integer '戻り値
        GRID_ALL_ENABLE(False)
        GRID_ALL_ENABLE(True)

        Select Case MsgBox("Do you want to save the data?", MsgBoxStyle.YesNoCancel, "COM settings")
            Case MsgBoxResult.Yes
                soutai = Data_Save_Function(sender, e)
            Case MsgBoxResult.No
                soutai = 1
        End Select
        ' 0 stops without a message, 1 (a successful save or No) goes on to the COM change, and 2
        ' reports a file open error and stops.
        Select Case soutai
            Case 0
                Exit Sub
            Case 1
            Case 2 'ファイルオープンエラー
                MsgBox("A file may be open. Check the files.", MsgBoxStyle.Critical, "COM settings")
                Exit Sub
        End Select
        ' When not connected, the COM settings form is reset and shown and this form is hidden.
        ' When connected, COM_SET is queued instead.
        If COM_Hyouji.Text = "Not connected" Then
            ' While not connected, the response flag and Pnt_Grid are reset and the COM settings
            ' port box is emptied before COM_Settei_Again runs. Then that form is shown and this
            ' one hidden, and DoEvents lets the pending window changes be processed at once.
            outou = False
            Pnt_Grid = 0
            COM設定.COM_BOX.Text = ""
            COM設定.COM_BOX.Items.Clear()
            COM設定.COM_Settei_Again()
            COM設定.Show()
            Me.Hide()
            My.Application.DoEvents()
        Else
            ' While connected, the change is left to the command loop like the other toolbar
            ' commands, so nothing is shown here.
            Button_Command = AllCommand.COM_SET
        End If

    End Sub

    Private Sub I_PNT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles I_PNT.Click, 初期化ポイントToolStripMenuItem.Click
        ' Like the other one-line handlers below, it only queues a command; nothing is sent to the
        ' port from this method.
        Button_Command = AllCommand.INIT_PNT

    End Sub

    Private Sub I_PRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles I_PRM.Click
        ' Unlike the model menu items below, the shortcut button leaves データ.INIT_PRM_Menu as it is
        ' and queues INIT_PRM_ShortCut instead.
        Button_Command = AllCommand.INIT_PRM_ShortCut

    End Sub
    ''' <summary>
    ''' Each model menu item writes its model number to データ.INIT_PRM_Menu first and then queues
    ''' INIT_PRM_Menu, so the command sees the new model. That same value also decides rotary or
    ''' non-rotary grid views in the file handlers and in Mokuhyou_Click and Kasou_Click.
    ''' </summary>
    Private Sub EWHA12AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHA12AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Hand_ActNo.EWHA12A
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub EWHA24AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHA24AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Hand_ActNo.EWHA24A
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub EWHA36AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHA36AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Hand_ActNo.EWHA36A
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWHA6HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHA6HToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Hand_ActNo.EWHA6H
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub EWHA12HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHA12HToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Hand_ActNo.EWHA12H
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub EWHA24HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHA24HToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Hand_ActNo.EWHA24H
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub EWHA36HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHA36HToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Hand_ActNo.EWHA36H
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    ''' <summary>
    ''' Rotary items must stay within EWHRT1 to EWHRT60, because the grid and calculation code tests
    ''' that range, not single values.
    ''' </summary>
    Private Sub EWHRT1AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHRT1AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Rotary_ActNo.EWHRT1
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub EWHRT3AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHRT3AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Rotary_ActNo.EWHRT3
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWHRT5AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHRT5AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Rotary_ActNo.EWHRT5
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWHRT10AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHRT10AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Rotary_ActNo.EWHRT10
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWHRT20AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHRT20AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Rotary_ActNo.EWHRT20
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWHRT40AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHRT40AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Rotary_ActNo.EWHRT40
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWHRT60AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWHRT60AToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Rotary_ActNo.EWHRT60
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    ''' <summary>
    ''' Slider models; both calculation buttons treat the range EWM5SA20 to EWM5HA40 the same way as
    ''' the hand range and call HandSlider_CalculationTime.
    ''' </summary>
    Private Sub EWM5S_20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWM5S_20ToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Slider_ActNo.EWM5SA20
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWM5S_40ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWM5S_40ToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Slider_ActNo.EWM5SA40
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub
    Private Sub EWM5H_20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWM5H_20ToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Slider_ActNo.EWM5HA20
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub EWM5H_40ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EWM5H_40ToolStripMenuItem.Click
        データ.INIT_PRM_Menu = Slider_ActNo.EWM5HA40
        Button_Command = AllCommand.INIT_PRM_Menu
    End Sub

    Private Sub I_ZON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles I_ZON.Click, 初期化ゾーンToolStripMenuItem.Click
        Button_Command = AllCommand.INIT_ZON

    End Sub

    Private Sub I_ORG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles I_ORG.Click, 初期化原点ToolStripMenuItem.Click
        Button_Command = AllCommand.INIT_ORG

    End Sub

    Private Sub I_ERR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles I_ERR.Click, 初期化エラー履歴ToolStripMenuItem.Click
        Button_Command = AllCommand.INIT_ERR



    End Sub

    Private Sub W_PNT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W_PNT.Click, 送信ポイントToolStripMenuItem.Click
        Button_Command = AllCommand.WRITE_PNT

    End Sub

    Private Sub W_PRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W_PRM.Click, 送信パラメータToolStripMenuItem.Click
        Button_Command = AllCommand.WRITE_PRM

    End Sub

    Private Sub W_ZON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W_ZON.Click, 送信ゾーンToolStripMenuItem.Click
        Button_Command = AllCommand.WRITE_ZON

    End Sub

    Private Sub PNT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PNT.Click, 受信ポイントToolStripMenuItem.Click
        Button_Command = AllCommand.READ_PNT

    End Sub

    Private Sub PRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PRM.Click, 受信パラメータToolStripMenuItem.Click
        Button_Command = AllCommand.READ_PRM

    End Sub

    Private Sub ZON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZON.Click, 受信ゾーンToolStripMenuItem.Click
        Button_Command = AllCommand.READ_ZON

    End Sub

    Private Sub R_ERR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_ERR.Click, エラー履歴表示ToolStripMenuItem.Click, R_ERR_Button.Click
        Button_Command = AllCommand.READ_ERR

    End Sub

    Private Sub VERIFICATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VERIFICATION.Click, 照合ToolStripMenuItem.Click
        Button_Command = AllCommand.VERIFICATION

    End Sub

    Private Sub CH_TYPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CH_TYPE.Click, 機種切替ToolStripMenuItem.Click
        データ.SoftLaunchFirst = False

        ' TYPE_CHANGE is queued whether or not a port is connected. When not connected, the
        ' controller selection form is also shown with its label hidden, its three groups and
        ' TYPE_SET visible, and this form is disabled.
        Button_Command = AllCommand.TYPE_CHANGE

        If COM_Hyouji.Text = "Not connected" Then
            SelectForm_SelectController.TransmitLabel.Visible = False
            SelectForm_SelectController.GroupBox1.Visible = True
            SelectForm_SelectController.GroupBox2.Visible = True
            SelectForm_SelectController.GroupBox3.Visible = True
            SelectForm_SelectController.TYPE_SET.Visible = True
            My.Application.DoEvents()
            SelectForm_SelectController.Show()
            My.Application.DoEvents()
            Me.Enabled = False
            My.Application.DoEvents()
            ' TYPE_SET.Tag is cleared only after the selection form has been shown and this form
            ' disabled.
            SelectForm_SelectController.TYPE_SET.Tag = ""
        End If

    End Sub

    Private Sub NSスライダ機種切替ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NSスライダ機種切替ToolStripMenuItem.Click, NS_CHANGE.Click

        Button_Command = AllCommand.TYPE_LIMIT_CHANGE
    End Sub

    Private Sub COMMAND_S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMMAND_Button.Click, フリーコマンド送受信ToolStripMenuItem.Click
        データ.SoftLaunchFirst = False

        ' SoftLaunchFirst is cleared before queuing, as in COM_SETTEI_Click and CH_TYPE_Click.
        Button_Command = AllCommand.FREE

    End Sub


    Private Sub Ver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ver.Click, バージョン情報ToolStripMenuItem.Click
        Button_Command = AllCommand.VER

        ' When not connected, tuusin_Data_jusin is called at once with VER, rather than the
        ' command only waiting in Button_Command.
        If COM_Hyouji.Text = "Not connected" Then
            tuusin_Data_jusin(Button_Command)
        End If
    End Sub

    ''' <summary>
    ''' Three controls share this handler, so the origin command is queued the same way from the
    ''' main toolbar and the zone panel.
    ''' </summary>
    Private Sub ORG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ORG.Click, ZONE_ORG.Click, 原点復帰ToolStripMenuItem.Click
        Button_Command = AllCommand.ORG

    End Sub

    Private Sub MOVP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MOVP.Click, スタートToolStripMenuItem.Click
        Button_Command = AllCommand.MOVP

    End Sub

    Private Sub SERVO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SERVO.Click, サーボOFFToolStripMenuItem.Click
        Button_Command = AllCommand.SERVO_OFF

    End Sub

    Private Sub ZONE_SERVO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZONE_SERVO.Click, サーボToolStripMenuItem.Click
        Button_Command = AllCommand.SERVO

    End Sub

    Private Sub ZONE_MOVE_CHANGE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZONE_MOVE_CHANGE.Click, 動作切替ToolStripMenuItem.Click
        Button_Command = AllCommand.PRS

    End Sub

    Private Sub ZONE_COUNTER_CLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZONE_COUNTER_CLEAR.Click, カウンタクリアToolStripMenuItem.Click
        Button_Command = AllCommand.COUNTER_CLEAR

    End Sub

    Private Sub ZONE_ALARM_CLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZONE_ALARM_CLEAR.Click
        Button_Command = AllCommand.ALARM_CLEAR

    End Sub

    Private Sub ZONE_BRK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRK.Click, ZONE_BRK.Click, ブレーキToolStripMenuItem.Click
        Button_Command = AllCommand.BRK

    End Sub

    ''' <summary>
    ''' This handler and the four after it have no Handles clause, so they run only when attached to
    ''' a control or called by code.
    ''' </summary>
    Sub SIZE_Mukou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button_Command = AllCommand.WRITE_PRM_SIZE_DETECT_INPOSSIBLE

    End Sub

    Sub SIZE_Yuukou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button_Command = AllCommand.WRITE_PRM_SIZE_DETECT_POSSIBLE

    End Sub

    Sub SIZE_Saidai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button_Command = AllCommand.GMAX

    End Sub

    Sub SIZE_Saisyou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button_Command = AllCommand.GMIN

    End Sub


    Sub Size_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button_Command = AllCommand.WRITE_PRM_SIZE_DETECT_DATA_SEND
    End Sub


    Private Sub CalculationButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetA_CalculationButton.Click
        On Error GoTo naiyou_error

        Dim Syu As Integer

        ' Syu is the number in the first two characters of PRM0_Text, so text starting "12" gives
        ' 12. Text that is not a number raises an error, which On Error sends to the input
        ' message.
        Syu = Int(Mid(PRM0_Text.Text, 1, 2))

        ' Distance must be non-zero, and speed and acceleration must be above 0; a negative
        ' distance is allowed. Otherwise the empty Then branch falls straight through to
        ' naiyou_error, as does any text CSng cannot convert.
        If CSng(SetA_KyoriTextBox.Text) = 0 Or _
              CSng(SetA_SpeedTextBox.Text) <= 0 Or _
              CSng(SetA_AccerationTextBox.Text) <= 0 Then
        Else
            ' Hand and slider models go to HandSlider_CalculationTime with 0 for the last two
            ' values; rotary models go to Rotary_CalculationTime. Any other Syu leaves without a
            ' message.
            Select Case Syu
                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                    Call HandSlider_CalculationTime( _
                            CSng(SetA_KyoriTextBox.Text), _
                            CSng(SetA_SpeedTextBox.Text), _
                            CSng(SetA_AccerationTextBox.Text), _
                            0, _
                            0, _
                            Syu)
                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                        Call HandSlider_CalculationTime(CSng(SetA_KyoriTextBox.Text), CSng(SetA_SpeedTextBox.Text), CSng(SetA_AccerationTextBox.Text), 0, 0, Syu)

                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                    ' Inertia is converted to Single and then to Integer, so it is rounded. CInt
                    ' rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
                    Call Rotary_CalculationTime(CSng(SetA_KyoriTextBox.Text), CSng(SetA_SpeedTextBox.Text), CSng(SetA_AccerationTextBox.Text), CInt(CSng(SetA_InertiaTextBox.Text)), Syu)
                Case Else
                    Exit Sub
            End Select

            ' The second argument of SelectKeisanButton is False only for rotary models. Here that
            ' is decided from データ.INIT_PRM_Menu, not from Syu.
            Select Case データ.INIT_PRM_Menu
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                    Call SelectKeisanButton(True, False, データ.PulseType)
                Case Else
                    Call SelectKeisanButton(True, True, データ.PulseType)
            End Select

            ' Exit Sub keeps a successful run from falling into the error label below.
            Exit Sub
        End If

naiyou_error:
        MsgBox("Check the figures that were input.", MsgBoxStyle.Critical, "calculation")
        Exit Sub

    End Sub

    Private Sub SetU_CalculationButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetU_CalculationButton.Click
        On Error GoTo naiyou_error 'error の時

        Dim Syu As Integer

        ' Syu comes from PRM0_Text the same way as in CalculationButton_Click.
        Syu = Int(Mid(PRM0_Text.Text, 1, 2))

        ' Distance must be non-zero, and speed, acceleration, rebound distance and rebound speed
        ' must all be above 0. Otherwise the empty Then branch falls through to the error message.
        If CSng(SetU_KyoriTextBox.Text) = 0 Or _
            CSng(SetU_SpeedTextBox.Text) <= 0 Or _
            CSng(SetU_AccerationTextBox.Text) <= 0 Or _
            CSng(SetU_HajiTextBox.Text) <= 0 Or _
            CSng(SetU_HajiSpeedTextBox.Text) <= 0 Then
        Else
            ' Distance is compared as an absolute value, so direction does not matter. Distance
            ' -10 with rebound 12 fails (10 < 12), while distance -10 with rebound 10 passes.
            If Math.Abs(CSng(SetU_KyoriTextBox.Text)) < CSng(SetU_HajiTextBox.Text) Then '距離より跳ね返りの大きい時
                GoTo naiyou_error
            End If

            ' Only hand and slider models have this calculation. Rotary and any other Syu leave
            ' silently, with no message.
            Select Case Syu
                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                    Call HandSlider_CalculationTime(CSng(SetU_KyoriTextBox.Text), CSng(SetU_SpeedTextBox.Text), CSng(SetU_AccerationTextBox.Text), CSng(SetU_HajiTextBox.Text), CSng(SetU_HajiSpeedTextBox.Text), Syu)
                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                    Call HandSlider_CalculationTime(CSng(SetU_KyoriTextBox.Text), CSng(SetU_SpeedTextBox.Text), CSng(SetU_AccerationTextBox.Text), CSng(SetU_HajiTextBox.Text), CSng(SetU_HajiSpeedTextBox.Text), Syu)
                Case Else
                    Exit Sub
            End Select

            ' Always called with False and True here, since only hand and slider models reach this
            ' line.
            Call SelectKeisanButton(False, True, データ.PulseType)

            Exit Sub
        End If

naiyou_error:
        MsgBox("Check the figures that were input.", MsgBoxStyle.Critical, "calculation")
        Exit Sub

    End Sub

    Private Sub DetailsDisplayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsDisplayButton.Click
        Call SyousaiHyouji()
    End Sub

    ''' <summary>
    ''' Public and without a Handles clause, so it runs only when attached or called from elsewhere;
    ''' it only queues DIRECT_TEACH.
    ''' </summary>
    Public Sub Direct_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button_Command = AllCommand.DIRECT_TEACH
    End Sub

    Public Sub Teach_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button_Command = AllCommand.TEACH1
    End Sub

    Private Sub Mokuhyou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' PNT_hyouji is checked before the view is shown, so that later file handlers, which test
        ' PNT_hyouji first, pick the same point view (0 or 4).
        PNT_hyouji.Checked = True
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                Call GRID_ALL_VISIBLE(4)
            Case Else
                Call GRID_ALL_VISIBLE(0)
        End Select

    End Sub

    Private Sub Kasou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' PRM_hyouji is checked and Teach_Sentaku cleared first. Then parameter view 1, 2, 5 or 6
        ' is chosen by model range and PulseType, the same mapping the file handlers use.
        PRM_hyouji.Checked = True

        データ.Teach_Sentaku = False
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                If データ.PulseType = True Then
                    Call GRID_ALL_VISIBLE(6)
                Else
                    Call GRID_ALL_VISIBLE(5)
                End If
            Case Else
                If データ.PulseType = True Then
                    Call GRID_ALL_VISIBLE(2)
                Else
                    Call GRID_ALL_VISIBLE(1)
                End If
        End Select
    End Sub
End Class
