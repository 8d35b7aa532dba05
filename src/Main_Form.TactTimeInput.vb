' Recomputes the sizes and positions of the form's eight data grids and the groups stacked beneath
' them, and filters keystrokes in the SetA_ and SetU_ text boxes. DisplaySizeChange reads the
' current grid widths, header heights and the PulseType flag. It gives every grid the same height,
' sizes GridSetGroup around them, then stacks the visible drive group, IOGroup, SpecialGroup and
' TactZoneGroup downward from it. Each KeyPress handler delegates to one of three shared filters;
' the filters and the Enter handler call Late_POS_AND_READ_DIO on every event, and Leave handlers
' forward non-empty speed and acceleration text with a flag telling the SetA_ box from the SetU_
' box.
Option Strict Off
Option Explicit On
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DisplaySizeChange moves this group vertically only; its X position is always kept as it is.
    ''' </summary>
    Friend WithEvents SpecialGroup As System.Windows.Forms.GroupBox

#Region "表画面自動配置計算（呼び出し先にてエラーチェック）"
#Region "表示処理関連（変位データ表示）"
	''' <summary>
	''' Run this after PulseType is set, because the flag picks which drive group is shown and where
	''' the totals area goes. Widths come from the current HandPNT and HandZON widths, so those
	''' grids should already have their final width.
	''' </summary>
	Public Sub DisplaySizeChange()
        'グリッドテーブル、タイトルボタンの幅、高さを再計算して設定
        Dim i, j, k, m, n, p, q, r, s, t, u, v, w As Integer
        ' i and j are the row counts for the two modes; both are 4, so q ends up as 4 either way.
        ' m is an inner margin and n is the vertical gap between stacked groups.
        i = 4
        j = 4
        m = 3
        n = 6

        k = DataGrid_HandPNT.Margin.Right

        p = DataGrid_HandPNT.Margin.Bottom

        ' r is the HandPNT width left for columns after the row header and a 19 px allowance, and
        ' every PNT and PRM grid splits r. s is the same for HandZON with only m subtracted.
        ' Example: Width 600 and RowHeadersWidth 41 give r = 540.
        r = DataGrid_HandPNT.Width - DataGrid_HandPNT.RowHeadersWidth - 19
        s = DataGrid_HandZON.Width - DataGrid_HandZON.RowHeadersWidth - m

        ' Only one drive group is visible, and that group is the one stacked below GridSetGroup
        ' further down.
        If PulseType = True Then
            ZoneDriveGroup.Visible = True
            PointDriveGroup.Visible = False
            q = j
        Else
            ZoneDriveGroup.Visible = False
            PointDriveGroup.Visible = True
            q = i
        End If

        ' Each grid's percentages add up to 100, so its columns fill r. The / yields a Double that
        ' Option Strict Off converts to Integer by rounding. With r = 540, 8*540/100 = 43.2
        ' becomes 43 and 13*540/100 = 70.2 becomes 70, so the total can differ from r by a few
        ' pixels.
        DataGrid_HandPNT.Columns(0).Width = (8 * r) / 100
        DataGrid_HandPNT.Columns(1).Width = (12 * r) / 100
        DataGrid_HandPNT.Columns(2).Width = (14 * r) / 100
        DataGrid_HandPNT.Columns(3).Width = (14 * r) / 100
        DataGrid_HandPNT.Columns(4).Width = (13 * r) / 100
        DataGrid_HandPNT.Columns(5).Width = (26 * r) / 100
        DataGrid_HandPNT.Columns(6).Width = (13 * r) / 100


        ' Both PRM grids, and their Rotary counterparts, share one identical column split.
        DataGrid_HandPointPRM.Columns(0).Width = (8 * r) / 100
        DataGrid_HandPointPRM.Columns(1).Width = (10 * r) / 100
        DataGrid_HandPointPRM.Columns(2).Width = (29 * r) / 100
        DataGrid_HandPointPRM.Columns(3).Width = (13 * r) / 100
        DataGrid_HandPointPRM.Columns(4).Width = (9 * r) / 100
        DataGrid_HandPointPRM.Columns(5).Width = (31 * r) / 100

        DataGrid_HandPulsePRM.Columns(0).Width = (8 * r) / 100
        DataGrid_HandPulsePRM.Columns(1).Width = (10 * r) / 100
        DataGrid_HandPulsePRM.Columns(2).Width = (29 * r) / 100
        DataGrid_HandPulsePRM.Columns(3).Width = (13 * r) / 100
        DataGrid_HandPulsePRM.Columns(4).Width = (9 * r) / 100
        DataGrid_HandPulsePRM.Columns(5).Width = (31 * r) / 100


        ' Zone grids split s instead of r.
        DataGrid_HandZON.Columns(0).Width = (8 * s) / 100
        DataGrid_HandZON.Columns(1).Width = (20 * s) / 100
        DataGrid_HandZON.Columns(2).Width = (20 * s) / 100
        DataGrid_HandZON.Columns(3).Width = (26 * s) / 100
        DataGrid_HandZON.Columns(4).Width = (13 * s) / 100
        DataGrid_HandZON.Columns(5).Width = (13 * s) / 100

        DataGrid_RotaryPNT.Columns(0).Width = (8 * r) / 100
        DataGrid_RotaryPNT.Columns(1).Width = (19 * r) / 100
        DataGrid_RotaryPNT.Columns(2).Width = (24 * r) / 100
        DataGrid_RotaryPNT.Columns(3).Width = (13 * r) / 100
        DataGrid_RotaryPNT.Columns(4).Width = (23 * r) / 100
        DataGrid_RotaryPNT.Columns(5).Width = (13 * r) / 100

        DataGrid_RotaryPointPRM.Columns(0).Width = (8 * r) / 100
        DataGrid_RotaryPointPRM.Columns(1).Width = (10 * r) / 100
        DataGrid_RotaryPointPRM.Columns(2).Width = (29 * r) / 100
        DataGrid_RotaryPointPRM.Columns(3).Width = (13 * r) / 100
        DataGrid_RotaryPointPRM.Columns(4).Width = (9 * r) / 100
        DataGrid_RotaryPointPRM.Columns(5).Width = (31 * r) / 100

        DataGrid_RotaryPulsePRM.Columns(0).Width = (8 * r) / 100
        DataGrid_RotaryPulsePRM.Columns(1).Width = (10 * r) / 100
        DataGrid_RotaryPulsePRM.Columns(2).Width = (29 * r) / 100
        DataGrid_RotaryPulsePRM.Columns(3).Width = (13 * r) / 100
        DataGrid_RotaryPulsePRM.Columns(4).Width = (9 * r) / 100
        DataGrid_RotaryPulsePRM.Columns(5).Width = (31 * r) / 100

        DataGrid_RotaryZON.Columns(0).Width = (8 * s) / 100
        DataGrid_RotaryZON.Columns(1).Width = (20 * s) / 100
        DataGrid_RotaryZON.Columns(2).Width = (20 * s) / 100
        DataGrid_RotaryZON.Columns(3).Width = (26 * s) / 100
        DataGrid_RotaryZON.Columns(4).Width = (13 * s) / 100
        DataGrid_RotaryZON.Columns(5).Width = (13 * s) / 100


        ' t and u each take the taller header of a Hand/Rotary pair, so the grid height below is
        ' based on the tallest header.
        If DataGrid_HandPNT.ColumnHeadersHeight > DataGrid_RotaryPNT.ColumnHeadersHeight Then
            t = DataGrid_HandPNT.ColumnHeadersHeight
        Else
            t = DataGrid_RotaryPNT.ColumnHeadersHeight
        End If
        If DataGrid_HandZON.ColumnHeadersHeight > DataGrid_RotaryZON.ColumnHeadersHeight Then
            u = DataGrid_HandZON.ColumnHeadersHeight
        Else
            u = DataGrid_RotaryZON.ColumnHeadersHeight
        End If

        ' v is the tallest header plus the bottom margin plus q rows. Example: header 25, p 3, row
        ' height 22 and q 4 give 25 + 3 + 88 = 116. Row height is read from HandPNT or RotaryPNT
        ' depending on which header height won.
        If t > u Then
            v = t + (p * 1) + (DataGrid_HandPNT.RowTemplate.Height * q)
        Else
            v = u + (p * 1) + (DataGrid_RotaryPNT.RowTemplate.Height * q)
        End If

        ' All eight grids get v so they line up whichever pair is visible.
        DataGrid_HandPNT.Height = v
        DataGrid_HandPointPRM.Height = v
        DataGrid_HandPulsePRM.Height = v
        DataGrid_HandZON.Height = v
        DataGrid_RotaryPNT.Height = v
        DataGrid_RotaryPointPRM.Height = v
        DataGrid_RotaryPulsePRM.Height = v
        DataGrid_RotaryZON.Height = v

        ' w is the wider of the two column areas. The group width adds back both margins, the
        ' HandPNT row header and the same 19 px removed from r.
        If r > s Then
            w = r
        Else
            w = s
        End If

        ''グループ幅(Point/Zoneの表示のみ=採用)
        GridSetGroup.Width = w + (m * 2) + DataGrid_HandPNT.RowHeadersWidth + 19

        ' The height runs from the group's top to HandPointPRM's top, plus v, plus margin m on
        ' both sides. It must be set before the stacking below, which reads GridSetGroup.Height.
        GridSetGroup.Height = v + (m * 2) + DataGrid_HandPointPRM.Location.Y

        ' Each group is placed n pixels below the one above, so the order of these assignments
        ' matters: IOGroup reads the drive group's new location, and TactZoneGroup reads
        ' IOGroup's. SpecialGroup gets the same Y as IOGroup and keeps its own X.
        If PulseType = True Then
            ZoneDriveGroup.Location = New System.Drawing.Point(GridSetGroup.Location.X, GridSetGroup.Location.Y + GridSetGroup.Height + n)
            IOGroup.Location = New System.Drawing.Point(ZoneDriveGroup.Location.X, ZoneDriveGroup.Location.Y + ZoneDriveGroup.Height + n)
            SpecialGroup.Location = New System.Drawing.Point(SpecialGroup.Location.X, ZoneDriveGroup.Location.Y + ZoneDriveGroup.Height + n)
            TactZoneGroup.Location = New System.Drawing.Point(IOGroup.Location.X, IOGroup.Location.Y + IOGroup.Height + n)
            DetailsDisplayButton.Location = New System.Drawing.Point(266, DetailsDisplayButton.Location.Y)
            TotalDisplayGroup.Location = New System.Drawing.Point(300, TotalDisplayGroup.Location.Y)
            TotalDisplayGroup.Width = 360
        Else
            ' In this mode PointDriveGroup anchors the stack. The totals group moves right to X
            ' 580 and narrows to 120, and the details button moves left to 14.
            PointDriveGroup.Location = New System.Drawing.Point(GridSetGroup.Location.X, GridSetGroup.Location.Y + GridSetGroup.Height + n)
            IOGroup.Location = New System.Drawing.Point(PointDriveGroup.Location.X, PointDriveGroup.Location.Y + PointDriveGroup.Height + n)
            SpecialGroup.Location = New System.Drawing.Point(SpecialGroup.Location.X, PointDriveGroup.Location.Y + PointDriveGroup.Height + n)
            TactZoneGroup.Location = New System.Drawing.Point(IOGroup.Location.X, IOGroup.Location.Y + IOGroup.Height + n)
            TotalDisplayGroup.Location = New System.Drawing.Point(580, TotalDisplayGroup.Location.Y)
            DetailsDisplayButton.Location = New System.Drawing.Point(14, DetailsDisplayButton.Location.Y)
            TotalDisplayGroup.Width = 120
        End If

    End Sub
