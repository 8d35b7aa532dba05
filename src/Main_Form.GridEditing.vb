' Hooks typing in the point and zone grids' text cells and colours changed cells according to the
' command held in Button_Command. It also holds two functions that wait for status fields on データ
' to be set and then act on them. When an edit box opens in one of the listed columns, every key
' press resets the loop-check counters and turns a pending POS_AND_READ_DIO command into NORMAL.
' The four CellValueChanged handlers colour a changed cell black when the current command matches
' that grid's read, write or init command, and red otherwise. SelectDifferentInitKind and
' SelectDifferentTypeKind keep the UI alive with DoEvents while they wait, so other handlers can
' run during the wait and set the status they are waiting on.
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The editing handler below picks columns by their Name string, not by these fields, so
    ''' renaming a column's Name removes it from the key-press hook even though the field keeps
    ''' working.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_PNT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_iti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_sokudo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_lebel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_bikou As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub DataGrid_EditingControlShowing(ByVal sender As Object, _
            ByVal e As DataGridViewEditingControlShowingEventArgs) _
            Handles DataGrid_HandPointPRM.EditingControlShowing, DataGrid_HandPNT.EditingControlShowing, DataGrid_HandZON.EditingControlShowing

        ' DataGridViewTextBoxCellを使用している場合の処理
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then

            ' DataGridView reuses one editing control across cells, so a handler added for one
            ' cell would still be attached in the next.
            Dim dgv As DataGridView = CType(sender, DataGridView)

            '編集のために表示されているコントロールを取得
            Dim tb As DataGridViewTextBoxEditingControl = _
                CType(e.Control, DataGridViewTextBoxEditingControl)

            'KeyPressイベントを一旦削除
            RemoveHandler tb.KeyPress, AddressOf dataGridViewTextBox_KeyPress
            'KeyPressイベントハンドラを追加
            Select Case dgv.CurrentCell.OwningColumn.Name
                ' Removing the handler before this match stops it from stacking up on the reused
                ' editing box and firing twice per key. If the current column's Name is not
                ' listed, the handler stays removed, so typing there leaves the counters and
                ' command alone.
                Case "DataGridView_PNT", "DataGridView_iti", _
                     "DataGridView_sokudo", "DataGridView_lebel", "DataGridView_bikou", _
                     "Column1", "Column2", "Column3", "Column4", "Column5", "Column6", _
                     "DataGridViewTextBoxColumn18", "DataGridViewTextBoxColumn19", _
                     "DataGridViewTextBoxColumn20", "DataGridViewTextBoxColumn21", _
                     "DataGridViewTextBoxColumn22", "DataGridViewTextBoxColumn23", _
                     "DataGridViewTextBoxColumn1", "DataGridViewTextBoxColumnZoneA", _
                     "DataGridViewTextBoxColumn2", "DataGridViewTextBoxColumn3", "DataGridViewTextBoxColumn4", "DataGridViewTextBoxColumn5", "DataGridViewTextBoxColumn6", "DataGridViewTextBoxColumn8", _
                     "DataGridViewTextBoxColumn7", "DataGridViewTextBoxColumn9", "DataGridViewTextBoxColumn10", "DataGridViewTextBoxColumn11", "DataGridViewTextBoxColumn12", "DataGridViewTextBoxColumn13", _
                     "DataGridViewTextBoxColumn24", "DataGridViewTextBoxColumn25", "DataGridViewTextBoxColumn26", "DataGridViewTextBoxColumn27", "DataGridViewTextBoxColumn28", "DataGridViewTextBoxColumn29", _
                     "DataGridViewTextBoxColumn14", "DataGridViewTextBoxColumn15", "DataGridViewTextBoxColumn16", "DataGridViewTextBoxColumn17"
                    AddHandler tb.KeyPress, AddressOf dataGridViewTextBox_KeyPress
            End Select

        End If
    End Sub
 
    ''' <summary>
    ''' This runs for every key typed in a hooked cell. It leaves e.Handled unset, so the character
    ''' still reaches the cell.
    ''' </summary>
    Private Sub dataGridViewTextBox_KeyPress(ByVal sender As Object, _
            ByVal e As KeyPressEventArgs)
        Late_POS_AND_READ_DIO()
    End Sub


    ''' <summary>
    ''' Restarts the count at 0 with a threshold of 5. Only POS_AND_READ_DIO is changed, to NORMAL; any other
    ''' command stays as it is.
    ''' </summary>
    Private Sub Late_POS_AND_READ_DIO()

        ' Each key press resets these form-level counters, so while the user keeps typing,
        ' LoopCheckCount_Now is pulled back to 0 each time.
        LoopCheckCount_Now = 0
        LoopCheckCount_Judge = 5
        'CaseKIHONは、時間省略の為
        If Button_Command = AllCommand.POS_AND_READ_DIO Then
            Button_Command = AllCommand.NORMAL
        End If

    End Sub


    ''' <summary>
    ''' The Visible check skips colouring while the grid is filled before the form is shown. Column
    ''' 0 is never coloured. Changes made while the command is READ_PNT, WRITE_PNT or INIT_PNT are set to black; any
    ''' other command marks the cell red. Red stays until the same cell changes again under one of
    ''' those commands.
    ''' </summary>
    Private Sub DataGrid_HandPNT_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
        Handles DataGrid_HandPNT.CellValueChanged
        ' Item(...).Style gives the cell a style of its own, so a colour set here stays on that
        ' cell when other cells change.
        If Visible Then
            Select Case e.ColumnIndex
                Case 1, 2, 3, 4
                    ' For example, if a cell in column 2 is edited while Button_Command is NORMAL,
                    ' it turns red. If a later READ_PNT rewrites the same cell, it turns black
                    ' again.
                    Select Case Button_Command
                        Case AllCommand.READ_PNT, AllCommand.WRITE_PNT, AllCommand.INIT_PNT
                            DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Black
                        Case Else
                            DataGrid_HandPNT.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Red
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the point grid, but only for columns 1 and 2 and with READ_ZON, WRITE_ZON and INIT_ZON.
    ''' </summary>
    Private Sub DataGrid_HandZON_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
        Handles DataGrid_HandZON.CellValueChanged
        If Visible Then
            Select Case e.ColumnIndex
                Case 1, 2
                    Select Case Button_Command
                        Case AllCommand.READ_ZON, AllCommand.WRITE_ZON, AllCommand.INIT_ZON
                            DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Black
                        Case Else
                            DataGrid_HandZON.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Red
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only columns 1 to 3 are coloured here, not 4.
    ''' </summary>
    Private Sub DataGrid_RotaryPNT_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGrid_RotaryPNT.CellValueChanged
        If Visible Then
            Select Case e.ColumnIndex
                Case 1, 2, 3

                    Select Case Button_Command
                        Case AllCommand.READ_PNT, AllCommand.WRITE_PNT, AllCommand.INIT_PNT
                            DataGrid_RotaryPNT.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Black

                        Case Else
                            DataGrid_RotaryPNT.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Red
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This follows the hand zone grid's rule: only columns 1 and 2 are coloured, zone commands
    ''' give black and any other command gives red.
    ''' </summary>
    Private Sub DataGrid_RotaryZON_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGrid_RotaryZON.CellValueChanged
        If Visible Then
            Select Case e.ColumnIndex
                Case 1, 2
                    Select Case Button_Command
                        Case AllCommand.READ_ZON, AllCommand.WRITE_ZON, AllCommand.INIT_ZON
                            DataGrid_RotaryZON.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Black
                        Case Else
                            DataGrid_RotaryZON.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = System.Drawing.Color.Red
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The values run from 0 to 7: the four hand kinds are 0 to 3 and the rotary kinds are 4 to 7
    ''' in the same order, so each rotary value is the matching hand value plus 4.
    ''' </summary>
    Public Enum GRID_VISIBLE_SELECT As Byte
        HAND_POINT = 0
        HAND_POINT_PARAMETER
        HAND_PULSE_PARAMETER
        HAND_ZONE
        ROTARY_POINT
        ROTARY_POINT_PARAMETER
        ROTARY_PULSE_PARAMETER
        ROTARY_ZONE

    End Enum


    ''' <summary>
    ''' This has no As clause, so it returns Object holding the final DifferentInitStetas.
    ''' receive_int_data is used only when the status is 3.
    ''' </summary>
    Public Function SelectDifferentInitKind(ByVal select_int_data As Integer, ByVal receive_int_data As Integer)
        ' This waits in a loop, running DoEvents, until something else sets the status to a
        ' non-zero value. Handlers, including ones that call back into this form, can run during
        ' the wait.
        While データ.DifferentInitStetas = 0
            My.Application.DoEvents()
        End While
        Select Case データ.DifferentInitStetas
            ' Status 1 takes no action and is returned as 1.
            Case 1
            Case 2

                ' This sets up the selection form so that only GroupBox2 and the TYPE_SET control
                ' show.
                SelectForm_SelectController.GroupBox1.Visible = False
                SelectForm_SelectController.GroupBox2.Visible = True
                SelectForm_SelectController.GroupBox3.Visible = False
                SelectForm_SelectController.TYPE_SET.Visible = True
                SelectForm_SelectController.TransmitLabel.Visible = False
                ' Case X To Y compares numerically, so the radio choice depends on each enum's
                ' members lying between the named first and last values. Numbers outside all three
                ' ranges leave the radio buttons as they were.
                Select Case select_int_data
                    Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                        SelectForm_SelectController.HandRadioButton.Checked = True

                    Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                        SelectForm_SelectController.SliderRadioButton.Checked = True
                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                        SelectForm_SelectController.RotaryRadioButton.Checked = True
                    Case Else
                End Select

                ' Show is modeless and returns at once, so the loop below must keep running
                ' DoEvents for the selection form to respond.
                SelectForm_SelectController.Show()
                ' Clearing the Tag first keeps an old "nuke" from a previous call from ending the
                ' wait at once.
                SelectForm_SelectController.TYPE_SET.Tag = ""
                ' The wait ends in one of two ways. If TYPE_SET.Tag becomes "nuke", the form is
                ' hidden and 6 is returned. If the status reaches 5, it is put back to 2 and 2 is
                ' returned.
                While データ.DifferentInitStetas <> 5
                    If SelectForm_SelectController.TYPE_SET.Tag = "nuke" Then
                        My.Application.DoEvents()
                        SelectForm_SelectController.TYPE_SET.Tag = ""
                        ' This clears the main form's own Tag, not the selection form's.
                        Tag = ""


                        SelectForm_SelectController.Hide()
                        データ.DifferentInitStetas = 6
                        My.Application.DoEvents()
                        Return データ.DifferentInitStetas
                    End If
                    My.Application.DoEvents()
                End While
                データ.DifferentInitStetas = 2
            ' The program takes the controller's model. SetBeforePRM0 keeps the model box change
            ' from queueing a parameter initialisation, as after opening a file.
            Case 3
                データ.INIT_PRM_Menu = receive_int_data
                SetBeforePRM0()

                メッセージ.Parameter_No_Change()
                ' This re-enables the main form after the model is taken over.
                Enabled = True
            ' Status 4 sets DifferentCheck, re-enables the form and returns 4.
            Case 4
                データ.DifferentCheck = True

                Enabled = True
        End Select


        Return データ.DifferentInitStetas
    End Function

    ''' <summary>
    ''' Blocks until DifferentTypeStetas leaves Non and returns that status.
    ''' </summary>
    Public Function SelectDifferentTypeKind(ByVal bool_data As Boolean)

        While データ.DifferentTypeStetas = DifferentTypeData.Non
            My.Application.DoEvents()
        End While
        Select Case データ.DifferentTypeStetas
            ' PulseType becomes the opposite of bool_data: False gives True and True gives False.
            Case DifferentTypeData.Change
                If bool_data = False Then
                    データ.PulseType = True
                Else
                    データ.PulseType = False
                End If

                ' The three refreshes run only for Change, after PulseType has
                ' been set.
                PulsePointChange()
                ControllerTypeVisibleSelect()

                DisplaySizeChange()
            ' Start changes nothing and is returned as is.
            Case DifferentTypeData.Start

            ' Stay only sets PointPulseCheck. PulseType and the display are left unchanged.
            Case DifferentTypeData.Stay
                データ.PointPulseCheck = True
        End Select

        Return データ.DifferentTypeStetas
    End Function
    ''' <summary>
    ''' This copies the current INIT_PRM_Menu, so it must run after INIT_PRM_Menu has been assigned,
    ''' as in status 3 above.
    ''' </summary>
    Public Sub SetBeforePRM0()
        BeforePRM0 = データ.INIT_PRM_Menu
    End Sub
    ''' <summary>
    ''' Each Timer5 tick calls ClockSet.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ClockSet()
    End Sub
End Class
