' Runs the main form's command loop. Each pass reads the pending Button_Command and runs the
' matching case, which sends text commands to the controller with command_sousin, reads the
' replies with jusin_kaisuu_hyouji, and then updates the grids and dialogs. Most cases follow one
' order: First_syori, confirmation through tuusin_kakunin, Bar_Start, Trnsmit_Check,
' jusin_kaisuu_hyoujinashi_Saisyo, the exchanges, Bar_End, tuusin_Data_jusin or
' tuusin_NG_Data_sousin, and last_syori. Message.tuusin_error is cleared at the top of each pass
' and tested after exchanges to choose how the result is reported. A finished command is parked at
' NORMAL so the loop idles, while a case that stores a different Button_Command chains that
' command into the next pass, and the loop ends only through Exit Sub, the Resume_Next1 exit or
' the error exit.
Option Strict Off
Option Explicit On
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form
    Private Sub M_LOOP_1()
        ' Codes passed as the second argument of jusin_kaisuu_hyouji, each paired in this method
        ' with one kind of query. ZIKU, ZIKU2 and ZIKU3 go with @?POS, SERVO with @?SRVO, BREAK
        ' with @?BRK, PRESS with @?PRS, PRM with @READ PRM, ZON and POINT with the table reads,
        ' and the *_CHECK codes with the verification reads. An exchange whose reply carries
        ' nothing used here passes an empty string instead.
        Const Main_Form_Timer1_Tick_VER As Integer = 0
        Const Main_Form_Timer1_Tick_ORG As Integer = 1
        Const Main_Form_Timer1_Tick_ERROR As Integer = 2
        Const Main_Form_Timer1_Tick_POINT As Integer = 3
        Const Main_Form_Timer1_Tick_PRM As Integer = 4
        Const Main_Form_Timer1_Tick_ZON As Integer = 5
        Const Main_Form_Timer1_Tick_IO As Integer = 7
        Const Main_Form_Timer1_Tick_POINT_CHECK As Integer = 8
        Const Main_Form_Timer1_Tick_PRM_CHECK As Integer = 9
        Const Main_Form_Timer1_Tick_ZON_CHECK As Integer = 10
        Const Main_Form_Timer1_Tick_PRESS As Integer = 12
        Const Main_Form_Timer1_Tick_BREAK As Integer = 14
        Const Main_Form_Timer1_Tick_READ As Integer = 15
        Const Main_Form_Timer1_Tick_TYPE As Integer = 16
        Const Main_Form_Timer1_Tick_SERVO As Integer = 17
        Const Main_Form_Timer1_Tick_TH As Integer = 18
        Const Main_Form_Timer1_Tick_SPEED As Integer = 19
        Const Main_Form_Timer1_Tick_LEARNING As Integer = 20
        Const Main_Form_Timer1_Tick_TEACHING As Integer = 22
        Const Main_Form_Timer1_Tick_LOADED As Integer = 23
        Const Main_Form_Timer1_Tick_ZIKU2 As Integer = 24
        Const Main_Form_Timer1_Tick_ZIKU3 As Integer = 25
        Const Main_Form_Timer1_Tick_ZIKU As Integer = 26
        ' Last grid column index emptied when the zone table or the rotary point table is cleared.
        ' Column 0 holds the number written after "Z" or "P" and is never cleared, so clearing
        ' covers columns 1 to 5.
        Const ZON_CENTER_MAX As Integer = 5
        Const PNT_CENTER_MAX As Integer = 5
        ' Poll interval, counted in passes, that POS_AND_READ_DIO falls back to after an exchange
        ' fails. A poll that gets through every query sets LoopCheckCount_Judge back to 1 instead.
        Const WaitCheck As Integer = 5
        ' Delimiter is sent with False as the second argument of command_sousin, unlike the
        ' command lines. It follows the last data line of each @WRITE ZON, @WRITE PNT and @WRITE
        ' PRM block. Cntrl_c is sent the same way in TEACH2 and TEACH3 when kaihei_stop is seen
        ' during the second or third jog step.
        Const Delimiter As String = ChrW(26)
        Const Cntrl_c As String = ChrW(3)

        ' From here on, any runtime error in the loop jumps to Main_Form_Timer1_Tick_OutErr, which
        ' ends the method. That includes grid text that fails the implicit Integer conversion
        ' allowed by Option Strict Off, and text that Single.Parse cannot read.
        On Error GoTo Main_Form_Timer1_Tick_OutErr
        ' The poll counter for command POS_AND_READ_DIO starts from zero on every entry, so the first poll waits
        ' a full LoopCheckCount_Judge passes.
        LoopCheckCount_Now = 0

        ' The loop has no exit condition and runs one command per pass. A case that waits on the
        ' controller keeps the pass busy, so clicks and timer handlers only run inside the
        ' DoEvents calls made during the pass.
        Do
            ' ErrNumber has an initialiser, so it is 0 again on every pass. The locals below have
            ' none, and VB.NET keeps such loop-body locals from one pass to the next, so any use
            ' must assign them first.
            Dim ErrNumber As Integer = 0

            ' Cleared before every pass, so the error flag tested after an exchange reflects only
            ' the exchanges of the current command.
            Message.tuusin_error = False

            ' Gives pending handlers a chance to run before the command is copied, so a click made
            ' during the previous pass is picked up here.
            System.Windows.Forms.Application.DoEvents()

            Dim LoopCheckCount_judge_buff As Integer
            Dim python_kazu_buff As Integer
            Dim circleStart_buff As Integer
            Dim circle_X_buff As Integer
            Dim zon_center_buff As Integer
            Dim Main_Form_Timer1_Tick_kazu As Integer
            Dim Main_Form_Timer1_Tick_kazu_X As Integer
            Dim Main_Form_Timer1_Tick_kazu_Z As Integer
            Dim Main_Form_Timer1_Tick_kazu_P As Integer
            Dim Main_Form_Timer1_Tick_kazu_PRM As Integer
            Dim Main_Form_Timer1_Tick_Grid_PRM As Integer
            Dim Main_Form_Timer1_Tick_Naked As Integer
            Dim Main_Form_Timer1_Tick_Grid As String
            Dim Main_Form_Timer1_Tick_Grid_P As String
            Dim Main_Form_Timer1_Tick_Grid_X As String
            Dim Main_Form_Timer1_Tick_Grid_Y As String
            Dim Main_Form_Timer1_Tick_Grid_O As String
            Dim Main_Form_Timer1_Tick_Grid_U As String
            Dim ZON_Temp As String
            Dim Sousin_Data As String

            ' The command is copied at the start of the pass. Handlers run during the DoEvents
            ' calls can change Button_Command mid-case, and the copy is compared at the bottom to
            ' decide whether to park at NORMAL.
            LoopCheckCount_judge_buff = Button_Command

            ' The case is chosen on the copy, so a handler that changes Button_Command during the
            ' pass does not switch cases midway. The message calls, however, receive the live
            ' Button_Command.
            Select Case LoopCheckCount_judge_buff
                ' Homing sends @ORG with first argument 1000, the value also used for @MOVP, @ALR,
                ' @CCLR, @MOVD and the jog commands. It then reads @?POS so the position display
                ' reflects the state after the move.
                Case AllCommand.ORG
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    ' A result of 1 cancels the command. Every cancel or failed check in this case
                    ' jumps to Resume_Next0, which still runs the bottom of the loop, so the
                    ' command is parked at NORMAL like a finished one.
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    ' Bar_Start comes before Trnsmit_Check, so a failed check leaves the bar
                    ' running until the Bar_End at Resume_Next52 that every continuing pass
                    ' reaches.
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    ' Called once before the first command of each exchange sequence rather than
                    ' before every command. The later commands in the same case rely on that
                    ' single call.
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@ORG", True)
                    jusin_kaisuu_hyouji(1000, "", True)
                    command_sousin("@?POS", True)
                    ' Case ORG and the other non-teaching cases read the position with ZIKU. The
                    ' teaching cases use ZIKU2 or ZIKU3, chosen by データ.Teach_Sentaku.
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, True)
                    ' Success is reported after Bar_End without testing tuusin_error, unlike the
                    ' cases that branch to tuusin_NG_Data_sousin.
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Moves to the point in the selected row of the point grid. The point view is
                ' checked and the grid layout chosen before confirmation, so the layout changes
                ' even when the user then cancels.
                Case AllCommand.MOVP
                    PNT_hyouji.Checked = True
                    ' GRID_ALL_VISIBLE gets the first value of a pair when any hand grid is
                    ' visible and the second otherwise. The pairs are 0/4 for points, 3/7 for
                    ' zones, and 1/5 or 2/6 for parameters, so in each pair the second value is
                    ' the first plus 4.
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        GRID_ALL_VISIBLE(0)
                    Else
                        GRID_ALL_VISIBLE(4)
                    End If
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    ' Models in the Rotary_ActNo range use the rotary grids. Every other model
                    ' uses the hand grids, which is the split used by most cases in this method.
                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            ' CurrentCellAddress.Y is the zero-based row of the current cell, and
                            ' that row index is sent as the point number: row 3 gives "@MOVP 3".
                            ' DataGridView reports -1 when no cell is current, and that value is
                            ' sent as it is.
                            Pnt_Grid = DataGrid_RotaryPNT.CurrentCellAddress.Y
                        Case Else
                            Pnt_Grid = DataGrid_HandPNT.CurrentCellAddress.Y
                    End Select

                    command_sousin("@MOVP " & Pnt_Grid, True)
                    jusin_kaisuu_hyouji(1000, "", True)
                    command_sousin("@?POS", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Toggles the servo from the stored state. When データ.SERVOType is True the case
                ' sends "@SRVO 0", the same command SERVO_OFF sends, otherwise "@SRVO 1". The
                ' position and @?SRVO are then read back with the ZIKU and SERVO codes.
                Case AllCommand.SERVO
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    If データ.SERVOType Then
                        command_sousin("@SRVO 0", True)
                    Else
                        command_sousin("@SRVO 1", True)
                    End If
                    jusin_kaisuu_hyouji(5, "", True)
                    command_sousin("@?POS", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, True)
                    command_sousin("@?SRVO", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_SERVO, True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                Case AllCommand.SERVO_OFF
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@SRVO 0", True)
                    jusin_kaisuu_hyouji(1000, "", True)
                    command_sousin("@?POS", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Toggles the brake the way SERVO toggles the servo, choosing between "@BRK 0" and
                ' "@BRK 1" from データ.BRKType.
                Case AllCommand.BRK
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    If データ.BRKType Then
                        command_sousin("@BRK 0", True)
                    Else
                        command_sousin("@BRK 1", True)
                    End If
                    jusin_kaisuu_hyouji(5, "", True)
                    ' The error test sits between the set command and the read-back. A failed
                    ' change is reported with index 0 and @?BRK is not sent, and last_syori is
                    ' then left to the bottom of the loop.
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                    Else
                        command_sousin("@?BRK", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_BREAK, True)
                        Bar_End()
                        メッセージ.tuusin_Data_jusin(Button_Command)
                        last_syori()
                    End If

                ' Follows the same scheme as BRK with the @PRESS commands and the PRESS code. The
                ' error branch skips @?PRS and reports through tuusin_NG_Data_sousin.
                Case AllCommand.PRS

                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    ' PRSType picks @PRESS 0 or 1. If that gives no error, the state is read back
                    ' with @?PRS.
                    If データ.PRSType Then
                        command_sousin("@PRESS 0", True)
                    Else
                        command_sousin("@PRESS 1", True)
                    End If
                    jusin_kaisuu_hyouji(5, "", True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                    Else
                        command_sousin("@?PRS", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_PRESS, True)
                        Bar_End()
                        メッセージ.tuusin_Data_jusin(Button_Command)
                        last_syori()
                    End If

                ' Reads the version with neither tuusin_kakunin nor Trnsmit_Check, so it also runs
                ' when those checks would stop the other cases. Bar_Start comes before the
                ' DoEvents call here.
                Case AllCommand.VER
                    First_syori()
                    Bar_Start()
                    System.Windows.Forms.Application.DoEvents()

                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@?VER", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_VER, False)
                    Bar_End()

                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Sends @ALR with the long first argument and reads nothing back. Unlike
                ' COUNTER_CLEAR, the position display is not refreshed afterwards.
                Case AllCommand.ALARM_CLEAR
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@ALR", True)
                    jusin_kaisuu_hyouji(1000, "", True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                ' Sends @CCLR, then reads @?POS so the position display shows the value after the
                ' clear.
                Case AllCommand.COUNTER_CLEAR
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@CCLR", True)
                    jusin_kaisuu_hyouji(1000, "", True)
                    command_sousin("@?POS", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                Case AllCommand.READ_ERR
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    ' Both the error history box and 受信データ are emptied before @READ ERR, with
                    ' DoEvents between them so the emptied boxes are repainted. Neither box then
                    ' shows text from an earlier command while the reply is read with the ERROR
                    ' code.
                    Err_Rireki.Text = ""
                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@READ ERR", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ERROR, True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                ' Reads the zone table. The zone view and layout 3 or 7 are set first, and every
                ' value cell is emptied before @READ ZON, so a cell the reply does not fill keeps
                ' no earlier value.
                Case AllCommand.READ_ZON
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    ZON_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        GRID_ALL_VISIBLE(3)
                    Else
                        GRID_ALL_VISIBLE(7)
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()

                    ' Empties columns 1 to ZON_CENTER_MAX of rows 0 to ZONNum - 1. For example,
                    ' ZONNum 4 empties 4 rows by 5 columns, 20 cells, while column 0 keeps the
                    ' zone numbers.
                    zon_center_buff = 1
                    Do While zon_center_buff <= ZON_CENTER_MAX
                        circle_X_buff = 0
                        Do While circle_X_buff <= データ.ZONNum - 1
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    DataGrid_RotaryZON.Item(zon_center_buff, circle_X_buff).Value() = ""
                                Case Else
                                    DataGrid_HandZON.Item(zon_center_buff, circle_X_buff).Value() = ""
                            End Select
                            circle_X_buff = circle_X_buff + 1
                        Loop
                        zon_center_buff = zon_center_buff + 1
                    Loop

                    command_sousin("@READ ZON", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZON, True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                ' Writes the zone table in stages: @INIT ZON, then @WRITE ZON, then one line per
                ' filled row, then the Delimiter. A tuusin_error after the init or after @WRITE
                ' ZON stops the case with index 0 before any row is sent.
                Case AllCommand.WRITE_ZON
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    ZON_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        GRID_ALL_VISIBLE(3)
                    Else
                        GRID_ALL_VISIBLE(7)
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@INIT ZON", True)

                    ' 400 is the first argument used for every @INIT command in this method.
                    jusin_kaisuu_hyouji(400, "", True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                    Else
                        command_sousin("@WRITE ZON", True)


                        jusin_kaisuu_hyouji(5, "", True)
                        If Message.tuusin_error = True Then
                            Bar_End()
                            メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        Else
                            ' Holds the last row index. With ZONNum 0 the For loop does not run,
                            ' and only the Delimiter follows @WRITE ZON.
                            python_kazu_buff = データ.ZONNum - 1

                            For Main_Form_Timer1_Tick_kazu_Z = 0 To python_kazu_buff
                                ZON_Temp = ""
                                Select Case データ.INIT_PRM_Menu
                                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                        ' FormattedValue is the text as displayed in the grid, so
                                        ' each line carries the shown format of the cell rather
                                        ' than the raw stored value.
                                        Main_Form_Timer1_Tick_Grid = DataGrid_RotaryZON.Item(0, Main_Form_Timer1_Tick_kazu_Z).FormattedValue
                                        Main_Form_Timer1_Tick_Grid_X = DataGrid_RotaryZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).FormattedValue
                                        Main_Form_Timer1_Tick_Grid_Y = DataGrid_RotaryZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).FormattedValue
                                    Case Else
                                        Main_Form_Timer1_Tick_Grid = DataGrid_HandZON.Item(0, Main_Form_Timer1_Tick_kazu_Z).FormattedValue
                                        Main_Form_Timer1_Tick_Grid_X = DataGrid_HandZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).FormattedValue
                                        Main_Form_Timer1_Tick_Grid_Y = DataGrid_HandZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).FormattedValue
                                End Select
                                ' Skips a row only when both X and Y are empty; such a row keeps
                                ' its colour. A row with one value is still sent with the other
                                ' side empty: zone 2 with X "5.00" and no Y gives "Z2=5.00,".
                                If Main_Form_Timer1_Tick_Grid_X = "" And Main_Form_Timer1_Tick_Grid_Y = "" Then GoTo Main_Form_Timer1_Tick_kazu_next

                                ' Example: column 0 "1", X "10.00" and Y "20.00" produce
                                ' "Z1=10.00,20.00".
                                ZON_Temp = "Z" & Main_Form_Timer1_Tick_Grid & "=" & Main_Form_Timer1_Tick_Grid_X & "," & Main_Form_Timer1_Tick_Grid_Y

                                If ZON_Temp <> "" Then
                                    command_sousin(ZON_Temp, True)
                                    ' The first argument 2 appears only after single data lines,
                                    ' Cntrl_c and the PRM35 line. Commands use 5 or more.
                                    jusin_kaisuu_hyouji(2, "", False)
                                    ' When outou is True after a data line, the code reads once
                                    ' more with 5 and leaves through the error exit. The error
                                    ' exit shows the error box and ends the method without the
                                    ' Delimiter.
                                    If outou = True Then
                                        jusin_kaisuu_hyouji(5, "", False)
                                        GoTo Main_Form_Timer1_Tick_OutErr
                                    End If
                                End If

                                ' A tuusin_error here reports the zero-based row index, not the
                                ' zone number, and ends the method through Resume_Next1, so no
                                ' later row is sent.
                                If Message.tuusin_error = True Then
                                    Bar_End()
                                    メッセージ.tuusin_NG_Data_sousin(Button_Command, Main_Form_Timer1_Tick_kazu_Z)
                                    GoTo Main_Form_Timer1_Tick_Resume_Next1
                                End If

                                ' A row's value cells turn black only after its line was sent
                                ' without error. Skipped rows, and rows after a failure, keep
                                ' their current colour.
                                Select Case データ.INIT_PRM_Menu
                                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                        Main_Form_Timer1_Tick_kazu_X = 1
                                        Do While Main_Form_Timer1_Tick_kazu_X <= 2
                                            DataGrid_RotaryZON.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu_Z).Style.ForeColor = Color.Black
                                            Main_Form_Timer1_Tick_kazu_X = Main_Form_Timer1_Tick_kazu_X + 1
                                        Loop
                                    Case Else
                                        Main_Form_Timer1_Tick_kazu_X = 1
                                        Do While Main_Form_Timer1_Tick_kazu_X <= 2
                                            DataGrid_HandZON.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu_Z).Style.ForeColor = Color.Black
                                            Main_Form_Timer1_Tick_kazu_X = Main_Form_Timer1_Tick_kazu_X + 1
                                        Loop
                                End Select

' Both skipped rows and written rows continue here, so every row from 0 to ZONNum - 1 is visited
' once.
Main_Form_Timer1_Tick_kazu_next:
                            Next
                            ' Reached only after every row has been handled. Each early exit from
                            ' the loop leaves the method before this point, so the Delimiter is
                            ' never sent after a failure.
                            command_sousin(Delimiter, False)
                            jusin_kaisuu_hyouji(5, "", True)
                            Bar_End()
                            メッセージ.tuusin_Data_jusin(Button_Command)
                            last_syori()
                        End If
                    End If

                ' Sends @INIT ERR and then empties the error history box. No tuusin_error test
                ' sits between the two, so the box is emptied whatever the reply.
                Case AllCommand.INIT_ERR
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@INIT ERR", True)
                    jusin_kaisuu_hyouji(400, "", True)

                    Err_Rireki.Text = ""
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Clears the zone table on the controller and then in the grid. InitPnt_Check and
                ' the PointPulseCheck flag are tested before anything is sent, so a failed check
                ' or a flagged type leaves both tables as they are.
                Case AllCommand.INIT_ZON
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If InitPnt_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ' PointPulseCheck is read right after InitPnt_Check. When it is True, the case
                    ' shows TypeDifferentInitPntMessage and ends the pass without sending.
                    If データ.PointPulseCheck = True Then
                        メッセージ.TypeDifferentInitPntMessage()
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ZON_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        GRID_ALL_VISIBLE(3)
                    Else
                        GRID_ALL_VISIBLE(7)
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@INIT ZON", True)
                    jusin_kaisuu_hyouji(400, "", True)

                    ' Empties each value cell, resets its colour to black, and calls DoEvents
                    ' after each of the ZONNum by 5 cells so the form keeps repainting during the
                    ' clear.
                    zon_center_buff = 1
                    Do While zon_center_buff <= ZON_CENTER_MAX
                        circle_X_buff = 0
                        Do While circle_X_buff <= データ.ZONNum - 1
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    DataGrid_RotaryZON.Item(zon_center_buff, circle_X_buff).Value() = ""
                                    DataGrid_RotaryZON.Item(zon_center_buff, circle_X_buff).Style.ForeColor = Color.Black
                                Case Else
                                    DataGrid_HandZON.Item(zon_center_buff, circle_X_buff).Value() = ""
                                    DataGrid_HandZON.Item(zon_center_buff, circle_X_buff).Style.ForeColor = Color.Black
                            End Select
                            System.Windows.Forms.Application.DoEvents()
                            circle_X_buff = circle_X_buff + 1
                        Loop
                        zon_center_buff = zon_center_buff + 1
                    Loop

                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                ' Sends @INIT ORG with the @INIT first argument and reads nothing back.
                Case AllCommand.INIT_ORG
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@INIT ORG", True)
                    jusin_kaisuu_hyouji(400, "", True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Reads the point table after emptying the point grid. Rotary rows are cleared
                ' over columns 1 to PNT_CENTER_MAX (5) and hand rows over columns 1 to 6. For
                ' example, a hand grid with PNTNum 8 has 48 cells emptied before @READ PNT is
                ' sent.
                Case AllCommand.READ_PNT
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    PNT_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        GRID_ALL_VISIBLE(0)
                    Else
                        GRID_ALL_VISIBLE(4)
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()

                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Main_Form_Timer1_Tick_kazu_X = 1
                            Do While Main_Form_Timer1_Tick_kazu_X <= PNT_CENTER_MAX
                                Main_Form_Timer1_Tick_kazu = 0
                                python_kazu_buff = データ.PNTNum - 1
                                Do While Main_Form_Timer1_Tick_kazu <= python_kazu_buff
                                    DataGrid_RotaryPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                    Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                Loop
                                Main_Form_Timer1_Tick_kazu_X = Main_Form_Timer1_Tick_kazu_X + 1
                            Loop
                        Case Else
                            Main_Form_Timer1_Tick_kazu_X = 1
                            Do While Main_Form_Timer1_Tick_kazu_X <= 6
                                Main_Form_Timer1_Tick_kazu = 0
                                python_kazu_buff = データ.PNTNum - 1
                                Do While Main_Form_Timer1_Tick_kazu <= python_kazu_buff
                                    DataGrid_HandPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                    Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                Loop
                                Main_Form_Timer1_Tick_kazu_X = Main_Form_Timer1_Tick_kazu_X + 1
                            Loop
                    End Select

                    command_sousin("@READ PNT", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_POINT, True)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                ' Reads all parameters with the PRM code, then takes the model number from row 0,
                ' column 1 of the active parameter grid. The active grid is the pulse or point
                ' grid of the rotary or hand family. The model number is passed to
                ' グリッド変更.Parameter_Grid_Moji_Input and stored in データ.INIT_PRM_Menu.
                Case AllCommand.READ_PRM
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    PRM_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        ' The layout follows データ.PulseType: 2 or 6 for the pulse parameter grid,
                        ' and 1 or 5 for the point parameter grid.
                        If データ.PulseType = True Then
                            GRID_ALL_VISIBLE(2)
                        Else
                            GRID_ALL_VISIBLE(1)
                        End If
                    Else
                        If データ.PulseType = True Then
                            GRID_ALL_VISIBLE(6)
                        Else
                            GRID_ALL_VISIBLE(5)
                        End If
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@READ PRM", True)

                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_PRM, True)

                    ' A failed read is reported with index 0 and leaves through Resume_Next0, so
                    ' no model number is taken after a failed read.
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ' Keeps ReceiveStrokeData as it stands right after the read. It is written
                    ' back below, after Parameter_Grid_Moji_Input and Parameter_No_Change, but
                    ' only for point models outside the rotary range; pulse and rotary models keep
                    ' the value those calls leave.
                    python_kazu_buff = データ.ReceiveStrokeData

                    If データ.PulseType = True Then
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                ' Under Option Strict Off the cell value converts implicitly to
                                ' Integer. Cell text that is not a number raises an error that
                                ' goes to the error exit.
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_RotaryPulsePRM.Item(1, 0).Value
                            Case Else
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPulsePRM.Item(1, 0).Value
                        End Select
                    Else
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_RotaryPointPRM.Item(1, 0).Value
                            Case Else
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPointPRM.Item(1, 0).Value
                        End Select
                    End If

                    ' A True result ends the method at once, skipping Bar_End, last_syori and the
                    ' park at NORMAL.
                    If グリッド変更.Parameter_Grid_Moji_Input(Main_Form_Timer1_Tick_Grid_PRM, False) = True Then
                        Exit Sub
                    End If
                    データ.INIT_PRM_Menu = Main_Form_Timer1_Tick_Grid_PRM

                    メッセージ.Parameter_No_Change()

                    ' The rotary branch of this Select is empty on purpose, so only point models
                    ' outside the rotary range get the stored stroke value back.
                    If データ.PulseType = False Then
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Case Else
                                データ.ReceiveStrokeData = python_kazu_buff
                        End Select
                    End If

                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)

                    last_syori()

                ' Builds the strings expected from the grids into the データ.Verification_Disp
                ' arrays. It then reads the zone or point table and the parameters with the
                ' ZON_CHECK, POINT_CHECK and PRM_CHECK codes. Confirmation and Trnsmit_Check run
                ' first, but First_syori is not called.
                Case AllCommand.VERIFICATION
                    ' Row cursor for the parameter grid in the PRM loops below. It must start at 0
                    ' because those loops only move it forward.
                    Main_Form_Timer1_Tick_kazu = 0
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ' Reads parameter データ.PRMNo_PRM_NO with the READ code before the tables are
                    ' built; the monitor poll sends the same query.
                    command_sousin("@?PRM " & データ.PRMNo_PRM_NO, True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_READ, False)

                    ' Indices 0 to PNTNum, PRMNum and ZONNum inclusive are emptied, one past the
                    ' last row the fill loops use. Every entry therefore starts as an empty
                    ' string, and a row without data stays empty.
                    For Main_Form_Timer1_Tick_kazu_P = 0 To データ.PNTNum
                        データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = ""
                        データ.Verification_ReadPnt(Main_Form_Timer1_Tick_kazu_P) = ""
                    Next

                    For Main_Form_Timer1_Tick_kazu_PRM = 0 To データ.PRMNum
                        データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = ""
                        データ.Verification_ReadPrm(Main_Form_Timer1_Tick_kazu_PRM) = ""
                    Next

                    For Main_Form_Timer1_Tick_kazu_Z = 0 To データ.ZONNum
                        データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = ""
                        データ.Verification_ReadZon(Main_Form_Timer1_Tick_kazu_Z) = ""
                    Next

                    Select Case データ.INIT_PRM_Menu
                        ' Hand and slider models share the hand grids, and rotary models use the
                        ' next branch. Any other データ.INIT_PRM_Menu value ends the method through
                        ' Exit Sub after Bar_Start, with nothing sent.
                        Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H, Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                            If データ.PulseType = True Then

                                For Main_Form_Timer1_Tick_kazu_Z = 0 To データ.ZONNum - 1
                                    ' Builds the zone string from "Z", the zone number and "=",
                                    ' then adds each non-empty value formatted "0.00" with a
                                    ' comma, and Left drops the trailing comma. Example: X "12.5"
                                    ' and Y "3" give "Z1=12.50,3.00", and with Y empty the result
                                    ' is "Z1=12.50". Single.Parse uses the current culture, and
                                    ' text it cannot read goes to the error exit.
                                    If (DataGrid_HandZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).Value <> "" Or DataGrid_HandZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).Value <> "") Then
                                        データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = "Z" & DataGrid_HandZON.Item(0, Main_Form_Timer1_Tick_kazu_Z).Value & "="
                                        If DataGrid_HandZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).Value <> "" Then
                                            データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) _
                                                                                                                                    & Format(Single.Parse(DataGrid_HandZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).Value), "0.00") & ","
                                        End If
                                        If DataGrid_HandZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).Value <> "" Then
                                            データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) _
                                                                                                                                    & Format(Single.Parse(DataGrid_HandZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).Value), "0.00") & ","
                                        End If
                                        データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = Microsoft.VisualBasic.Left(データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z), Len(データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z)) - 1)
                                    End If
                                Next

                                ' Walks parameter numbers and grid rows together.
                                ' Main_Form_Timer1_Tick_kazu_PRM counts 0 to PRMNum - 1, and the
                                ' grid row at Main_Form_Timer1_Tick_kazu is used only when Int of
                                ' its column 0 equals that number, after which the row cursor
                                ' moves on. A number with no row becomes "**". Example: rows
                                ' numbered 0, 1 and 3 give entries for 0 and 1, "**" for 2, and
                                ' the third row for 3, so rows must be in ascending order.
                                For Main_Form_Timer1_Tick_kazu_PRM = 0 To データ.PRMNum - 1
                                    If Main_Form_Timer1_Tick_kazu < DataGrid_HandPulsePRM.RowCount Then
                                        If Int(DataGrid_HandPulsePRM.Item(0, Main_Form_Timer1_Tick_kazu).Value) = Main_Form_Timer1_Tick_kazu_PRM Then
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "PRM" & DataGrid_HandPulsePRM.Item(0, Main_Form_Timer1_Tick_kazu).Value & "=" _
                                                        & DataGrid_HandPulsePRM.Item(1, Main_Form_Timer1_Tick_kazu).Value
                                            Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                        Else
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                        End If
                                    Else
                                        データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                    End If
                                Next
                            Else

                                ' Builds the point string from "P", the point number and "=", then
                                ' adds each non-empty value of columns 1 to 4 with a comma, and
                                ' removes the last comma. Empty values are dropped rather than
                                ' kept as empty fields: X "A", Y empty, O "30" and U empty give
                                ' "P5=A,30". Point text is copied as it is, without the "0.00"
                                ' formatting applied to zones.
                                For Main_Form_Timer1_Tick_kazu_P = 0 To データ.PNTNum - 1

                                    If (DataGrid_HandPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).Value <> "" Or DataGrid_HandPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).Value <> "" Or DataGrid_HandPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).Value <> "" Or DataGrid_HandPNT.Item(4, Main_Form_Timer1_Tick_kazu_P).Value <> "") Then
                                        データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = "P" & DataGrid_HandPNT.Item(0, Main_Form_Timer1_Tick_kazu_P).Value & "="
                                        If DataGrid_HandPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).Value <> "" Then
                                            データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) & DataGrid_HandPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).Value & ","
                                        End If
                                        If DataGrid_HandPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).Value <> "" Then
                                            データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) & DataGrid_HandPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).Value & ","
                                        End If
                                        If DataGrid_HandPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).Value <> "" Then
                                            データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) & DataGrid_HandPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).Value & ","
                                        End If
                                        If DataGrid_HandPNT.Item(4, Main_Form_Timer1_Tick_kazu_P).Value <> "" Then
                                            データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) & DataGrid_HandPNT.Item(4, Main_Form_Timer1_Tick_kazu_P).Value & ","
                                        End If
                                        データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = Microsoft.VisualBasic.Left(データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P), Len(データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P)) - 1)
                                    End If

                                Next

                                For Main_Form_Timer1_Tick_kazu_PRM = 0 To データ.PRMNum - 1
                                    If Main_Form_Timer1_Tick_kazu < DataGrid_HandPointPRM.RowCount Then
                                        If Int(DataGrid_HandPointPRM.Item(0, Main_Form_Timer1_Tick_kazu).Value) = Main_Form_Timer1_Tick_kazu_PRM Then
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "PRM" & DataGrid_HandPointPRM.Item(0, Main_Form_Timer1_Tick_kazu).Value & "=" _
                                                        & DataGrid_HandPointPRM.Item(1, Main_Form_Timer1_Tick_kazu).Value
                                            Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                        Else
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                        End If
                                    Else
                                        データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                    End If
                                Next
                            End If

                            ' Pulse models are checked on zones and point models on points. Both
                            ' then read the parameters with PRM_CHECK.
                            If データ.PulseType = True Then
                                command_sousin("@READ ZON", True)
                                jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZON_CHECK, False)
                            Else
                                command_sousin("@READ PNT", True)
                                jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_POINT_CHECK, False)
                            End If

                            command_sousin("@READ PRM", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_PRM_CHECK, False)
                            ' This branch ends with Bar_End and last_syori only; neither
                            ' tuusin_Data_jusin nor tuusin_NG_Data_sousin is called here.
                            Bar_End()
                            last_syori()

                        ' Rotary models use the same construction from the rotary grids, with
                        ' three point value columns instead of four.
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            If データ.PulseType = True Then

                                For Main_Form_Timer1_Tick_kazu_Z = 0 To データ.ZONNum - 1
                                    If (DataGrid_RotaryZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).Value <> "" Or DataGrid_RotaryZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).Value <> "") Then
                                        データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = "Z" & DataGrid_RotaryZON.Item(0, Main_Form_Timer1_Tick_kazu_Z).Value & "="
                                        If DataGrid_RotaryZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).Value <> "" Then
                                            データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) _
                                                                                                                                    & Format(Single.Parse(DataGrid_RotaryZON.Item(1, Main_Form_Timer1_Tick_kazu_Z).Value), "0.00") & ","
                                        End If
                                        If DataGrid_RotaryZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).Value <> "" Then
                                            データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) _
                                                                                                                                    & Format(Single.Parse(DataGrid_RotaryZON.Item(2, Main_Form_Timer1_Tick_kazu_Z).Value), "0.00") & ","
                                        End If
                                        データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z) = Microsoft.VisualBasic.Left(データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z), Len(データ.Verification_DispZon(Main_Form_Timer1_Tick_kazu_Z)) - 1)
                                    End If
                                Next

                                For Main_Form_Timer1_Tick_kazu_PRM = 0 To データ.PRMNum - 1
                                    If Main_Form_Timer1_Tick_kazu < DataGrid_RotaryPulsePRM.RowCount Then
                                        If Int(DataGrid_RotaryPulsePRM.Item(0, Main_Form_Timer1_Tick_kazu).Value) = Main_Form_Timer1_Tick_kazu_PRM Then
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "PRM" & DataGrid_RotaryPulsePRM.Item(0, Main_Form_Timer1_Tick_kazu).Value & "=" _
                                                        & DataGrid_RotaryPulsePRM.Item(1, Main_Form_Timer1_Tick_kazu).Value
                                            Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                        Else
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                        End If
                                    Else
                                        データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                    End If
                                Next
                            Else

                                For Main_Form_Timer1_Tick_kazu_P = 0 To データ.PNTNum - 1
                                    If (DataGrid_RotaryPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).Value <> "" Or DataGrid_RotaryPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).Value <> "" Or DataGrid_RotaryPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).Value <> "") Then
                                        データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = "P" & DataGrid_RotaryPNT.Item(0, Main_Form_Timer1_Tick_kazu_P).Value & "="
                                        If DataGrid_RotaryPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).Value <> "" Then
                                            データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) & DataGrid_RotaryPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).Value & ","
                                        End If
                                        If DataGrid_RotaryPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).Value <> "" Then
                                            データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) & DataGrid_RotaryPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).Value & ","
                                        End If
                                        If DataGrid_RotaryPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).Value <> "" Then
                                            データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) & DataGrid_RotaryPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).Value & ","
                                        End If
                                        データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P) = Microsoft.VisualBasic.Left(データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P), Len(データ.Verification_DispPnt(Main_Form_Timer1_Tick_kazu_P)) - 1)
                                    End If
                                Next

                                For Main_Form_Timer1_Tick_kazu_PRM = 0 To データ.PRMNum - 1
                                    If Main_Form_Timer1_Tick_kazu < DataGrid_RotaryPointPRM.RowCount Then
                                        ' Only the rotary point parameter entries get vbCrLf after
                                        ' the value; the other three parameter loops add no line
                                        ' break.
                                        If Int(DataGrid_RotaryPointPRM.Item(0, Main_Form_Timer1_Tick_kazu).Value) = Main_Form_Timer1_Tick_kazu_PRM Then
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "PRM" & DataGrid_RotaryPointPRM.Item(0, Main_Form_Timer1_Tick_kazu).Value & "=" _
                                                        & DataGrid_RotaryPointPRM.Item(1, Main_Form_Timer1_Tick_kazu).Value & vbCrLf
                                            Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                        Else
                                            データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                        End If
                                    Else
                                        データ.Verification_DispPrm(Main_Form_Timer1_Tick_kazu_PRM) = "**"
                                    End If
                                Next
                            End If

                            If データ.PulseType = True Then
                                command_sousin("@READ ZON", True)
                                jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZON_CHECK, False)
                            Else
                                command_sousin("@READ PNT", True)
                                jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_POINT_CHECK, False)
                            End If

                            command_sousin("@READ PRM", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_PRM_CHECK, False)
                            Bar_End()
                            last_syori()
                        Case Else
                            ' Models outside the hand, slider and rotary ranges end the method
                            ' here, after confirmation and Bar_Start.
                            Exit Sub
                    End Select

                ' Writes the point table the way WRITE_ZON writes zones, after a chain of checks.
                ' The first check is InitPnt_Check with PointPulseCheck and DifferentCheckStart,
                ' and the second is ReadWrite_Check with DifferentCheck and DifferentCheckStart. A
                ' failed check, or a flag raised after a message is shown, leaves through
                ' Resume_Next0 before anything is sent.
                Case AllCommand.WRITE_PNT
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    データ.DifferentCheckStart = False

                    ' DifferentCheckStart was cleared just before this call and is cleared again
                    ' before ReadWrite_Check, so a True value after either check was set while
                    ' that check ran.
                    If InitPnt_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If データ.PointPulseCheck = True Then
                        メッセージ.TypeDifferentReadWritePntMessage()
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ' The message depends on the live Button_Command: StartSupportSoftMessage only
                    ' when it reads COM_SET at this point, ChangeSupportSoftMessage otherwise.
                    If データ.DifferentCheckStart = True Then
                        If Button_Command = AllCommand.COM_SET Then
                            メッセージ.StartSupportSoftMessage()
                        Else
                            メッセージ.ChangeSupportSoftMessage()
                        End If
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    データ.DifferentCheckStart = False

                    If ReadWrite_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If データ.DifferentCheck = True Then
                        メッセージ.InitDifferentReadWritePntMessage()
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ' Here the choice is ChangeControllerMessage only when Button_Command reads
                    ' INIT_PRM_NoQuestion at this point, and ChangeSupportSoftMessage otherwise.
                    If データ.DifferentCheckStart = True Then
                        If Button_Command = AllCommand.INIT_PRM_NoQuestion Then
                            メッセージ.ChangeControllerMessage()
                        Else
                            メッセージ.ChangeSupportSoftMessage()
                        End If
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If ErrNumber = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ' The point view and layout 0 or 4 are set only after all checks have passed,
                    ' so a refused write does not change the view.
                    PNT_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        GRID_ALL_VISIBLE(0)
                    Else
                        GRID_ALL_VISIBLE(4)
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    ' The table is initialised with @INIT PNT before @WRITE PNT, and the write
                    ' begins only if the init raised no tuusin_error.
                    command_sousin("@INIT PNT", True)
                    jusin_kaisuu_hyouji(400, "", True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                    Else
                        command_sousin("@WRITE PNT", True)

                        jusin_kaisuu_hyouji(5, "", True)
                        ' Holds the last row index, PNTNum - 1, so rows 0 to PNTNum - 1 are
                        ' visited.
                        python_kazu_buff = データ.PNTNum - 1

                        For Main_Form_Timer1_Tick_kazu_P = 0 To python_kazu_buff
                            ZON_Temp = ""
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    ' Rotary grids have no U column, so
                                    ' Main_Form_Timer1_Tick_Grid_U is set to an empty string. The
                                    ' empty-row test and the line formats below then work for both
                                    ' grid families.
                                    Main_Form_Timer1_Tick_Grid_P = DataGrid_RotaryPNT.Item(0, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_X = DataGrid_RotaryPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_Y = DataGrid_RotaryPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_O = DataGrid_RotaryPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_U = ""
                                Case Else
                                    Main_Form_Timer1_Tick_Grid_P = DataGrid_HandPNT.Item(0, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_X = DataGrid_HandPNT.Item(1, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_Y = DataGrid_HandPNT.Item(2, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_O = DataGrid_HandPNT.Item(3, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                                    Main_Form_Timer1_Tick_Grid_U = DataGrid_HandPNT.Item(4, Main_Form_Timer1_Tick_kazu_P).FormattedValue
                            End Select
                            ' Skips a row only when X, Y, O and U are all empty; a value in column
                            ' 0 alone does not make the row count as filled.
                            If Main_Form_Timer1_Tick_Grid_X = "" And Main_Form_Timer1_Tick_Grid_Y = "" And Main_Form_Timer1_Tick_Grid_O = "" And Main_Form_Timer1_Tick_Grid_U = "" Then GoTo Main_Form_Timer1_Tick_kazu_next_1

                            ' The line layout depends on the mode letter in the X column, and
                            ' empty cells stay as empty fields between commas. Hand rows: "A" or
                            ' "I" send X,Y,O; "O" or "C" send X,O,U without Y; "U" or any other
                            ' letter send X,Y,O,U. Rotary rows: "B" sends X,Y and every other
                            ' letter sends X,Y,O. Example: hand row 3 with "O", Y "5", O "30" and
                            ' U "40" gives "P3=O,30,40".
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    If Main_Form_Timer1_Tick_Grid_X = "A" Or _
                                    Main_Form_Timer1_Tick_Grid_X = "I" Then
                                        ZON_Temp = "P" & Main_Form_Timer1_Tick_Grid_P & "=" & _
                                                Main_Form_Timer1_Tick_Grid_X & "," & _
                                                Main_Form_Timer1_Tick_Grid_Y & "," & _
                                                Main_Form_Timer1_Tick_Grid_O
                                    Else
                                        If Main_Form_Timer1_Tick_Grid_X = "B" Then
                                            ZON_Temp = "P" & Main_Form_Timer1_Tick_Grid_P & "=" & _
                                                Main_Form_Timer1_Tick_Grid_X & "," & _
                                                Main_Form_Timer1_Tick_Grid_Y
                                        Else
                                            ZON_Temp = "P" & Main_Form_Timer1_Tick_Grid_P & "=" & _
                                                Main_Form_Timer1_Tick_Grid_X & "," & _
                                                Main_Form_Timer1_Tick_Grid_Y & "," & _
                                                Main_Form_Timer1_Tick_Grid_O
                                        End If
                                    End If
                                Case Else
                                    If Main_Form_Timer1_Tick_Grid_X = "A" Or _
                                    Main_Form_Timer1_Tick_Grid_X = "I" Then
                                        ZON_Temp = "P" & Main_Form_Timer1_Tick_Grid_P & "=" & _
                                                Main_Form_Timer1_Tick_Grid_X & "," & _
                                                Main_Form_Timer1_Tick_Grid_Y & "," & _
                                                Main_Form_Timer1_Tick_Grid_O
                                    Else
                                        If Main_Form_Timer1_Tick_Grid_X = "O" Or _
                                        Main_Form_Timer1_Tick_Grid_X = "C" Then
                                            ZON_Temp = "P" & Main_Form_Timer1_Tick_Grid_P & "=" & _
                                                Main_Form_Timer1_Tick_Grid_X & "," & _
                                                Main_Form_Timer1_Tick_Grid_O & "," & _
                                                Main_Form_Timer1_Tick_Grid_U
                                        Else
                                            If Main_Form_Timer1_Tick_Grid_X = "U" Then
                                                ZON_Temp = "P" & Main_Form_Timer1_Tick_Grid_P & "=" & _
                                                    Main_Form_Timer1_Tick_Grid_X & "," & _
                                                    Main_Form_Timer1_Tick_Grid_Y & "," & _
                                                    Main_Form_Timer1_Tick_Grid_O & "," & _
              Main_Form_Timer1_Tick_Grid_U
                                            Else
                                                ZON_Temp = "P" & Main_Form_Timer1_Tick_Grid_P & "=" & _
                                                    Main_Form_Timer1_Tick_Grid_X & "," & _
                                                    Main_Form_Timer1_Tick_Grid_Y & "," & _
                                                    Main_Form_Timer1_Tick_Grid_O & "," & _
              Main_Form_Timer1_Tick_Grid_U
                                            End If
                                        End If
                                    End If
                            End Select

                            If ZON_Temp <> "" Then
                                command_sousin(ZON_Temp, True)
                                ' As with zones, each point line is followed by a read with 2, and
                                ' outou True after it goes to the error exit after one more read.
                                jusin_kaisuu_hyouji(2, "", False)
                                If outou = True Then
                                    jusin_kaisuu_hyouji(5, "", False)
                                    GoTo Main_Form_Timer1_Tick_OutErr
                                End If
                            End If
                            ' A tuusin_error here passes the zero-based row index to
                            ' tuusin_NG_Data_sousin and ends the method through Resume_Next1
                            ' without the Delimiter.
                            If Message.tuusin_error = True Then
                                Bar_End()
                                メッセージ.tuusin_NG_Data_sousin(Button_Command, Main_Form_Timer1_Tick_kazu_P)
                                GoTo Main_Form_Timer1_Tick_Resume_Next1
                            End If

                            ' Resets the colour over the same columns the line is built from: 1 to
                            ' 3 for rotary rows and 1 to 4 for hand rows.
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    Main_Form_Timer1_Tick_kazu_X = 1
                                    Do While Main_Form_Timer1_Tick_kazu_X <= 3
                                        DataGrid_RotaryPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu_P).Style.ForeColor = Color.Black
                                        Main_Form_Timer1_Tick_kazu_X = Main_Form_Timer1_Tick_kazu_X + 1
                                    Loop
                                Case Else
                                    Main_Form_Timer1_Tick_kazu_X = 1
                                    Do While Main_Form_Timer1_Tick_kazu_X <= 4
                                        DataGrid_HandPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu_P).Style.ForeColor = Color.Black
                                        Main_Form_Timer1_Tick_kazu_X = Main_Form_Timer1_Tick_kazu_X + 1
                                    Loop
                            End Select

Main_Form_Timer1_Tick_kazu_next_1:
                        Next
                        ' Reached only when every filled row was accepted; each failure leaves the
                        ' method before this point.
                        command_sousin(Delimiter, False)
                        jusin_kaisuu_hyouji(5, "", True)
                        Bar_End()
                        メッセージ.tuusin_Data_jusin(Button_Command)
                        last_syori()
                    End If

                ' Runs the same check chain as WRITE_PNT with the parameter messages, then sends
                ' @WRITE PRM, one "PRM<n>=<value>" line per grid row, and the Delimiter. There is
                ' no @INIT step before the parameter write.
                Case AllCommand.WRITE_PRM
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()

                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    Bar_Start()
                    If Trnsmit_Check() = False Then GoTo Main_Form_Timer1_Tick_Resume_Next0

                    データ.DifferentCheckStart = False

                    If InitPnt_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If データ.PointPulseCheck = True Then
                        メッセージ.TypetDifferentReadWritePrmMessage()
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If データ.DifferentCheckStart = True Then
                        If Button_Command = AllCommand.COM_SET Then
                            メッセージ.StartSupportSoftMessage()
                        Else
                            メッセージ.ChangeSupportSoftMessage()
                        End If
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    データ.DifferentCheckStart = False

                    If ReadWrite_Check() = False Then GoTo Main_Form_Timer1_Tick_Resume_Next0

                    If データ.DifferentCheck = True Then
                        メッセージ.InittDifferentReadWritePrmMessage()
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If データ.DifferentCheckStart = True Then
                        If Button_Command = AllCommand.INIT_PRM_NoQuestion Then
                            メッセージ.ChangeControllerMessage()
                        Else
                            メッセージ.ChangeSupportSoftMessage()
                        End If
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    PRM_hyouji.Checked = True

                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                      Then
                        If データ.PulseType = True Then
                            GRID_ALL_VISIBLE(2)
                        Else
                            GRID_ALL_VISIBLE(1)
                        End If
                    Else
                        If データ.PulseType = True Then
                            GRID_ALL_VISIBLE(6)
                        Else
                            GRID_ALL_VISIBLE(5)
                        End If
                    End If


                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()

                    ' The parameter layout is set and 受信データ emptied before the block begins, so
                    ' the box shows only this write.
                    command_sousin("@WRITE PRM", True)
                    jusin_kaisuu_hyouji(5, "", True)

                    ' Row 0 is not sent, because its column 1 holds the value READ_PRM stores as
                    ' データ.INIT_PRM_Menu. Rows 1 to 10 are sent for pulse grids, 1 to 13 for the
                    ' rotary point grid and 1 to 18 for the hand point grid, so each grid needs at
                    ' least that many rows. Example: a row with column 0 "4" and value "120" sends
                    ' "PRM4=120".
                    If データ.PulseType = True Then
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                For Main_Form_Timer1_Tick_kazu_PRM = 1 To 10
                                    Sousin_Data = "PRM" & DataGrid_RotaryPulsePRM.Item(0, Main_Form_Timer1_Tick_kazu_PRM).Value & "=" _
                                                        & DataGrid_RotaryPulsePRM.Item(1, Main_Form_Timer1_Tick_kazu_PRM).Value
                                    command_sousin(Sousin_Data, True)
                                    jusin_kaisuu_hyouji(2, "", False)
                                    If outou = True Then
                                        jusin_kaisuu_hyouji(5, "", False)
                                        GoTo Main_Form_Timer1_Tick_OutErr
                                    End If
                                    ' The grid row number passed to tuusin_NG_Data_sousin starts
                                    ' at 1 here, where the zone and point writes pass indices from
                                    ' 0.
                                    If Message.tuusin_error = True Then
                                        Bar_End()
                                        メッセージ.tuusin_NG_Data_sousin(Button_Command, Main_Form_Timer1_Tick_kazu_PRM)
                                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                                    End If
                                Next
                            Case Else
                                For Main_Form_Timer1_Tick_kazu_PRM = 1 To 10
                                    Sousin_Data = "PRM" & DataGrid_HandPulsePRM.Item(0, Main_Form_Timer1_Tick_kazu_PRM).Value & "=" _
                                                        & DataGrid_HandPulsePRM.Item(1, Main_Form_Timer1_Tick_kazu_PRM).Value
                                    command_sousin(Sousin_Data, True)
                                    jusin_kaisuu_hyouji(2, "", False)
                                    If outou = True Then
                                        jusin_kaisuu_hyouji(5, "", False)
                                        GoTo Main_Form_Timer1_Tick_OutErr
                                    End If
                                    If Message.tuusin_error = True Then
                                        Bar_End()
                                        メッセージ.tuusin_NG_Data_sousin(Button_Command, Main_Form_Timer1_Tick_kazu_PRM)
                                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                                    End If
                                Next
                        End Select
                    Else
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                For Main_Form_Timer1_Tick_kazu_PRM = 1 To 13
                                    Sousin_Data = "PRM" & DataGrid_RotaryPointPRM.Item(0, Main_Form_Timer1_Tick_kazu_PRM).Value & "=" _
                                                        & DataGrid_RotaryPointPRM.Item(1, Main_Form_Timer1_Tick_kazu_PRM).Value
                                    command_sousin(Sousin_Data, True)
                                    jusin_kaisuu_hyouji(2, "", False)
                                    If outou = True Then
                                        jusin_kaisuu_hyouji(5, "", False)
                                        GoTo Main_Form_Timer1_Tick_OutErr
                                    End If
                                    If Message.tuusin_error = True Then
                                        Bar_End()
                                        メッセージ.tuusin_NG_Data_sousin(Button_Command, Main_Form_Timer1_Tick_kazu_PRM)
                                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                                    End If
                                Next
                            Case Else
                                For Main_Form_Timer1_Tick_kazu_PRM = 1 To 18
                                    Sousin_Data = "PRM" & DataGrid_HandPointPRM.Item(0, Main_Form_Timer1_Tick_kazu_PRM).Value & "=" _
                                                        & DataGrid_HandPointPRM.Item(1, Main_Form_Timer1_Tick_kazu_PRM).Value
                                    command_sousin(Sousin_Data, True)
                                    jusin_kaisuu_hyouji(2, "", False)
                                    If outou = True Then
                                        jusin_kaisuu_hyouji(5, "", False)
                                        GoTo Main_Form_Timer1_Tick_OutErr
                                    End If
                                    If Message.tuusin_error = True Then
                                        Bar_End()
                                        メッセージ.tuusin_NG_Data_sousin(Button_Command, Main_Form_Timer1_Tick_kazu_PRM)
                                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                                    End If
                                Next
                        End Select
                    End If

                    ' Reached only when all rows were accepted, since every failure path above
                    ' leaves the method.
                    command_sousin(Delimiter, False)
                    jusin_kaisuu_hyouji(5, "", True)

                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)

                    last_syori()

                Case AllCommand.INIT_PNT
                    '　INIT PointMessage

                    First_syori()
                    ' Clears the point table on the controller. Only after a clean @INIT PNT are
                    ' the grid cells emptied and set black, over columns 1 to PNT_CENTER_MAX for
                    ' rotary rows and 1 to 6 for hand rows, with DoEvents after each cell.
                    System.Windows.Forms.Application.DoEvents()
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    If InitPnt_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    ' As in INIT_ZON, a raised PointPulseCheck after InitPnt_Check shows
                    ' TypeDifferentInitPntMessage and stops before anything is sent.
                    If データ.PointPulseCheck = True Then
                        メッセージ.TypeDifferentInitPntMessage()
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    PNT_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                    DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        GRID_ALL_VISIBLE(0)
                    Else
                        GRID_ALL_VISIBLE(4)
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@INIT PNT", True)
                    jusin_kaisuu_hyouji(400, "", True)
                    ' On an init error the grid keeps its values and the error is reported with
                    ' index 0; the clear below runs only in the Else branch.
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                    Else
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                Main_Form_Timer1_Tick_kazu = 0
                                python_kazu_buff = データ.PNTNum - 1
                                Do While Main_Form_Timer1_Tick_kazu <= python_kazu_buff
                                    For Main_Form_Timer1_Tick_kazu_X = 1 To PNT_CENTER_MAX
                                        DataGrid_RotaryPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                        DataGrid_RotaryPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Style.ForeColor = Color.Black
                                        System.Windows.Forms.Application.DoEvents()
                                    Next

                                    Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                Loop
                            Case Else
                                Main_Form_Timer1_Tick_kazu = 0
                                python_kazu_buff = データ.PNTNum - 1
                                Do While Main_Form_Timer1_Tick_kazu <= python_kazu_buff
                                    For Main_Form_Timer1_Tick_kazu_X = 1 To 6
                                        DataGrid_HandPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                        DataGrid_HandPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Style.ForeColor = Color.Black
                                        System.Windows.Forms.Application.DoEvents()

                                    Next
                                    Main_Form_Timer1_Tick_kazu = Main_Form_Timer1_Tick_kazu + 1
                                Loop
                        End Select
                        Bar_End()
                        メッセージ.tuusin_Data_jusin(Button_Command)
                        last_syori()
                    End If

                ' Three commands share the parameter initialisation. INIT_PRM_NoQuestion, which
                ' TYPE_LIMIT_CHANGE queues after its own confirmation, skips tuusin_kakunin, while
                ' the other two ask first.
                Case AllCommand.INIT_PRM_ShortCut, AllCommand.INIT_PRM_Menu, AllCommand.INIT_PRM_NoQuestion
                    '　PRM Inittype
                    First_syori()
                    System.Windows.Forms.Application.DoEvents()
                    If Button_Command <> AllCommand.INIT_PRM_NoQuestion Then
                        If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                            GoTo Main_Form_Timer1_Tick_Resume_Next0
                        End If
                    End If
                    Bar_Start()
                    If Trnsmit_Check() = False Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If
                    PRM_hyouji.Checked = True
                    If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or _
                     DataGrid_HandPNT.Visible = True Or DataGrid_HandZON.Visible = True _
                    Then
                        If データ.PulseType = True Then
                            GRID_ALL_VISIBLE(2)
                        Else
                            GRID_ALL_VISIBLE(1)
                        End If
                    Else
                        If データ.PulseType = True Then
                            GRID_ALL_VISIBLE(6)
                        Else
                            GRID_ALL_VISIBLE(5)
                        End If
                    End If

                    System.Windows.Forms.Application.DoEvents()
                    ' The model sent comes from データ.INIT_PRM_Menu for INIT_PRM_Menu, and otherwise
                    ' from the first two characters of PRM0_Text. It passes through an Integer, so
                    ' text "05" sends "@INIT PRM 5". Text that is not a number fails the
                    ' conversion and goes to the error exit.
                    If Button_Command = AllCommand.INIT_PRM_Menu Then
                        Main_Form_Timer1_Tick_Grid_PRM = データ.INIT_PRM_Menu
                    Else
                        Main_Form_Timer1_Tick_Grid_PRM = Mid(PRM0_Text.Text, 1, 2)
                    End If

                    受信データ.Text = ""
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@INIT PRM" & Space(1) & Main_Form_Timer1_Tick_Grid_PRM, True)
                    jusin_kaisuu_hyouji(400, "", True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                    Else
                        ' Trnsmit_Check runs again between the init and the re-read, but its
                        ' result does not change the flow. The following Parameter_Grid_Moji_Input
                        ' call passes True, where READ_PRM, READ_FIRST and the type changes pass
                        ' False.
                        Trnsmit_Check()

                        グリッド変更.Parameter_Grid_Moji_Input(Main_Form_Timer1_Tick_Grid_PRM, True)

                        ' The new model's parameters are read with the PRM code. An error is
                        ' reported with index 0 and leaves through Resume_Next0, so
                        ' データ.INIT_PRM_Menu then keeps its earlier value.
                        command_sousin("@READ PRM", True)

                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_PRM, True)
                        If Message.tuusin_error = True Then
                            Bar_End()
                            メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                            GoTo Main_Form_Timer1_Tick_Resume_Next0
                        End If

                        データ.DifferentCheck = False

                        データ.INIT_PRM_Menu = Main_Form_Timer1_Tick_Grid_PRM
                        ' The model box and captions follow the new model, as after opening a
                        ' file; SetBeforePRM0 keeps the box change from queueing another init.
                        SetBeforePRM0()
                        メッセージ.Parameter_No_Change()
                        ' The TopMost reset below runs only on the success path, because an error
                        ' above has already left this case.
                        Bar_End()
                        メッセージ.tuusin_Data_jusin(Button_Command)
                        last_syori()
                        ' Undoes the TopMost that case TYPE_LIMIT_CHANGE set before chaining into INIT_PRM_NoQuestion.
                        Me.TopMost = False
                    End If
                ' Runs while SelectForm_SelectController is in front. It checks the link, reads
                ' the parameters, takes the model from row 0 as READ_PRM does, reads zones for
                ' pulse models or points for point models, and then hides the selection form and
                ' shows this form. There is no confirmation and no Bar_Start here.
                Case AllCommand.READ_FIRST

                    ' On a failed link the selection form's label is hidden and its groups and
                    ' TYPE_SET shown again, InitControl is cleared, and the method ends without
                    ' last_syori or the park at NORMAL.
                    If Trnsmit_Check() = False Then
                        データ.InitControl = False
                        SelectForm_SelectController.TransmitLabel.Visible = False
                        SelectForm_SelectController.GroupBox1.Visible = True
                        SelectForm_SelectController.GroupBox2.Visible = True
                        SelectForm_SelectController.GroupBox3.Visible = True
                        SelectForm_SelectController.TYPE_SET.Visible = True
                        System.Windows.Forms.Application.DoEvents()
                        Exit Sub
                    End If

                    'タイムアウト頻繁に起こる為ソフト立ち上げから初回のみ初期化する

                    データ.SoftLaunchFirst = False

                    System.Windows.Forms.Application.DoEvents()
                    jusin_kaisuu_hyoujinashi_Saisyo()

                    '---モーター本体を情報受信　10秒---

                    command_sousin("@READ PRM", True)

                    ' On a read error the same restore is done, and SoftLaunchFirst, cleared
                    ' above, is set back to True. A failed first read therefore leaves that flag
                    ' as it was before this case.
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_PRM, True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        データ.InitControl = False
                        SelectForm_SelectController.TransmitLabel.Visible = False
                        SelectForm_SelectController.GroupBox1.Visible = True
                        SelectForm_SelectController.GroupBox2.Visible = True
                        SelectForm_SelectController.GroupBox3.Visible = True
                        SelectForm_SelectController.TYPE_SET.Visible = True
                        System.Windows.Forms.Application.DoEvents()

                        'タイムアウト頻繁に起こる為ソフト立ち上げから初回のみ初期化する
                        データ.SoftLaunchFirst = True
                        Exit Sub
                    End If

                    ' The stroke value saved here is written back twice below, after
                    ' Parameter_No_Change and again after the form is shown, for point models
                    ' outside the rotary range.
                    Main_Form_Timer1_Tick_Naked = データ.ReceiveStrokeData


                    If データ.PulseType = True Then
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_RotaryPulsePRM.Item(1, 0).Value
                            Case Else
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPulsePRM.Item(1, 0).Value
                        End Select
                    Else
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_RotaryPointPRM.Item(1, 0).Value
                            Case Else
                                Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPointPRM.Item(1, 0).Value
                        End Select
                    End If
                    ' As in READ_PRM, a True result ends the method at once, leaving the selection
                    ' form shown and InitControl unchanged.
                    If グリッド変更.Parameter_Grid_Moji_Input(Main_Form_Timer1_Tick_Grid_PRM, False) = True Then
                        Exit Sub
                    End If

                    データ.INIT_PRM_Menu = Main_Form_Timer1_Tick_Grid_PRM

                    メッセージ.Parameter_No_Change()
                    メッセージ.tuusin_Data_jusin(Button_Command)

                    If データ.PulseType = False Then
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Case Else
                                データ.ReceiveStrokeData = Main_Form_Timer1_Tick_Naked
                        End Select
                    End If

                    ' The grids are emptied before the zones or points are read, but the last
                    ' columns are kept. Zone columns 4 and 5, rotary point column 5 and hand point
                    ' column 6 are left as they are, whereas READ_PNT and INIT_PNT clear those
                    ' columns too.
                    If データ.PulseType = True Then
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                For Main_Form_Timer1_Tick_kazu_X = 1 To 5
                                    For Main_Form_Timer1_Tick_kazu = 0 To データ.ZONNum - 1
                                        Select Case Main_Form_Timer1_Tick_kazu_X
                                            Case 4, 5
                                                'なにもなし
                                            Case Else
                                                DataGrid_RotaryZON.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                        End Select
                                    Next
                                Next
                            Case Else
                                For Main_Form_Timer1_Tick_kazu_X = 1 To 5
                                    For Main_Form_Timer1_Tick_kazu = 0 To データ.ZONNum - 1
                                        Select Case Main_Form_Timer1_Tick_kazu_X
                                            Case 4, 5
                                                'なにもなし
                                            Case Else
                                                DataGrid_HandZON.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                        End Select
                                    Next
                                Next
                        End Select
                        command_sousin("@READ ZON", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZON, True)
                        ' Pulse models end with the parameter view checked, and point models with
                        ' the point view.
                        PRM_hyouji.Checked = True
                    Else
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                For Main_Form_Timer1_Tick_kazu_X = 1 To 5
                                    For Main_Form_Timer1_Tick_kazu = 0 To データ.PNTNum - 1

                                        Select Case Main_Form_Timer1_Tick_kazu_X
                                            Case 5
                                                'なにもなし
                                            Case Else
                                                DataGrid_RotaryPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                        End Select

                                    Next
                                Next
                            Case Else
                                For Main_Form_Timer1_Tick_kazu_X = 1 To 6
                                    For Main_Form_Timer1_Tick_kazu = 0 To データ.PNTNum - 1
                                        Select Case Main_Form_Timer1_Tick_kazu_X
                                            Case 6
                                                'なにもなし
                                            Case Else
                                                DataGrid_HandPNT.Item(Main_Form_Timer1_Tick_kazu_X, Main_Form_Timer1_Tick_kazu).Value() = ""
                                        End Select
                                    Next
                                Next
                        End Select

                        command_sousin("@READ PNT", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_POINT, True)
                        PNT_hyouji.Checked = True
                    End If

                    メッセージ.tuusin_Data_jusin(Button_Command)
                    ' PulsePointChange, ControllerTypeVisibleSelect and DisplaySizeChange run in
                    ' that order after the tables are read and before the form is shown.
                    PulsePointChange()
                    ControllerTypeVisibleSelect()
                    DisplaySizeChange()

                    SelectForm_SelectController.Hide()
                    Me.Show()

                    If データ.PulseType = False Then
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Case Else
                                データ.ReceiveStrokeData = Main_Form_Timer1_Tick_Naked
                        End Select
                    End If

                    ' Clearing PRM0_Text.Tag and InitControl ends the first-read state, and the
                    ' bottom of the loop then parks the command at NORMAL.
                    PRM0_Text.Tag = ""
                    データ.InitControl = False

                ' Size detection requires the acceleration box to be filled. After the user
                ' confirms, a second tuusin_kakunin for ORG decides whether to home first. Then
                ' @GMAX or @GMIN is sent with a direction letter and two values from
                ' SizeDetectForm, the result parameter is read, and @MOVD 0,10 follows.
                Case AllCommand.GMAX, AllCommand.GMIN
                    ' An empty acceleration box ends the method directly, with no last_syori and
                    ' no park at NORMAL.
                    If SizeDetectForm.SIZE_Sokudo.Text = "" Then
                        MsgBox("Check the acceleration.", MsgBoxStyle.Critical, "error")
                        Exit Sub
                    End If

                    ErrNumber = メッセージ.tuusin_kakunin(Button_Command)

                    If ErrNumber = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If

                    ' ErrNumber now holds the answer for ORG. A 0 homes first and reports
                    ' WRITE_PRM_SIZE_DETECT_AFTER_ORG, a 1 skips homing and reports
                    ' WRITE_PRM_SIZE_DETECT_NO_ORG, and any other value continues without either.
                    ErrNumber = メッセージ.tuusin_kakunin(AllCommand.ORG)

                    First_syori()

                    If ErrNumber = 0 Then

                        ' Here a failed Trnsmit_Check raises tuusin_error itself before calling
                        ' tuusin_Data_jusin, and the method ends through Resume_Next1.
                        If Trnsmit_Check() = False Then
                            Message.tuusin_error = True
                            メッセージ.tuusin_Data_jusin(Button_Command)
                            GoTo Main_Form_Timer1_Tick_Resume_Next1
                        End If

                        System.Windows.Forms.Application.DoEvents()
                        Bar_Start()
                        jusin_kaisuu_hyoujinashi_Saisyo()
                        command_sousin("@ORG", True)
                        jusin_kaisuu_hyouji(1000, "", True)
                        ' A set Stop_Command ends the case the same way as a communication error,
                        ' reported with index 0 and leaving the method.
                        If Message.tuusin_error = True Or Stop_Command = True Then
                            メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                            Bar_End()
                            GoTo Main_Form_Timer1_Tick_Resume_Next1
                        End If
                        Bar_End()
                        メッセージ.tuusin_Data_jusin(AllCommand.WRITE_PRM_SIZE_DETECT_AFTER_ORG)
                    Else
                        If ErrNumber = 1 Then
                            メッセージ.tuusin_Data_jusin(AllCommand.WRITE_PRM_SIZE_DETECT_NO_ORG)
                        End If
                    End If

                    System.Windows.Forms.Application.DoEvents()

                    Bar_Start()

                    jusin_kaisuu_hyoujinashi_Saisyo()

                    '最高速測定

                    If Button_Command = AllCommand.GMAX Then
                        ' "Close side" and "+ side" send C, and every other direction text sends
                        ' O.
                        If SizeDetectForm.SIZE_Houkou.Text = "Close side" Or SizeDetectForm.SIZE_Houkou.Text = "+ side" Then
                            ' Example: direction "+ side", acceleration "50" and third field "30"
                            ' send "@GMAX C,50,30". Both values are sent as typed.
                            command_sousin("@GMAX C," & SizeDetectForm.SIZE_Sokudo.Text & "," & SizeDetectForm.SIZE_Hajiryoku.Text, True)
                        Else
                            command_sousin("@GMAX O," & SizeDetectForm.SIZE_Sokudo.Text & "," & SizeDetectForm.SIZE_Hajiryoku.Text, True)
                        End If
                    Else
                        If SizeDetectForm.SIZE_Houkou.Text = "Close side" Or SizeDetectForm.SIZE_Houkou.Text = "+ side" Then
                            command_sousin("@GMIN C," & SizeDetectForm.SIZE_Sokudo.Text & "," & SizeDetectForm.SIZE_Hajiryoku.Text, True)
                        Else
                            command_sousin("@GMIN O," & SizeDetectForm.SIZE_Sokudo.Text & "," & SizeDetectForm.SIZE_Hajiryoku.Text, True)
                        End If
                    End If

                    jusin_kaisuu_hyouji(1000, "", True)
                    ' This error or stop test also covers the measuring command; nothing after it
                    ' runs when it fails.
                    If Message.tuusin_error = True Or Stop_Command = True Then
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        Bar_End()
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If

                    ' GMAX reads parameter 31 with the TH code and GMIN reads parameter 32 with
                    ' the SPEED code; WRITE_PRM_SIZE_DETECT_DATA_SEND later reads both.
                    If Button_Command = AllCommand.GMAX Then
                        command_sousin("@?PRM 31", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_TH, True)
                    Else
                        command_sousin("@?PRM 32", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_SPEED, True)
                    End If

                    ' @MOVD 0,10 follows each measurement with the long first argument, and its
                    ' reply is not tested before Bar_End.
                    command_sousin("@MOVD 0,10", True)
                    jusin_kaisuu_hyouji(1000, "", True)

                    Bar_End()

                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                ' Writes a single parameter whose number is in column 0 of row 16 of the hand
                ' point grid, whatever the model. POSSIBLE writes 1 and INPOSSIBLE writes 0, and
                ' parameter 33 is then read with the LEARNING code. If that cell holds 33,
                ' POSSIBLE sends "PRM33=1".
                Case AllCommand.WRITE_PRM_SIZE_DETECT_POSSIBLE, AllCommand.WRITE_PRM_SIZE_DETECT_INPOSSIBLE
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If
                    If Trnsmit_Check() = False Then
                        Message.tuusin_error = True
                        メッセージ.tuusin_Data_jusin(Button_Command)
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    First_syori()
                    Bar_Start()
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@WRITE PRM", True)
                    jusin_kaisuu_hyouji(5, "", True)
                    If Button_Command = AllCommand.WRITE_PRM_SIZE_DETECT_POSSIBLE Then
                        ZON_Temp = "PRM" & DataGrid_HandPointPRM.Item(0, 16).Value & "=1"
                    Else
                        ZON_Temp = "PRM" & DataGrid_HandPointPRM.Item(0, 16).Value & "=0"
                    End If
                    ' The sent line is also put into 受信データ, so the box shows what was written.
                    command_sousin(ZON_Temp, True)
                    受信データ.Text = ZON_Temp
                    jusin_kaisuu_hyouji(2, "", False)
                    ' On outou True, last_syori runs here and again at the error exit.
                    If outou = True Then
                        jusin_kaisuu_hyouji(5, "", False)
                        last_syori()
                        GoTo Main_Form_Timer1_Tick_OutErr
                    End If
                    ' The Delimiter closes the @WRITE PRM block before the next query.
                    command_sousin(Delimiter, False)
                    jusin_kaisuu_hyouji(5, "", False)
                    command_sousin("@?PRM 33", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_LEARNING, True)
                    Bar_End()

                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Writes two parameters whose numbers are in rows 14 and 15 of the hand point
                ' grid. The values are the texts of SIZE_Saidai_Iti and SIZE_Saisyou_Iti
                ' multiplied by 100; Option Strict Off converts the text implicitly, so "12.5"
                ' sends 1250, and empty or non-numeric text goes to the error exit. Parameters 31
                ' and 32 are read back at the end.
                Case AllCommand.WRITE_PRM_SIZE_DETECT_DATA_SEND
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If
                    If Trnsmit_Check() = False Then
                        Message.tuusin_error = True
                        メッセージ.tuusin_Data_jusin(Button_Command)
                        GoTo Main_Form_Timer1_Tick_Resume_Next1
                    End If
                    First_syori()
                    Bar_Start()
                    System.Windows.Forms.Application.DoEvents()
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@WRITE PRM", True)
                    jusin_kaisuu_hyouji(5, "", True)
                    ZON_Temp = "PRM" & DataGrid_HandPointPRM.Item(0, 14).Value & "=" & SizeDetectForm.SIZE_Saidai_Iti.Text * 100
                    command_sousin(ZON_Temp, True)
                    受信データ.Text = ZON_Temp
                    jusin_kaisuu_hyouji(2, "", False)
                    If outou = True Then
                        jusin_kaisuu_hyouji(5, "", False)
                        last_syori()
                        GoTo Main_Form_Timer1_Tick_OutErr
                    End If
                    ' The second line is sent only if the first raised no tuusin_error; a failure
                    ' is reported with index 0 and the block is left without the Delimiter.
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                    Else
                        ZON_Temp = "PRM" & DataGrid_HandPointPRM.Item(0, 15).Value & "=" & SizeDetectForm.SIZE_Saisyou_Iti.Text * 100
                        command_sousin(ZON_Temp, True)
                        受信データ.Text = ZON_Temp
                        jusin_kaisuu_hyouji(2, "", False)
                        If outou = True Then
                            jusin_kaisuu_hyouji(5, "", False)
                            last_syori()
                            GoTo Main_Form_Timer1_Tick_OutErr
                        End If
                        If Message.tuusin_error = True Then
                            Bar_End()
                            メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        Else
                            受信データ.Text = 受信データ.Text & vbCrLf
                            ' 受信データ ends with the second line and a line break when the Delimiter
                            ' closes the block.
                            command_sousin(Delimiter, False)
                            jusin_kaisuu_hyouji(5, "", False)

                            command_sousin("@?PRM 31", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_TH, True)
                            command_sousin("@?PRM 32", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_SPEED, True)
                            Bar_End()
                            メッセージ.tuusin_Data_jusin(Button_Command)
                            last_syori()
                        End If
                    End If
                ' Direct teaching runs after confirmation: the axis is homed, parameter 35 is read
                ' with the TEACHING code, and @?ORG decides the path. When ORG_data is 0, the
                ' teaching buttons are re-enabled and the method ends; otherwise @SRVO 0 is sent
                ' and the case stays in a position loop until Teach_End becomes True.
                Case AllCommand.DIRECT_TEACH
                    TeachingForm.MethodSelectButton.Enabled = False
                    TeachingForm.Direct_StartButton.Enabled = False
                    ' Any nonzero answer cancels, and the buttons disabled just above are
                    ' restored.
                    If メッセージ.tuusin_kakunin(Button_Command) <> 0 Then
                        Bar_End()
                        TeachingForm.Direct_StartButton.Enabled = True
                        TeachingForm.StopButton.Visible = False
                        TeachingForm.Teach_VisibleOff()
                        Exit Sub
                    End If

                    MsgBox("Execute return to origin. To stop operation, press the stop button.", MsgBoxStyle.OkOnly, "direct teaching")
                    TeachingForm.StopButton.Visible = True
                    Bar_Start()
                    command_sousin("@ORG", True)
                    jusin_kaisuu_hyouji(1000, "", True)
                    If Message.tuusin_error = True Or Stop_Command = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        TeachingForm.MethodSelectButton.Enabled = True
                        TeachingForm.StopButton.Visible = False
                        TeachingForm.Direct_VisibleOff()
                        Exit Sub
                    End If
                    TeachingForm.StopButton.Visible = False
                    ' A failed Trnsmit_Check after homing shows the explanation panel and ends the
                    ' method.
                    If Trnsmit_Check() = False Then
                        TeachingForm.Explanation_VisibleOn()
                        Exit Sub
                    End If

                    command_sousin("@?PRM 35", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_TEACHING, True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        TeachingForm.Direct_VisibleOff()
                        Exit Sub
                    End If

                    ' Bar_End is called before @?ORG, so the origin query runs without the
                    ' progress bar.
                    Bar_End()

                    command_sousin("@?ORG", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ORG, True)

                    ' ORG_data is tested right after the @?ORG exchange. A value of 0 re-enables
                    ' the method group and the start, select and return buttons, then ends the
                    ' method without sending @SRVO 0.
                    Select Case ORG_data
                        Case 0
                            TeachingForm.TeachMethodGroup.Enabled = True
                            TeachingForm.Direct_StartButton.Enabled = True
                            TeachingForm.MethodSelectButton.Enabled = True
                            TeachingForm.ReturnButton.Enabled = True
                            Exit Sub
                        Case Else
                            'Do Nothing
                    End Select

                    If Message.tuusin_error = True Or Stop_Command = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        TeachingForm.StopButton.Visible = False
                        TeachingForm.Direct_VisibleOff()
                        Exit Sub
                    End If

                    TeachingForm.StopButton.Visible = False

                    メッセージ.tuusin_Data_jusin(Button_Command)

                    ' @SRVO 0, the command SERVO_OFF sends, comes before the position loop.
                    ' AFTER_DIRECT_TEACH_SRVO_ON later sends @SRVO 1.
                    command_sousin("@SRVO 0", True)
                    jusin_kaisuu_hyouji(5, "", True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        TeachingForm.Direct_VisibleOff()
                        Exit Sub
                    End If

                    Teach_End = False
                    First_syori()
                    Bar_End()

                    TeachingForm.Direct_VisibleOn()

                    ' Teach_End is only ever set to False in this method, so this loop ends only
                    ' when a handler running during the reads sets it True. Each turn reads @?POS
                    ' with ZIKU2 or ZIKU3 according to データ.Teach_Sentaku and then empties 受信データ.
                    Do Until Teach_End = True
                        If データ.Teach_Sentaku = True Then
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU2, True)
                            受信データ.Text = ""
                        Else
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU3, True)
                            受信データ.Text = ""
                        End If
                    Loop

                ' Sets up jog teaching. It runs like DIRECT_TEACH up to @?ORG, but an ORG_data of
                ' 0 homes again instead of ending. The position is then read, the jog buttons Kai
                ' and Hei are enabled and set bold, and no @SRVO command is sent.
                Case AllCommand.TEACH1
                    TeachingForm.MethodSelectButton.Enabled = False
                    TeachingForm.Teach_StartButton.Enabled = False
                    If メッセージ.tuusin_kakunin(Button_Command) <> 0 Then
                        Bar_End()
                        TeachingForm.StopButton.Visible = False
                        TeachingForm.Teach_StartButton.Enabled = True
                        TeachingForm.Teach_VisibleOff()
                        Exit Sub
                    End If

                    MsgBox("Execute return to origin. To stop operation, press the stop button.", MsgBoxStyle.OkOnly, "teaching")
                    TeachingForm.StopButton.Visible = True
                    Bar_Start()
                    command_sousin("@ORG", True)
                    jusin_kaisuu_hyouji(1000, "", True)
                    If Message.tuusin_error = True Or Stop_Command = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        TeachingForm.MethodSelectButton.Enabled = True
                        TeachingForm.StopButton.Visible = False
                        TeachingForm.Teach_VisibleOff()
                        Exit Sub
                    End If
                    TeachingForm.StopButton.Visible = False
                    ' A failed Trnsmit_Check hides the teaching group and ends the method.
                    If Trnsmit_Check() = False Then
                        TeachingForm.TeachingFormTeachingGroup.Visible = False
                        Exit Sub
                    End If

                    command_sousin("@?PRM 35", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_TEACHING, True)
                    If Message.tuusin_error = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        TeachingForm.Teach_VisibleOff()
                        Exit Sub
                    End If
                    Bar_End()

                    command_sousin("@?ORG", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ORG, True)

                    ' For ORG_data 0 the homing is repeated, and the error and stop test below
                    ' then covers that second move. For any other value the test covers the
                    ' earlier exchanges.
                    Select Case ORG_data
                        Case 0

                            MsgBox("Execute return to origin. To stop operation, press the stop button.", MsgBoxStyle.OkOnly, "teaching")
                            TeachingForm.StopButton.Visible = True
                            Bar_Start()
                            command_sousin("@ORG", True)
                            jusin_kaisuu_hyouji(1000, "", True)

                    End Select

                    If Message.tuusin_error = True Or Stop_Command = True Then
                        Bar_End()
                        メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                        TeachingForm.StopButton.Visible = False
                        TeachingForm.Teach_VisibleOff()
                        Exit Sub
                    End If

                    TeachingForm.StopButton.Visible = False

                    ' One @?POS is sent, and its reply is read with ZIKU2 or ZIKU3 by
                    ' データ.Teach_Sentaku.
                    command_sousin("@?POS", True)
                    If データ.Teach_Sentaku = True Then
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU2, True)
                    Else
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU3, True)
                    End If

                    メッセージ.tuusin_Data_jusin(Button_Command)

                    TeachingForm.Kai.Enabled = True
                    TeachingForm.Hei.Enabled = True

                    Teach_End = False

                    Bar_End()
                    First_syori()
                    TeachingForm.Teach_VisibleOn()

                    ' A new Font is built from each button's current font with FontStyle.Bold,
                    ' because a Font object cannot be changed in place.
                    TeachingForm.Hei.Font = New Font(TeachingForm.Hei.Font, FontStyle.Bold)
                    TeachingForm.Kai.Font = New Font(TeachingForm.Kai.Font, FontStyle.Bold)

                ' Jog loop for the @X- direction, with kai_count selecting the command. The first
                ' three turns send @X- and later turns send @XDEC, each followed by two position
                ' reads. Example: from kai_count 0 the turns send @X-, @X-, @X-, @XDEC, @XDEC. The
                ' loop ends when Stop_Command becomes True or Mouse_Leave_Check returns 1.
                Case AllCommand.TEACH2
                    ' Cleared at entry so a kaihei_stop left from an earlier jog does not act on
                    ' the first step of this one.
                    kaihei_stop = False
                    Do Until Stop_Command = True
                        Select Case kai_count
                            Case 0
                                kai_count = kai_count + 1
                                command_sousin("@X-", True)
                                jusin_kaisuu_hyouji(1000, Main_Form_Timer1_Tick_LOADED, True)
                                ' An error is reported with index 0 and ends the method after
                                ' last_syori, bypassing the bottom of the loop.
                                If Message.tuusin_error = True Then
                                    メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                                    last_syori()
                                    Exit Sub
                                End If
                                ' On the first step, kaihei_stop only zeroes both counters, and
                                ' the loop goes on from kai_count 0 without sending Cntrl_c.
                                If kaihei_stop = True Then
                                    kai_count = 0
                                    hei_count = 0
                                End If
                            Case 1, 2
                                kai_count = kai_count + 1
                                command_sousin("@X-", True)
                                jusin_kaisuu_hyouji(1000, Main_Form_Timer1_Tick_LOADED, True)
                                If Message.tuusin_error = True Then
                                    メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                                    last_syori()
                                    Exit Sub
                                End If
                                ' On the second or third step, kaihei_stop zeroes both counters,
                                ' sends Cntrl_c, reads once with 2 and sets Stop_Command, which
                                ' ends the loop after the position reads.
                                If kaihei_stop = True Then
                                    kai_count = 0
                                    hei_count = 0
                                    command_sousin(Cntrl_c, False)
                                    jusin_kaisuu_hyouji(2, "", False)

                                    Stop_Command = True

                                End If
                            ' From kai_count 3 on, the counter is no longer raised, so every later
                            ' turn sends @XDEC until the counters are zeroed.
                            Case Else
                                command_sousin("@XDEC", True)
                                jusin_kaisuu_hyouji(1000, Main_Form_Timer1_Tick_LOADED, True)
                                If Message.tuusin_error = True Then
                                    メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                                    last_syori()
                                    Exit Sub
                                End If
                        End Select


                        ' Two position reads follow each step, with ZIKU2 or ZIKU3 chosen by
                        ' データ.Teach_Sentaku.
                        If データ.Teach_Sentaku = True Then
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU2, True)
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU2, True)
                        Else
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU3, True)
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU3, True)
                        End If

                        ' Mouse_Leave_Check is tested after the reads, so the step and both reads
                        ' always finish before the loop can end this way.
                        If Mouse_Leave_Check() = 1 Then Exit Do

                    Loop
                ' Mirrors TEACH2 with hei_count, @X+ and @XINC. The kaihei_stop handling, error
                ' exits and position reads are the same.
                Case AllCommand.TEACH3
                    kaihei_stop = False
                    Do Until Stop_Command = True
                        Select Case hei_count
                            Case 0
                                hei_count = hei_count + 1
                                command_sousin("@X+", True)
                                jusin_kaisuu_hyouji(1000, Main_Form_Timer1_Tick_LOADED, True)


                                If Message.tuusin_error = True Then
                                    メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                                    last_syori()
                                    Exit Sub
                                End If
                                If kaihei_stop = True Then
                                    kai_count = 0
                                    hei_count = 0
                                End If
                            Case 1, 2

                                hei_count = hei_count + 1
                                command_sousin("@X+", True)

                                jusin_kaisuu_hyouji(1000, Main_Form_Timer1_Tick_LOADED, True)
                                If Message.tuusin_error = True Then
                                    メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                                    last_syori()
                                    Exit Sub
                                End If
                                If kaihei_stop = True Then
                                    kai_count = 0
                                    hei_count = 0
                                    command_sousin(Cntrl_c, False)
                                    jusin_kaisuu_hyouji(2, "", False)
                                    Stop_Command = True
                                End If
                            Case Else
                                command_sousin("@XINC", True)
                                jusin_kaisuu_hyouji(1000, Main_Form_Timer1_Tick_LOADED, True)


                                If Message.tuusin_error = True Then
                                    メッセージ.tuusin_NG_Data_sousin(Button_Command, 0)
                                    last_syori()
                                    Exit Sub
                                End If
                        End Select


                        If データ.Teach_Sentaku = True Then
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU2, True)
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU2, True)
                        Else
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU3, True)
                            command_sousin("@?POS", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU3, True)
                        End If

                        If Mouse_Leave_Check() = 1 Then Exit Do
                    Loop
                ' Homes after teaching with the stop button shown during the move, then reads the
                ' position. There is no confirmation and no tuusin_error test in this case.
                Case AllCommand.AFTER_TEACH_ORG
                    TeachingForm.StopButton.Visible = True

                    Bar_Start()
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@ORG", True)
                    jusin_kaisuu_hyouji(1000, "", True)

                    TeachingForm.StopButton.Visible = False

                    command_sousin("@?POS", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, True)

                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()

                ' Writes parameter 35 from column 1 of a fixed row of the active parameter grid:
                ' row 5 for rotary pulse, row 12 for rotary point, row 4 for hand pulse and row 17
                ' for hand point. Example: hand point row 17 holding "250" sends "PRM35=250"
                ' inside a @WRITE PRM block closed by the Delimiter.
                Case AllCommand.AFTER_TEACH_OriginShift
                    Bar_Start()
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@WRITE PRM", True)
                    jusin_kaisuu_hyouji(5, "", True)


                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            If データ.PulseType = True Then
                                command_sousin("PRM35=" & DataGrid_RotaryPulsePRM.Item(1, 5).Value, True)
                            Else
                                command_sousin("PRM35=" & DataGrid_RotaryPointPRM.Item(1, 12).Value, True)
                            End If
                        Case Else
                            If データ.PulseType = True Then
                                command_sousin("PRM35=" & DataGrid_HandPulsePRM.Item(1, 4).Value, True)
                            Else
                                command_sousin("PRM35=" & DataGrid_HandPointPRM.Item(1, 17).Value, True)
                            End If
                    End Select

                    jusin_kaisuu_hyouji(2, "", False)
                    command_sousin(Delimiter, False)
                    jusin_kaisuu_hyouji(5, "", False)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    ' last_syori runs before the teaching buttons are re-enabled and before the
                    ' optional re-queue below. That re-queue makes the stored command differ from
                    ' the copy, so the bottom of the loop does not park it.
                    last_syori()

                    TeachingForm.TeachMethodGroup.Enabled = True
                    TeachingForm.Direct_StartButton.Enabled = True
                    TeachingForm.Teach_StartButton.Enabled = True
                    TeachingForm.ReturnButton.Enabled = True
                    TeachingForm.ReturnButton.Tag = "OK"
                    ' Direct teaching turned the servo off; 49 turns it on again, as after the
                    ' other ends of direct teaching.
                    If TeachingForm.Direct_Input.Checked = True Then Button_Command = AllCommand.AFTER_DIRECT_TEACH_SRVO_ON
                ' Performs the same write as AFTER_TEACH_OriginShift, but always from the point
                ' parameter grids, rotary row 12 or hand row 17, whatever データ.PulseType is.
                Case AllCommand.INPUT_NUMBER_AFTER_SET_OriginShift
                    Bar_Start()
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@WRITE PRM", True)
                    jusin_kaisuu_hyouji(5, "", True)


                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            command_sousin("PRM35=" & DataGrid_RotaryPointPRM.Item(1, 12).Value, True)
                        Case Else
                            command_sousin("PRM35=" & DataGrid_HandPointPRM.Item(1, 17).Value, True)
                    End Select

                    jusin_kaisuu_hyouji(2, "", False)
                    command_sousin(Delimiter, False)
                    jusin_kaisuu_hyouji(5, "", False)
                    Bar_End()
                    メッセージ.tuusin_Data_jusin(Button_Command)
                    last_syori()
                ' Direct teaching turned the servo off; it is turned on again the way case 19
                ' does, and the state is read back.
                Case AllCommand.AFTER_DIRECT_TEACH_SRVO_ON
                    ' No confirmation and no progress bar are used here. @?SRVO is read back with
                    ' the SERVO code after the on command.
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@SRVO 1", True)
                    jusin_kaisuu_hyouji(5, "", True)
                    command_sousin("@?SRVO", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_SERVO, True)
                ' A one-off position read. The message box waits for the user before the pass ends
                ' and the command is parked.
                Case AllCommand.POS
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@?POS", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, True)
                    MsgBox("Reception complete.", MsgBoxStyle.OkOnly, "communication")
                ' A one-off read of @READ DIO with the IO code, closed by the same message box.
                Case AllCommand.READ_DIO
                    jusin_kaisuu_hyoujinashi_Saisyo()
                    command_sousin("@READ DIO", True)
                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_IO, True)
                    MsgBox("Reception complete.", MsgBoxStyle.OkOnly, "communication")
                ' Monitor poll. Each pass raises LoopCheckCount_Now, and a poll is made, with the
                ' counter zeroed, only when the counter reaches LoopCheckCount_Judge. After a full
                ' poll Judge is 1, so every pass polls; after a failed exchange it is WaitCheck.
                ' Example: after a failure, passes 1 to 4 do nothing and pass 5 polls again.
                Case AllCommand.POS_AND_READ_DIO
                    LoopCheckCount_Now = LoopCheckCount_Now + 1
                    If LoopCheckCount_Judge <= LoopCheckCount_Now Then
                        LoopCheckCount_Now = 0
                        受信データ.Text = ""
                        command_sousin("@?POS", True)
                        If TeachingForm.Visible = True Then
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU2, False)
                            ' While the teaching form is shown, only the position is polled, into
                            ' the teaching display, and the command stays at POS_AND_READ_DIO.
                            GoTo Main_Form_Timer1_Tick_Resume_Next52
                        End If
                        ' Outside the teaching form the position is read with ZIKU and the
                        ' remaining queries follow.
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_ZIKU, False)

                        ' NotTransmit True or outou False after any exchange stops the rest of
                        ' this poll and stretches the interval. Polling continues only while outou
                        ' is True.
                        If NotTransmit = True Or outou = False Then
                            LoopCheckCount_Judge = WaitCheck
                            GoTo Main_Form_Timer1_Tick_Resume_Next52
                        End If

                        ' Each step reads the live Button_Command. A command set by a handler
                        ' during the previous read ends the poll through Resume_Next52, which
                        ' skips the park at NORMAL, so the new command runs on the next pass.
                        If Button_Command <> AllCommand.POS_AND_READ_DIO Then GoTo Main_Form_Timer1_Tick_Resume_Next52

                        command_sousin("@?PRM " & データ.PRMNo_PRM_NO, True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_READ, False)

                        If NotTransmit = True Or outou = False Then
                            LoopCheckCount_Judge = WaitCheck
                            GoTo Main_Form_Timer1_Tick_Resume_Next52
                        End If

                        If Button_Command <> AllCommand.POS_AND_READ_DIO Then GoTo Main_Form_Timer1_Tick_Resume_Next52

                        command_sousin("@?PRM " & データ.PRMNo_TYPE_NO, True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_TYPE, False)

                        If NotTransmit = True Or outou = False Then
                            LoopCheckCount_Judge = WaitCheck
                            GoTo Main_Form_Timer1_Tick_Resume_Next52
                        End If

                        If Button_Command <> AllCommand.POS_AND_READ_DIO Then GoTo Main_Form_Timer1_Tick_Resume_Next52

                        command_sousin("@?SRVO", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_SERVO, False)

                        If NotTransmit = True Or outou = False Then
                            LoopCheckCount_Judge = WaitCheck
                            GoTo Main_Form_Timer1_Tick_Resume_Next52
                        End If

                        ' The brake query is sent only for データ.INIT_PRM_Menu values from 50 to 66.
                        If データ.INIT_PRM_Menu > 49 And データ.INIT_PRM_Menu < 67 Then
                            If Button_Command <> AllCommand.POS_AND_READ_DIO Then GoTo Main_Form_Timer1_Tick_Resume_Next52

                            command_sousin("@?BRK", True)
                            jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_BREAK, False)

                            If NotTransmit = True Or outou = False Then
                                LoopCheckCount_Judge = WaitCheck
                                GoTo Main_Form_Timer1_Tick_Resume_Next52
                            End If
                        End If

                        If Button_Command <> AllCommand.POS_AND_READ_DIO Then GoTo Main_Form_Timer1_Tick_Resume_Next52

                        command_sousin("@READ DIO", True)
                        jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_IO, False)

                        If NotTransmit = True Or outou = False Then
                            LoopCheckCount_Judge = WaitCheck
                            GoTo Main_Form_Timer1_Tick_Resume_Next52
                        End If

                        If Button_Command <> AllCommand.POS_AND_READ_DIO Then GoTo Main_Form_Timer1_Tick_Resume_Next52

                        ' The pressing query is sent only for pulse models outside the rotary
                        ' range, but the NotTransmit and outou test after it runs for every pulse
                        ' model.
                        If データ.PulseType = True Then
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                Case Else
                                    command_sousin("@?PRS", True)
                                    jusin_kaisuu_hyouji(5, Main_Form_Timer1_Tick_PRESS, False)
                            End Select


                            If NotTransmit = True Or outou = False Then
                                LoopCheckCount_Judge = WaitCheck
                                GoTo Main_Form_Timer1_Tick_Resume_Next52
                            End If

                        End If

                        LoopCheckCount_Judge = 1
                    End If
                ' Returns to port setup. It closes SerialPort1, clears outou and Pnt_Grid, stops
                ' Timer2 and Timer3, empties and refills the port list through COM_Settei_Again,
                ' shows COM設定, hides this form and leaves the loop through Resume_Next1.
                Case AllCommand.COM_SET
                    COM設定.SerialPort1.Close()

                    outou = False
                    Pnt_Grid = 0
                    Timer2.Enabled = False
                    Timer3.Enabled = False
                    COM設定.COM_BOX.Text = ""
                    COM設定.COM_BOX.Items.Clear()
                    COM設定.COM_Settei_Again()
                    COM設定.Show()
                    System.Windows.Forms.Application.DoEvents()
                    Me.Hide()
                    System.Windows.Forms.Application.DoEvents()
                    GoTo Main_Form_Timer1_Tick_Resume_Next1
                ' Shows SelectForm_SelectController with all groups, disables this form and waits
                ' for the selection. If Me.Tag is still empty afterwards, the grids are set up
                ' again for データ.INIT_PRM_Menu and the display size is updated; any other tag skips
                ' that. In both cases polling is reset and the loop is left through Resume_Next1.
                Case AllCommand.TYPE_CHANGE
                    SelectForm_SelectController.TransmitLabel.Visible = False
                    SelectForm_SelectController.GroupBox1.Visible = True
                    SelectForm_SelectController.GroupBox2.Visible = True
                    SelectForm_SelectController.GroupBox3.Visible = True
                    SelectForm_SelectController.TYPE_SET.Visible = True
                    System.Windows.Forms.Application.DoEvents()

                    SelectForm_SelectController.Show()
                    System.Windows.Forms.Application.DoEvents()
                    Me.Enabled = False
                    System.Windows.Forms.Application.DoEvents()
                    Me.Tag = ""
                    SelectForm_SelectController.TYPE_SET.Tag = ""
                    ' This wait has no time limit. It ends only when a handler sets TYPE_SET.Tag
                    ' to "nuke", and the DoEvents call is what lets that handler run.
                    While SelectForm_SelectController.TYPE_SET.Tag <> "nuke"
                        System.Windows.Forms.Application.DoEvents()
                    End While

                    If Me.Tag = "" Then
                        If データ.PulseType = True Then
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    Main_Form_Timer1_Tick_Grid_PRM = DataGrid_RotaryPulsePRM.Item(1, 0).Value
                                Case Else
                                    Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPulsePRM.Item(1, 0).Value
                            End Select
                        Else
                            Select Case データ.INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    Main_Form_Timer1_Tick_Grid_PRM = DataGrid_RotaryPointPRM.Item(1, 0).Value
                                Case Else
                                    Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPointPRM.Item(1, 0).Value
                            End Select
                        End If

                        グリッド変更.Parameter_Grid_Moji_Input(データ.INIT_PRM_Menu, False)

                        メッセージ.Parameter_No_Change()
                        DisplaySizeChange()
                    End If

                    SelectForm_SelectController.Hide()
                    SelectForm_SelectController.TYPE_SET.Tag = ""

                    Me.Tag = ""


                    Me.Activate()

                    ' TopMost is set here and cleared again after the form is re-enabled, with
                    ' DoEvents between, to bring this form in front of the selection form.
                    Me.TopMost = True
                    Me.Enabled = True
                    System.Windows.Forms.Application.DoEvents()

                    データ.Teach_Sentaku = True

                    ' The monitor poll is reset so it polls on the next pass, and GridMonitorTimer
                    ' and Timer3 are restarted before the loop is left.
                    STOP_STANDBY = False
                    LoopCheckCount_Judge = 1
                    LoopCheckCount_Now = 0
                    GridMonitorTimer.Enabled = True
                    Timer3.Enabled = True
                    Me.TopMost = False
                    データ.InitControl = False

                    GoTo Main_Form_Timer1_Tick_Resume_Next1

                ' A narrower model change. After confirmation, only GroupBox2 is shown, with
                ' SliderRadioButton preselected. If Me.Tag is still empty after the wait, the
                ' grids are set up again and INIT_PRM_NoQuestion is queued; otherwise the form is
                ' restored and the method ends.
                Case AllCommand.TYPE_LIMIT_CHANGE
                    If メッセージ.tuusin_kakunin(Button_Command) = 1 Then
                        GoTo Main_Form_Timer1_Tick_Resume_Next0
                    End If

                    System.Windows.Forms.Application.DoEvents()
                    SelectForm_SelectController.TransmitLabel.Visible = False
                    SelectForm_SelectController.GroupBox1.Visible = False
                    SelectForm_SelectController.GroupBox2.Visible = True
                    SelectForm_SelectController.GroupBox3.Visible = False
                    SelectForm_SelectController.SliderRadioButton.Checked = True
                    SelectForm_SelectController.TYPE_SET.Visible = True
                    System.Windows.Forms.Application.DoEvents()

                    SelectForm_SelectController.Show()
                    System.Windows.Forms.Application.DoEvents()
                    Me.Enabled = False
                    System.Windows.Forms.Application.DoEvents()
                    Me.Tag = ""
                    SelectForm_SelectController.TYPE_SET.Tag = ""
                    ' Waits on TYPE_SET.Tag through DoEvents with no time limit, as TYPE_CHANGE
                    ' does.
                    While SelectForm_SelectController.TYPE_SET.Tag <> "nuke"
                        System.Windows.Forms.Application.DoEvents()
                    End While

                    If Me.Tag = "" Then


                        If データ.PulseType = True Then
                            Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPulsePRM.Item(1, 0).Value
                        Else
                            Main_Form_Timer1_Tick_Grid_PRM = DataGrid_HandPointPRM.Item(1, 0).Value
                        End If

                        グリッド変更.Parameter_Grid_Moji_Input(データ.INIT_PRM_Menu, False)

                        メッセージ.Parameter_No_Change()

                        DisplaySizeChange()

                        SelectForm_SelectController.Hide()

                        Me.Activate()
                        ' TopMost stays True while the chained INIT_PRM_NoQuestion runs; that case
                        ' clears it on success.
                        Me.TopMost = True

                        ' Chains into the type initialisation branch on the next pass. Because TYPE_LIMIT_CHANGE
                        ' differs from INIT_PRM_NoQuestion, the park at NORMAL does not apply.
                        Button_Command = AllCommand.INIT_PRM_NoQuestion
                    Else
                        ' Me.Tag is cleared so the next wait starts from an empty tag. The form is
                        ' re-enabled and briefly made TopMost before the method ends through Exit
                        ' Sub.
                        Me.Tag = ""


                        Me.Activate()
                        Me.TopMost = True
                        Me.Enabled = True
                        System.Windows.Forms.Application.DoEvents()
                        Me.TopMost = False

                        SelectForm_SelectController.Hide()

                        Exit Sub
                    End If
                ' The idle pass: one read with 5 and no code, then ClockSet. A finished command is
                ' parked here, so the loop repeats this case until a handler stores another
                ' command.
                Case AllCommand.NORMAL
                    jusin_kaisuu_hyouji(5, "", False)
                    System.Windows.Forms.Application.DoEvents()
                    ClockSet()
                ' Switches to the free command form. It resets Stop_Command, stops Timer2 to
                ' Timer4, shows FreeCommandForm and hides this form. OpenSyori is called only when
                ' SerialPort1 is open, and the method then ends.
                Case AllCommand.FREE
                    Stop_Command = False
                    Bar_End()

                    last_syori()
                    データ.InitControl = False
                    last_syori()
                    Timer2.Enabled = False
                    Timer3.Enabled = False
                    Timer4.Enabled = False

                    System.Windows.Forms.Application.DoEvents()

                    FreeCommandForm.Show()
                    Me.Hide()
                    If COM設定.SerialPort1.IsOpen = True Then
                        FreeCommandForm.OpenSyori()
                    End If
                    FreeCommandForm.FreeCommandLoad()
                    Exit Sub

            End Select

