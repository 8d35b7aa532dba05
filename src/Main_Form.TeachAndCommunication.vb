' Holds the main form's handlers for teaching, jogging, stopping, choosing the actuator model,
' closing, and the low-level serial send and receive. Teach_Set_Click and Teach_Cancel_Click take
' the value from TeachingForm, write it into the point, zone or parameter grid chosen by
' INIT_PRM_Menu and PulseType, and queue the follow-up Button_Command. The Kai and Hei buttons
' queue jog commands, and releasing them or pressing STOP only raises STOP_STANDBY; command_jusin
' reads that flag while it waits for a reply and calls STOP_SOUSIN. Every exchange is
' command_sousin writing from データ.SendData and then a receive filling データ.RendData and setting
' outou, which the check functions return.
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    Dim Stop_Command As Boolean
    Dim Teach_End As Boolean

    ''' <summary>
    ''' Only reset here, on each jog press and after a stop; a release with either count at 3 or
    ''' more requests a stop.
    ''' </summary>
    Dim kai_count As Integer
    Dim hei_count As Integer

    Dim kaihei_stop As Boolean          '回転方向の入力中指令   
    ''' <summary>
    ''' Raised by STOP_C_Click and by a jog release; command_jusin acts on it only while no reply
    ''' byte has arrived, and STOP_SOUSIN and the check functions clear it.
    ''' </summary>
    Dim STOP_STANDBY As Boolean
    Dim ORG_data As Integer                 '原点確立 (@?ORG)
    Dim PRM35_data As Integer               '仮想原点 (@?PRM 35)


    ''' <summary>
    ''' Reset to False at the start of every command_sousin, so it always reflects the latest write;
    ''' the check functions return False on it without waiting for a reply.
    ''' </summary>
    Dim NotTransmit As Boolean              '送具申不可発生フラグ
    Dim LoopCheckCount_Judge As Integer     '毎ループ何回に一回処理を行うかのその設定値(1なら一回毎,3なら三回毎)
    Dim LoopCheckCount_Now As Integer       '現在のループ回数

    ''' <summary>
    ''' Compared with INIT_PRM_Menu in PRM0_Text_TextChanged to tell a real model change from
    ''' reselecting the same model, then overwritten at its end.
    ''' </summary>
    Public BeforePRM0 As Integer            'フォーム変更前のテキスト(PRM0_TextのCombo値)
    Dim PRM0_Text_Handled As String         'TextChangedで処理済みのテキスト

    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents ストップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridMonitorTimer As System.Windows.Forms.Timer

    ''' <summary>
    ''' Four cases, Direct_Input or Teach_Input against Mokuhyou or Kasou: a target position goes
    ''' into the current row of a point or zone grid, and a virtual origin goes into one fixed
    ''' parameter cell, multiplied by 100. No Exit Sub comes before Err_line, so the cleanup there
    ''' runs after success, after an error, and after the empty-text jump.
    ''' </summary>
    Public Sub Teach_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim posState As Integer
        Dim pnt As Point

        On Error GoTo Err_line
        ' Empty text writes nothing and queues no command, but the Kai and Hei buttons are still
        ' disabled by the cleanup.
        If TeachingForm.TeachingForm_TextBox.Text = "" Then GoTo Err_line

        If TeachingForm.Direct_Input.Checked = True And TeachingForm.Mokuhyou.Checked = True Then
            Select Case INIT_PRM_Menu
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                    If PulseType Then
                        pnt = DataGrid_RotaryZON.CurrentCellAddress
                        ' In the zone grid, a cursor in column 4 sends the value to column 1 of
                        ' the same row; any other column sends it to column 2.
                        If pnt.X = 4 Then
                            posState = 1
                        Else
                            posState = 2
                        End If
                        pnt = DataGrid_RotaryZON.CurrentCellAddress
                        ' The row passes through the string Pnt_Grid and back through Int, so the
                        ' write lands on the row the cursor held when the button was pressed.
                        Pnt_Grid = CStr(pnt.Y)
                        DataGrid_RotaryZON.Item(posState, Int(Pnt_Grid)).Value = TeachingForm.TeachingForm_TextBox.Text
                        ' The GRID_ALL_VISIBLE numbers match PRM0_Text_TextChanged: 0 hand points,
                        ' 1 and 2 hand point and pulse parameters, 3 hand zones, 4 rotary points,
                        ' 5 and 6 rotary point and pulse parameters, 7 rotary zones.
                        GRID_ALL_VISIBLE(7)
                    Else
                        pnt = DataGrid_RotaryPNT.CurrentCellAddress
                        Pnt_Grid = CStr(pnt.Y)
                        DataGrid_RotaryPNT.Item(2, Int(Pnt_Grid)).Value = TeachingForm.TeachingForm_TextBox.Text
                        GRID_ALL_VISIBLE(4)
                    End If
                Case Else
                    If PulseType Then
                        pnt = DataGrid_HandZON.CurrentCellAddress
                        If pnt.X = 4 Then
                            posState = 1
                        Else
                            posState = 2
                        End If
                        pnt = DataGrid_HandZON.CurrentCellAddress
                        Pnt_Grid = CStr(pnt.Y)
                        DataGrid_HandZON.Item(posState, Int(Pnt_Grid)).Value = TeachingForm.TeachingForm_TextBox.Text
                        GRID_ALL_VISIBLE(3)
                    Else
                        pnt = DataGrid_HandPNT.CurrentCellAddress
                        Pnt_Grid = CStr(pnt.Y)
                        DataGrid_HandPNT.Item(2, Int(Pnt_Grid)).Value = TeachingForm.TeachingForm_TextBox.Text
                        GRID_ALL_VISIBLE(0)

                    End If
            End Select
            ' Lets the grid repaint with the new value before the modal message box blocks the UI
            ' thread.
            My.Application.DoEvents()
            MsgBox("Direct teaching has finished.", vbOKOnly, "direct teaching")    '20070901

            TeachingForm.Direct_VisibleOff()
            Button_Command = AllCommand.AFTER_DIRECT_TEACH_SRVO_ON

        ElseIf TeachingForm.Direct_Input.Checked = True And TeachingForm.Kasou.Checked = True Then
            Select Case INIT_PRM_Menu
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                    If PulseType Then
                        ' A typed 12.34 is stored as 1234. Text that CDbl cannot convert raises an
                        ' error, which jumps to Err_line with no cell changed.
                        DataGrid_RotaryPulsePRM.Item(1, 5).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100
                        GRID_ALL_VISIBLE(6)
                    Else
                        DataGrid_RotaryPointPRM.Item(1, 12).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100
                        GRID_ALL_VISIBLE(5)
                    End If
                Case Else
                    If PulseType Then
                        DataGrid_HandPulsePRM.Item(1, 4).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100
                        GRID_ALL_VISIBLE(2)
                    Else
                        DataGrid_HandPointPRM.Item(1, 17).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100   '20070916
                        GRID_ALL_VISIBLE(1)
                    End If
            End Select
            My.Application.DoEvents()
            MsgBox("Direct teaching has finished. Next, write the virtual origin.", vbOKOnly, "teaching shift")    '20070901
            TeachingForm.Direct_VisibleOff()
            ' These controls are disabled so nothing else can be started from the teaching form
            ' before the queued origin-shift command runs.
            TeachingForm.TeachMethodGroup.Enabled = False
            TeachingForm.Direct_StartButton.Enabled = False
            TeachingForm.Teach_StartButton.Enabled = False
            TeachingForm.ReturnButton.Enabled = False
            ' Virtual-origin teaching ends with AFTER_TEACH_OriginShift, while target-position teaching ends
            ' with AFTER_DIRECT_TEACH_SRVO_ON.
            Button_Command = AllCommand.AFTER_TEACH_OriginShift

        ElseIf TeachingForm.Teach_Input.Checked = True And TeachingForm.Mokuhyou.Checked = True Then
            ' Teach input with a target position always writes column 2 of the point grid, never a
            ' zone grid, whatever PulseType is, and queues no Button_Command.
            Select Case INIT_PRM_Menu
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                    pnt = DataGrid_RotaryPNT.CurrentCellAddress
                    Pnt_Grid = CStr(pnt.Y)
                    DataGrid_RotaryPNT.Item(2, Int(Pnt_Grid)).Value = TeachingForm.TeachingForm_TextBox.Text
                    GRID_ALL_VISIBLE(4)
                Case Else
                    pnt = DataGrid_HandPNT.CurrentCellAddress
                    Pnt_Grid = CStr(pnt.Y)
                    DataGrid_HandPNT.Item(2, Int(Pnt_Grid)).Value = TeachingForm.TeachingForm_TextBox.Text
                    GRID_ALL_VISIBLE(0)
            End Select
            My.Application.DoEvents()
            MsgBox("Finish the teaching shift.", vbOKOnly, "teaching shift")
            TeachingForm.Teach_VisibleOff()

        ElseIf TeachingForm.Teach_Input.Checked = True And TeachingForm.Kasou.Checked = True Then
            ' Writes the same cells with the same ×100 scaling as the direct-input virtual-origin
            ' branch.
            Select Case INIT_PRM_Menu
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                    If PulseType Then
                        DataGrid_RotaryPulsePRM.Item(1, 5).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100
                        GRID_ALL_VISIBLE(6)
                    Else
                        DataGrid_RotaryPointPRM.Item(1, 12).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100
                        GRID_ALL_VISIBLE(5)
                    End If
                Case Else
                    If PulseType Then
                        DataGrid_HandPulsePRM.Item(1, 4).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100
                        GRID_ALL_VISIBLE(2)
                    Else
                        DataGrid_HandPointPRM.Item(1, 17).Value = CDbl(TeachingForm.TeachingForm_TextBox.Text) * 100   '20070916
                        GRID_ALL_VISIBLE(1)
                    End If
            End Select

            My.Application.DoEvents()
            MsgBox("Finish the teaching playback. Next, write the virtual origin.", vbOKOnly, "teaching shift") '20070901
            TeachingForm.Teach_VisibleOff()
            TeachingForm.TeachMethodGroup.Enabled = False
            TeachingForm.Direct_StartButton.Enabled = False
            TeachingForm.Teach_StartButton.Enabled = False
            TeachingForm.ReturnButton.Enabled = False
            Button_Command = AllCommand.AFTER_TEACH_OriginShift
        End If

