' Validates and normalizes what the operator types into the hand point grid and the hand zone
' grid, each time a cell is left. Both handlers first commit the edit, call Late_POS_AND_READ_DIO
' and stop on an empty cell. They then branch on the column and take numeric limits from tables
' keyed by INIT_PRM_Menu, and for the point grid also by the command letter in the row's PRM_Q1
' cell. They reformat the text and pass lower bound, upper bound and value to PRM_PNT_ZON_JADGE. A
' False result sets the shared ERR_MSG, calls Message_Form and clears the cell, while any runtime
' error jumps to a handler that shows "Outside of data range." and clears the cell. The point grid
' handler also records the current row in Pnt_Grid and may seed the shared ReceiveStrokeData.
Imports System.Runtime.InteropServices
Imports System.IO.Ports

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Limits go into the two Single locals, which start at 0 on each call, so a table with no
    ''' matching case leaves both bounds at 0.
    ''' </summary>
    Private Sub DataGrid_HandPNT_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_HandPNT.CellLeave
        ' Any runtime error from here on lands at ERR_and_NoJudge, including one raised inside a
        ' called procedure that does not handle it. A non-numeric entry reaches it through CSng or
        ' the numeric comparison further down.
        On Error GoTo ERR_and_NoJudge
        Dim Buf_LmtValueTRQ_R As Single
        Dim Buf_LmtValueTRQ_L As Single

        ' CellLeave fires while the cell may still be in edit mode; committing first makes Value
        ' hold the typed text that the checks below read.
        DataGrid_HandPNT.EndEdit()
        ' Stored before the empty-cell exit, so the shared row index is updated on every leave,
        ' even when nothing is validated; Late_POS_AND_READ_DIO likewise runs before any check.
        Pnt_Grid = DataGrid_HandPNT.CurrentCellAddress.Y

        Late_POS_AND_READ_DIO()
        ' An empty cell is accepted as is; every rejection path below writes "", so a cleared cell
        ' is not judged again on the next leave.
        If DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = "" Then : Exit Sub : End If
        Select Case e.ColumnIndex
            ' Command_Type is kept only when PRM_Q1 is A, I, O or C; U is not accepted here. For O
            ' and C the row's PRM_Q4 is blanked, and any other letter blanks the edited cell.
            Case DataGrid_HandPNT.Columns.Item("Command_Type").Index
                Select Case DataGrid_HandPNT.Item("PRM_Q1", e.RowIndex).Value
                    Case "A", "I"
                    Case "O", "C"
                        DataGrid_HandPNT.Item("PRM_Q4", e.RowIndex).Value = ""
                    Case Else
                        DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = ""
                        Exit Sub
                End Select
            Case DataGrid_HandPNT.Columns.Item("Brake_Stroke").Index
                Select Case DataGrid_HandPNT.Item("PRM_Q1", e.RowIndex).Value
                    Case "A", "I", "U"
                        Select Case INIT_PRM_Menu
                            Case Slider_ActNo.EWM5SA20, Slider_ActNo.EWM5SA40
                                Buf_LmtValueTRQ_R = 2000 '5th Edition TRQ MAX
                            Case Slider_ActNo.EWM5HA20, Slider_ActNo.EWM5HA40
                                Buf_LmtValueTRQ_R = 4000 '5th Edition TRQ MAX
                            Case 34, 35
                                Buf_LmtValueTRQ_R = 2000 '5th Edition TRQ MAX
                            Case 36, 37
                                Buf_LmtValueTRQ_R = 4000 '5th Edition TRQ MAX
                            Case 54
                                Buf_LmtValueTRQ_R = 700 
                            Case 55
                                Buf_LmtValueTRQ_R = 1000 
                            Case 56
                                Buf_LmtValueTRQ_R = 1000 
                            Case 57
                                Buf_LmtValueTRQ_R = 700 
                            Case 58
                                Buf_LmtValueTRQ_R = 1100
                            Case 59 , 60
                                Buf_LmtValueTRQ_R =1300
                            Case Else
                                Buf_LmtValueTRQ_R = 700 '5th Edition TRQ MAX
                        End Select
                        ' The table value is used only while ReceiveStrokeData is 0; once it is
                        ' nonzero, the stored value sets the range. Example: with INIT_PRM_Menu 58
                        ' and ReceiveStrokeData 0 it becomes 1100, and the bounds below are -11 to
                        ' 11.
                        If ReceiveStrokeData = 0 Then ReceiveStrokeData = Buf_LmtValueTRQ_R 'Conditioning I/F　5th Edition Brake Stroke
                        ' Rounds to two decimals and stores the result as text, e.g. "3.456"
                        ' becomes "3.46", so the check sees the same value the grid shows.
                        DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = _
                            Format(CSng(DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value), "##0.00")
                        ' Bounds are symmetric: the absolute value of ReceiveStrokeData divided by
                        ' 100, negated for the lower bound, so a stored 700 gives -7 to 7.
                        If PRM_PNT_ZON_JADGE(-1 * (Math.Abs(ReceiveStrokeData / 100)), Math.Abs(ReceiveStrokeData / 100), _
                                    DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value) = False Then
                            ERR_MSG = "Brake Stroke Abnormal Value"
                            Call Message_Form()
                            DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = ""
                            Exit Sub
                        End If
                    Case "O", "C"
                    Case Else
                        DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = ""
                        Exit Sub
                End Select
            ' Bounds are whole numbers from 1 to Buf_LmtValueTRQ_L. The table is keyed 30 below the
            ' model code: hand 84 (54 here) allows 1 to 70 with "A", "I" or "U", and 1 to 35 with
            ' "O" or "C"; NS slider 30 to 33 is 0 to 3 here.
            Case DataGrid_HandPNT.Columns.Item("POS").Index
                ' The first Select on the letter sets the bounds, the second decides whether to
                ' judge them. A letter outside A, I, U, O and C leaves the bounds at 0 and skips
                ' the judgment, so only the integer formatting applies.
                Select Case DataGrid_HandPNT.Item("PRM_Q1", e.RowIndex).Value
                    Case "A", "I", "U"
                        ' No Case Else: an unlisted model leaves both bounds at 0, and they are
                        ' passed to the judgment as they are. Example: INIT_PRM_Menu 87 gives 57,
                        ' so A allows 1 to 140 and O allows 1 to 50.
                        Select Case INIT_PRM_Menu - 30

                            Case 54
                                Buf_LmtValueTRQ_L = 70
                                Buf_LmtValueTRQ_R = 1

                            Case 55
                                Buf_LmtValueTRQ_L = 35
                                Buf_LmtValueTRQ_R = 1

                            Case 56
                                Buf_LmtValueTRQ_L = 24
                                Buf_LmtValueTRQ_R = 1

                            Case 57
                                Buf_LmtValueTRQ_L = 140
                                Buf_LmtValueTRQ_R = 1

                            Case 58
                                Buf_LmtValueTRQ_L = 180
                                Buf_LmtValueTRQ_R = 1

                            Case 59, 60
                                Buf_LmtValueTRQ_L = 120
                                Buf_LmtValueTRQ_R = 1
                            Case 0
                                Buf_LmtValueTRQ_L = 50
                                Buf_LmtValueTRQ_R = 1
                            Case 1
                                Buf_LmtValueTRQ_L = 50
                                Buf_LmtValueTRQ_R = 1
                            Case 2
                                Buf_LmtValueTRQ_L = 120
                                Buf_LmtValueTRQ_R = 1
                            Case 3
                                Buf_LmtValueTRQ_L = 120
                                Buf_LmtValueTRQ_R = 1

                        End Select

                    Case "O", "C"
                        Select Case INIT_PRM_Menu - 30

                            Case 54
                                Buf_LmtValueTRQ_L = 35
                                Buf_LmtValueTRQ_R = 1
                            Case 55
                                Buf_LmtValueTRQ_L = 10
                                Buf_LmtValueTRQ_R = 1
                            Case 56
                                Buf_LmtValueTRQ_L = 10
                                Buf_LmtValueTRQ_R = 1
                            Case 57
                                Buf_LmtValueTRQ_L = 50
                                Buf_LmtValueTRQ_R = 1
                            Case 58
                                Buf_LmtValueTRQ_L = 35
                                Buf_LmtValueTRQ_R = 1
                            Case 59, 60
                                Buf_LmtValueTRQ_L = 20
                                Buf_LmtValueTRQ_R = 1
                            Case 0
                                Buf_LmtValueTRQ_L = 10
                                Buf_LmtValueTRQ_R = 1
                            Case 1
                                Buf_LmtValueTRQ_L = 10
                                Buf_LmtValueTRQ_R = 1
                            Case 2
                                Buf_LmtValueTRQ_L = 10
                                Buf_LmtValueTRQ_R = 1
                            Case 3
                                Buf_LmtValueTRQ_L = 10
                                Buf_LmtValueTRQ_R = 1
                        End Select
                End Select
                ' Int rounds down, so for a negative entry the absolute value is truncated and the
                ' sign restored, giving truncation toward zero: "-3.7" becomes -3 rather than
                ' Int's -4.
                If DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value < 0 Then
                    DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = -1 * Int(Math.Abs(DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value))
                End If
                ' Positive entries are floored, e.g. "12.9" becomes "12", and stored as text
                ' without decimals. With a lower bound of 1, zero and negative entries fall below
                ' the range.
                DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = _
                    Format(Int(DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value), "##0")
                Select Case DataGrid_HandPNT.Item("PRM_Q1", e.RowIndex).Value
                    Case "A", "I", "U", "O", "C"
                        If PRM_PNT_ZON_JADGE(Buf_LmtValueTRQ_R, Buf_LmtValueTRQ_L, _
                                       DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value) = False Then
                            ERR_MSG = "POS Abnormal Value"
                            Call Message_Form()
                            DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = ""
                            Exit Sub
                        End If
                End Select
            ' Speed_Pattern_No is kept for A, I, U, O and C with no range check, and cleared for
            ' any other letter.
            Case DataGrid_HandPNT.Columns.Item("Speed_Pattern_No").Index
                Select Case DataGrid_HandPNT.Item("PRM_Q1", e.RowIndex).Value
                    Case "A", "I"
                    Case "U", "O", "C"
                    Case Else
                        DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = ""
                End Select
        End Select
        Exit Sub
