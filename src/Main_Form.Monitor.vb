' Keeps the teaching screens in step with the current mode and cell: PulsePointChange switches the
' form between pulse and point display by enabling or hiding the PNT_hyouji and ZON_hyouji
' controls and swapping which hand or rotary data grid is visible. GridMonitorTimer_Tick runs on
' every tick of GridMonitorTimer. It reads a two-character code from PRM0_Text, picks the limits
' for that code, and writes the allowed input range into Data_Hanni and into the PossibleSizeLabel
' of SizeDetectForm and TeachingForm. The grid visibility set by PulsePointChange is shared state
' that decides which blocks of the tick run, so the displayed ranges follow the mode on the next
' tick after a switch.
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

#Region "Partial Definition"
    ''' <summary>
    ''' PulseType picks the mode: True gives the ZON/pulse set of grids and turns off
    ''' TeachingForm.Teach_Input, False gives the PNT/point set and turns it on; I_O_LabelChange
    ''' runs in both branches before the controls are swapped.
    ''' </summary>
    Public Sub PulsePointChange()
        Dim Int_Flag As Integer
        If PulseType Then
            TeachingForm.Teach_Input.Enabled = False
            I_O_LabelChange()
            PNT_hyouji.Enabled = False
            ZON_hyouji.Enabled = True

            PNT_hyouji.Visible = False
            ZON_hyouji.Visible = True


            ' Moves the check onto the control that stays visible, so the selection is not left on
            ' PNT_hyouji after it has been hidden and disabled.
            If PNT_hyouji.Checked = True Then
                ZON_hyouji.Checked = True
            End If

            ' An INIT_PRM_Menu value from 50 to 66 selects the rotary grids and any other value
            ' selects the hand grids; for example, 61 swaps rotary grids and 30 swaps hand grids.
            Int_Flag = INIT_PRM_Menu
            If (Int_Flag >= 50) AndAlso (Int_Flag <= 66) Then
                ' If the point parameter grid is showing, it is replaced by the pulse parameter
                ' grid; otherwise the PNT grid is replaced by the ZON grid, whatever the ZON
                ' grid's state was before.
                If DataGrid_RotaryPointPRM.Visible = True Then
                    DataGrid_RotaryPulsePRM.Visible = True
                    DataGrid_RotaryPointPRM.Visible = False
                Else
                    DataGrid_RotaryZON.Visible = True
                    DataGrid_RotaryPNT.Visible = False
                End If
            Else
                If DataGrid_HandPointPRM.Visible = True Then
                    DataGrid_HandPulsePRM.Visible = True
                    DataGrid_HandPointPRM.Visible = False
                Else
                    DataGrid_HandZON.Visible = True
                    DataGrid_HandPNT.Visible = False
                End If
            End If
            '=====================================================================================================

        Else
            ' Mirror of the pulse branch: it re-enables teach input, shows PNT_hyouji, moves any
            ' ZON_hyouji check onto it, and swaps the pulse or ZON grids back to their point or
            ' PNT counterparts.
            TeachingForm.Teach_Input.Enabled = True
            I_O_LabelChange()
            PNT_hyouji.Enabled = True
            ZON_hyouji.Enabled = False

            PNT_hyouji.Visible = True
            ZON_hyouji.Visible = False

            If ZON_hyouji.Checked = True Then
                PNT_hyouji.Checked = True
            End If

            ' Same 50 to 66 rotary test as the pulse branch, so both branches pick the same grid
            ' family for a given menu value.
            Int_Flag = INIT_PRM_Menu
            If (Int_Flag >= 50) AndAlso (Int_Flag <= 66) Then
                ' The pulse parameter grid is tested first; only when it is hidden does the ZON
                ' grid get swapped back to the PNT grid.
                If DataGrid_RotaryPulsePRM.Visible = True Then
                    DataGrid_RotaryPulsePRM.Visible = False
                    DataGrid_RotaryPointPRM.Visible = True
                Else
                    DataGrid_RotaryZON.Visible = False
                    DataGrid_RotaryPNT.Visible = True
                End If
            Else
                If DataGrid_HandPulsePRM.Visible = True Then
                    DataGrid_HandPulsePRM.Visible = False
                    DataGrid_HandPointPRM.Visible = True
                Else
                    DataGrid_HandZON.Visible = False
                    DataGrid_HandPNT.Visible = True
                End If
            End If
        End If


    End Sub

#End Region


    ''' <summary>
    ''' Any runtime error jumps to Line_Exit and skips the remaining blocks for this tick, leaving
    ''' labels as far as they were updated. One example is a grid with no current cell, whose
    ''' CurrentCellAddress is (-1, -1), so Item(1, -1) throws. Another is a non-numeric prefix in
    ''' PRM0_Text.
    ''' </summary>
    Private Sub GridMonitorTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridMonitorTimer.Tick
        On Error GoTo Line_Exit
        Dim FL_Velo_Max As Single
        Dim FL_Velo_Min As Single
        Dim FL_Accele_Max As Single
        Dim FL_Accele_Min As Single
        Dim FL_Press_Max As Single
        Dim FL_Press_Min As Single
        Dim FL_LSFT_STRK_Min As Single
        Dim FL_LSFT_STRK_Max As Single
        Dim InZON_Max As Single
        Dim InZON_Min As Single
        Dim FL_Dimend As Single
        Dim FL_HIT_POINT As Single = 0

        ' Only text longer than two characters yields a code, and its first two characters are
        ' converted to Single, so "31..." gives 31. Text of two or fewer characters gives 0, which
        ' falls to the Case Else limits below.
        If Len(PRM0_Text.Text) > 2 Then
            FL_HIT_POINT = Microsoft.VisualBasic.Left(PRM0_Text.Text, 2)
        Else
            FL_HIT_POINT = 0
        End If

        '手持ちスライド軸移動量設定位置
        If DataGrid_HandPNT.Visible = True Or DataGrid_HandPointPRM.Visible = True Then
            ' The hand PNT grid's current cell is read even when only DataGrid_HandPointPRM is
            ' visible. Column 1 of the current row holds the step type letter that chooses which
            ' range is shown.
            Dim Adress As Point = DataGrid_HandPNT.CurrentCellAddress
            Dim Adress_X As Integer = Adress.X
            Dim Adress_Y As Integer = Adress.Y
            Dim strType As String = DataGrid_HandPNT.Item(1, Adress_Y).Value
            ' Each code sets velocity, acceleration and press limits plus FL_Dimend, the default
            ' stroke used when none has been received. Case Else repeats the limits of code 84, so
            ' an unknown or zero code behaves like 84.
            Select Case FL_HIT_POINT
                Case Is = 30 : FL_Velo_Min = 1 : FL_Velo_Max = 50 : FL_Accele_Min = 1 : FL_Accele_Max = 10 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 2000
                Case Is = 31 : FL_Velo_Min = 1 : FL_Velo_Max = 50 : FL_Accele_Min = 1 : FL_Accele_Max = 10 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 4000
                Case Is = 32 : FL_Velo_Min = 1 : FL_Velo_Max = 120 : FL_Accele_Min = 1 : FL_Accele_Max = 10 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 2000
                Case Is = 33 : FL_Velo_Min = 1 : FL_Velo_Max = 120 : FL_Accele_Min = 1 : FL_Accele_Max = 10 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 4000
                Case Is = 84 : FL_Velo_Min = 1 : FL_Velo_Max = 70 : FL_Accele_Min = 1 : FL_Accele_Max = 35 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 700
                Case Is = 85 : FL_Velo_Min = 1 : FL_Velo_Max = 35 : FL_Accele_Min = 1 : FL_Accele_Max = 10 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 1000
                Case Is = 86 : FL_Velo_Min = 1 : FL_Velo_Max = 24 : FL_Accele_Min = 1 : FL_Accele_Max = 10 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 1000
                Case Is = 87 : FL_Velo_Min = 1 : FL_Velo_Max = 140 : FL_Accele_Min = 1 : FL_Accele_Max = 50 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 700
                Case Is = 88 : FL_Velo_Min = 1 : FL_Velo_Max = 180 : FL_Accele_Min = 1 : FL_Accele_Max = 35 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 1100
                Case Is = 89 : FL_Velo_Min = 1 : FL_Velo_Max = 120 : FL_Accele_Min = 1 : FL_Accele_Max = 20 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 1300
                Case Is = 90 : FL_Velo_Min = 1 : FL_Velo_Max = 100 : FL_Accele_Min = 1 : FL_Accele_Max = 10 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 1300
                Case Else : FL_Velo_Min = 1 : FL_Velo_Max = 70 : FL_Accele_Min = 1 : FL_Accele_Max = 35 : FL_Press_Min = 1 : FL_Press_Max = 10 : FL_Dimend = 700
            End Select

            ' A zero ReceiveStrokeData is replaced by the code's default and stays set, so later
            ' ticks with another code keep that value. Dividing by 100 gives a symmetric range in
            ' mm. For example, code 31 with ReceiveStrokeData at 0 stores 4000 and shows -40.00 to
            ' 40.00.
            If ReceiveStrokeData = 0 Then
                ReceiveStrokeData = FL_Dimend
            End If
            FL_LSFT_STRK_Min = -ReceiveStrokeData / 100
            FL_LSFT_STRK_Max = ReceiveStrokeData / 100

            ' Data_Hanni is written only while the PNT grid itself is visible, and the column of
            ' the current cell picks the range. For A and I, column 2 shows the stroke and column
            ' 3 the velocity. For O and C, column 3 shows the acceleration and column 4 the press
            ' limits, printed unformatted. For U, columns 2, 3 and 4 are shown. Any other type or
            ' column blanks the label.
            If DataGrid_HandPNT.Visible = True Then
                Select Case strType
                    Case "A", "I"

                        Select Case Adress_X
                            Case 2
                                Data_Hanni.Text = "Input range :  " & Format(FL_LSFT_STRK_Min, "0.00") & " - " & Format(FL_LSFT_STRK_Max, "0.00") & " (mm)"
                            Case 3
                                Data_Hanni.Text = "Input range :  " & Format(FL_Velo_Min, "0.00") & " - " & Format(FL_Velo_Max, "0.00") & " (mm/s)"
                            Case Else
                                Data_Hanni.Text = ""
                        End Select
                    Case "O", "C"
                        Select Case Adress_X
                            Case 3
                                Data_Hanni.Text = "Input range :  " & Format(FL_Accele_Min, "0.00") & " - " & Format(FL_Accele_Max, "0.00") & " (mm/s)"
                            Case 4
                                Data_Hanni.Text = "Input range :  " & FL_Press_Min & " - " & FL_Press_Max
                            Case Else
                                Data_Hanni.Text = ""
                        End Select
                    Case "U"
                        Select Case Adress_X
                            Case 2
                                Data_Hanni.Text = "Input range :  " & Format(FL_LSFT_STRK_Min, "0.00") & " - " & Format(FL_LSFT_STRK_Max, "0.00") & " (mm)"
                            Case 3
                                Data_Hanni.Text = "Input range :  " & Format(FL_Velo_Min, "0.00") & " - " & Format(FL_Velo_Max, "0.00") & " (mm/s)"
                            Case 4
                                Data_Hanni.Text = "Input range :  " & FL_Press_Min & " - " & FL_Press_Max
                            Case Else
                                Data_Hanni.Text = ""
                        End Select
                    Case Else
                        Data_Hanni.Text = ""
                End Select
            End If
            '=====================================================================================================
            SizeDetectForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_LSFT_STRK_Min, "0.00") & " - " & Format(FL_LSFT_STRK_Max, "0.00") & " (mm)"
            ' With Mokuhyou checked, TeachingForm shows the same stroke range as SizeDetectForm;
            ' unchecked, it shows the fixed range written in the code.
            If TeachingForm.Mokuhyou.Checked = True Then
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_LSFT_STRK_Min, "0.00") & " - " & Format(FL_LSFT_STRK_Max, "0.00") & " (mm)"
            Else
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(-327.68, "0.00") & " - " & Format(+327.67, "0.00") & " (mm)"
            End If
        End If


        '手持ちロータリ軸移動量設定位置
        If DataGrid_RotaryPNT.Visible = True Or DataGrid_RotaryPointPRM.Visible = True Then
            ' Rotary counterpart of the hand block, using the current cell of DataGrid_RotaryPNT
            ' and the type letter in column 1 of its row.
            Dim Adress As Point = DataGrid_RotaryPNT.CurrentCellAddress
            Dim Adress_X As Integer = Adress.X
            Dim Adress_Y As Integer = Adress.Y
            Dim strType As String = DataGrid_RotaryPNT.Item(1, Adress_Y).Value

            ' The rotary stroke limit is read from column 1, row 7 of DataGrid_RotaryPointPRM,
            ' even when that grid is hidden, and is mirrored to give a symmetric degree range. For
            ' example, a value of 90 gives -90.00 to 90.00.
            FL_LSFT_STRK_Min = -1 * DataGrid_RotaryPointPRM.Item(1, 7).Value
            FL_LSFT_STRK_Max = DataGrid_RotaryPointPRM.Item(1, 7).Value

            ' Velocity is 0 to 1 for every code; only code 50 raises the acceleration minimum from
            ' 1 to 50.
            Select Case FL_HIT_POINT
                Case Is = 50 : FL_Velo_Min = 0 : FL_Velo_Max = 1 : FL_Accele_Min = 50 : FL_Accele_Max = 100
                Case Is = 61, 62, 63, 64, 65, 66 : FL_Velo_Min = 0 : FL_Velo_Max = 1 : FL_Accele_Min = 1 : FL_Accele_Max = 100
                Case Else : FL_Velo_Min = 0 : FL_Velo_Max = 1 : FL_Accele_Min = 1 : FL_Accele_Max = 100
            End Select

            If DataGrid_RotaryPNT.Visible = True Then
                Select Case strType
                    ' For A and I, column 2 shows the degree range and column 3 the acceleration
                    ' as a percentage.
                    Case "A", "I"
                        Select Case Adress_X
                            Case 2
                                Data_Hanni.Text = "Input range :  " & Format(FL_LSFT_STRK_Min, "0.00") & " - " & Format(FL_LSFT_STRK_Max, "0.00") & " (deg)"
                            Case 3
                                Data_Hanni.Text = "Input range :  " & FL_Accele_Min & " - " & FL_Accele_Max & " (%)"
                            Case Else
                                Data_Hanni.Text = ""
                        End Select
                    ' For type B, column 2 accepts only the two values 0 or 1, shown as whole
                    ' numbers through Int.
                    Case "B"
                        Select Case Adress_X
                            Case 2
                                Data_Hanni.Text = "Input range : " & Int(FL_Velo_Min) & " or " & Int(FL_Velo_Max) & ""
                            Case Else
                                Data_Hanni.Text = ""
                        End Select
                    Case Else
                        Data_Hanni.Text = ""
                End Select
            End If
            '=====================================================================================================
            SizeDetectForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_LSFT_STRK_Min, "0.00") & " - " & Format(FL_LSFT_STRK_Max, "0.00") & " (deg)"
            ' Same Mokuhyou rule as the hand block, with the units in degrees.
            If TeachingForm.Mokuhyou.Checked = True Then
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_LSFT_STRK_Min, "0.00") & " - " & Format(FL_LSFT_STRK_Max, "0.00") & " (deg)"
            Else
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(-327.68, "0.00") & " - " & Format(+327.67, "0.00") & " (deg)"
            End If
        End If

        'パルス動作時
        If DataGrid_HandPointPRM.Visible = True Or DataGrid_HandPulsePRM.Visible = True Or DataGrid_RotaryPointPRM.Visible = True _
            Or DataGrid_RotaryPulsePRM.Visible = True Then
            ' This runs after both PNT blocks, so while any parameter grid is visible their
            ' Data_Hanni text is blanked. The zone blocks below write Data_Hanni only when a ZON
            ' grid is visible.
            Data_Hanni.Text = ""
        End If

        'ポイントパルスに統一（2010.4.15）
        If DataGrid_HandZON.Visible = True Or DataGrid_HandPulsePRM.Visible = True Then
            ' The hand zone limits form two bands of equal width on either side of zero. For
            ' example, code 88 gives "-11.00 - 0.00 or 0.00 - 11.00 (mm)", and an unknown code
            ' falls back to the 7 mm band of code 84.
            Dim Adress As Point = DataGrid_HandZON.CurrentCellAddress
            Dim Adress_X As Integer = Adress.X
            Select Case FL_HIT_POINT
                Case Is = 30 : FL_Press_Min = -20 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 20
                Case Is = 31 : FL_Press_Min = -40 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 40
                Case Is = 32 : FL_Press_Min = -20 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 20
                Case Is = 33 : FL_Press_Min = -40 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 40
                Case Is = 84 : FL_Press_Min = -7 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 7
                Case Is = 85 : FL_Press_Min = -10 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 10
                Case Is = 86 : FL_Press_Min = -10 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 10
                Case Is = 87 : FL_Press_Min = -7 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 7
                Case Is = 88 : FL_Press_Min = -11 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 11
                Case Is = 89 : FL_Press_Min = -13 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 13
                Case Is = 90 : FL_Press_Min = -13 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 13
                Case Else : FL_Press_Min = -7 : FL_Press_Max = 0 : InZON_Min = 0 : InZON_Max = 7
            End Select

            ' Columns 1 and 2 of the hand ZON grid both take the two-band zone range; other
            ' columns blank the label.
            If DataGrid_HandZON.Visible = True Then
                Select Case Adress_X
                    Case 1, 2
                        Data_Hanni.Text = "Input range :  " & Format(FL_Press_Min, "0.00") & " - " & Format(FL_Press_Max, "0.00") & " or " & Format(InZON_Min, "0.00") & " - " & Format(InZON_Max, "0.00") & " (mm)"
                    Case Else
                        Data_Hanni.Text = ""
                End Select
            End If
            '=====================================================================================================
            SizeDetectForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_Press_Min, "0.00") & " - " & Format(FL_Press_Max, "0.00") & " or " & Format(InZON_Min, "0.00") & " - " & Format(InZON_Max, "0.00") & " (mm)"
            ' With Mokuhyou checked, TeachingForm shows the zone bands; otherwise it shows the
            ' same fixed range as the other blocks.
            If TeachingForm.Mokuhyou.Checked = True Then
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_Press_Min, "0.00") & " - " & Format(FL_Press_Max, "0.00") & " or " & Format(InZON_Min, "0.00") & " - " & Format(InZON_Max, "0.00") & " (mm)"
            Else
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(-327.68, "0.00") & " - " & Format(+327.67, "0.00") & " (mm)"
            End If
        End If

        'ロータリ軸のゾーン値の幅表示'
        If DataGrid_RotaryZON.Visible = True Or DataGrid_RotaryPulsePRM.Visible = True Then
            ' Every code, including the listed 50 and 61 to 66, gives the same rotary zone range
            ' of 0 to 360 degrees.
            Dim Adress As Point = DataGrid_RotaryZON.CurrentCellAddress
            Dim Adress_X As Integer = Adress.X

            Select Case FL_HIT_POINT
                Case Is = 50 : FL_Press_Min = 0 : FL_Press_Max = 360
                Case Is = 61, 62, 63, 64, 65, 66 : FL_Press_Min = 0 : FL_Press_Max = 360
                Case Else : FL_Press_Min = 0 : FL_Press_Max = 360
            End Select

            ' Columns 1 and 2 of the rotary ZON grid show the 0 to 360 range; other columns blank
            ' the label.
            If DataGrid_RotaryZON.Visible = True Then
                Select Case Adress_X
                    Case 1, 2
                        Data_Hanni.Text = "Input range :  " & Format(FL_Press_Min, "0.00") & " - " & Format(FL_Press_Max, "0.00") & " (deg)"
                    Case Else
                        Data_Hanni.Text = ""
                End Select
            End If
            '=====================================================================================================
            SizeDetectForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_Press_Min, "0.00") & " - " & Format(FL_Press_Max, "0.00") & " (deg)"
            ' Same Mokuhyou rule, applied to the rotary zone range in degrees.
            If TeachingForm.Mokuhyou.Checked = True Then
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(FL_Press_Min, "0.00") & " - " & Format(FL_Press_Max, "0.00") & " (deg)"
            Else
                TeachingForm.PossibleSizeLabel.Text = "Input range :  " & Format(-327.68, "0.00") & " - " & Format(+327.67, "0.00") & " (deg)"
            End If
        End If

' The normal end of the tick and the target of the error handler, so an error simply ends this
' tick and the next tick starts over from the top.
Line_Exit:
    End Sub


End Class
