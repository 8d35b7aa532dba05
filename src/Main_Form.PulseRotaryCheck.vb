Option Strict Off
Option Explicit On
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates a committed edit in column 1 of the hand pulse parameter grid. It truncates the
    ''' value to a whole number, then checks it against a per-row range for hand and slider models,
    ''' and puts back the value held in column 4 of the same row when the check returns False.
    ''' </summary>
    Private Sub DataGrid_HandPulsePRM_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_HandPulsePRM.CellLeave
        ' Any conversion failure, such as text or an empty cell reaching CSng, jumps to the
        ' handler, which shows a message and restores column 1 from column 4.
        On Error GoTo err_Renamed
        ' Runs on every leave, before the column test, whichever column is left.
        Late_POS_AND_READ_DIO()
        If e.ColumnIndex = 1 Then
            ' Commits the pending edit so that Value holds the typed text rather than the old
            ' value.
            Me.DataGrid_HandPulsePRM.EndEdit()
            ' Negative values are cut toward zero instead of floored: -3.7 gives Abs 3.7, Int 3,
            ' then -3, where Int alone would give -4.
            If CSng(Me.DataGrid_HandPulsePRM(e.ColumnIndex, e.RowIndex).Value) < 0 Then
                Me.DataGrid_HandPulsePRM(e.ColumnIndex, e.RowIndex).Value = -1 * Int(Math.Abs(CSng(Me.DataGrid_HandPulsePRM(e.ColumnIndex, e.RowIndex).Value)))
            End If
            ' Positive values are floored here, so 12.9 becomes "12". A negative value is already
            ' whole from the step above and stays as it is.
            Me.DataGrid_HandPulsePRM(e.ColumnIndex, e.RowIndex).Value = Format(Int(Me.DataGrid_HandPulsePRM(e.ColumnIndex, e.RowIndex).Value), "##0")
            ' Only hand and slider models get a range check, and any other model keeps the
            ' formatted value unchecked. The two branches use the same bounds row for row.
            Select Case データ.INIT_PRM_Menu
                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                    ' Row 0 has no case and is never range-checked.
                    Select Case e.RowIndex
                        Case 1
                            ' Bounds are passed lower first, then upper, and a False result
                            ' reverts the row to column 4. Rows 1, 3 and 9 accept only the span 0
                            ' to 1.
                            If PRM_PNT_ZON_JADGE(0, 1, CSng(Int(Me.DataGrid_HandPulsePRM(1, 1).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 1).Value = Me.DataGrid_HandPulsePRM(4, 1).Value
                            End If
                        Case 2
                            If PRM_PNT_ZON_JADGE(1, 15, CSng(Int(Me.DataGrid_HandPulsePRM(1, 2).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 2).Value = Me.DataGrid_HandPulsePRM(4, 2).Value
                            End If
                        Case 3
                            If PRM_PNT_ZON_JADGE(0, 1, CSng(Int(Me.DataGrid_HandPulsePRM(1, 3).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 3).Value = Me.DataGrid_HandPulsePRM(4, 3).Value
                            End If
                        Case 4
                            ' Row 4 is checked against the full signed 16-bit span, -32768 to
                            ' 32767.
                            If PRM_PNT_ZON_JADGE(-32768, 32767, CSng(Int(Me.DataGrid_HandPulsePRM(1, 4).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 4).Value = Me.DataGrid_HandPulsePRM(4, 4).Value
                            End If
                        Case 5
                            If PRM_PNT_ZON_JADGE(1, 15, CSng(Int(Me.DataGrid_HandPulsePRM(1, 5).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 5).Value = Me.DataGrid_HandPulsePRM(4, 5).Value
                            End If
                        Case 7
                            If PRM_PNT_ZON_JADGE(1, 4, CSng(Int(Me.DataGrid_HandPulsePRM(1, 7).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 7).Value = Me.DataGrid_HandPulsePRM(4, 7).Value
                            End If
                        Case 6
                            If PRM_PNT_ZON_JADGE(1, 10, CSng(Int(Me.DataGrid_HandPulsePRM(1, 6).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 6).Value = Me.DataGrid_HandPulsePRM(4, 6).Value
                            End If
                        Case 8
                            If PRM_PNT_ZON_JADGE(1, 8, CSng(Int(Me.DataGrid_HandPulsePRM(1, 8).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 8).Value = Me.DataGrid_HandPulsePRM(4, 8).Value
                            End If
                        Case 9
                            If PRM_PNT_ZON_JADGE(0, 1, CSng(Int(Me.DataGrid_HandPulsePRM(1, 9).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 9).Value = Me.DataGrid_HandPulsePRM(4, 9).Value
                            End If
                        Case 10
                            ' Row 10 is checked against 100 to 1999, the widest positive span in
                            ' this grid.
                            If PRM_PNT_ZON_JADGE(100, 1999, CSng(Int(Me.DataGrid_HandPulsePRM(1, 10).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 10).Value = Me.DataGrid_HandPulsePRM(4, 10).Value
                            End If
                    End Select

                ' Uses the same per-row bounds as the hand branch above.
                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                    Select Case e.RowIndex
                        Case 1
                            If PRM_PNT_ZON_JADGE(0, 1, CSng(Int(Me.DataGrid_HandPulsePRM(1, 1).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 1).Value = Me.DataGrid_HandPulsePRM(4, 1).Value
                            End If
                        Case 2
                            If PRM_PNT_ZON_JADGE(1, 15, CSng(Int(Me.DataGrid_HandPulsePRM(1, 2).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 2).Value = Me.DataGrid_HandPulsePRM(4, 2).Value
                            End If
                        Case 3
                            If PRM_PNT_ZON_JADGE(0, 1, CSng(Int(Me.DataGrid_HandPulsePRM(1, 3).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 3).Value = Me.DataGrid_HandPulsePRM(4, 3).Value
                            End If
                        Case 4
                            If PRM_PNT_ZON_JADGE(-32768, 32767, CSng(Int(Me.DataGrid_HandPulsePRM(1, 4).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 4).Value = Me.DataGrid_HandPulsePRM(4, 4).Value
                            End If
                        Case 5
                            If PRM_PNT_ZON_JADGE(1, 15, CSng(Int(Me.DataGrid_HandPulsePRM(1, 5).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 5).Value = Me.DataGrid_HandPulsePRM(4, 5).Value
                            End If
                        Case 7
                            If PRM_PNT_ZON_JADGE(1, 4, CSng(Int(Me.DataGrid_HandPulsePRM(1, 7).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 7).Value = Me.DataGrid_HandPulsePRM(4, 7).Value
                            End If
                        Case 6
                            If PRM_PNT_ZON_JADGE(1, 10, CSng(Int(Me.DataGrid_HandPulsePRM(1, 6).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 6).Value = Me.DataGrid_HandPulsePRM(4, 6).Value
                            End If
                        Case 8
                            If PRM_PNT_ZON_JADGE(1, 8, CSng(Int(Me.DataGrid_HandPulsePRM(1, 8).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 8).Value = Me.DataGrid_HandPulsePRM(4, 8).Value
                            End If
                        Case 9
                            If PRM_PNT_ZON_JADGE(0, 1, CSng(Int(Me.DataGrid_HandPulsePRM(1, 9).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 9).Value = Me.DataGrid_HandPulsePRM(4, 9).Value
                            End If
                        Case 10
                            If PRM_PNT_ZON_JADGE(100, 1999, CSng(Int(Me.DataGrid_HandPulsePRM(1, 10).Value))) = False Then
                                Me.DataGrid_HandPulsePRM(1, 10).Value = Me.DataGrid_HandPulsePRM(4, 10).Value
                            End If
                    End Select
            End Select
        End If
        Exit Sub
' Restores column 1 even when the failure came from Late_POS_AND_READ_DIO while another column was
' being left.
err_Renamed:
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, "error")
        Me.DataGrid_HandPulsePRM(1, e.RowIndex).Value = Me.DataGrid_HandPulsePRM(4, e.RowIndex).Value
    End Sub

    ''' <summary>
    ''' Validates the rotary point table as a cell is left: column 1 is the mode, column 2 the
    ''' position and column 3 the speed. A value that fails a conversion or range check is cleared
    ''' to an empty string instead of restored.
    ''' </summary>
    Private Sub DataGrid_RotaryPNT_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_RotaryPNT.CellLeave
        On Error GoTo err_Renamed
        ' A is the upper and B the lower bound. Both start at 0, so a model matched by no case is
        ' checked against 0 to 0.
        Dim A As Single, B As Single
        Me.DataGrid_RotaryPNT.EndEdit()

        ' Records the grid's current row in Pnt_Grid after the edit is committed.
        Pnt_Grid = DataGrid_RotaryPNT.CurrentCellAddress.Y
        Call Late_POS_AND_READ_DIO()

        ' An empty or unset cell is left as it is with no range check, since with Option Strict
        ' Off Nothing compares equal to "".
        If Me.DataGrid_RotaryPNT(e.ColumnIndex, e.RowIndex).Value = "" Then Exit Sub

        Select Case e.ColumnIndex
            Case 1
                Select Case Me.DataGrid_RotaryPNT(1, e.RowIndex).Value
                    ' Mode "B" takes no speed, so column 3 is cleared whenever the mode is set to
                    ' "B".
                    Case "B"
                        Me.DataGrid_RotaryPNT(3, e.RowIndex).Value = ""
                End Select
            Case 2

                Select Case Me.DataGrid_RotaryPNT(1, e.RowIndex).Value
                    Case "A", "I"
                        ' For modes "A" and "I" the position range is symmetric about zero and
                        ' comes from row 7 of the rotary point parameter grid. A value of 180 or
                        ' -180 there gives -180 to 180.
                        A = Math.Abs(CSng(Me.DataGrid_RotaryPointPRM(1, 7).Value))
                        B = -1 * Math.Abs(CSng(Me.DataGrid_RotaryPointPRM(1, 7).Value))
                    Case "B"
                        ' As in the hand grid, a negative "B" position is truncated toward zero,
                        ' so -0.6 becomes 0.
                        If CSng(Me.DataGrid_RotaryPNT(2, e.RowIndex).Value) < 0 Then
                            Me.DataGrid_RotaryPNT(2, e.RowIndex).Value = -1 * Int(Math.Abs(CSng(Me.DataGrid_RotaryPNT(2, e.RowIndex).Value)))
                        End If

                        ' Every listed rotary model gives "B" positions the range 0 to 1.
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1
                                A = 1
                                B = 0
                            Case Rotary_ActNo.EWHRT3
                                A = 1
                                B = 0
                            Case Rotary_ActNo.EWHRT5
                                A = 1
                                B = 0
                            Case Rotary_ActNo.EWHRT10

                                A = 1
                                B = 0
                            Case Rotary_ActNo.EWHRT20
                                A = 1
                                B = 0
                            Case Rotary_ActNo.EWHRT40
                                A = 1
                                B = 0
                            Case Rotary_ActNo.EWHRT60
                                A = 1
                                B = 0
                        End Select
                End Select

                ' Formatting runs for every mode before the check, so 1.5 becomes "1.50" and 0.004
                ' becomes "0.00". The check then sees the rounded text.
                Me.DataGrid_RotaryPNT(2, e.RowIndex).Value = Format(CSng(Me.DataGrid_RotaryPNT(2, e.RowIndex).Value), "##0.00")

                ' Modes other than "A", "I" and "B" are formatted but not range-checked.
                Select Case Me.DataGrid_RotaryPNT(1, e.RowIndex).Value
                    Case "A", "I", "B"
                        If PRM_PNT_ZON_JADGE(B, A, CSng(Me.DataGrid_RotaryPNT(2, e.RowIndex).Value)) = False Then
                            Me.DataGrid_RotaryPNT(2, e.RowIndex).Value = ""
                        End If
                End Select

            Case 3
                Select Case Me.DataGrid_RotaryPNT(1, e.RowIndex).Value
                    Case "A", "I"

                        ' Speed runs from 50 to 100 for EWHRT1 and from 1 to 100 for the other
                        ' listed rotary models.
                        Select Case データ.INIT_PRM_Menu
                            Case Rotary_ActNo.EWHRT1
                                A = 100
                                B = 50
                            Case Rotary_ActNo.EWHRT3
                                A = 100
                                B = 1
                            Case Rotary_ActNo.EWHRT5
                                A = 100
                                B = 1
                            Case Rotary_ActNo.EWHRT10

                                A = 100
                                B = 1
                            Case Rotary_ActNo.EWHRT20
                                A = 100
                                B = 1
                            Case Rotary_ActNo.EWHRT40
                                A = 100
                                B = 1
                            Case Rotary_ActNo.EWHRT60
                                A = 100
                                B = 1
                        End Select
                        ' Negative speeds are truncated toward zero and the next step floors
                        ' positive ones. So 75.6 becomes "75", and -3.7 becomes "-3", which lies
                        ' below either lower bound.
                        If CSng(Me.DataGrid_RotaryPNT(3, e.RowIndex).Value) < 0 Then
                            Me.DataGrid_RotaryPNT(3, e.RowIndex).Value = -1 * Int(Math.Abs(CSng(Me.DataGrid_RotaryPNT(3, e.RowIndex).Value)))
                        End If
                        Me.DataGrid_RotaryPNT(3, e.RowIndex).Value = Format(Int(Me.DataGrid_RotaryPNT(3, e.RowIndex).Value), "##0")
                        If PRM_PNT_ZON_JADGE(B, A, CSng(Me.DataGrid_RotaryPNT(3, e.RowIndex).Value)) = False Then
                            Me.DataGrid_RotaryPNT(3, e.RowIndex).Value = ""
                        End If
                    ' Mode "B" clears any speed typed into column 3.
                    Case "B"
                        Me.DataGrid_RotaryPNT(3, e.RowIndex).Value = ""
                End Select

        End Select
        Exit Sub