' Message_Form is not called on this path, so ERR_MSG keeps whatever it held before; the cell is
' cleared so the rejected text does not remain.
ERR_and_NoJudge:
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, "error")
        DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Value = ""
        Exit Sub
    End Sub

    ''' <summary>
    ''' Follows the point grid handler's flow without the Pnt_Grid update. Limits depend only on
    ''' INIT_PRM_Menu, not on PRM_Q1, so every non-empty POS or Brake_Stroke entry is judged.
    ''' </summary>
    Private Sub DataGrid_HandZON_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_HandZON.CellLeave
        On Error GoTo ERR_and_NoJudge
        Dim Buf_LmtValueTRQ_R As Single
        Dim Buf_LmtValueTRQ_L As Single
        DataGrid_HandZON.EndEdit()
        Late_POS_AND_READ_DIO()
        If DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value = "" Then : Exit Sub : End If
        Select Case e.ColumnIndex
            Case DataGrid_HandZON.Columns.Item("POS").Index
                ' POS and Brake_Stroke use the same limit table, so a change to one table leaves
                ' the other column unchanged. Like the point grid's POS table it is keyed 30 below
                ' the model code: hand 88 (58 here) allows -11.00 to 11.00, and an unlisted model
                ' allows -20.00 to 20.00.
                Select Case INIT_PRM_Menu - 30
                    Case 54
                        Buf_LmtValueTRQ_R = 7
                        Buf_LmtValueTRQ_L = -7
                    Case 55
                        Buf_LmtValueTRQ_R = 10
                        Buf_LmtValueTRQ_L = -10
                    Case 56
                        Buf_LmtValueTRQ_R = 10
                        Buf_LmtValueTRQ_L = -10
                    Case 57
                        Buf_LmtValueTRQ_R = 7
                        Buf_LmtValueTRQ_L = -7

                    Case 58
                        Buf_LmtValueTRQ_R = 11
                        Buf_LmtValueTRQ_L = -11

                    Case 59, 60
                        Buf_LmtValueTRQ_R = 13
                        Buf_LmtValueTRQ_L = -13
                    ' Unlike the point grid POS tables, this Case Else means the bounds are never
                    ' left at 0.
                    Case Else
                        Buf_LmtValueTRQ_R = 20
                        Buf_LmtValueTRQ_L = -20

                End Select
                ' Formats before judging: "7.004" becomes "7.00", and the rounded text is what
                ' gets judged.
                DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value = _
                    Format(CSng(DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value), "##0.00")
                ' Argument order is lower bound, then upper bound, as in the other calls; for
                ' INIT_PRM_Menu 84 (54 after the offset) that is -7, then 7.
                If PRM_PNT_ZON_JADGE(Buf_LmtValueTRQ_L, Buf_LmtValueTRQ_R, DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value) = False Then
                    ERR_MSG = "POS Abnormal Value"
                    Call Message_Form()
                    DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value = ""
                    Exit Sub
                End If
            ' Formatting and judgment mirror the POS branch; only the ERR_MSG text differs.
            Case DataGrid_HandZON.Columns.Item("Brake_Stroke").Index
                Select Case INIT_PRM_Menu - 30
                    Case 54
                        Buf_LmtValueTRQ_R = 7
                        Buf_LmtValueTRQ_L = -7
                    Case 55
                        Buf_LmtValueTRQ_R = 10
                        Buf_LmtValueTRQ_L = -10
                    Case 56
                        Buf_LmtValueTRQ_R = 10
                        Buf_LmtValueTRQ_L = -10
                    Case 57
                        Buf_LmtValueTRQ_R = 7
                        Buf_LmtValueTRQ_L = -7

                    Case 58
                        Buf_LmtValueTRQ_R = 11
                        Buf_LmtValueTRQ_L = -11

                    Case 59, 60
                        Buf_LmtValueTRQ_R = 13
                        Buf_LmtValueTRQ_L = -13

                    Case Else
                        Buf_LmtValueTRQ_R = 20
                        Buf_LmtValueTRQ_L = -20

                End Select
                DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value = _
                    Format(CSng(DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value), "##0.00")
                If PRM_PNT_ZON_JADGE(Buf_LmtValueTRQ_L, Buf_LmtValueTRQ_R, DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value) = False Then
                    ERR_MSG = "Brake Stroke Abnormal Value"
                    Call Message_Form()
                    DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value = ""
                    Exit Sub
                End If
        End Select
        Exit Sub
' As in the point grid, a non-numeric entry failing CSng, or any other runtime error, ends here,
' and the cell is cleared.
ERR_and_NoJudge:
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, "error")
        DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Value = ""
        Exit Sub
    End Sub

End Class