#End Region
#End Region
#Region "キー入力チェック処理"
    '整数           0-9
    '少数           .
    '増減            ' '%'
    '整数、少数、増減 Enter Backspace
    '整数、少数      .
    '1. 0-9 OR  0-9 OK
    '2. pKeyCodeが"." AND 整数         OK
    '3. pKeyCodeが"." AND "." AND "." OK
    Private Sub InputKey_SeisuuOnly(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Setting e.Handled drops the character before it reaches the text box; keys not listed
        ' are rejected.
        Dim pKeyCode As Char
        pKeyCode = e.KeyChar
        ' Digits, Backspace, ".", "%" and the apostrophe pass through. Any other key is swallowed
        ' by setting Handled.
        If pKeyCode >= "0"c AndAlso pKeyCode <= "9"c Then
        ElseIf pKeyCode = ChrW(8) Then ''Backspace
        ElseIf pKeyCode = ChrW(&H2E) Then '.
        ElseIf pKeyCode = ChrW(&H25) Then '%
        ElseIf pKeyCode = ChrW(&H27) Then ''
        ElseIf pKeyCode = ChrW(&HD) Then ' Enter
            ' Enter moves focus forward to the next tab stop, descending into containers and
            ' wrapping past the last control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Else
            e.Handled = True
        End If
        ' This call runs for every key, accepted or rejected; for Enter it runs after focus has
        ' already moved.
        Late_POS_AND_READ_DIO()
    End Sub
    '1. 0-9 OR  0-9 OK
    '2. pKeyCodeが"." AND 整数         OK
    '3. pKeyCodeが"." AND "." AND "." OK
    Private Sub InputKey_SyousuuOnly(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim pKeyCode As Char
        pKeyCode = e.KeyChar
        ' The accepted characters match those of InputKey_SeisuuOnly.
        If pKeyCode >= "0"c AndAlso pKeyCode <= "9"c Then
        ElseIf pKeyCode = ChrW(8) Then 'Backspace
        ElseIf pKeyCode = ChrW(&H2E) Then '.
        ElseIf pKeyCode = ChrW(&H25) Then '%
        ElseIf pKeyCode = ChrW(&H27) Then ''
        ElseIf pKeyCode = ChrW(&HD) Then 'Enter
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf pKeyCode = ChrW(&H2E) Then '.
        Else
            e.Handled = True
        End If
        Late_POS_AND_READ_DIO()
    End Sub

    '1. 0-9 OR  0-9 OK
    '2. pKeyCodeが"." AND 整数         OK
    '3. pKeyCodeが"." AND "." AND "." OK
    Private Sub InputKey_SeihuSyousuu(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim pKeyCode As Char
        pKeyCode = e.KeyChar
        ' This filter accepts the same characters as the other two, plus '-', so a minus sign can
        ' be typed.
        If pKeyCode >= "0"c AndAlso pKeyCode <= "9"c Then
        ElseIf pKeyCode = ChrW(8) Then
        ElseIf pKeyCode = ChrW(&H2E) Then '.
        ElseIf pKeyCode = ChrW(&H25) Then '%
        ElseIf pKeyCode = ChrW(&H27) Then ''
        ElseIf pKeyCode = ChrW(&HD) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf pKeyCode = ChrW(&H2D) Then '-
        ElseIf pKeyCode = ChrW(&H2E) Then '.
        Else
            e.Handled = True
        End If
        Late_POS_AND_READ_DIO()
    End Sub
    ''' <summary>
    ''' Both Kyori boxes use the filter that admits '-'. The speed, acceleration, inertia and
    ''' HajiSpeed boxes use InputKey_SyousuuOnly, and SetU_HajiTextBox alone uses
    ''' InputKey_SeisuuOnly.
    ''' </summary>
    Private Sub SetA_KyoriTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetA_KyoriTextBox.KeyPress
        InputKey_SeihuSyousuu(sender, e)
    End Sub
    Private Sub SetA_SpeedTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetA_SpeedTextBox.KeyPress
        InputKey_SyousuuOnly(sender, e)
    End Sub
    Private Sub SetA_AccerationTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetA_AccerationTextBox.KeyPress
        InputKey_SyousuuOnly(sender, e)
    End Sub
    Private Sub SetA_InertiaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetA_InertiaTextBox.KeyPress
        InputKey_SyousuuOnly(sender, e)
    End Sub
    Private Sub SetU_KyoriTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetU_KyoriTextBox.KeyPress
        InputKey_SeihuSyousuu(sender, e)
    End Sub
    Private Sub SetU_SpeedTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetU_SpeedTextBox.KeyPress
        InputKey_SyousuuOnly(sender, e)
    End Sub

    Private Sub SetU_AccerationTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetU_AccerationTextBox.KeyPress
        InputKey_SyousuuOnly(sender, e)
    End Sub
    Private Sub SetU_HajiTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetU_HajiTextBox.KeyPress
        InputKey_SeisuuOnly(sender, e)
    End Sub
    Private Sub SetU_HajiSpeedTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SetU_HajiSpeedTextBox.KeyPress
        InputKey_SyousuuOnly(sender, e)
    End Sub
    Private Sub Set_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetA_AccerationTextBox.Enter, SetA_SpeedTextBox.Enter, SetA_KyoriTextBox.Enter, SetA_InertiaTextBox.Enter, SetU_HajiSpeedTextBox.Enter, SetU_HajiTextBox.Enter, SetU_AccerationTextBox.Enter, SetU_SpeedTextBox.Enter, SetU_KyoriTextBox.Enter
        ' Entering any of the nine boxes calls Late_POS_AND_READ_DIO, just as each key press does.
        Late_POS_AND_READ_DIO()
    End Sub
    Private Sub SetA_SpeedTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetA_SpeedTextBox.Leave
        ' Any runtime error here or inside Set_SpeedTextBox_Leave jumps to L0 and is dropped, so
        ' focus leaves the box with no message.
        On Error GoTo L0
        ' Empty text is not forwarded, so clearing the box leaves nothing for
        ' Set_SpeedTextBox_Leave to process.
        If SetA_SpeedTextBox.Text = "" Then Exit Sub
        ' True marks the SetA_ box; the SetU_ handler passes False to the same routine.
        Set_SpeedTextBox_Leave(sender, e, SetA_SpeedTextBox.Text, True)
        Exit Sub
L0:
    End Sub
    Private Sub SetU_SpeedTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetU_SpeedTextBox.Leave
        On Error GoTo L0
        If SetU_SpeedTextBox.Text = "" Then Exit Sub
        Set_SpeedTextBox_Leave(sender, e, SetU_SpeedTextBox.Text, False)
        Exit Sub
L0:
    End Sub
    Private Sub SetA_AccerationTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetA_AccerationTextBox.Leave
        ' This repeats the speed pattern for acceleration: errors are dropped at L0 and empty text
        ' is skipped.
        On Error GoTo L0
        If SetA_AccerationTextBox.Text = "" Then Exit Sub
        ' True marks the SetA_ box; the SetU_ acceleration handler passes False to the same
        ' routine.
        Set_AccerationTextBox_Leave(sender, e, SetA_AccerationTextBox.Text, True)
        Exit Sub
L0:
    End Sub
    Private Sub SetU_AccerationTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetU_AccerationTextBox.Leave
        On Error GoTo L0
        If SetU_AccerationTextBox.Text = "" Then Exit Sub
        Set_AccerationTextBox_Leave(sender, e, SetU_AccerationTextBox.Text, False)
        Exit Sub
L0:
    End Sub
#End Region

End Class