Err_line:
        ' Marks teaching as finished and returns the jog buttons to a disabled, regular-font
        ' state.
        Teach_End = True
        TeachingForm.Hei.Enabled = False
        TeachingForm.Kai.Enabled = False
        TeachingForm.Hei.Font = New Font(TeachingForm.Hei.Font, FontStyle.Regular)  '20071113
        TeachingForm.Kai.Font = New Font(TeachingForm.Kai.Font, FontStyle.Regular)  '20071113
    End Sub


    Public Sub Teach_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        On Error GoTo Cncl_Err_line

        ' Cancel writes nothing to the grids. Direct input ends with AFTER_DIRECT_TEACH_SRVO_ON whether or not
        ' Mokuhyou is checked, and teach input sets no command.
        If TeachingForm.Direct_Input.Checked = True And TeachingForm.Mokuhyou.Checked = True Then
            My.Application.DoEvents()
            MsgBox("Direct teaching has finished.", vbOKOnly, "direct teaching")   '20070901
            Button_Command = AllCommand.AFTER_DIRECT_TEACH_SRVO_ON

        ElseIf TeachingForm.Direct_Input.Checked = True And TeachingForm.Mokuhyou.Checked = False Then
            My.Application.DoEvents()
            MsgBox("Direct teaching has finished.", vbOKOnly, "direct teaching")   '20070901
            Button_Command = AllCommand.AFTER_DIRECT_TEACH_SRVO_ON


        ElseIf TeachingForm.Teach_Input.Checked = True And TeachingForm.Mokuhyou.Checked = True Then
            My.Application.DoEvents()
            MsgBox("Finish the teaching shift.", vbOKOnly, "teaching shift")     '20070903

        ElseIf TeachingForm.Teach_Input.Checked = True And TeachingForm.Mokuhyou.Checked = False Then
            My.Application.DoEvents()
            MsgBox("Finish the teaching shift.", vbOKOnly, "teaching shift")     '20070903

        End If