' A command answered No, or whose communication check failed, jumps here and ends like any
' other pass: it is parked at NORMAL unless it queued another command, such as COM_SET.
Main_Form_Timer1_Tick_Resume_Next0:
            ' Both a finished case and a jump to Resume_Next0 pass through this DoEvents, so a
            ' handler can still store a new command before the park test below.
            System.Windows.Forms.Application.DoEvents()

            ' last_syori is skipped for the monitor command POS_AND_READ_DIO and while the teaching jog button
            ' Hei is enabled, so neither the poll cycle nor an active teaching session is reset
            ' after each pass.
            If Button_Command <> AllCommand.POS_AND_READ_DIO And TeachingForm.Hei.Enabled = False Then
                last_syori()
            End If

            ' If the command has not changed since the start of this pass, it is parked at NORMAL.
            ' That keeps the finished command from running again. A case that sets Button_Command
            ' to something else, as case 55 sets 16, chains that command into the next pass
            ' instead.
            If LoopCheckCount_judge_buff = Button_Command Then
                Button_Command = AllCommand.NORMAL
            End If

' Jumps here still reset Stop_Command and the progress bar, but skip last_syori and the park at
' NORMAL. Monitoring command POS_AND_READ_DIO therefore stays selected for the next pass.
Main_Form_Timer1_Tick_Resume_Next52:
            ' Every pass that continues the loop ends here, so Stop_Command never carries over
            ' into the next command and the progress bar is stopped.
            Stop_Command = False
            Bar_End()
            'timer1で処理の場合は次々に処理を回す
        Loop

        'timer2で処理追加の場合はbutton_commandを作成、timer1を抜ける

Main_Form_Timer1_Tick_Resume_Next1:
        ' This is the normal way out of the loop for cases that must not be parked at NORMAL.
        last_syori()    '追加　ボタンコマンドを最初に戻す

        ' The method ends here, so a case that jumps to Resume_Next1 runs no further pass until
        ' M_LOOP_1 is called again.
        Exit Sub

' The error exit, reached through On Error and through the jumps after a data line with outou
' True. It clears InitControl, shows the error box and runs last_syori, brings this form back if
' only the selection form was showing, turns Timer3 on and Timer4 off, and ends the method.
Main_Form_Timer1_Tick_OutErr:
        データ.InitControl = False
        MsgBox("An error was generated.", MsgBoxStyle.Critical, "error")
        last_syori()    '追加　ボタンコマンドを最初に戻す

        ' Covers an error raised while the selection form is shown and this form is hidden, as
        ' during READ_FIRST, so the main form is visible again afterwards.
        If SelectForm_SelectController.Visible = True And Me.Visible = False Then
            Me.Show()
            SelectForm_SelectController.Hide()
        End If

        Timer3.Enabled = True
        Timer4.Enabled = False

        Exit Sub

    End Sub

End Class
