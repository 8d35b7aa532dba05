' Checks values typed into the two rotary parameter grids, and sends clicks on the hand and rotary
' point and zone grids either to the teaching form or to Late_POS_AND_READ_DIO. When the user
' leaves a value cell (column 1), the grid commits the edit and truncates the entry toward zero to
' a whole number. PRM_PNT_ZON_JADGE then checks it against a range chosen by row, and a failed
' check or a runtime error restores the value held in column 4 of the same row. On the point and
' zone grids, a click on the teach column fills TeachingForm with "P" or "Z" and the row number,
' runs GridMonitorTimer_Tick once, and hides this form; this happens only while COM設定.SerialPort1
' is open.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Double
Imports EVVIZO.ParameterPointTypeData
Imports EVVIZO.ParameterPulseTypeData

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every cell exit in the rotary point parameter grid, and first calls
    ''' Late_POS_AND_READ_DIO whatever column was left.
    ''' </summary>
    Private Sub DataGrid_RotaryPointPRM_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_RotaryPointPRM.CellLeave
        ' The handler covers every statement below, including the Late_POS_AND_READ_DIO call.
        ' Non-numeric text in the cell makes the "< 0" comparison or Int throw, and control then
        ' jumps to ERROR_チェック.
        On Error GoTo ERROR_チェック
        Late_POS_AND_READ_DIO()
        ' Only column 1 is edited and checked; column 4 is read back as the value to restore.
        If e.ColumnIndex = 1 Then
            ' Commits the text being typed, so that Value holds the new entry rather than the old
            ' one when it is read below.
            DataGrid_RotaryPointPRM.EndEdit()

            '符号判定
            If (DataGrid_RotaryPointPRM.Item(e.ColumnIndex, e.RowIndex).Value) < 0 Then
                ' Int rounds down, so a negative entry is truncated on its absolute value instead:
                ' -3.7 gives Abs 3.7, Int 3, result -3, where Int(-3.7) would give -4.
                DataGrid_RotaryPointPRM.Item(e.ColumnIndex, e.RowIndex).Value = -1 * Int(Math.Abs(DataGrid_RotaryPointPRM.Item(e.ColumnIndex, e.RowIndex).Value))
            End If

            ' Writes the whole number back as a string: 5.9 becomes "5", and -3 stays "-3". Later
            ' reads convert the string again through Int.
            DataGrid_RotaryPointPRM.Item(e.ColumnIndex, e.RowIndex).Value = Format(Int(DataGrid_RotaryPointPRM.Item(e.ColumnIndex, e.RowIndex).Value), "##0")

            ' Each row has its own inclusive range. PRM_PNT_ZON_JADGE shows the error message
            ' itself, so on failure the branches here only copy column 4 back into column 1. Row 0
            ' and rows past 13 are rounded but not checked.
            Select Case e.RowIndex
                Case 1
                    If PRM_PNT_ZON_JADGE(0, 9999, Int(DataGrid_RotaryPointPRM.Item(1, 1).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 1).Value = DataGrid_RotaryPointPRM.Item(4, 1).Value
                    End If
                Case 2
                    If PRM_PNT_ZON_JADGE(-9999, 0, Int(DataGrid_RotaryPointPRM.Item(1, 2).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 2).Value = DataGrid_RotaryPointPRM.Item(4, 2).Value
                    End If
                Case 3
                    ' Rows 3, 6, 9 and 13 take their limits from ParameterPointTypeData constants
                    ' rather than literals.
                    If PRM_PNT_ZON_JADGE(ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Min, ParameterPointTypeData.RotaryParameterPointType_Inertia_No_Max, Int(DataGrid_RotaryPointPRM.Item(1, 3).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 3).Value = DataGrid_RotaryPointPRM.Item(4, 3).Value
                    End If
                Case 4
                    If PRM_PNT_ZON_JADGE(1, 100, Int(DataGrid_RotaryPointPRM.Item(1, 4).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 4).Value = DataGrid_RotaryPointPRM.Item(4, 4).Value
                    End If
                Case 5
                    If PRM_PNT_ZON_JADGE(0, 1, Int(DataGrid_RotaryPointPRM.Item(1, 5).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 5).Value = DataGrid_RotaryPointPRM.Item(4, 5).Value
                    End If
                Case 6
                    If PRM_PNT_ZON_JADGE(ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Min, ParameterPointTypeData.RotaryParameterPointType_OrgSpeed_No_Max, Int(DataGrid_RotaryPointPRM.Item(1, 6).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 6).Value = DataGrid_RotaryPointPRM.Item(4, 6).Value
                    End If
                Case 7
                    ' Example: 400 lies within 360..32400 and is kept; 100 fails, a message box
                    ' appears, and column 4's value replaces it.
                    If PRM_PNT_ZON_JADGE(360, 32400, Int(DataGrid_RotaryPointPRM.Item(1, 7).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 7).Value = DataGrid_RotaryPointPRM.Item(4, 7).Value
                    End If
                Case 8
                    If PRM_PNT_ZON_JADGE(0, 1, Int(DataGrid_RotaryPointPRM.Item(1, 8).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 8).Value = DataGrid_RotaryPointPRM.Item(4, 8).Value
                    End If
                Case 9
                    If PRM_PNT_ZON_JADGE(ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Min, ParameterPointTypeData.RotaryParameterPointType_TeachSpeed_No_Max, Int(DataGrid_RotaryPointPRM.Item(1, 9).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 9).Value = DataGrid_RotaryPointPRM.Item(4, 9).Value
                    End If
                Case 10
                    If PRM_PNT_ZON_JADGE(1, 9999, Int(DataGrid_RotaryPointPRM.Item(1, 10).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 10).Value = DataGrid_RotaryPointPRM.Item(4, 10).Value
                    End If
                Case 11
                    If PRM_PNT_ZON_JADGE(1, 100, Int(DataGrid_RotaryPointPRM.Item(1, 11).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 11).Value = DataGrid_RotaryPointPRM.Item(4, 11).Value
                    End If
                Case 12
                    If PRM_PNT_ZON_JADGE(-32768, 32767, Int(DataGrid_RotaryPointPRM.Item(1, 12).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 12).Value = DataGrid_RotaryPointPRM.Item(4, 12).Value
                    End If
                Case 13
                    If PRM_PNT_ZON_JADGE(ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Min, ParameterPointTypeData.RotaryParameterPointType_OrgShiftSpeed_No_Max, Int(DataGrid_RotaryPointPRM.Item(1, 13).Value)) = False Then
                        DataGrid_RotaryPointPRM.Item(1, 13).Value = DataGrid_RotaryPointPRM.Item(4, 13).Value
                    End If
            End Select
        End If
        Exit Sub
' Reached from any runtime error after On Error, including an error in Late_POS_AND_READ_DIO or an
' error raised while a different column is being left.
ERROR_チェック:
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, _
               "error")

        ' Column 1 is restored from column 4 even when the cell that was left was in another
        ' column.
        DataGrid_RotaryPointPRM.Item(1, e.RowIndex).Value = DataGrid_RotaryPointPRM.Item(4, e.RowIndex).Value
    End Sub

    ''' <summary>
    ''' Same truncate, check and restore steps as the point grid, for the rotary pulse parameter
    ''' grid, with rows 1 to 10 checked against their own limits.
    ''' </summary>
    Private Sub DataGrid_RotaryPulsePRM_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_RotaryPulsePRM.CellLeave
        On Error GoTo ERROR_チェック
        Late_POS_AND_READ_DIO()
        If e.ColumnIndex = 1 Then
            DataGrid_RotaryPulsePRM.EndEdit()

            '符号判定
            If (DataGrid_RotaryPulsePRM.Item(e.ColumnIndex, e.RowIndex).Value) < 0 Then
                DataGrid_RotaryPulsePRM.Item(e.ColumnIndex, e.RowIndex).Value = -1 * Int(Math.Abs(DataGrid_RotaryPulsePRM.Item(e.ColumnIndex, e.RowIndex).Value))
            End If
            DataGrid_RotaryPulsePRM.Item(e.ColumnIndex, e.RowIndex).Value = Format(Int(DataGrid_RotaryPulsePRM.Item(e.ColumnIndex, e.RowIndex).Value), "##0")

            ' Example: row 10 accepts 100..1999, so an entry of 2000 is replaced by column 4. Rows
            ' 3 and 6 take their limits from ParameterPulseTypeData.
            Select Case e.RowIndex
                Case 1
                    If PRM_PNT_ZON_JADGE(1, 100, Int(DataGrid_RotaryPulsePRM.Item(1, 1).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 1).Value = DataGrid_RotaryPulsePRM.Item(4, 1).Value
                    End If
                Case 2
                    If PRM_PNT_ZON_JADGE(0, 1, Int(DataGrid_RotaryPulsePRM.Item(1, 2).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 2).Value = DataGrid_RotaryPulsePRM.Item(4, 2).Value
                    End If
                Case 3
                    If PRM_PNT_ZON_JADGE(ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Min, ParameterPulseTypeData.RotaryParameterPulseType_OrgSpeed_No_Max, Int(DataGrid_RotaryPulsePRM.Item(1, 3).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 3).Value = DataGrid_RotaryPulsePRM.Item(4, 3).Value
                    End If
                Case 4
                    If PRM_PNT_ZON_JADGE(0, 1, Int(DataGrid_RotaryPulsePRM.Item(1, 4).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 4).Value = DataGrid_RotaryPulsePRM.Item(4, 4).Value
                    End If
                Case 5
                    If PRM_PNT_ZON_JADGE(-32768, 32767, Int(DataGrid_RotaryPulsePRM.Item(1, 5).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 5).Value = DataGrid_RotaryPulsePRM.Item(4, 5).Value
                    End If
                Case 6
                    If PRM_PNT_ZON_JADGE(ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Min, ParameterPulseTypeData.RotaryParameterPulseType_OrgShiftSpeed_No_Max, Int(DataGrid_RotaryPulsePRM.Item(1, 6).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 6).Value = DataGrid_RotaryPulsePRM.Item(4, 6).Value
                    End If
                Case 7
                    If PRM_PNT_ZON_JADGE(1, 4, Int(DataGrid_RotaryPulsePRM.Item(1, 7).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 7).Value = DataGrid_RotaryPulsePRM.Item(4, 7).Value
                    End If
                Case 8
                    If PRM_PNT_ZON_JADGE(1, 8, Int(DataGrid_RotaryPulsePRM.Item(1, 8).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 8).Value = DataGrid_RotaryPulsePRM.Item(4, 8).Value
                    End If
                Case 9
                    If PRM_PNT_ZON_JADGE(0, 1, Int(DataGrid_RotaryPulsePRM.Item(1, 9).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 9).Value = DataGrid_RotaryPulsePRM.Item(4, 9).Value
                    End If
                Case 10
                    If PRM_PNT_ZON_JADGE(100, 1999, Int(DataGrid_RotaryPulsePRM.Item(1, 10).Value)) = False Then
                        DataGrid_RotaryPulsePRM.Item(1, 10).Value = DataGrid_RotaryPulsePRM.Item(4, 10).Value
                    End If
            End Select

        End If
        Exit Sub
ERROR_チェック:
        MsgBox("Outside of data range.", MsgBoxStyle.Critical, _
               "error")

        DataGrid_RotaryPulsePRM.Item(1, e.RowIndex).Value = DataGrid_RotaryPulsePRM.Item(4, e.RowIndex).Value
    End Sub

    ''' <summary>
    ''' Returns True when CheckData lies within MinData..MaxData inclusive. Otherwise it shows a
    ''' critical message box before returning False, so callers need no message of their own.
    ''' </summary>
    Private Function PRM_PNT_ZON_JADGE(ByVal MinData As Integer, ByVal MaxData As Integer, ByVal CheckData As Single) As Boolean
        ' Both ends are inclusive, so 0 and 1 both pass a 0..1 check. The Integer limits are
        ' compared against the Single value.
        If MinData <= CheckData And MaxData >= CheckData Then
            PRM_PNT_ZON_JADGE = True
        Else
            MsgBox("Outside of data range.", MsgBoxStyle.Critical, "error")
            PRM_PNT_ZON_JADGE = False
        End If
    End Function


    ''' <summary>
    ''' Despite its name, this handler is attached only to DataGrid_HandPointPRM. A click on the
    ''' header row (RowIndex -1) or on a row at or past データ.PNTNum does nothing.
    ''' </summary>
    Private Sub DataGrid_PRM_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGrid_HandPointPRM.CellMouseDown
        If e.RowIndex >= 0 And e.RowIndex <= データ.PNTNum - 1 Then
            Late_POS_AND_READ_DIO()
        End If
    End Sub
    ''' <summary>
    ''' Column 6 is the teach column. While the serial port is open, a click there opens the
    ''' teaching form for this point, except when column 1 holds "C" or "O"; when the port is
    ''' closed, a column-6 click does nothing.
    ''' </summary>
    Private Sub DataGrid_HandPNT_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGrid_HandPNT.CellMouseDown

        If e.RowIndex >= 0 And e.RowIndex <= データ.PNTNum - 1 Then

            Select Case e.ColumnIndex
                Case 6
                    If COM設定.SerialPort1.IsOpen Then
                        ' Rows marked "C" or "O" do not open the teaching form and are handled
                        ' like clicks on any other column.
                        If DataGrid_HandPNT.Item(1, e.RowIndex).Value = "C" Or DataGrid_HandPNT.Item(1, e.RowIndex).Value = "O" Then
                            Late_POS_AND_READ_DIO()
                        Else
                            ' Sets the mode flag and opens the form with teach input enabled,
                            ' because a point can be taught. NO_SELECT carries the zero-based row
                            ' index as text.
                            TeachingForm.Mokuhyou.Checked = True
                            TeachingForm.Visible = True
                            TeachingForm.Teach_Input.Enabled = True

                            TeachingForm.P_Z_SELECT.Text = "P"
                            TeachingForm.NO_SELECT.Text = Convert.ToString(e.RowIndex)

                            ' Processes pending window messages so the newly shown form can update
                            ' before the monitor tick runs. The tick is called directly, with this
                            ' click's arguments.
                            My.Application.DoEvents()
                            GridMonitorTimer_Tick(sender, e)

                            ' The main form is only hidden, so its grids and state remain
                            ' available to the teaching form.
                            Me.Hide()
                        End If
                    End If
                Case Else
                    Late_POS_AND_READ_DIO()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' For zone rows, limited by データ.ZONNum, columns 4 and 5 open the teaching form with selector
    ''' "Z".
    ''' </summary>
    Private Sub DataGrid_HandZON_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGrid_HandZON.CellMouseDown

        If e.RowIndex >= 0 And e.RowIndex <= データ.ZONNum - 1 Then
            Select Case e.ColumnIndex
                Case 4, 5
                    If COM設定.SerialPort1.IsOpen Then
                        TeachingForm.Mokuhyou.Checked = True
                        ' Unlike points, zones open the teaching form with Teach_Input disabled.
                        TeachingForm.Teach_Input.Enabled = False
                        TeachingForm.Visible = True
                        TeachingForm.P_Z_SELECT.Text = "Z"
                        TeachingForm.NO_SELECT.Text = Convert.ToString(e.RowIndex)
                        My.Application.DoEvents()
                        GridMonitorTimer_Tick(sender, e)

                        Me.Hide()
                    End If
                Case Else
                    Late_POS_AND_READ_DIO()

            End Select
        End If
    End Sub
    ''' <summary>
    ''' For rotary points, column 5 is the teach column, and the port-open condition matches the
    ''' hand point grid.
    ''' </summary>
    Private Sub DataGrid_RotaryPNT_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGrid_RotaryPNT.CellMouseDown

        If e.RowIndex >= 0 And e.RowIndex <= データ.PNTNum - 1 Then
            Select Case e.ColumnIndex
                Case 5
                    If COM設定.SerialPort1.IsOpen Then
                        ' Only rows whose column 1 is "B" skip the teaching form; every other
                        ' marker opens it.
                        If DataGrid_RotaryPNT.Item(1, e.RowIndex).Value <> "B" Then
                            TeachingForm.Mokuhyou.Checked = True
                            TeachingForm.Teach_Input.Enabled = True

                            TeachingForm.Visible = True
                            TeachingForm.P_Z_SELECT.Text = "P"
                            TeachingForm.NO_SELECT.Text = Convert.ToString(e.RowIndex)
                            My.Application.DoEvents()
                            GridMonitorTimer_Tick(sender, e)

                            Me.Hide()
                        Else
                            Late_POS_AND_READ_DIO()
                        End If
                    End If
                Case Else
                    Late_POS_AND_READ_DIO()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the hand zone handler for the rotary zone grid: columns 4 and 5 open the teaching
    ''' form with "Z" and Teach_Input disabled.
    ''' </summary>
    Private Sub DataGrid_RotaryZON_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGrid_RotaryZON.CellMouseDown

        If e.RowIndex >= 0 And e.RowIndex <= データ.ZONNum - 1 Then

            Select Case e.ColumnIndex
                Case 4, 5
                    If COM設定.SerialPort1.IsOpen Then
                        TeachingForm.Mokuhyou.Checked = True
                        TeachingForm.Teach_Input.Enabled = False
                        TeachingForm.Visible = True
                        TeachingForm.P_Z_SELECT.Text = "Z"
                        TeachingForm.NO_SELECT.Text = Convert.ToString(e.RowIndex)
                        My.Application.DoEvents()
                        GridMonitorTimer_Tick(sender, e)

                        Me.Hide()
                    End If
                Case Else
                    Late_POS_AND_READ_DIO()
            End Select
        End If
    End Sub
End Class