' Reached on every path, so both the direct and the teach panels are hidden whichever mode was
' active.
Cncl_Err_line:

        Teach_End = True
        TeachingForm.Hei.Enabled = False
        TeachingForm.Kai.Enabled = False

        TeachingForm.Hei.Font = New Font(TeachingForm.Hei.Font, FontStyle.Regular)  '20071113
        TeachingForm.Kai.Font = New Font(TeachingForm.Kai.Font, FontStyle.Regular)  '20071113

        TeachingForm.Direct_VisibleOff()   '20070901
        TeachingForm.Teach_VisibleOff()    '20070903


    End Sub

    ''' <summary>
    ''' A press zeroes both counters and queues TEACH3; Hei_MouseDown does the same with TEACH2.
    ''' </summary>
    Public Sub Kai_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        kai_count = 0
        hei_count = 0
        Button_Command = AllCommand.TEACH3
    End Sub
    ''' <summary>
    ''' Release always sets kaihei_stop. A stop is requested only if either counter reached 3: with
    ''' a count of 2 nothing more happens, and with 3 the counters reset and STOP_STANDBY waits for
    ''' the next receive loop.
    ''' </summary>
    Public Sub Kai_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        kaihei_stop = True

        If kai_count >= 3 Or hei_count >= 3 Then
            kai_count = 0
            hei_count = 0
            Stop_Command = True
            STOP_STANDBY = True
        End If

    End Sub
    Public Sub Hei_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        kai_count = 0
        hei_count = 0
        Button_Command = AllCommand.TEACH2

    End Sub
    Public Sub Hei_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        kaihei_stop = True

        If kai_count >= 3 Or hei_count >= 3 Then
            kai_count = 0
            hei_count = 0
            Stop_Command = True
            STOP_STANDBY = True
        End If

    End Sub


    ''' <summary>
    ''' One handler for the STOP button, the zone stop button and the menu item. It only raises
    ''' STOP_STANDBY, and both stop controls stay disabled until STOP_SOUSIN has actually sent the
    ''' stop.
    ''' </summary>
    Public Sub STOP_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STOP_C.Click, ZONE_STOP.Click, ストップToolStripMenuItem.Click
        STOP_C.Enabled = False
        ストップToolStripMenuItem.Enabled = False
        STOP_STANDBY = True

    End Sub

    ''' <summary>
    ''' Asks to save until the user chooses No, Cancel, or a save that returns non-zero; a save
    ''' returning 0 asks again. Cancel keeps the form open through e.Cancel. The other choices run
    ''' COM_SET through M_LOOP_1 once and then End the process, so the close never finishes
    ''' normally.
    ''' </summary>
    Private Sub Main_Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim rtn As Integer
        On Error GoTo Err_line
        Do
            rtn = MsgBox("Do you want to save the data?", MsgBoxStyle.YesNoCancel, "save")
            Select Case rtn
                Case MsgBoxResult.Yes
                    Dim judge As Integer
                    judge = Data_Save_Function(sender, e)
                    If judge = 0 Then
                        Continue Do
                    Else
                        Exit Do
                    End If
                Case MsgBoxResult.No
                    Exit Do
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        Loop
        My.Application.DoEvents()

        Button_Command = AllCommand.COM_SET
        ' Runs synchronously on the UI thread, so COM_SET is handled before End stops everything.
        M_LOOP_1()
        End

        Exit Sub
Err_line:

        ' Any error in the prompt or save only shows a message, and the form then closes because
        ' e.Cancel was never set.
        MsgBox("おかしい11", vbCritical + vbOKOnly, "おかしい")


    End Sub

    ''' <summary>
    ''' The first two characters of the selection give the model number, for example "84:EWHA12A"
    ''' gives 84. That number drives the grid captions, the shown grid, the visible buttons, and a
    ''' local or device load of defaults.
    ''' </summary>
    Friend Sub PRM0_Text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PRM0_Text.TextChanged

        ' Mono's ToolStripComboBox raises TextChanged once more with the text from before the
        ' change, which Windows never does; that text was handled already.
        If PRM0_Text.Text = PRM0_Text_Handled Then Exit Sub
        ' Parameter_No_Change clears the selection before it refills the list, and the model is
        ' set again right after.
        If PRM0_Text.Text = "" Then Exit Sub
        ' Stored before any work is done, so a repeat event carrying this same text is ignored
        ' even if the handling below fails.
        PRM0_Text_Handled = PRM0_Text.Text

        On Error GoTo err_line

        ' SoftLaunchFirst is True only for the first selection after start-up and is cleared
        ' straight after, so later selections pass False.
        Parameter_Grid_Moji_Input(Int(Mid(PRM0_Text.Text, 1, 2)), SoftLaunchFirst)

        SoftLaunchFirst = False

        ' Set from the same two-character prefix; the Select Case ranges below and BeforePRM0
        ' compare against it.
        INIT_PRM_Menu = Mid(PRM0_Text.Text, 1, 2)

        Call I_O_LabelChange()                      'ハードのを、ロータリー専用機か、共通防塵仕様機のか　決定


        Call ControllerTypeVisibleSelect()          'ロータリーか汎用ハンドのか

        Parameter_No_Change()           ''PRM_Gridの機能と表示を変える

        ' A model in neither range leaves the shown grid and the zone, brake and servo buttons as
        ' they were.
        Select Case INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(4)

                ElseIf PRM_hyouji.Checked = True And PulseType = True Then
                    GRID_ALL_VISIBLE(6)

                ElseIf PRM_hyouji.Checked = True And PulseType = False Then
                    GRID_ALL_VISIBLE(5)

                ElseIf ZON_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(7)
                End If

                ' Rotary models show the zone-brake and brake buttons and hide zone-move change;
                ' hand and slider models get the opposite.
                ZONE_MOVE_CHANGE.Visible = False
                ZONE_BRK.Visible = True
                SERVO.Visible = True
                BRK.Visible = True

            Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H, Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                If PNT_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(0)

                ElseIf PRM_hyouji.Checked = True And PulseType = True Then
                    GRID_ALL_VISIBLE(2)

                ElseIf PRM_hyouji.Checked = True And PulseType = False Then
                    GRID_ALL_VISIBLE(1)

                ElseIf ZON_hyouji.Checked = True Then
                    GRID_ALL_VISIBLE(3)
                End If

                ZONE_MOVE_CHANGE.Visible = True
                ZONE_BRK.Visible = False
                SERVO.Visible = True
                BRK.Visible = False

        End Select

        TeachingLabel_PositionChangeMessage(INIT_PRM_Menu)

        ' When not connected, default data is loaded locally. When connected, INIT_PRM_Menu is queued
        ' instead.
        If COM_Hyouji.Text = "Not connected" Then
            ' While disconnected the grids are made editable and defaults are loaded locally, but
            ' only when the model really changed. A Tag of "no_check" skips that load once and is
            ' then cleared.
            GRID_ALL_ENABLE(True)
            If BeforePRM0 <> INIT_PRM_Menu Then
                If PRM0_Text.Tag = "no_check" Then
                    PRM0_Text.Tag = ""
                Else
                    Parameter_InitData_Set()
                End If
            Else
                PRM0_Text.Tag = ""
            End If


        Else
            ' While connected, a changed model queues INIT_PRM_Menu instead, with the same
            ' one-shot "no_check" rule.
            If BeforePRM0 <> INIT_PRM_Menu Then
                If PRM0_Text.Tag = "no_check" Then
                    PRM0_Text.Tag = ""
                Else
                    Button_Command = AllCommand.INIT_PRM_Menu
                End If
            Else
                PRM0_Text.Tag = ""
            End If


        End If

        ' Updated on every successful pass, so selecting the same model again neither reloads nor
        ' queues anything.
        BeforePRM0 = INIT_PRM_Menu


        Exit Sub