' Unlike the hand grid, the error path clears the cell that was left rather than restoring an
' earlier value.
err_Renamed:
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, "error")
        Me.DataGrid_RotaryPNT(e.ColumnIndex, e.RowIndex).Value = ""


    End Sub

    ''' <summary>
    ''' Validates the rotary zone table. Columns 1 and 2 are both checked against 0 to 360 for every
    ''' listed rotary model and cleared when the check returns False, while other columns pass
    ''' unchecked.
    ''' </summary>
    Private Sub DataGrid_RotaryZON_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_RotaryZON.CellLeave
        On Error GoTo err_Renamed
        ' Both bounds start at 0, so a model outside the listed rotary cases is checked against 0
        ' to 0.
        Dim A As Single, B As Single
        Me.DataGrid_RotaryZON.EndEdit()

        Call Late_POS_AND_READ_DIO()

        ' Empty cells exit before formatting, as in the rotary point grid.
        If Me.DataGrid_RotaryZON(e.ColumnIndex, e.RowIndex).Value = "" Then Exit Sub
        Select Case e.ColumnIndex
            Case 1
                Select Case データ.INIT_PRM_Menu
                    Case Rotary_ActNo.EWHRT1
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT3
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT5
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT10
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT20
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT40
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT60
                        A = 360
                        B = 0
                End Select
                ' Nothing is truncated here: -5 is formatted as "-5.00" and "400" as "400.00", and
                ' both lie outside 0 to 360.
                Me.DataGrid_RotaryZON(1, e.RowIndex).Value = Format(CSng(Me.DataGrid_RotaryZON(1, e.RowIndex).Value), "##0.00")
                If PRM_PNT_ZON_JADGE(B, A, CSng(Me.DataGrid_RotaryZON(1, e.RowIndex).Value)) = False Then
                    Me.DataGrid_RotaryZON(1, e.RowIndex).Value = ""
                End If
            Case 2
                Select Case データ.INIT_PRM_Menu
                    Case Rotary_ActNo.EWHRT1
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT3
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT5
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT10

                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT20
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT40
                        A = 360
                        B = 0
                    Case Rotary_ActNo.EWHRT60
                        A = 360
                        B = 0
                End Select

                ' Follows the same formatting and range rule as column 1.
                Me.DataGrid_RotaryZON(2, e.RowIndex).Value = Format(CSng(Me.DataGrid_RotaryZON(2, e.RowIndex).Value), "##0.00")
                If PRM_PNT_ZON_JADGE(B, A, CSng(Me.DataGrid_RotaryZON(2, e.RowIndex).Value)) = False Then
                    Me.DataGrid_RotaryZON(2, e.RowIndex).Value = ""
                End If
        End Select

        Exit Sub
' Clears the cell that was left, for example after non-numeric text reaches CSng.
err_Renamed:
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, "error")
        Me.DataGrid_RotaryZON(e.ColumnIndex, e.RowIndex).Value = ""
    End Sub
End Class
