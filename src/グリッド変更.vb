' Fills the parameter grids on Main_Form for one actuator model. For each row it writes range
' text, unit labels, default values and English descriptions, and it stores the model-specific
' bounds in the shared ParameterPulseTypeData or ParameterPointTypeData fields. The global
' PulseType flag picks the pulse-train grids or the point grids, and Robo_No is matched against
' the hand, slider and rotary enum ranges. Hands and sliders share one grid per mode, and rotaries
' have their own. Each branch writes the common rows, lets a nested Select Case overwrite the rows
' that differ per model, then copies column 4 into column 1 when syokika is True. Any runtime
' error sends control to EEE and the function returns True, while a normal run returns False.
Option Strict Off
Option Explicit On

''' <summary>
''' Holds only the one grid-filling function, which works on the default Main_Form instance and on
''' module-level state (PulseType and the two parameter-range structures). It keeps no state of its
''' own between calls, so each call rewrites every cell it touches from fixed literals and Robo_No.
''' </summary>
Module グリッド変更
    ''' <summary>
    ''' Robo_No picks the model, and syokika decides whether column 1 is set to the freshly written
    ''' defaults in column 4. The result is an error flag rather than a success flag: it stays at
    ''' the Boolean default False unless the EEE handler sets it to True. Across all branches the
    ''' column layout is the same: column 1 is the value shown for editing, column 2 the
    ''' allowed-range text, column 3 the unit label, column 4 the default data and column 5 the
    ''' description. Column 0 is never written here.
    ''' </summary>
    Public Function Parameter_Grid_Moji_Input(ByVal Robo_No As Integer, ByVal syokika As Boolean) As Boolean
        'パルス通信用のパラメータの文字の入力
        Dim ParameterDefaultData_1(5, 50) As String
        ' Unstructured error handling covers the whole body, so any exception jumps to EEE. That
        ' includes a grid with too few rows (19 rows are needed for the hand point grid, 14 for
        ' the rotary point grid and 11 for either pulse grid) and a grid with fewer than six
        ' columns. Cells written before the failing statement keep their new values, and cells
        ' after it keep whatever they held before the call.
        On Error GoTo EEE

        ' PulseType is read once, here, and not passed in. The caller must set it before calling,
        ' because it decides which four grids this call may write to. The True branch writes the
        ' pulse grids (DataGrid_HandPulsePRM, DataGrid_RotaryPulsePRM) and the False branch writes
        ' the point grids (DataGrid_HandPointPRM, DataGrid_RotaryPointPRM).
        If PulseType Then
            'パルスタイプの時の処理を行う
            '<パラメータの文字>
            Select Case Robo_No
                ' The enum range matches every Robo_No from EWHA12A to EWHA36H by numeric value,
                ' so the order of the Hand_ActNo members decides which models land here. Select
                ' Case takes the first range that matches, so if the hand, slider and rotary
                ' ranges ever overlapped, the hand case would win. This hand pulse branch has no
                ' per-model nested Select, so every hand model gets identical ranges and defaults.
                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H  'ハンド
                    ' Every cell in this With block goes to DataGrid_HandPulsePRM, the same grid
                    ' the slider pulse branch below writes. The two branches therefore overwrite
                    ' each other's text, and only the last call decides what the grid shows.
                    With Main_Form
                        '表示許容範囲
                        .DataGrid_HandPulsePRM.Item(2, 0).Value = CStr(84) & " - " & CStr(90)  '行番号
                        ' For a choice parameter this concatenation produces the digit 0, then the
                        ' option text, then the digit 1, all run together. The branch writes this
                        ' cell again after the syokika copy with the plain option text, so only
                        ' that later value remains visible. A change to the option wording must be
                        ' made in both places.
                        .DataGrid_HandPulsePRM.Item(2, 1).Value = CStr(0) & "0:Open, 1:Close" & CStr(1)
                        .DataGrid_HandPulsePRM.Item(2, 2).Value = CStr(1) & " - " & CStr(15)
                        .DataGrid_HandPulsePRM.Item(2, 3).Value = CStr(0) & "0:English, 1:Japanese" & CStr(1)
                        ' Origin point shift is bounded by -32768 to 32767, the range of a signed
                        ' 16-bit integer. The unit label for row 4 reads (*0.01mm), so the default
                        ' 0 written to column 4 means no shift.
                        .DataGrid_HandPulsePRM.Item(2, 4).Value = CStr(-32768) & " - " & CStr(32767)
                        .DataGrid_HandPulsePRM.Item(2, 5).Value = CStr(1) & " - " & CStr(15)
                        .DataGrid_HandPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(10)
                        .DataGrid_HandPulsePRM.Item(2, 7).Value = CStr(1) & " - " & CStr(4)
                        .DataGrid_HandPulsePRM.Item(2, 8).Value = CStr(1) & " - " & CStr(8)
                        ' Row 9 is another two-choice parameter. Like rows 1 and 3, its
                        ' concatenated text here is replaced by the plain option string after the
                        ' syokika copy.
                        .DataGrid_HandPulsePRM.Item(2, 9).Value = CStr(0) & "0:Use, 1:Not use" & CStr(1)
                        ' Row 10 takes 100 to 1999. The default written to column 4 for this row
                        ' is 1000, which lies inside that span.
                        .DataGrid_HandPulsePRM.Item(2, 10).Value = CStr(100) & " - " & CStr(1999)

                        '「パラメータの定義」
                        .DataGrid_HandPulsePRM.Item(3, 0).Value = ""
                        .DataGrid_HandPulsePRM.Item(3, 1).Value = ""
                        ' Column 3 carries the unit label only. Rows with a blank label (0, 1, 3
                        ' and 9) are the model number and the choice parameters, whose meaning
                        ' comes from the option text in column 2.
                        .DataGrid_HandPulsePRM.Item(3, 2).Value = "(mm/s)"
                        .DataGrid_HandPulsePRM.Item(3, 3).Value = ""
                        .DataGrid_HandPulsePRM.Item(3, 4).Value = "(*0.01mm)"
                        .DataGrid_HandPulsePRM.Item(3, 5).Value = "(mm/s)"
                        .DataGrid_HandPulsePRM.Item(3, 6).Value = "(level)"
                        .DataGrid_HandPulsePRM.Item(3, 7).Value = "(No.)"
                        .DataGrid_HandPulsePRM.Item(3, 8).Value = "(No.)"
                        .DataGrid_HandPulsePRM.Item(3, 9).Value = ""
                        ' With the unit label (*50us), the default 1000 in row 10 reads as 1000 ×
                        ' 50 µs = 50 ms.
                        .DataGrid_HandPulsePRM.Item(3, 10).Value = "(*50us)"

                        '現在データ
                        .DataGrid_HandPulsePRM.Item(4, 0).Value = Robo_No
                        .DataGrid_HandPulsePRM.Item(4, 1).Value = 0
                        ' Rows 2 and 5 default to 5 (mm/s), inside their 1–15 span, and row 6
                        ' defaults to 10, the top of its 1–10 level range. Rows 1 and 9 default to
                        ' 0 and row 3 to 1, matching the choices offered in column 2.
                        .DataGrid_HandPulsePRM.Item(4, 2).Value = 5
                        .DataGrid_HandPulsePRM.Item(4, 3).Value = 1
                        .DataGrid_HandPulsePRM.Item(4, 4).Value = 0
                        .DataGrid_HandPulsePRM.Item(4, 5).Value = 5
                        .DataGrid_HandPulsePRM.Item(4, 6).Value = 10
                        .DataGrid_HandPulsePRM.Item(4, 7).Value = 1
                        .DataGrid_HandPulsePRM.Item(4, 8).Value = 1
                        .DataGrid_HandPulsePRM.Item(4, 9).Value = 0
                        .DataGrid_HandPulsePRM.Item(4, 10).Value = 1000

                        '「パラメータの説明」
                        .DataGrid_HandPulsePRM.Item(5, 0).Value = "Actuator type"
                        .DataGrid_HandPulsePRM.Item(5, 1).Value = "Org return direction"
                        .DataGrid_HandPulsePRM.Item(5, 2).Value = "Org return speed"
                        .DataGrid_HandPulsePRM.Item(5, 3).Value = "English Japanese switching"
                        .DataGrid_HandPulsePRM.Item(5, 4).Value = "Origin point shift"
                        .DataGrid_HandPulsePRM.Item(5, 5).Value = "Origin point shift speed"
                        .DataGrid_HandPulsePRM.Item(5, 6).Value = "Gripping force"
                        .DataGrid_HandPulsePRM.Item(5, 7).Value = "Pulse train input mode change"
                        .DataGrid_HandPulsePRM.Item(5, 8).Value = "Up-scaling function of pulse train"
                        .DataGrid_HandPulsePRM.Item(5, 9).Value = "Motor servo method"
                        .DataGrid_HandPulsePRM.Item(5, 10).Value = "INPOS servo method"

                        ' The copy runs after every column-4 default is written, so column 1
                        ' receives exactly those values, row 0 included. When syokika is False,
                        ' column 1 keeps whatever it held before the call, for example values a
                        ' user entered or values read back earlier. The copy covers rows 0 to 10
                        ' only, matching the rows written above.
                        If syokika = True Then '初期値とグリッド画面が同じに表示される処理
                            .DataGrid_HandPulsePRM.Item(1, 0).Value = .DataGrid_HandPulsePRM.Item(4, 0).Value
                            .DataGrid_HandPulsePRM.Item(1, 1).Value = .DataGrid_HandPulsePRM.Item(4, 1).Value
                            .DataGrid_HandPulsePRM.Item(1, 2).Value = .DataGrid_HandPulsePRM.Item(4, 2).Value
                            .DataGrid_HandPulsePRM.Item(1, 3).Value = .DataGrid_HandPulsePRM.Item(4, 3).Value
                            .DataGrid_HandPulsePRM.Item(1, 4).Value = .DataGrid_HandPulsePRM.Item(4, 4).Value
                            .DataGrid_HandPulsePRM.Item(1, 5).Value = .DataGrid_HandPulsePRM.Item(4, 5).Value
                            .DataGrid_HandPulsePRM.Item(1, 6).Value = .DataGrid_HandPulsePRM.Item(4, 6).Value
                            .DataGrid_HandPulsePRM.Item(1, 7).Value = .DataGrid_HandPulsePRM.Item(4, 7).Value
                            .DataGrid_HandPulsePRM.Item(1, 8).Value = .DataGrid_HandPulsePRM.Item(4, 8).Value
                            .DataGrid_HandPulsePRM.Item(1, 9).Value = .DataGrid_HandPulsePRM.Item(4, 9).Value
                            .DataGrid_HandPulsePRM.Item(1, 10).Value = .DataGrid_HandPulsePRM.Item(4, 10).Value
                        End If

                        'Active時の変更点
                        .DataGrid_HandPulsePRM.Item(2, 1).Value = "0:Open, 1:Close"
                        .DataGrid_HandPulsePRM.Item(2, 3).Value = "0:English, 1:Japanese"
                        .DataGrid_HandPulsePRM.Item(2, 9).Value = "0:Use, 1:Not use"
                    End With

                ' Sliders land here when Robo_No falls between EWM5SA20 and EWM5HA40 by enum
                ' value. The branch writes the same DataGrid_HandPulsePRM grid as the hand branch,
                ' with the same ranges and defaults. What differs is the row 1 direction wording
                ' and the descriptions for rows 6 and 10.
                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40  'スライダ
                    With Main_Form
                        '表示許容範囲
                        .DataGrid_HandPulsePRM.Item(2, 0).Value = CStr(30) & " - " & CStr(33)  '行番号
                        ' The slider's homing direction is offered as cable side or opposite cable
                        ' side. As in the hand branch, the concatenated text is superseded by the
                        ' plain string written after the syokika copy.
                        .DataGrid_HandPulsePRM.Item(2, 1).Value = CStr(0) & "0 = Cable side, 1 = Opposite cable side" & CStr(1)  '原点復帰方向
                        .DataGrid_HandPulsePRM.Item(2, 2).Value = CStr(1) & " - " & CStr(15)                 '原点復帰速度
                        .DataGrid_HandPulsePRM.Item(2, 3).Value = CStr(0) & "0 = English, 1 = Japanese" & CStr(1)   '英日
                        .DataGrid_HandPulsePRM.Item(2, 4).Value = CStr(-32768) & " - " & CStr(32767)         '原点シフト
                        .DataGrid_HandPulsePRM.Item(2, 5).Value = CStr(1) & " - " & CStr(15)                 '原点復帰シフト速度
                        ' Row 6 keeps the 1–10 (level) range the hand uses, but its description
                        ' later reads pushing force instead of gripping force.
                        .DataGrid_HandPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(10)                 '押し付け力
                        .DataGrid_HandPulsePRM.Item(2, 7).Value = CStr(1) & " - " & CStr(4)
                        .DataGrid_HandPulsePRM.Item(2, 8).Value = CStr(1) & " - " & CStr(8)
                        .DataGrid_HandPulsePRM.Item(2, 9).Value = CStr(0) & "0:Use, 1:Not use" & CStr(1)
                        .DataGrid_HandPulsePRM.Item(2, 10).Value = CStr(100) & " - " & CStr(1999)

                        '「パラメータの定義」
                        .DataGrid_HandPulsePRM.Item(3, 0).Value = ""
                        .DataGrid_HandPulsePRM.Item(3, 1).Value = ""
                        ' The unit labels for this slider branch are identical to those of the
                        ' hand pulse branch, row for row.
                        .DataGrid_HandPulsePRM.Item(3, 2).Value = "(mm/s)"
                        .DataGrid_HandPulsePRM.Item(3, 3).Value = ""
                        .DataGrid_HandPulsePRM.Item(3, 4).Value = "(*0.01mm)"
                        .DataGrid_HandPulsePRM.Item(3, 5).Value = "(mm/s)"
                        .DataGrid_HandPulsePRM.Item(3, 6).Value = "(level)"
                        .DataGrid_HandPulsePRM.Item(3, 7).Value = "(No.)"
                        .DataGrid_HandPulsePRM.Item(3, 8).Value = "(No.)"
                        .DataGrid_HandPulsePRM.Item(3, 9).Value = ""
                        .DataGrid_HandPulsePRM.Item(3, 10).Value = "(*50us)"

                        '現在データ
                        .DataGrid_HandPulsePRM.Item(4, 0).Value = Robo_No
                        .DataGrid_HandPulsePRM.Item(4, 1).Value = 0
                        .DataGrid_HandPulsePRM.Item(4, 2).Value = 5
                        .DataGrid_HandPulsePRM.Item(4, 3).Value = 1
                        .DataGrid_HandPulsePRM.Item(4, 4).Value = 0
                        .DataGrid_HandPulsePRM.Item(4, 5).Value = 5
                        .DataGrid_HandPulsePRM.Item(4, 6).Value = 10
                        .DataGrid_HandPulsePRM.Item(4, 7).Value = 1
                        .DataGrid_HandPulsePRM.Item(4, 8).Value = 1
                        .DataGrid_HandPulsePRM.Item(4, 9).Value = 0
                        .DataGrid_HandPulsePRM.Item(4, 10).Value = 1000

                        '「パラメータの説明」
                        .DataGrid_HandPulsePRM.Item(5, 0).Value = "Actuator type"
                        .DataGrid_HandPulsePRM.Item(5, 1).Value = "Org return direction"
                        .DataGrid_HandPulsePRM.Item(5, 2).Value = "Org return speed"
                        .DataGrid_HandPulsePRM.Item(5, 3).Value = "English Japanese switching"
                        .DataGrid_HandPulsePRM.Item(5, 4).Value = "Origin point shift"
                        .DataGrid_HandPulsePRM.Item(5, 5).Value = "Origin point shift speed"
                        ' Only rows 6 and 10 are described differently from the hand pulse branch.
                        ' These description strings are the only text that tells a slider's
                        ' DataGrid_HandPulsePRM apart from a hand's.
                        .DataGrid_HandPulsePRM.Item(5, 6).Value = "pushing force"
                        .DataGrid_HandPulsePRM.Item(5, 7).Value = "Pulse train input mode change"
                        .DataGrid_HandPulsePRM.Item(5, 8).Value = "Up-scaling function of pulse train"
                        .DataGrid_HandPulsePRM.Item(5, 9).Value = "Motor servo method"
                        .DataGrid_HandPulsePRM.Item(5, 10).Value = "INPOS response time"

                        ' As in the hand branch, column 1 takes the column-4 defaults only after
                        ' all of them are written, and stays as it was when syokika is False.
                        If syokika = True Then '初期値とグリッド画面が同じに表示される処理
                            .DataGrid_HandPulsePRM.Item(1, 0).Value = .DataGrid_HandPulsePRM.Item(4, 0).Value
                            .DataGrid_HandPulsePRM.Item(1, 1).Value = .DataGrid_HandPulsePRM.Item(4, 1).Value
                            .DataGrid_HandPulsePRM.Item(1, 2).Value = .DataGrid_HandPulsePRM.Item(4, 2).Value
                            .DataGrid_HandPulsePRM.Item(1, 3).Value = .DataGrid_HandPulsePRM.Item(4, 3).Value
                            .DataGrid_HandPulsePRM.Item(1, 4).Value = .DataGrid_HandPulsePRM.Item(4, 4).Value
                            .DataGrid_HandPulsePRM.Item(1, 5).Value = .DataGrid_HandPulsePRM.Item(4, 5).Value
                            .DataGrid_HandPulsePRM.Item(1, 6).Value = .DataGrid_HandPulsePRM.Item(4, 6).Value
                            .DataGrid_HandPulsePRM.Item(1, 7).Value = .DataGrid_HandPulsePRM.Item(4, 7).Value
                            .DataGrid_HandPulsePRM.Item(1, 8).Value = .DataGrid_HandPulsePRM.Item(4, 8).Value
                            .DataGrid_HandPulsePRM.Item(1, 9).Value = .DataGrid_HandPulsePRM.Item(4, 9).Value
                            .DataGrid_HandPulsePRM.Item(1, 10).Value = .DataGrid_HandPulsePRM.Item(4, 10).Value
                        End If

                        'Active時の変更点
                        .DataGrid_HandPulsePRM.Item(2, 1).Value = "0 = Cable side, 1 = Opposite cable side"
                        .DataGrid_HandPulsePRM.Item(2, 3).Value = "0 = English, 1 = Japanese"
                        .DataGrid_HandPulsePRM.Item(2, 9).Value = "0:Use, 1:Not use"
                    End With

                ' Rotary models between EWHRT1 and EWHRT60 by enum value write
                ' DataGrid_RotaryPulsePRM instead. The row order differs from the hand/slider
                ' pulse grid: row 1 is angular acceleration, row 2 the homing direction, and the
                ' English/Japanese choice sits in row 4 rather than row 3.
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'ロータリ
                    With Main_Form
                        '表示許容範囲
                        .DataGrid_RotaryPulsePRM.Item(2, 0).Value = CStr(50) & " - " & CStr(66)  '行番号
                        .DataGrid_RotaryPulsePRM.Item(2, 1).Value = CStr(1) & " - " & CStr(100)
                        .DataGrid_RotaryPulsePRM.Item(2, 2).Value = CStr(0) & "0:CW, 1:CCW" & CStr(1)
                        ' Rows 3 and 6 first receive 16777215 as both bounds of the range and as
                        ' the default in column 4. The nested Select Case below replaces both for
                        ' each listed rotary model. If a Robo_No inside the range matches none of
                        ' those cases, this text and that default stay in the grid.
                        .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(16777215) & " - " & CStr(16777215)
                        .DataGrid_RotaryPulsePRM.Item(2, 4).Value = CStr(0) & "0 = English, 1 = Japanese" & CStr(1)
                        ' Row 5 is the origin shift in units of 0.01 degree, bounded by the signed
                        ' 16-bit range, so the extremes are -327.68° and 327.67°.
                        .DataGrid_RotaryPulsePRM.Item(2, 5).Value = CStr(-32768) & " - " & CStr(32767)
                        .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(16777215) & " - " & CStr(16777215)
                        .DataGrid_RotaryPulsePRM.Item(2, 7).Value = CStr(1) & " - " & CStr(4)
                        .DataGrid_RotaryPulsePRM.Item(2, 8).Value = CStr(1) & " - " & CStr(8)
                        .DataGrid_RotaryPulsePRM.Item(2, 9).Value = CStr(0) & "0:Use, 1:Not use" & CStr(1)
                        .DataGrid_RotaryPulsePRM.Item(2, 10).Value = CStr(100) & " - " & CStr(1999)

                        '「パラメータの定義」
                        .DataGrid_RotaryPulsePRM.Item(3, 0).Value = ""
                        ' Rows 3 and 6 are speeds labelled in 0.01 rps, so the EWHRT1 value 50
                        ' written below reads as 0.50 rps.
                        .DataGrid_RotaryPulsePRM.Item(3, 1).Value = "(%)"
                        .DataGrid_RotaryPulsePRM.Item(3, 2).Value = ""
                        .DataGrid_RotaryPulsePRM.Item(3, 3).Value = "(*0.01rps)"
                        .DataGrid_RotaryPulsePRM.Item(3, 4).Value = ""
                        .DataGrid_RotaryPulsePRM.Item(3, 5).Value = "(*0.01deg)"
                        .DataGrid_RotaryPulsePRM.Item(3, 6).Value = "(*0.01rps)"
                        .DataGrid_RotaryPulsePRM.Item(3, 7).Value = "(No.)"
                        .DataGrid_RotaryPulsePRM.Item(3, 8).Value = "(No.)"
                        .DataGrid_RotaryPulsePRM.Item(3, 9).Value = ""
                        .DataGrid_RotaryPulsePRM.Item(3, 10).Value = "(*50us)"

                        '現在データ
                        .DataGrid_RotaryPulsePRM.Item(4, 0).Value = Robo_No
                        ' Row 1 defaults to 100 (%), the top of its 1–100 span. Row 2 defaults to
                        ' 1 and row 4 to 1, matching the CW/CCW and English/Japanese choices
                        ' offered in column 2.
                        .DataGrid_RotaryPulsePRM.Item(4, 1).Value = 100
                        .DataGrid_RotaryPulsePRM.Item(4, 2).Value = 1
                        .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 16777215
                        .DataGrid_RotaryPulsePRM.Item(4, 4).Value = 1
                        .DataGrid_RotaryPulsePRM.Item(4, 5).Value = 0
                        .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 16777215
                        .DataGrid_RotaryPulsePRM.Item(4, 7).Value = 1
                        .DataGrid_RotaryPulsePRM.Item(4, 8).Value = 1
                        .DataGrid_RotaryPulsePRM.Item(4, 9).Value = 0
                        .DataGrid_RotaryPulsePRM.Item(4, 10).Value = 1000

                        '「パラメータの説明」
                        .DataGrid_RotaryPulsePRM.Item(5, 0).Value = "Actuator type"
                        .DataGrid_RotaryPulsePRM.Item(5, 1).Value = "Angular acceleration"
                        .DataGrid_RotaryPulsePRM.Item(5, 2).Value = "Org return direction"
                        .DataGrid_RotaryPulsePRM.Item(5, 3).Value = "Org return speed"
                        .DataGrid_RotaryPulsePRM.Item(5, 4).Value = "English Japanese switching"
                        .DataGrid_RotaryPulsePRM.Item(5, 5).Value = "Origin point shift"
                        .DataGrid_RotaryPulsePRM.Item(5, 6).Value = "Origin point shift speed"
                        .DataGrid_RotaryPulsePRM.Item(5, 7).Value = "Pulse train input mode change"
                        .DataGrid_RotaryPulsePRM.Item(5, 8).Value = "Up-scaling function of pulse train"
                        .DataGrid_RotaryPulsePRM.Item(5, 9).Value = "Motor servo method"
                        .DataGrid_RotaryPulsePRM.Item(5, 10).Value = "INPOS response time"

                        ' This nested Select runs before the syokika copy, so the model-specific
                        ' defaults it writes into rows 3 and 6 are the ones copied into column 1.
                        ' Each case keeps the column-2 text and the shared ParameterPulseTypeData
                        ' bounds equal, for example "50 - 50" beside OrgSpeed 50..50 for EWHRT1. A
                        ' change to one must be mirrored in the other.
                        Select Case Robo_No
                            ' EWHRT1 allows only 50 for the homing speed (min equals max) and 50
                            ' to 100 for the shift speed, and both defaults are 50.
                            Case Rotary_ActNo.EWHRT1
                                .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(50) & " - " & CStr(50)         '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(50) & " - " & CStr(100)        '原点復帰シフト速度

                                .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 50       '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 50       '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min = 50
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max = 50

                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min = 50
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max = 100
                            ' EWHRT3 through EWHRT60 repeat the same block: homing speed 1–50 with
                            ' default 10, and shift speed 1–100 with default 10. Only EWHRT1
                            ' differs.
                            Case Rotary_ActNo.EWHRT3
                                .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(1) & " - " & CStr(50)          '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(100)         '原点復帰シフト速度

                                .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 10       '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 10       '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max = 50

                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max = 100
                            ' Same values as EWHRT3: row 3 range 1–50 with default 10, and row 6
                            ' range 1–100 with default 10, mirrored into the shared Min/Max
                            ' fields.
                            Case Rotary_ActNo.EWHRT5
                                .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(1) & " - " & CStr(50)          '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(100)         '原点復帰シフト速度

                                .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 10       '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 10       '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max = 50

                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max = 100
                            ' Same values as EWHRT3 and EWHRT5, both in the grid text and in the
                            ' shared range fields.
                            Case Rotary_ActNo.EWHRT10
                                .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(1) & " - " & CStr(50)          '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(100)         '原点復帰シフト速度

                                .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 10       '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 10       '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max = 50

                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max = 100
                            ' Same as the other models from EWHRT3 up: homing speed 1–50 and shift
                            ' speed 1–100, with defaults of 10 in both rows.
                            Case Rotary_ActNo.EWHRT20
                                .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(1) & " - " & CStr(50)          '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(100)         '原点復帰シフト速度

                                .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 10       '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 10       '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max = 50

                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max = 100
                            ' Same block again for EWHRT40. Keeping the grid text and the shared
                            ' fields equal is the one rule each case must follow.
                            Case Rotary_ActNo.EWHRT40
                                .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(1) & " - " & CStr(50)          '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(100)         '原点復帰シフト速度

                                .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 10       '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 10       '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max = 50

                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max = 100
                            ' The last listed rotary model uses the same values as EWHRT3. A model
                            ' added to Rotary_ActNo inside this range needs its own case here, or
                            ' rows 3 and 6 keep the 16777215 text and defaults.
                            Case Rotary_ActNo.EWHRT60
                                .DataGrid_RotaryPulsePRM.Item(2, 3).Value = CStr(1) & " - " & CStr(50)          '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(2, 6).Value = CStr(1) & " - " & CStr(100)         '原点復帰シフト速度

                                .DataGrid_RotaryPulsePRM.Item(4, 3).Value = 10       '原点復帰速度
                                .DataGrid_RotaryPulsePRM.Item(4, 6).Value = 10       '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max = 50

                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min = 1
                                ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max = 100
                        End Select

                        '初期値とグリッド画面が同じに表示される処理
                        If syokika = True Then
                            '初期値とテキストボックスが同じに表示される処理
                            .DataGrid_RotaryPulsePRM.Item(1, 0).Value = .DataGrid_RotaryPulsePRM.Item(4, 0).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 1).Value = .DataGrid_RotaryPulsePRM.Item(4, 1).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 2).Value = .DataGrid_RotaryPulsePRM.Item(4, 2).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 3).Value = .DataGrid_RotaryPulsePRM.Item(4, 3).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 4).Value = .DataGrid_RotaryPulsePRM.Item(4, 4).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 5).Value = .DataGrid_RotaryPulsePRM.Item(4, 5).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 6).Value = .DataGrid_RotaryPulsePRM.Item(4, 6).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 7).Value = .DataGrid_RotaryPulsePRM.Item(4, 7).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 8).Value = .DataGrid_RotaryPulsePRM.Item(4, 8).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 9).Value = .DataGrid_RotaryPulsePRM.Item(4, 9).Value
                            .DataGrid_RotaryPulsePRM.Item(1, 10).Value = .DataGrid_RotaryPulsePRM.Item(4, 10).Value
                        End If

                    End With

                ' A Robo_No outside all three ranges writes nothing in this Select, and the
                ' function still returns False.
                Case Else

            End Select

            'Active時の変更
            With Main_Form
                ' This block sits outside the Select Case, so every pulse-mode call runs it, even
                ' for a hand, a slider or an unmatched Robo_No. It writes the plain option text
                ' into rows 2, 4 and 9 of DataGrid_RotaryPulsePRM, which replaces the concatenated
                ' strings the rotary branch left there.
                .DataGrid_RotaryPulsePRM.Item(2, 2).Value = "0:CW, 1:CCW"                '回転方向
                .DataGrid_RotaryPulsePRM.Item(2, 4).Value = "0 = English, 1 = Japanese"  '英日
                .DataGrid_RotaryPulsePRM.Item(2, 9).Value = "0:Use, 1:Not use"
            End With
        Else
            'ポイントタイプの時の処理を行う
            '<パラメータの文字>
            Select Case Robo_No
                ' In point mode, hands use DataGrid_HandPointPRM with 19 rows (0 to 18). Seven
                ' hand models get their own range and default overrides further down.
                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H  'ハンド
                    With Main_Form
                        '表示許容範囲
                        .DataGrid_HandPointPRM.Item(2, 0).Value = CStr(84) & " - " & CStr(90)  '行番号
                        ' The soft limits are displayed as 0 to 9999 for the plus side and -9999
                        ' to 0 for the minus side, both in 0.01 mm. The per-model cases below
                        ' change only the minus-side default in column 4, not this range text.
                        .DataGrid_HandPointPRM.Item(2, 1).Value = CStr(0) & " - " & CStr(9999)               '(+) ソフトリミット
                        .DataGrid_HandPointPRM.Item(2, 2).Value = CStr(-9999) & " - " & CStr(0)               '(-) ソフトリミット
                        .DataGrid_HandPointPRM.Item(2, 3).Value = CStr(1) & " - " & CStr(100)                '加速度
                        ' Row 4's concatenated option text is replaced by the plain "0:Open,
                        ' 1:Close" at the end of the branch, just like rows 9 and 16.
                        .DataGrid_HandPointPRM.Item(2, 4).Value = CStr(0) & "0:Open, 1:Close" & CStr(1)      '原点復帰方向
                        ' Rows 5, 14 and 15 start with 16777215 as both range bounds. Every listed
                        ' hand model then rewrites them in the nested Select, so only a Robo_No in
                        ' the hand range that matches no case would keep this text.
                        .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(16777215) & " - " & CStr(16777215)    '把持速度
                        .DataGrid_HandPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(9999)            '低速移動幅
                        .DataGrid_HandPointPRM.Item(2, 7).Value = CStr(1) & " - " & CStr(9999)            '移動制限幅
                        .DataGrid_HandPointPRM.Item(2, 8).Value = CStr(1) & " - " & CStr(15)            '原点復帰速度
                        .DataGrid_HandPointPRM.Item(2, 9).Value = CStr(0) & "0 = English, 1 = Japanese" & CStr(1)   '英日
                        .DataGrid_HandPointPRM.Item(2, 10).Value = CStr(1) & " - " & CStr(15)            'ティーチ移動速度
                        .DataGrid_HandPointPRM.Item(2, 11).Value = CStr(1) & " - " & CStr(9999)            'ティーチ移動単位
                        .DataGrid_HandPointPRM.Item(2, 12).Value = CStr(1) & " - " & CStr(10)            'ティーチ押し付け力
                        .DataGrid_HandPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)            '最大速度
                        .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(16777215) & " - " & CStr(16777215) '最大押し付け位置
                        .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(16777215) & " - " & CStr(16777215) '最小押し付け位置
                        ' Row 16 is the size-detection switch. Its concatenated text is replaced
                        ' by the plain "0 = Invalid, 1 = Valid" after the optional copy.
                        .DataGrid_HandPointPRM.Item(2, 16).Value = CStr(0) & "0 = Invalid, 1 = Valid" & CStr(1) 'サイズ検出機能
                        .DataGrid_HandPointPRM.Item(2, 17).Value = CStr(-32768) & " - " & CStr(32767)        '原点シフト
                        .DataGrid_HandPointPRM.Item(2, 18).Value = CStr(1) & " - " & CStr(15)            '原点復帰シフト速度

                        '「パラメータの定義」
                        .DataGrid_HandPointPRM.Item(3, 0).Value = ""
                        ' Rows 1, 2, 6, 7, 11, 14, 15 and 17 are lengths in 0.01 mm, so the
                        ' default 200 in rows 6 and 7 reads as 2.00 mm, and the -700 soft limit
                        ' set for EWHA12A reads as -7.00 mm.
                        .DataGrid_HandPointPRM.Item(3, 1).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 2).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 3).Value = "(%)"
                        .DataGrid_HandPointPRM.Item(3, 4).Value = ""
                        .DataGrid_HandPointPRM.Item(3, 5).Value = "(mm/s)"
                        .DataGrid_HandPointPRM.Item(3, 6).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 7).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 8).Value = "(mm/s)"
                        .DataGrid_HandPointPRM.Item(3, 9).Value = ""
                        .DataGrid_HandPointPRM.Item(3, 10).Value = "(mm/s)"
                        .DataGrid_HandPointPRM.Item(3, 11).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 12).Value = "(level)"
                        .DataGrid_HandPointPRM.Item(3, 13).Value = "(%)"
                        .DataGrid_HandPointPRM.Item(3, 14).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 15).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 16).Value = ""
                        .DataGrid_HandPointPRM.Item(3, 17).Value = "(*0.01mm)"
                        .DataGrid_HandPointPRM.Item(3, 18).Value = "(mm/s)"

                        '現在データ
                        .DataGrid_HandPointPRM.Item(4, 0).Value = Robo_No
                        ' Row 1 defaults to 20 (0.20 mm) for every hand model. Row 2 starts at
                        ' 16777215, and the model case below replaces it with the model's negative
                        ' bound, for example -700 for EWHA12A.
                        .DataGrid_HandPointPRM.Item(4, 1).Value = 20
                        .DataGrid_HandPointPRM.Item(4, 2).Value = 16777215
                        .DataGrid_HandPointPRM.Item(4, 3).Value = 100
                        .DataGrid_HandPointPRM.Item(4, 4).Value = 0
                        .DataGrid_HandPointPRM.Item(4, 5).Value = 10
                        .DataGrid_HandPointPRM.Item(4, 6).Value = 200
                        .DataGrid_HandPointPRM.Item(4, 7).Value = 200
                        .DataGrid_HandPointPRM.Item(4, 8).Value = 5
                        .DataGrid_HandPointPRM.Item(4, 9).Value = 1
                        .DataGrid_HandPointPRM.Item(4, 10).Value = 5
                        ' The teach unit defaults to 10 (0.10 mm). Rows 10, 12 and 18 default to
                        ' 5, and rows 14 to 17 to 0; the model cases below leave these defaults
                        ' unchanged.
                        .DataGrid_HandPointPRM.Item(4, 11).Value = 10
                        .DataGrid_HandPointPRM.Item(4, 12).Value = 5
                        .DataGrid_HandPointPRM.Item(4, 13).Value = 100
                        .DataGrid_HandPointPRM.Item(4, 14).Value = 0
                        .DataGrid_HandPointPRM.Item(4, 15).Value = 0
                        .DataGrid_HandPointPRM.Item(4, 16).Value = 0
                        .DataGrid_HandPointPRM.Item(4, 17).Value = 0
                        .DataGrid_HandPointPRM.Item(4, 18).Value = 5

                        '「パラメータの説明」
                        .DataGrid_HandPointPRM.Item(5, 0).Value = "Actuator type"
                        .DataGrid_HandPointPRM.Item(5, 1).Value = "(+) Soft limit"
                        .DataGrid_HandPointPRM.Item(5, 2).Value = "(-) Soft limit"
                        .DataGrid_HandPointPRM.Item(5, 3).Value = "Acceleration"
                        .DataGrid_HandPointPRM.Item(5, 4).Value = "Org return direction"
                        .DataGrid_HandPointPRM.Item(5, 5).Value = "Gripping speed"
                        .DataGrid_HandPointPRM.Item(5, 6).Value = "Low-speed move distance"
                        .DataGrid_HandPointPRM.Item(5, 7).Value = "Limit width"
                        .DataGrid_HandPointPRM.Item(5, 8).Value = "Org return speed"
                        .DataGrid_HandPointPRM.Item(5, 9).Value = "English Japanese switching"
                        .DataGrid_HandPointPRM.Item(5, 10).Value = "Teach movement speed"
                        .DataGrid_HandPointPRM.Item(5, 11).Value = "Teach movement unit"
                        .DataGrid_HandPointPRM.Item(5, 12).Value = "Teach movement gripping force"
                        .DataGrid_HandPointPRM.Item(5, 13).Value = "Max speed"
                        .DataGrid_HandPointPRM.Item(5, 14).Value = "Max sample gripping position"
                        .DataGrid_HandPointPRM.Item(5, 15).Value = "Min sample gripping position"
                        .DataGrid_HandPointPRM.Item(5, 16).Value = "Size detecting function"
                        .DataGrid_HandPointPRM.Item(5, 17).Value = "Origin point shift"
                        .DataGrid_HandPointPRM.Item(5, 18).Value = "Origin point shift speed"

                        ' This call runs after the common rows are written and before the
                        ' per-model overrides, with the same Robo_No. The slider point branch
                        ' makes the same call at the same step.
                        TeachingLabel_PositionChangeMessage(Robo_No)

                        ' Each case sets three range texts (rows 5, 14 and 15) and the row 2
                        ' default, and it puts the same numbers into ParameterPointTypeData. The
                        ' grid text and the shared fields must change together.
                        Select Case Robo_No
                            ' For EWHA12A the gripping speed runs 1–35 mm/s and both sample
                            ' positions ±700 (±7.00 mm). The (-) soft limit default becomes -700,
                            ' which matches the lower sample bound. The row 5 default of 10 stays
                            ' inside 1–35.
                            Case Hand_ActNo.EWHA12A
                                .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(35)            '移動速度
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-700) & " - " & CStr(700) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-700) & " - " & CStr(700) '最小押し付け位置

                                .DataGrid_HandPointPRM.Item(4, 2).Value = -700 '(-) ソフトリミット

                                'パラメータの範囲
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min = 1
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max = 35

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min = -700
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max = 700

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min = -700
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max = 700
                            ' EWHA24A allows a gripping speed of 1–10 mm/s and sample positions of
                            ' ±1000. The default 10 in row 5 sits exactly at the upper bound.
                            Case Hand_ActNo.EWHA24A
                                .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(10)            '移動速度
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-1000) & " - " & CStr(1000) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-1000) & " - " & CStr(1000) '最小押し付け位置

                                .DataGrid_HandPointPRM.Item(4, 2).Value = -1000 '(-) ソフトリミット

                                'パラメータの範囲
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min = 1
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max = 10

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min = -1000
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max = 1000

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min = -1000
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max = 1000
                            ' EWHA36A repeats the EWHA24A values: speed 1–10, positions ±1000, and
                            ' a soft-limit default of -1000.
                            Case Hand_ActNo.EWHA36A
                                .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(10)            '移動速度
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-1000) & " - " & CStr(1000) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-1000) & " - " & CStr(1000) '最小押し付け位置

                                .DataGrid_HandPointPRM.Item(4, 2).Value = -1000 '(-) ソフトリミット

                                'パラメータの範囲
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min = 1
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max = 10

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min = -1000
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max = 1000

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min = -1000
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max = 1000
                            ' EWHA6H permits the widest speed span of the hand models, 1–50, with
                            ' sample positions of ±700 and a soft-limit default of -700.
                            Case Hand_ActNo.EWHA6H
                                .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(50)            '移動速度
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-700) & " - " & CStr(700) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-700) & " - " & CStr(700) '最小押し付け位置

                                .DataGrid_HandPointPRM.Item(4, 2).Value = -700 '(-) ソフトリミット

                                'パラメータの範囲
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min = 1
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max = 50

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min = -700
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max = 700

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min = -700
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max = 700
                            ' EWHA12H uses speed 1–35 like EWHA12A, but with wider sample
                            ' positions of ±1100 and a soft-limit default of -1100.
                            Case Hand_ActNo.EWHA12H
                                .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(35)          '移動速度
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-1100) & " - " & CStr(1100) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-1100) & " - " & CStr(1100) '最小押し付け位置

                                .DataGrid_HandPointPRM.Item(4, 2).Value = -1100 '(-) ソフトリミット

                                'パラメータの範囲
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min = 1
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max = 35

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min = -1100
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max = 1100

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min = -1100
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max = 1100
                            ' EWHA24H: speed 1–20 and sample positions of ±1300 (±13.00 mm), with
                            ' -1300 as the (-) soft-limit default.
                            Case Hand_ActNo.EWHA24H
                                .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(20)            '移動速度
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-1300) & " - " & CStr(1300) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-1300) & " - " & CStr(1300) '最小押し付け位置

                                .DataGrid_HandPointPRM.Item(4, 2).Value = -1300 '(-) ソフトリミット

                                'パラメータの範囲
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min = 1
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max = 20

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min = -1300
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max = 1300

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min = -1300
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max = 1300
                            ' EWHA36H shares the ±1300 positions with EWHA24H but caps the
                            ' gripping speed at 10.
                            Case Hand_ActNo.EWHA36H
                                .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(10)           '移動速度
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-1300) & " - " & CStr(1300) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-1300) & " - " & CStr(1300) '最小押し付け位置

                                .DataGrid_HandPointPRM.Item(4, 2).Value = -1300 '(-) ソフトリミット

                                'パラメータの範囲
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min = 1
                                ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max = 10

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min = -1300
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max = 1300

                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min = -1300
                                ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max = 1300
                        End Select

                        '初期値とグリッド画面が同じに表示される処理
                        If syokika = True Then
                            '初期値とテキストボックスが同じに表示される処理
                            .DataGrid_HandPointPRM.Item(1, 0).Value = .DataGrid_HandPointPRM.Item(4, 0).Value
                            .DataGrid_HandPointPRM.Item(1, 1).Value = .DataGrid_HandPointPRM.Item(4, 1).Value
                            .DataGrid_HandPointPRM.Item(1, 2).Value = .DataGrid_HandPointPRM.Item(4, 2).Value
                            .DataGrid_HandPointPRM.Item(1, 3).Value = .DataGrid_HandPointPRM.Item(4, 3).Value
                            .DataGrid_HandPointPRM.Item(1, 4).Value = .DataGrid_HandPointPRM.Item(4, 4).Value
                            .DataGrid_HandPointPRM.Item(1, 5).Value = .DataGrid_HandPointPRM.Item(4, 5).Value
                            .DataGrid_HandPointPRM.Item(1, 6).Value = .DataGrid_HandPointPRM.Item(4, 6).Value
                            .DataGrid_HandPointPRM.Item(1, 7).Value = .DataGrid_HandPointPRM.Item(4, 7).Value
                            .DataGrid_HandPointPRM.Item(1, 8).Value = .DataGrid_HandPointPRM.Item(4, 8).Value
                            .DataGrid_HandPointPRM.Item(1, 9).Value = .DataGrid_HandPointPRM.Item(4, 9).Value
                            .DataGrid_HandPointPRM.Item(1, 10).Value = .DataGrid_HandPointPRM.Item(4, 10).Value
                            .DataGrid_HandPointPRM.Item(1, 11).Value = .DataGrid_HandPointPRM.Item(4, 11).Value
                            .DataGrid_HandPointPRM.Item(1, 12).Value = .DataGrid_HandPointPRM.Item(4, 12).Value
                            .DataGrid_HandPointPRM.Item(1, 13).Value = .DataGrid_HandPointPRM.Item(4, 13).Value
                            .DataGrid_HandPointPRM.Item(1, 14).Value = .DataGrid_HandPointPRM.Item(4, 14).Value
                            .DataGrid_HandPointPRM.Item(1, 15).Value = .DataGrid_HandPointPRM.Item(4, 15).Value
                            .DataGrid_HandPointPRM.Item(1, 16).Value = .DataGrid_HandPointPRM.Item(4, 16).Value
                            .DataGrid_HandPointPRM.Item(1, 17).Value = .DataGrid_HandPointPRM.Item(4, 17).Value
                            .DataGrid_HandPointPRM.Item(1, 18).Value = .DataGrid_HandPointPRM.Item(4, 18).Value
                        End If

                        ' These three writes run after the optional copy and regardless of
                        ' syokika, and they leave the plain option lists in rows 4, 9 and 16.
                        .DataGrid_HandPointPRM.Item(2, 4).Value = "0:Open, 1:Close"    '把持方向
                        .DataGrid_HandPointPRM.Item(2, 9).Value = "0 = English, 1 = Japanese" '英日
                        .DataGrid_HandPointPRM.Item(2, 16).Value = "0 = Invalid, 1 = Valid" 'サイズ検出機能
                    End With

                ' Sliders in point mode reuse DataGrid_HandPointPRM with the same 19-row layout as
                ' hands. Row 5 becomes pushing speed with a fixed 1–10 range for every slider
                ' model, so no shared PushSpeed field is written here.
                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40  'スライダー

                    With Main_Form
                        '表示許容範囲
                        .DataGrid_HandPointPRM.Item(2, 0).Value = CStr(30) & " - " & CStr(33)  '行番号
                        .DataGrid_HandPointPRM.Item(2, 1).Value = CStr(0) & " - " & CStr(9999)               '(+) ソフトリミット
                        .DataGrid_HandPointPRM.Item(2, 2).Value = CStr(-9999) & " - " & CStr(0)              '(-) ソフトリミット
                        .DataGrid_HandPointPRM.Item(2, 3).Value = CStr(1) & " - " & CStr(100)                '加速度
                        ' The cable-side wording replaces the hand's open/close wording in row 4,
                        ' and as elsewhere it is rewritten as plain text at the end of the branch.
                        .DataGrid_HandPointPRM.Item(2, 4).Value = CStr(0) & "0 = Cable side, 1 = Opposite cable side" & CStr(1)  '原点復帰方向
                        .DataGrid_HandPointPRM.Item(2, 5).Value = CStr(1) & " - " & CStr(10)                 '押し付け速度
                        .DataGrid_HandPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(9999)               '低速移動幅
                        .DataGrid_HandPointPRM.Item(2, 7).Value = CStr(1) & " - " & CStr(9999)               '移動制限幅
                        .DataGrid_HandPointPRM.Item(2, 8).Value = CStr(1) & " - " & CStr(15)                 '原点復帰速度
                        .DataGrid_HandPointPRM.Item(2, 9).Value = CStr(0) & "0 = English, 1 = Japanese" & CStr(1)    '英日
                        .DataGrid_HandPointPRM.Item(2, 10).Value = CStr(1) & " - " & CStr(15)                'ティーチ移動速度
                        .DataGrid_HandPointPRM.Item(2, 11).Value = CStr(1) & " - " & CStr(9999)              'ティーチ移動単位
                        .DataGrid_HandPointPRM.Item(2, 12).Value = CStr(1) & " - " & CStr(10)                'ティーチ押し付け力
                        .DataGrid_HandPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)               '最大速度
                        ' Rows 14 and 15 start with the 16777215 placeholder range. Each of the
                        ' four slider cases below rewrites it to ±2000 or ±4000.
                        .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(16777215) & " - " & CStr(16777215)   '最大サンプル押し付け位置
                        .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(16777215) & " - " & CStr(16777215)   '最小サンプル押し付け位置
                        .DataGrid_HandPointPRM.Item(2, 16).Value = CStr(0) & "0 = Invalid, 1 = Valid" & CStr(1)      'サイズ検出機能
                        .DataGrid_HandPointPRM.Item(2, 17).Value = CStr(-32768) & " - " & CStr(32767)        '原点シフト
                        .DataGrid_HandPointPRM.Item(2, 18).Value = CStr(1) & " - " & CStr(15)                '原点復帰シフト速度

                        '「パラメータの定義」
                        .DataGrid_HandPointPRM.Item(3, 0).Value = ""           '項目名称
                        .DataGrid_HandPointPRM.Item(3, 1).Value = "(*0.01mm)"  '(+) ソフトリミット
                        .DataGrid_HandPointPRM.Item(3, 2).Value = "(*0.01mm)"  '(-) ソフトリミット
                        .DataGrid_HandPointPRM.Item(3, 3).Value = "(%)"        '加速度
                        .DataGrid_HandPointPRM.Item(3, 4).Value = ""           '原点復帰方向
                        .DataGrid_HandPointPRM.Item(3, 5).Value = "(mm/s)"     '押し付け速度
                        .DataGrid_HandPointPRM.Item(3, 6).Value = "(*0.01mm)"  '低速移動幅
                        .DataGrid_HandPointPRM.Item(3, 7).Value = "(*0.01mm)"  '移動制限幅
                        .DataGrid_HandPointPRM.Item(3, 8).Value = "(mm/s)"     '原点復帰速度
                        .DataGrid_HandPointPRM.Item(3, 9).Value = ""           '英日
                        .DataGrid_HandPointPRM.Item(3, 10).Value = "(mm/s)"    'ティーチ移動速度
                        .DataGrid_HandPointPRM.Item(3, 11).Value = "(*0.01mm)" 'ティーチ移動単位
                        .DataGrid_HandPointPRM.Item(3, 12).Value = "(level)"   'ティーチ押し付け力
                        .DataGrid_HandPointPRM.Item(3, 13).Value = "(%)"       '最大速度
                        .DataGrid_HandPointPRM.Item(3, 14).Value = "(*0.01mm)" '最大サンプル押し付け位置
                        .DataGrid_HandPointPRM.Item(3, 15).Value = "(*0.01mm)" '最小サンプル押し付け位置
                        .DataGrid_HandPointPRM.Item(3, 16).Value = ""          'サイズ検出機能
                        .DataGrid_HandPointPRM.Item(3, 17).Value = "(*0.01mm)" '原点シフト
                        .DataGrid_HandPointPRM.Item(3, 18).Value = "(mm/s)"    '原点復帰シフト速度

                        '現在データ
                        .DataGrid_HandPointPRM.Item(4, 0).Value = Robo_No
                        ' Here the placeholder sits in row 1, the (+) soft limit, and the model
                        ' cases replace it with 2000 or 4000. Row 2 is a fixed -20 (-0.20 mm) for
                        ' every slider, mirroring the hand branch, where row 1 is fixed and row 2
                        ' is per model.
                        .DataGrid_HandPointPRM.Item(4, 1).Value = 16777215    '(+) ソフトリミット
                        .DataGrid_HandPointPRM.Item(4, 2).Value = -20  '(-) ソフトリミット
                        .DataGrid_HandPointPRM.Item(4, 3).Value = 100          '加速度
                        .DataGrid_HandPointPRM.Item(4, 4).Value = 0            '原点復帰方向
                        ' The pushing speed default of 10 equals the top of the fixed 1–10 range
                        ' written in column 2 for row 5.
                        .DataGrid_HandPointPRM.Item(4, 5).Value = 10           '押し付け速度
                        .DataGrid_HandPointPRM.Item(4, 6).Value = 200          '低速移動幅
                        .DataGrid_HandPointPRM.Item(4, 7).Value = 200          '移動制限幅
                        .DataGrid_HandPointPRM.Item(4, 8).Value = 5            '原点復帰速度
                        .DataGrid_HandPointPRM.Item(4, 9).Value = 1            '英日
                        .DataGrid_HandPointPRM.Item(4, 10).Value = 5           'ティーチ移動速度
                        .DataGrid_HandPointPRM.Item(4, 11).Value = 10          'ティーチ移動単位
                        .DataGrid_HandPointPRM.Item(4, 12).Value = 5           'ティーチ押し付け力
                        .DataGrid_HandPointPRM.Item(4, 13).Value = 100         '最大速度
                        .DataGrid_HandPointPRM.Item(4, 14).Value = 0           '最大サンプル押し付け位置
                        .DataGrid_HandPointPRM.Item(4, 15).Value = 0           '最小サンプル押し付け位置
                        .DataGrid_HandPointPRM.Item(4, 16).Value = 0           'サイズ検出機能
                        .DataGrid_HandPointPRM.Item(4, 17).Value = 0           '原点シフト
                        .DataGrid_HandPointPRM.Item(4, 18).Value = 5           '原点復帰シフト速度

                        '「パラメータの説明」
                        .DataGrid_HandPointPRM.Item(5, 0).Value = "Actuator type"
                        .DataGrid_HandPointPRM.Item(5, 1).Value = "(+) Soft limit"
                        .DataGrid_HandPointPRM.Item(5, 2).Value = "(-) Soft limit"
                        .DataGrid_HandPointPRM.Item(5, 3).Value = "Acceleration"
                        .DataGrid_HandPointPRM.Item(5, 4).Value = "Org return direction"
                        .DataGrid_HandPointPRM.Item(5, 5).Value = "Pushing speed"
                        .DataGrid_HandPointPRM.Item(5, 6).Value = "Low-speed move distance"
                        .DataGrid_HandPointPRM.Item(5, 7).Value = "Limit width"
                        .DataGrid_HandPointPRM.Item(5, 8).Value = "Org return speed"
                        .DataGrid_HandPointPRM.Item(5, 9).Value = "English Japanese switching"
                        .DataGrid_HandPointPRM.Item(5, 10).Value = "Teach movement speed"
                        .DataGrid_HandPointPRM.Item(5, 11).Value = "Teach movement unit"
                        .DataGrid_HandPointPRM.Item(5, 12).Value = "Teach movement pushing force"
                        .DataGrid_HandPointPRM.Item(5, 13).Value = "Max speed"
                        .DataGrid_HandPointPRM.Item(5, 14).Value = "Max sample pushing point"
                        .DataGrid_HandPointPRM.Item(5, 15).Value = "Min sample pushing point"
                        .DataGrid_HandPointPRM.Item(5, 16).Value = "Size detecting function"
                        .DataGrid_HandPointPRM.Item(5, 17).Value = "Origin point shift"
                        .DataGrid_HandPointPRM.Item(5, 18).Value = "Origin point shift speed"

                        ' Called with the slider's Robo_No at the same point in the sequence as in
                        ' the hand branch: after the common rows and before the model overrides.
                        TeachingLabel_PositionChangeMessage(Robo_No)

                        ' Only rows 14 and 15 and the row 1 default vary by slider model. The
                        ' SliderParameterPointType fields receive the same bounds as the text.
                        Select Case Robo_No
                            ' EWM5SA20: sample positions ±2000 (±20.00 mm), and the (+) soft limit
                            ' default becomes 2000. The row 1 range text stays "0 - 9999", so 2000
                            ' lies within it.
                            Case Slider_ActNo.EWM5SA20
                                '変更する範囲の設定
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-2000) & " - " & CStr(2000) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-2000) & " - " & CStr(2000) '最小押し付け位置
                                ' The row 1 default equals the upper sample bound for each slider:
                                ' 2000 here, 4000 for the 40 models.
                                .DataGrid_HandPointPRM.Item(4, 1).Value = 2000
                                'パラメータの範囲
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Min = -2000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Max = 2000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Min = -2000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Max = 2000
                            ' EWM5SA40 doubles the span to ±4000 and sets the (+) soft limit
                            ' default to 4000.
                            Case Slider_ActNo.EWM5SA40
                                '変更する範囲の設定
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-4000) & " - " & CStr(4000) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-4000) & " - " & CStr(4000) '最小押し付け位置
                                .DataGrid_HandPointPRM.Item(4, 1).Value = 4000
                                'パラメータの範囲
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Min = -4000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Max = 4000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Min = -4000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Max = 4000
                            ' EWM5HA20 takes the same values as EWM5SA20.
                            Case Slider_ActNo.EWM5HA20
                                '変更する範囲の設定
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-2000) & " - " & CStr(2000) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-2000) & " - " & CStr(2000) '最小押し付け位置
                                .DataGrid_HandPointPRM.Item(4, 1).Value = 2000
                                'パラメータの範囲
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Min = -2000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Max = 2000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Min = -2000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Max = 2000
                            ' EWM5HA40 takes the same values as EWM5SA40. A slider added inside
                            ' the enum range without a case here keeps the 16777215 text and
                            ' default.
                            Case Slider_ActNo.EWM5HA40
                                '変更する範囲の設定
                                .DataGrid_HandPointPRM.Item(2, 14).Value = CStr(-4000) & " - " & CStr(4000) '最大押し付け位置
                                .DataGrid_HandPointPRM.Item(2, 15).Value = CStr(-4000) & " - " & CStr(4000) '最小押し付け位置
                                .DataGrid_HandPointPRM.Item(4, 1).Value = 4000
                                'パラメータの範囲
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Min = -4000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Max = 4000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Min = -4000
                                ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Max = 4000
                        End Select

                        '初期値とグリッド画面が同じに表示される処理
                        If syokika = True Then
                            '初期値とテキストボックスが同じに表示される処理
                            .DataGrid_HandPointPRM.Item(1, 0).Value = .DataGrid_HandPointPRM.Item(4, 0).Value
                            .DataGrid_HandPointPRM.Item(1, 1).Value = .DataGrid_HandPointPRM.Item(4, 1).Value
                            .DataGrid_HandPointPRM.Item(1, 2).Value = .DataGrid_HandPointPRM.Item(4, 2).Value
                            .DataGrid_HandPointPRM.Item(1, 3).Value = .DataGrid_HandPointPRM.Item(4, 3).Value
                            .DataGrid_HandPointPRM.Item(1, 4).Value = .DataGrid_HandPointPRM.Item(4, 4).Value
                            .DataGrid_HandPointPRM.Item(1, 5).Value = .DataGrid_HandPointPRM.Item(4, 5).Value
                            .DataGrid_HandPointPRM.Item(1, 6).Value = .DataGrid_HandPointPRM.Item(4, 6).Value
                            .DataGrid_HandPointPRM.Item(1, 7).Value = .DataGrid_HandPointPRM.Item(4, 7).Value
                            .DataGrid_HandPointPRM.Item(1, 8).Value = .DataGrid_HandPointPRM.Item(4, 8).Value
                            .DataGrid_HandPointPRM.Item(1, 9).Value = .DataGrid_HandPointPRM.Item(4, 9).Value
                            .DataGrid_HandPointPRM.Item(1, 10).Value = .DataGrid_HandPointPRM.Item(4, 10).Value
                            .DataGrid_HandPointPRM.Item(1, 11).Value = .DataGrid_HandPointPRM.Item(4, 11).Value
                            .DataGrid_HandPointPRM.Item(1, 12).Value = .DataGrid_HandPointPRM.Item(4, 12).Value
                            .DataGrid_HandPointPRM.Item(1, 13).Value = .DataGrid_HandPointPRM.Item(4, 13).Value
                            .DataGrid_HandPointPRM.Item(1, 14).Value = .DataGrid_HandPointPRM.Item(4, 14).Value
                            .DataGrid_HandPointPRM.Item(1, 15).Value = .DataGrid_HandPointPRM.Item(4, 15).Value
                            .DataGrid_HandPointPRM.Item(1, 16).Value = .DataGrid_HandPointPRM.Item(4, 16).Value
                            .DataGrid_HandPointPRM.Item(1, 17).Value = .DataGrid_HandPointPRM.Item(4, 17).Value
                            .DataGrid_HandPointPRM.Item(1, 18).Value = .DataGrid_HandPointPRM.Item(4, 18).Value
                        End If

                        'Active時の変更
                        .DataGrid_HandPointPRM.Item(2, 4).Value = "0 = Cable side, 1 = Opposite cable side" '原点復帰方向
                        .DataGrid_HandPointPRM.Item(2, 9).Value = "0 = English, 1 = Japanese" '英日
                        .DataGrid_HandPointPRM.Item(2, 16).Value = "0 = Invalid, 1 = Valid" 'サイズ検出機能
                    End With

                ' Rotary point mode writes DataGrid_RotaryPointPRM, which uses 14 rows (0 to 13)
                ' and a different row order from the hand point grid.
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'ロータリー
                    With Main_Form
                        '表示許容範囲
                        .DataGrid_RotaryPointPRM.Item(2, 0).Value = CStr(50) & " - " & CStr(66)  '行番号
                        .DataGrid_RotaryPointPRM.Item(2, 1).Value = CStr(0) & " - " & CStr(9999)              '(+) ソフトリミット
                        .DataGrid_RotaryPointPRM.Item(2, 2).Value = CStr(-9999) & " - " & CStr(0)             '(-) ソフトリミット
                        ' Rows 3, 6, 9 and 13 start with the 16777215 placeholder as both range
                        ' bounds and as defaults. Each rotary model case replaces all four, and
                        ' row 3's unit label as well.
                        .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(16777215) & " - " & CStr(16777215)   '負荷イナーシャ
                        .DataGrid_RotaryPointPRM.Item(2, 4).Value = CStr(1) & " - " & CStr(100)               '加速度
                        ' This option text is later replaced by the plain "0:CW  1:CCW", which
                        ' keeps the two spaces and has no comma, unlike the pulse-grid wording.
                        .DataGrid_RotaryPointPRM.Item(2, 5).Value = CStr(0) & "0:CW  1:CCW" & CStr(1)         '原点復帰方向
                        .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(16777215) & " - " & CStr(16777215)    '原点復帰速度
                        ' The stroke range is 360 to 32400 in 0.01 degree, that is 3.60° to
                        ' 324.00°. The default 360 written to column 4 sits at the lower bound.
                        .DataGrid_RotaryPointPRM.Item(2, 7).Value = CStr(360) & " - " & CStr(32400)             'ストローク
                        .DataGrid_RotaryPointPRM.Item(2, 8).Value = CStr(0) & "0 = English, 1 = Japanese" & CStr(1)           '英日
                        .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(16777215) & " - " & CStr(16777215)      'ティーチ移動速度
                        .DataGrid_RotaryPointPRM.Item(2, 10).Value = CStr(1) & " - " & CStr(9999)              'ティーチ移動単位
                        .DataGrid_RotaryPointPRM.Item(2, 11).Value = CStr(1) & " - " & CStr(100)               '最大角速度
                        ' The origin shift uses the signed 16-bit bounds in 0.01 degree, as in the
                        ' rotary pulse grid.
                        .DataGrid_RotaryPointPRM.Item(2, 12).Value = CStr(-32768) & " - " & CStr(32767)           '原点シフト
                        .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(16777215) & " - " & CStr(16777215)    '原点復帰シフト速度

                        '「パラメータの定義」
                        .DataGrid_RotaryPointPRM.Item(3, 0).Value = ""
                        .DataGrid_RotaryPointPRM.Item(3, 1).Value = "(*0.01deg)"
                        .DataGrid_RotaryPointPRM.Item(3, 2).Value = "(*0.01deg)"
                        ' "TypeDifferent" is an interim unit label for load inertia. Every listed
                        ' rotary case overwrites it with a kg·m² scale that depends on the model.
                        .DataGrid_RotaryPointPRM.Item(3, 3).Value = "TypeDifferent"
                        .DataGrid_RotaryPointPRM.Item(3, 4).Value = "(%)"
                        .DataGrid_RotaryPointPRM.Item(3, 5).Value = ""
                        ' Row 7 is written before row 6 in this block and in the defaults and
                        ' descriptions below. Each write targets a distinct cell, so this order
                        ' has no effect on the result.
                        .DataGrid_RotaryPointPRM.Item(3, 7).Value = "(*0.01deg)"
                        .DataGrid_RotaryPointPRM.Item(3, 6).Value = "(*0.01rps)"
                        .DataGrid_RotaryPointPRM.Item(3, 8).Value = ""
                        .DataGrid_RotaryPointPRM.Item(3, 9).Value = "(*0.01rps)"
                        .DataGrid_RotaryPointPRM.Item(3, 10).Value = "(*0.01deg)"
                        .DataGrid_RotaryPointPRM.Item(3, 11).Value = "(%)"
                        .DataGrid_RotaryPointPRM.Item(3, 12).Value = "(*0.01deg)"  '原点シフト
                        .DataGrid_RotaryPointPRM.Item(3, 13).Value = "(*0.01rps)" '原点復帰シフト速度

                        '現在データ
                        .DataGrid_RotaryPointPRM.Item(4, 0).Value = Robo_No
                        .DataGrid_RotaryPointPRM.Item(4, 1).Value = 0
                        .DataGrid_RotaryPointPRM.Item(4, 2).Value = 0
                        .DataGrid_RotaryPointPRM.Item(4, 3).Value = 16777215
                        .DataGrid_RotaryPointPRM.Item(4, 4).Value = 100
                        .DataGrid_RotaryPointPRM.Item(4, 5).Value = 1
                        .DataGrid_RotaryPointPRM.Item(4, 7).Value = 360
                        .DataGrid_RotaryPointPRM.Item(4, 6).Value = 16777215
                        .DataGrid_RotaryPointPRM.Item(4, 8).Value = 1
                        .DataGrid_RotaryPointPRM.Item(4, 9).Value = 16777215
                        ' The teach unit defaults to 50 (0.50°). Row 5 defaults to 1 and row 8 to
                        ' 1, matching the options shown in column 2.
                        .DataGrid_RotaryPointPRM.Item(4, 10).Value = 50
                        .DataGrid_RotaryPointPRM.Item(4, 11).Value = 100
                        .DataGrid_RotaryPointPRM.Item(4, 12).Value = 0
                        .DataGrid_RotaryPointPRM.Item(4, 13).Value = 16777215

                        '「パラメータの説明」
                        .DataGrid_RotaryPointPRM.Item(5, 0).Value = "Actuator type"
                        .DataGrid_RotaryPointPRM.Item(5, 1).Value = "(+) Soft limit"
                        .DataGrid_RotaryPointPRM.Item(5, 2).Value = "(-) Soft limit"
                        .DataGrid_RotaryPointPRM.Item(5, 3).Value = "Load inertia"
                        .DataGrid_RotaryPointPRM.Item(5, 4).Value = "Angular acceleration"
                        .DataGrid_RotaryPointPRM.Item(5, 5).Value = "Org return direction"
                        .DataGrid_RotaryPointPRM.Item(5, 7).Value = "Stroke"
                        .DataGrid_RotaryPointPRM.Item(5, 6).Value = "Org return speed"
                        .DataGrid_RotaryPointPRM.Item(5, 8).Value = "English Japanese switching"
                        .DataGrid_RotaryPointPRM.Item(5, 9).Value = "Teach movement speed"
                        .DataGrid_RotaryPointPRM.Item(5, 10).Value = "Teach movement unit"
                        .DataGrid_RotaryPointPRM.Item(5, 11).Value = "Max angular velocity"
                        .DataGrid_RotaryPointPRM.Item(5, 12).Value = "Origin point shift"
                        .DataGrid_RotaryPointPRM.Item(5, 13).Value = "Origin point shift speed"
                        ' Each case sets range text, unit, default and the shared
                        ' ParameterPointTypeData bounds for four rows (inertia, homing speed,
                        ' teach speed and shift speed). The text and the fields must be kept
                        ' equal, and all of it runs before the syokika copy.
                        Select Case Robo_No
                            ' EWHRT1 is the one model with a homing speed fixed at 50 and teach
                            ' and shift speeds starting at 50. Its inertia runs 0–300 in 10^-6
                            ' kg·m², and the default 300 sits at that maximum.
                            Case Rotary_ActNo.EWHRT1
                                'パラメータの範囲
                                .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(0) & " - " & CStr(300)                '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(50) & " - " & CStr(50)                '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(50) & " - " & CStr(100)        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(50) & " - " & CStr(100)        '原点復帰シフト速度

                                ' The unit label fixes the scale of row 3, so 300 here means 300 ×
                                ' 10^-6 kg·m².
                                .DataGrid_RotaryPointPRM.Item(3, 3).Value = "(10^-6kgm2)"      '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 3).Value = 300                  '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 6).Value = 50                  '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(4, 9).Value = 50          'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(4, 13).Value = 50          '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min = 0
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max = 300

                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min = 50
                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min = 50
                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min = 50
                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max = 100
                            ' EWHRT3: inertia 0–1000 (10^-6 kg·m²) with the default at the
                            ' maximum, homing speed 1–50 with default 10, and teach speed 1–100
                            ' with default 20.
                            Case Rotary_ActNo.EWHRT3
                                'パラメータの範囲
                                .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(0) & " - " & CStr(1000)                '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(50)                '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(1) & " - " & CStr(100)        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)        '原点復帰シフト速度

                                .DataGrid_RotaryPointPRM.Item(3, 3).Value = "(10^-6kgm2)"      '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 3).Value = 1000                  '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 6).Value = 10                  '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(4, 9).Value = 20                  'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(4, 13).Value = 10          '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min = 0
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max = 1000

                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max = 100
                            ' EWHRT5 raises the inertia ceiling to 3000 and defaults to it. The
                            ' three speeds use the same ranges and defaults as EWHRT3.
                            Case Rotary_ActNo.EWHRT5
                                'パラメータの範囲
                                .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(0) & " - " & CStr(3000)                '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(50)                '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(1) & " - " & CStr(100)        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)        '原点復帰シフト速度

                                .DataGrid_RotaryPointPRM.Item(3, 3).Value = "(10^-6kgm2)"      '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 3).Value = 3000                  '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 6).Value = 10                  '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(4, 9).Value = 20        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(4, 13).Value = 10          '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min = 0
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max = 3000

                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max = 100
                            ' EWHRT10: inertia 0–2000, again defaulting to the maximum, with the
                            ' speeds set as for EWHRT3.
                            Case Rotary_ActNo.EWHRT10
                                'パラメータの範囲
                                .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(0) & " - " & CStr(2000)                '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(50)                '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(1) & " - " & CStr(100)        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)        '原点復帰シフト速度

                                .DataGrid_RotaryPointPRM.Item(3, 3).Value = "(10^-6kgm2)"      '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 3).Value = 2000                  '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 6).Value = 10                  '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(4, 9).Value = 20        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(4, 13).Value = 10          '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min = 0
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max = 2000

                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max = 100
                            ' EWHRT20 allows inertia up to 20000 in 10^-6 kg·m² and defaults to
                            ' that value.
                            Case Rotary_ActNo.EWHRT20
                                'パラメータの範囲
                                .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(0) & " - " & CStr(20000)              '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(50)                '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(1) & " - " & CStr(100)        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)        '原点復帰シフト速度

                                .DataGrid_RotaryPointPRM.Item(3, 3).Value = "(10^-6kgm2)"      '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 3).Value = 20000                  '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 6).Value = 10                  '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(4, 9).Value = 20        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(4, 13).Value = 10          '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min = 0
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max = 20000

                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max = 100
                            ' From EWHRT40 the inertia unit switches to 10^-3 kg·m², so the
                            ' smaller number 50 is a larger inertia (0.050 kg·m²) than the 20000 ×
                            ' 10^-6 = 0.020 kg·m² of EWHRT20.
                            Case Rotary_ActNo.EWHRT40
                                'パラメータの範囲
                                .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(0) & " - " & CStr(50)                '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(50)                '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(1) & " - " & CStr(100)        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)        '原点復帰シフト速度

                                ' The unit label and the 0–50 range must change together. The
                                ' shared Max of 50 is in the same 10^-3 scale.
                                .DataGrid_RotaryPointPRM.Item(3, 3).Value = "(10^-3kgm2)"      '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 3).Value = 50                  '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 6).Value = 10                  '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(4, 9).Value = 20        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(4, 13).Value = 10          '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min = 0
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max = 100
                            ' EWHRT60 uses the 10^-3 kg·m² unit with inertia 0–100 and a default
                            ' of 100, that is 0.100 kg·m². The speeds match the other models from
                            ' EWHRT3 up.
                            Case Rotary_ActNo.EWHRT60
                                'パラメータの範囲
                                .DataGrid_RotaryPointPRM.Item(2, 3).Value = CStr(0) & " - " & CStr(100)                '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(2, 6).Value = CStr(1) & " - " & CStr(50)                '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(2, 9).Value = CStr(1) & " - " & CStr(100)        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(2, 13).Value = CStr(1) & " - " & CStr(100)        '原点復帰シフト速度

                                .DataGrid_RotaryPointPRM.Item(3, 3).Value = "(10^-3kgm2)"      '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 3).Value = 100                  '負荷イナーシャ
                                .DataGrid_RotaryPointPRM.Item(4, 6).Value = 10                  '原点復帰速度
                                .DataGrid_RotaryPointPRM.Item(4, 9).Value = 20        'ティーチ移動速度
                                .DataGrid_RotaryPointPRM.Item(4, 13).Value = 10          '原点復帰シフト速度

                                'パラメータの範囲
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min = 0
                                ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max = 50

                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max = 100

                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min = 1
                                ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max = 100
                        End Select

                        '初期値とグリッド画面が同じに表示される処理
                        If syokika = True Then
                            '初期値とテキストボックスが同じに表示される処理
                            .DataGrid_RotaryPointPRM.Item(1, 0).Value = .DataGrid_RotaryPointPRM.Item(4, 0).Value
                            .DataGrid_RotaryPointPRM.Item(1, 1).Value = .DataGrid_RotaryPointPRM.Item(4, 1).Value
                            .DataGrid_RotaryPointPRM.Item(1, 2).Value = .DataGrid_RotaryPointPRM.Item(4, 2).Value
                            .DataGrid_RotaryPointPRM.Item(1, 3).Value = .DataGrid_RotaryPointPRM.Item(4, 3).Value
                            .DataGrid_RotaryPointPRM.Item(1, 4).Value = .DataGrid_RotaryPointPRM.Item(4, 4).Value
                            .DataGrid_RotaryPointPRM.Item(1, 5).Value = .DataGrid_RotaryPointPRM.Item(4, 5).Value
                            .DataGrid_RotaryPointPRM.Item(1, 6).Value = .DataGrid_RotaryPointPRM.Item(4, 6).Value
                            .DataGrid_RotaryPointPRM.Item(1, 7).Value = .DataGrid_RotaryPointPRM.Item(4, 7).Value
                            .DataGrid_RotaryPointPRM.Item(1, 8).Value = .DataGrid_RotaryPointPRM.Item(4, 8).Value
                            .DataGrid_RotaryPointPRM.Item(1, 9).Value = .DataGrid_RotaryPointPRM.Item(4, 9).Value
                            .DataGrid_RotaryPointPRM.Item(1, 10).Value = .DataGrid_RotaryPointPRM.Item(4, 10).Value
                            .DataGrid_RotaryPointPRM.Item(1, 11).Value = .DataGrid_RotaryPointPRM.Item(4, 11).Value
                            .DataGrid_RotaryPointPRM.Item(1, 12).Value = .DataGrid_RotaryPointPRM.Item(4, 12).Value
                            .DataGrid_RotaryPointPRM.Item(1, 13).Value = .DataGrid_RotaryPointPRM.Item(4, 13).Value
                        End If

                        'Active時の変更
                        .DataGrid_RotaryPointPRM.Item(2, 5).Value = "0:CW  1:CCW"          '原点復帰方向
                        .DataGrid_RotaryPointPRM.Item(2, 8).Value = "0 = English, 1 = Japanese"            '英日
                    End With

                ' An unmatched Robo_No in point mode writes no grid and changes no shared range
                ' field. Unlike pulse mode, no block after the Select runs for it.
                Case Else

            End Select
        End If

        ' The normal exit never assigns the function name, so the result is the Boolean default
        ' False. Callers can therefore read True as "an error occurred" and False as "all writes
        ' completed".
        Exit Function

' Reached only through On Error; it ends the routine with the grids as they stood at the failing
' statement and returns True.
EEE:
        Parameter_Grid_Moji_Input = True
    End Function

End Module