err_line:
        MsgBox("An error was generated.。", vbOKOnly, "error")   '20070901
        ' Setting this text raises TextChanged again, so the form falls back to model 84.
        PRM0_Text.Text = "84:EWHA12A"
    End Sub
    Private Sub Act_No_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only Enter, digits, '.' and '/' pass, and every other key is swallowed.
        Select Case e.KeyChar
            Case Chr(Keys.Return)
                e.Handled = False
            Case "0"c To "9"c, "."c, "/"c
                e.Handled = False
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub 閉じるToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 閉じるToolStripMenuItem.Click
        Dim rtn As Integer
        On Error GoTo Err_line
        Do
            ' Cancel just returns, and errors land on an empty handler.
            rtn = MsgBox("Do you want to save the data?", MsgBoxStyle.YesNoCancel, "save")
            Select Case rtn
                Case MsgBoxResult.Yes
                    Dim judge As Integer
                    judge = Data_Save_Function(sender, e)
                    ' Data_Save_Function returning 0 brings the question back, just as in
                    ' FormClosing.
                    If judge = 0 Then
                        Continue Do
                    Else
                        Exit Do
                    End If
                Case MsgBoxResult.No
                    Exit Do
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        Loop
        My.Application.DoEvents()

        ' As in FormClosing, COM_SET and M_LOOP_1 close the port before End.
        Button_Command = AllCommand.COM_SET
        M_LOOP_1()
        End

        Exit Sub
