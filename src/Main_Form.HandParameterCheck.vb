' When a value in column 1 of the hand/slider point parameter grid is left, it is committed,
' truncated toward zero to a whole number and written back as text, then checked against a per-row
' range chosen by which actuator family INIT_PRM_Menu falls in. When PRM_PNT_ZON_JADGE returns
' False for the row, column 1 is overwritten with the column 4 value of the same row, so column 4
' acts as the fallback for rejected input. Any runtime error in the handler, such as converting
' non-numeric text, shows a message and applies the same column 4 fallback.
Option Explicit On
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised for every cell of the grid, in any column, each time focus leaves that cell.
    ''' </summary>
    Private Sub DataGrid_HandPointPRM_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_HandPointPRM.CellLeave
        ' The handler covers the whole method, including the call on the next line and the
        ' CSng/Int conversions, so a failure anywhere jumps to errHandler instead of escaping the
        ' event.
        On Error GoTo errHandler
        ' Called before the column test, so it runs on every cell leave, not only for column 1.
        Late_POS_AND_READ_DIO()

        ' Only column 1 is edited and checked here; leaving any other column does nothing more
        ' after the call above.
        If e.ColumnIndex = 1 Then
            ' Commits the pending edit so that Value holds the text just typed; without it the
            ' checks below would read the value from before the edit.
            DataGrid_HandPointPRM.EndEdit()

            ' Int rounds toward negative infinity, so negatives are handled apart: -3.7 becomes -1
            ' * Int(3.7) = -3 rather than Int(-3.7) = -4, giving truncation toward zero for both
            ' signs.
            If CSng(DataGrid_HandPointPRM.Item(e.ColumnIndex, e.RowIndex).Value) < 0.0 Then
                DataGrid_HandPointPRM.Item(e.ColumnIndex, e.RowIndex).Value = -1 * Int(Math.Abs(CSng(DataGrid_HandPointPRM.Item(e.ColumnIndex, e.RowIndex).Value)))
            End If

            ' For a positive entry such as 12.9 this stores "12"; a negative one is already whole
            ' after the step above, so only its formatting changes. From here on the cell holds a
            ' string, which the checks below pass through Int again.
            DataGrid_HandPointPRM.Item(e.ColumnIndex, e.RowIndex).Value = Format(Int(DataGrid_HandPointPRM.Item(e.ColumnIndex, e.RowIndex).Value), "##0")
            ' If INIT_PRM_Menu lies in neither enum range, no range check is made and the
            ' truncated value stays as typed.
            Select Case INIT_PRM_Menu
                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                    ' Each Case k checks grid row k + 1, so e.RowIndex 3 gives Case 2 and tests
                    ' row 3 against 1 to 100. Row 0 and rows past 18 match no Case and are not
                    ' checked.
                    Select Case e.RowIndex - 1
                        Case 0
                            ' Each Case reads a fixed row index equal to e.RowIndex; on a False
                            ' result the typed value is replaced by column 4 of that row, with no
                            ' message shown.
                            If PRM_PNT_ZON_JADGE(0.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 1).Value)) = False Then DataGrid_HandPointPRM.Item(1, 1).Value = DataGrid_HandPointPRM.Item(4, 1).Value
                        Case 1
                            If PRM_PNT_ZON_JADGE(-9999.0, 0.0, Int(DataGrid_HandPointPRM.Item(1, 2).Value)) = False Then DataGrid_HandPointPRM.Item(1, 2).Value = DataGrid_HandPointPRM.Item(4, 2).Value
                        Case 2
                            If PRM_PNT_ZON_JADGE(1.0, 100.0, Int(DataGrid_HandPointPRM.Item(1, 3).Value)) = False Then DataGrid_HandPointPRM.Item(1, 3).Value = DataGrid_HandPointPRM.Item(4, 3).Value
                        Case 3
                            ' Rows with the bounds 0 and 1 accept only those two whole numbers,
                            ' because the value has already been truncated.
                            If PRM_PNT_ZON_JADGE(0.0, 1.0, Int(DataGrid_HandPointPRM.Item(1, 4).Value)) = False Then DataGrid_HandPointPRM.Item(1, 4).Value = DataGrid_HandPointPRM.Item(4, 4).Value
                        Case 4
                            ' This row takes its bounds from the hand push-speed constants rather
                            ' than from literals.
                            If PRM_PNT_ZON_JADGE(ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Min, ParameterPointTypeData.HandParameterPointType_PushSpeed_No_Max, Int(DataGrid_HandPointPRM.Item(1, 5).Value)) = False Then DataGrid_HandPointPRM.Item(1, 5).Value = DataGrid_HandPointPRM.Item(4, 5).Value
                        Case 5
                            If PRM_PNT_ZON_JADGE(1.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 6).Value)) = False Then DataGrid_HandPointPRM.Item(1, 6).Value = DataGrid_HandPointPRM.Item(4, 6).Value
                        Case 6
                            If PRM_PNT_ZON_JADGE(1.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 7).Value)) = False Then DataGrid_HandPointPRM.Item(1, 7).Value = DataGrid_HandPointPRM.Item(4, 7).Value
                        Case 7
                            If PRM_PNT_ZON_JADGE(1.0, 15.0, Int(DataGrid_HandPointPRM.Item(1, 8).Value)) = False Then DataGrid_HandPointPRM.Item(1, 8).Value = DataGrid_HandPointPRM.Item(4, 8).Value
                        Case 8
                            If PRM_PNT_ZON_JADGE(0.0, 1.0, Int(DataGrid_HandPointPRM.Item(1, 9).Value)) = False Then DataGrid_HandPointPRM.Item(1, 9).Value = DataGrid_HandPointPRM.Item(4, 9).Value
                        Case 9
                            If PRM_PNT_ZON_JADGE(1.0, 15.0, Int(DataGrid_HandPointPRM.Item(1, 10).Value)) = False Then DataGrid_HandPointPRM.Item(1, 10).Value = DataGrid_HandPointPRM.Item(4, 10).Value
                        Case 10
                            If PRM_PNT_ZON_JADGE(1.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 11).Value)) = False Then DataGrid_HandPointPRM.Item(1, 11).Value = DataGrid_HandPointPRM.Item(4, 11).Value
                        Case 11
                            If PRM_PNT_ZON_JADGE(1.0, 10.0, Int(DataGrid_HandPointPRM.Item(1, 12).Value)) = False Then DataGrid_HandPointPRM.Item(1, 12).Value = DataGrid_HandPointPRM.Item(4, 12).Value
                        Case 12
                            If PRM_PNT_ZON_JADGE(1.0, 100.0, Int(DataGrid_HandPointPRM.Item(1, 13).Value)) = False Then DataGrid_HandPointPRM.Item(1, 13).Value = DataGrid_HandPointPRM.Item(4, 13).Value
                        Case 13
                            ' Rows 14 and 15 use the hand sample-position constants as bounds; the
                            ' slider branch uses its own set for the same rows.
                            If PRM_PNT_ZON_JADGE(ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Min, ParameterPointTypeData.HandParameterPointType_SamplePositionMax_No_Max, Int(DataGrid_HandPointPRM.Item(1, 14).Value)) = False Then DataGrid_HandPointPRM.Item(1, 14).Value = DataGrid_HandPointPRM.Item(4, 14).Value
                        Case 14
                            If PRM_PNT_ZON_JADGE(ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Min, ParameterPointTypeData.HandParameterPointType_SamplePositionMin_No_Max, Int(DataGrid_HandPointPRM.Item(1, 15).Value)) = False Then DataGrid_HandPointPRM.Item(1, 15).Value = DataGrid_HandPointPRM.Item(4, 15).Value
                        Case 15
                            If PRM_PNT_ZON_JADGE(0.0, 1.0, Int(DataGrid_HandPointPRM.Item(1, 16).Value)) = False Then DataGrid_HandPointPRM.Item(1, 16).Value = DataGrid_HandPointPRM.Item(4, 16).Value
                        Case 16
                            ' These bounds are exactly the range of a signed 16-bit integer.
                            If PRM_PNT_ZON_JADGE(-32768.0, 32767.0, Int(DataGrid_HandPointPRM.Item(1, 17).Value)) = False Then DataGrid_HandPointPRM.Item(1, 17).Value = DataGrid_HandPointPRM.Item(4, 17).Value
                        Case 17
                            If PRM_PNT_ZON_JADGE(1.0, 15.0, Int(DataGrid_HandPointPRM.Item(1, 18).Value)) = False Then DataGrid_HandPointPRM.Item(1, 18).Value = DataGrid_HandPointPRM.Item(4, 18).Value
                    End Select
                ' Same row layout and bounds as the hand branch except row 5, which uses the
                ' literal range 1 to 10, and rows 14 and 15, which use the slider constants.
                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                    Select Case e.RowIndex - 1
                        Case 0
                            If PRM_PNT_ZON_JADGE(0.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 1).Value)) = False Then DataGrid_HandPointPRM.Item(1, 1).Value = DataGrid_HandPointPRM.Item(4, 1).Value
                        Case 1
                            If PRM_PNT_ZON_JADGE(-9999.0, 0.0, Int(DataGrid_HandPointPRM.Item(1, 2).Value)) = False Then DataGrid_HandPointPRM.Item(1, 2).Value = DataGrid_HandPointPRM.Item(4, 2).Value
                        Case 2
                            If PRM_PNT_ZON_JADGE(1.0, 100.0, Int(DataGrid_HandPointPRM.Item(1, 3).Value)) = False Then DataGrid_HandPointPRM.Item(1, 3).Value = DataGrid_HandPointPRM.Item(4, 3).Value
                        Case 3
                            If PRM_PNT_ZON_JADGE(0.0, 1.0, Int(DataGrid_HandPointPRM.Item(1, 4).Value)) = False Then DataGrid_HandPointPRM.Item(1, 4).Value = DataGrid_HandPointPRM.Item(4, 4).Value
                        Case 4
                            ' Here row 5 is limited to 1 to 10, where the hand branch uses the
                            ' push-speed constants.
                            If PRM_PNT_ZON_JADGE(1.0, 10.0, Int(DataGrid_HandPointPRM.Item(1, 5).Value)) = False Then DataGrid_HandPointPRM.Item(1, 5).Value = DataGrid_HandPointPRM.Item(4, 5).Value
                        Case 5
                            If PRM_PNT_ZON_JADGE(1.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 6).Value)) = False Then DataGrid_HandPointPRM.Item(1, 6).Value = DataGrid_HandPointPRM.Item(4, 6).Value
                        Case 6
                            If PRM_PNT_ZON_JADGE(1.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 7).Value)) = False Then DataGrid_HandPointPRM.Item(1, 7).Value = DataGrid_HandPointPRM.Item(4, 7).Value
                        Case 7
                            If PRM_PNT_ZON_JADGE(1.0, 15.0, Int(DataGrid_HandPointPRM.Item(1, 8).Value)) = False Then DataGrid_HandPointPRM.Item(1, 8).Value = DataGrid_HandPointPRM.Item(4, 8).Value
                        Case 8
                            If PRM_PNT_ZON_JADGE(0.0, 1.0, Int(DataGrid_HandPointPRM.Item(1, 9).Value)) = False Then DataGrid_HandPointPRM.Item(1, 9).Value = DataGrid_HandPointPRM.Item(4, 9).Value
                        Case 9
                            If PRM_PNT_ZON_JADGE(1.0, 15.0, Int(DataGrid_HandPointPRM.Item(1, 10).Value)) = False Then DataGrid_HandPointPRM.Item(1, 10).Value = DataGrid_HandPointPRM.Item(4, 10).Value
                        Case 10
                            If PRM_PNT_ZON_JADGE(1.0, 9999.0, Int(DataGrid_HandPointPRM.Item(1, 11).Value)) = False Then DataGrid_HandPointPRM.Item(1, 11).Value = DataGrid_HandPointPRM.Item(4, 11).Value
                        Case 11
                            If PRM_PNT_ZON_JADGE(1.0, 10.0, Int(DataGrid_HandPointPRM.Item(1, 12).Value)) = False Then DataGrid_HandPointPRM.Item(1, 12).Value = DataGrid_HandPointPRM.Item(4, 12).Value
                        Case 12
                            If PRM_PNT_ZON_JADGE(1.0, 100.0, Int(DataGrid_HandPointPRM.Item(1, 13).Value)) = False Then DataGrid_HandPointPRM.Item(1, 13).Value = DataGrid_HandPointPRM.Item(4, 13).Value
                        Case 13
                            ' Slider sample-position bounds for row 14; row 15 follows with its
                            ' own pair.
                            If PRM_PNT_ZON_JADGE(ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Min, ParameterPointTypeData.SliderParameterPointType_SamplePositionMax_No_Max, Int(DataGrid_HandPointPRM.Item(1, 14).Value)) = False Then DataGrid_HandPointPRM.Item(1, 14).Value = DataGrid_HandPointPRM.Item(4, 14).Value
                        Case 14
                            If PRM_PNT_ZON_JADGE(ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Min, ParameterPointTypeData.SliderParameterPointType_SamplePositionMin_No_Max, Int(DataGrid_HandPointPRM.Item(1, 15).Value)) = False Then DataGrid_HandPointPRM.Item(1, 15).Value = DataGrid_HandPointPRM.Item(4, 15).Value
                        Case 15
                            If PRM_PNT_ZON_JADGE(0.0, 1.0, Int(DataGrid_HandPointPRM.Item(1, 16).Value)) = False Then DataGrid_HandPointPRM.Item(1, 16).Value = DataGrid_HandPointPRM.Item(4, 16).Value
                        Case 16
                            ' Same signed 16-bit range as in the hand branch.
                            If PRM_PNT_ZON_JADGE(-32768.0, 32767.0, Int(DataGrid_HandPointPRM.Item(1, 17).Value)) = False Then DataGrid_HandPointPRM.Item(1, 17).Value = DataGrid_HandPointPRM.Item(4, 17).Value
                        Case 17
                            If PRM_PNT_ZON_JADGE(1.0, 15.0, Int(DataGrid_HandPointPRM.Item(1, 18).Value)) = False Then DataGrid_HandPointPRM.Item(1, 18).Value = DataGrid_HandPointPRM.Item(4, 18).Value
                    End Select
            End Select
        End If
        ' Stops the normal path from falling through into the error code below.
        Exit Sub

' Reached on any runtime error in the method, for example when CSng or Int meets text that is not
' a number.
errHandler:
        ' Shown for every error, whatever its cause, including one raised by the call made before
        ' the column test.
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, "error")
        ' Restores column 1 from column 4 of the row that was left, whichever column e.ColumnIndex
        ' names.
        DataGrid_HandPointPRM.Item(1, e.RowIndex).Value = DataGrid_HandPointPRM.Item(4, e.RowIndex).Value
    End Sub

End Class