Err_line:

    End Sub


    ''' <summary>
    ''' Digits and Backspace always pass; '.' passes only when syousuu is True and '-' only when
    ''' hu_data is True. Each key is judged alone, not the resulting text.
    ''' </summary>
    Public Sub suuji_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal syousuu As Boolean, ByVal hu_data As Boolean)
        Select Case e.KeyChar
            Case "0"c To "9"c
                My.Application.DoEvents()
            Case Chr(Keys.Back)
                My.Application.DoEvents()
            Case "."c
                If syousuu = True Then
                    My.Application.DoEvents()
                Else
                    e.Handled = True
                End If
            Case "-"c
                If hu_data = True Then
                    My.Application.DoEvents()
                Else
                    e.Handled = True
                End If
            Case Else
                e.Handled = True
        End Select

    End Sub
    Private Sub Teach_Pos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Accepts both decimals and negative numbers.
        Call suuji_KeyPress(sender, e, True, True)
    End Sub
    ''' <summary>
    ''' From 0 the bar goes 0, 4, …, 96, 100, and the tick after 100 resets it to 0, so one sweep
    ''' takes 26 ticks. Bar_Start and Bar_End always reset to 0, which keeps the value a multiple of
    ''' 4 that never passes 100.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Select Case ProgressBar1.Value
            Case 0 To 99
                ProgressBar1.Value = ProgressBar1.Value + 4
                My.Application.DoEvents()
            Case 100
                ProgressBar1.Value = 0
                My.Application.DoEvents()
        End Select

    End Sub
    Private Sub Bar_End()
        ' Stops the animation and empties the bar; Bar_Start restarts it from 0.
        Timer4.Enabled = False
        ProgressBar1.Value = 0

    End Sub
    Private Sub Bar_Start()
        Timer4.Enabled = True
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Sizes the form, hides the COM settings form if shown, selects teaching mode, clears any
    ''' pending stop request, and starts the grid monitor timer.
    ''' </summary>
    Private Sub Main_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DisplaySizeChange()


        If COM設定.Visible = True Then COM設定.Hide()


        Teach_Sentaku = True


        STOP_STANDBY = False

        LoopCheckCount_Judge = 1        '20090126
        LoopCheckCount_Now = 0          '20090126


        GridMonitorTimer.Enabled = True


    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Mono's print graphics take a unit as a point (1/72 inch), not 1/100 inch as Windows
        ' does, so the tables would run off the page; they are scaled back.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.ScaleTransform(0.72, 0.72)
        ' Each PrintPage event is passed on with the form's page value.
        Print_PrintPage_Set(sender, e, page)

    End Sub


    Private Sub Freedom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Select Case e.KeyChar
            Case Chr(Keys.Return)
                ' Enter acts like a click on the command button, but only while that button is
                ' enabled.
                If COMMAND_Button.Enabled = True Then COMMAND_S_Click(sender, e)
        End Select


    End Sub


    Private Sub DataGrid_PRM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGrid_HandPointPRM.KeyPress
        ' Called on every key press in this grid, before the key is processed.
        Call Late_POS_AND_READ_DIO
    End Sub
    Private Sub DataGrid_HandPNT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGrid_HandPNT.KeyPress
        Dim Col As Integer
        Dim Roww As Integer

        ' Backspace clears the whole current cell to an empty string, not one character; other
        ' keys are left to the grid.
        Call Late_POS_AND_READ_DIO
        Select Case e.KeyChar
            Case Chr(Keys.Back)
                Col = DataGrid_HandPNT.CurrentCellAddress.X
                Roww = DataGrid_HandPNT.CurrentCellAddress.Y
                DataGrid_HandPNT.Item(Col, Roww).Value = ""
        End Select


    End Sub
    Private Sub DataGrid_RotaryPNT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGrid_RotaryPNT.KeyPress
        Dim Col As Integer
        Dim Roww As Integer

        Call Late_POS_AND_READ_DIO
        Select Case e.KeyChar
            Case Chr(Keys.Back)
                Col = DataGrid_RotaryPNT.CurrentCellAddress.X
                Roww = DataGrid_RotaryPNT.CurrentCellAddress.Y
                DataGrid_RotaryPNT.Item(Col, Roww).Value = ""
        End Select


    End Sub

    Private Sub DataGrid_HandZON_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGrid_HandZON.KeyPress
        Dim Col As Integer
        Dim Roww As Integer

        Call Late_POS_AND_READ_DIO
        Select Case e.KeyChar
            Case Chr(Keys.Back)
                Col = DataGrid_HandZON.CurrentCellAddress.X
                Roww = DataGrid_HandZON.CurrentCellAddress.Y
                DataGrid_HandZON.Item(Col, Roww).Value = ""
        End Select


    End Sub
    Private Sub DataGrid_RotaryZON_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGrid_RotaryZON.KeyPress
        Dim Col As Integer
        Dim Roww As Integer

        Call Late_POS_AND_READ_DIO
        Select Case e.KeyChar
            Case Chr(Keys.Back)
                Col = DataGrid_RotaryZON.CurrentCellAddress.X
                Roww = DataGrid_RotaryZON.CurrentCellAddress.Y
                DataGrid_RotaryZON.Item(Col, Roww).Value = ""
        End Select


    End Sub


    ''' <summary>
    ''' Sends command through COM設定.SerialPort1, with CR LF added when flag is True. NotTransmit is
    ''' True when the port is closed or the write fails.
    ''' </summary>
    Private Sub command_sousin(ByVal command As String, ByVal flag As Boolean)
        Dim muCnt01 As Integer              'ワーク
        NotTransmit = False
        If flag = True Then command = command & vbCrLf
        For muCnt01 = 0 To Len(command) - 1
            データ.SendData(muCnt01) = Asc(Mid(command, muCnt01 + 1, 1))
        Next muCnt01
        Try
            COM設定.SerialPort1.Write(データ.SendData, 0, Len(command))
        Catch ex As Exception
            NotTransmit = True
        End Try
        Array.Clear(データ.SendData, 0, データ.SendData.Length)    '送信データクリア
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Waits up to Matikaisuu counts of 10 ms for a reply, then reads it until the line stays
    ''' quiet into データ.RendData from index 0, always followed by a 0 byte. outou is True only if
    ''' bytes came; a required reply (jusinumu) that does not come sets tuusin_error.
    ''' </summary>
    Private Sub command_jusin(ByVal Matikaisuu As Integer, ByVal jusinumu As Boolean)
        Dim rendNumber As Integer = 0       '受信数
        Dim Quiet As Integer = 0            '無受信回数
        Dim RType As Integer
        outou = False
        Array.Clear(データ.RendData, 0, データ.RendData.Length)    '受信データクリア
        Try
            While (rendNumber = 0 And Matikaisuu > 0) Or (rendNumber > 0 And Quiet < 3)
                My.Application.DoEvents()
                ' A stop is sent only before any reply byte has arrived. The remaining wait is
                ' then cut to TransmitTimer_Short, or kept if it is already shorter, so the
                ' stopped command's own reply can still be caught.
                If rendNumber = 0 And STOP_STANDBY = True Then
                    STOP_SOUSIN()
                    Matikaisuu = Math.Min(Matikaisuu, TransmitTimer_Short)
                End If
                If COM設定.SerialPort1.BytesToRead > 0 Then
                    While COM設定.SerialPort1.BytesToRead > 0
                        RType = COM設定.SerialPort1.ReadByte()
                        If rendNumber < データ.RendDataNumber Then データ.RendData(rendNumber) = RType : rendNumber = rendNumber + 1
                    End While
                    Quiet = 0
                Else
                    Threading.Thread.Sleep(10)
                    Matikaisuu = Matikaisuu - 1
                    Quiet = Quiet + 1
                End If
            End While
        Catch ex As Exception
        End Try
        ' An exception ends the loop silently, and outou then reflects only the bytes read so far.
        outou = (rendNumber > 0)
        If outou = False And jusinumu = True Then Message.tuusin_error = True
    End Sub

    Private Sub STOP_SOUSIN()
        ' Cleared first, so one request sends exactly one stop character even if the wait loop
        ' goes round again.
        STOP_STANDBY = False
        ' The stop is sent as the control character 3. Its answer, the interrupted command's own
        ' reply (STOP), is left to the receive wait that calls this, which reads it with that
        ' command's reply code; a jog step (23) does not count STOP as an error.
        command_sousin(Chr(3), False)

        ' Re-enables the stop controls that STOP_C_Click disabled.
        Stop_Command = True
        STOP_C.Enabled = True
        ストップToolStripMenuItem.Enabled = True

    End Sub
    Private Function Trnsmit_Check() As Boolean
        ' Clears any pending stop request so it cannot interrupt this version query.
        STOP_STANDBY = False
        jusin_kaisuu_hyoujinashi_Saisyo()
        command_sousin("@?VER", True)                      '20100225
        If NotTransmit = True Then Trnsmit_Check = False : Exit Function

        jusin_kaisuu_hyouji(5, "", True)         '20090122

        ' Returns whatever outou holds after jusin_kaisuu_hyouji returns; a failed write returns
        ' False without waiting.
        Trnsmit_Check = outou
    End Function
    Private Function InitPnt_Check() As Boolean
        STOP_STANDBY = False
        jusin_kaisuu_hyoujinashi_Saisyo()
        ' Same pattern as Trnsmit_Check: it reads parameter PRMNo_TYPE_NO and passes reply code
        ' "16".
        command_sousin("@?PRM " & CStr(PRMNo_TYPE_NO), True)
        If NotTransmit = True Then InitPnt_Check = False : Exit Function
        jusin_kaisuu_hyouji(5, "16", True)   '20090122

        InitPnt_Check = outou
    End Function
    Private Function ReadWrite_Check() As Boolean

        STOP_STANDBY = False
        jusin_kaisuu_hyoujinashi_Saisyo()
        ' Same pattern again: it reads parameter PRMNo_PRM_NO and passes reply code "15".
        command_sousin("@?PRM " & CStr(PRMNo_PRM_NO), True)
        If NotTransmit = True Then ReadWrite_Check = False : Exit Function
        jusin_kaisuu_hyouji(5, "15", True)    '20090122

        ReadWrite_Check = outou

    End Function

    Public Sub ClockSet()
        Dim Nanka As String
        Nanka = My.Computer.Clock.LocalTime
        ' The local time is turned into text and its last three characters are dropped, so text
        ' ending in "10:15:30" shows as "10:15".
        Clock_Hyouji.Text = Mid(Nanka, 1, Len(Nanka) - 3)
        My.Application.DoEvents()
    End Sub


    Private Sub サイズ検出機能ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サイズ検出機能ToolStripMenuItem.Click, SetSize_Button.Click
        ' Shows the size detection form, runs one grid monitor tick directly, and only then hides
        ' the main form.
        SizeDetectForm.Visible = True
        Call Me.GridMonitorTimer_Tick(sender, e)
        Me.Hide()

    End Sub

    Private Sub ティーチング設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ティーチング設定ToolStripMenuItem.Click, SetKasou_Button.Click
        ' Pulse-type models can use direct input only. Kasou is preselected, so the teaching form
        ' opens on the virtual origin.
        If PulseType Then TeachingForm.Teach_Input.Enabled = False
        TeachingForm.Kasou.Checked = True
        TeachingForm.Visible = True
        My.Application.DoEvents()

        Call Me.GridMonitorTimer_Tick(sender, e)


        Me.Hide()
    End Sub


End Class
