' Parses text replies from the connected controller into parameter, point and zone arrays held on
' the form, and picks which grid layout to show for the selected actuator. Each reply is a run of
' records split at "=" and Chr(13); the next record is taken to start two characters past the
' Chr(13). Timer2 turns an idle Button_Command into a position-and-DIO read, and the menu item
' hands control to the 連続運転 form. The Leave handlers range-check speed, acceleration, inertia and
' start-speed entries, reading the actuator number from the first two characters of PRM0_Text.
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tested right after each command_jusin call in jusin_kaisuu_hyoujinashi_Saisyo; a False value
    ''' there ends its read loop.
    ''' </summary>
    Private outou As Boolean
    ''' <summary>
    ''' Timer2 replaces only the NORMAL value, so a command written here by other handlers is not
    ''' overwritten before it is used.
    ''' </summary>
    Private Button_Command As Integer
    ''' <summary>
    ''' Upper bound PRMNum gives PRMNum + 1 slots, while PRM_Grid_hyouji fills only indexes 0 to
    ''' PRMNum - 1.
    ''' </summary>
    Private PRMData(データ.PRMNum) As Integer
    ''' <summary>
    ''' The four PNT arrays share one index, the point number parsed from each record, not the
    ''' record's position in the reply.
    ''' </summary>
    Private PNTDataMode(データ.PNTNum) As String
    Private PNTDataIti(データ.PNTNum) As String
    Private PNTDataSokudo(データ.PNTNum) As String
    Private PNTDataTikara(データ.PNTNum) As String
    ''' <summary>
    ''' ZONData1 holds the text before the comma and ZONData2 the value after it, formatted to two
    ''' decimals; both are indexed by zone number.
    ''' </summary>
    Private ZONData1(データ.ZONNum) As String
    Private ZONData2(データ.ZONNum) As String

    ''' <summary>
    ''' Clears 受信データ, then keeps appending each reply from command_jusin(1, False) until a call
    ''' leaves outou False. DoEvents between steps keeps the form responsive while it waits.
    ''' </summary>
    Private Sub jusin_kaisuu_hyoujinashi_Saisyo()

        Dim kaisuu As Integer
        Dim s1 As String
        Dim RType As Byte

        受信データ.Text = ""

Retry0:

        My.Application.DoEvents()
        s1 = ""
        RType = 0
        ' Each pass reads RendData from index 0, where command_jusin puts the reply. The GoTo
        ' loop ends only when outou is False after a call.
        kaisuu = 0
        command_jusin(1, False)
        If outou = False Then
            Exit Sub
        End If

        My.Application.DoEvents()
        ' The terminator is tested before each character, so a reply that starts with Chr(0)
        ' appends nothing.
        Do Until Chr(データ.RendData(kaisuu)) = Chr(0)
            s1 = s1 + Chr(データ.RendData(kaisuu))
            kaisuu = kaisuu + 1
        Loop
        受信データ.Text = 受信データ.Text + s1
        My.Application.DoEvents()
        GoTo Retry0

    End Sub

    Private Sub PNT_hyouji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PNT_hyouji.Click

        ' The Rotary range is tested by enum value, so any actuator number from EWHRT1 to EWHRT60
        ' gets grid layout 4 and every other gets 0.
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                GRID_ALL_VISIBLE(4)
            Case Else
                GRID_ALL_VISIBLE(0)
        End Select

    End Sub

    Private Sub PRM_hyouji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PRM_hyouji.Click

        ' PRM layouts are chosen by actuator group and PulseType: rotary gives 6 or 5, others give
        ' 2 or 1.
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                If データ.PulseType = True Then
                    GRID_ALL_VISIBLE(6)
                Else
                    GRID_ALL_VISIBLE(5)
                End If
            Case Else
                If データ.PulseType = True Then
                    GRID_ALL_VISIBLE(2)
                Else
                    GRID_ALL_VISIBLE(1)
                End If
        End Select

    End Sub

    Private Sub ZON_hyouji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZON_hyouji.Click

        ' Zone layouts are 7 for rotary actuators and 3 for the rest.
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                GRID_ALL_VISIBLE(7)
            Case Else
                GRID_ALL_VISIBLE(3)
        End Select

    End Sub

    ''' <summary>
    ''' Reads PRMNum records of the form name=value followed by Chr(13) and one more character,
    ''' storing each value in PRMData by record order. The function sets no return value, so callers
    ''' get 0; the result is in PRMData. The reply must hold at least PRMNum records.
    ''' </summary>
    Private Function PRM_Grid_hyouji(ByVal RendData_chr As String) As Integer

        Dim i As Integer
        Dim x As Integer
        Dim y As Integer

        For i = 0 To データ.PRMNum - 1

            x = InStr(RendData_chr, "=", CompareMethod.Binary)
            y = InStr(RendData_chr, Chr(13), CompareMethod.Binary)
            ' Example: "P1=25" + CR + LF + "P2=7" gives x = 3 and y = 6, so Mid takes 2 characters
            ' from position 4, "25", and PRMData(0) becomes 25.
            PRMData(i) = Int(Mid(RendData_chr, x + 1, y - x - 1))
            ' Skips the Chr(13) and the character after it, so the next pass starts at "P2=7".
            RendData_chr = Mid(RendData_chr, y + 2, Len(RendData_chr))

        Next i

    End Function

    Private Function PNT_Grid_hyouji(ByVal RendData_chr As String) As Byte

        Dim i As Integer
        Dim l As Integer
        Dim x As Integer
        Dim s1 As String
        Dim y1 As Integer
        Dim y2 As Integer
        Dim y3 As Integer
        Dim y4 As Integer

        ' Blanking every slot first means points missing from this reply show empty rather than
        ' values from an earlier reply.
        For i = 0 To データ.PNTNum - 1

            PNTDataMode(i) = ""
            PNTDataIti(i) = ""
            PNTDataSokudo(i) = ""
            PNTDataTikara(i) = ""

        Next i

        ' The loop stops at the first record with no "=", so a reply may hold fewer than PNTNum
        ' records.
        For i = 0 To データ.PNTNum - 1

            s1 = RendData_chr
            y1 = InStr(s1, "=", CompareMethod.Binary)
            If y1 = 0 Then Exit For
            x = InStr(s1, Chr(13), CompareMethod.Binary)
            ' The point number is the text between the first character and "=". Example:
            ' "P12=A,100,50" + CR gives y1 = 4 and l = 12, and the mode is "A".
            l = Int(Mid(s1, 2, y1 - 2))
            PNTDataMode(l) = Mid(s1, y1 + 1, 1)
            ' Drops the mode letter and the character after it, keeping the fields up to the
            ' Chr(13); in the example, x = 13 and s1 becomes "100,50".
            s1 = Mid(s1, y1 + 3, x - (y1 + 3))

            Select Case PNTDataMode(l)
                Case "A", "I"
                    y2 = InStr(s1, ",", CompareMethod.Binary)
                    PNTDataIti(l) = Microsoft.VisualBasic.Left(s1, y2 - 1)
                    s1 = Microsoft.VisualBasic.Right(s1, Len(s1) - y2)
                    ' The last field goes through CInt before it is stored, so "050" is kept as
                    ' "50". Fields taken with Left are kept as sent.
                    y3 = CInt(s1)
                    PNTDataSokudo(l) = y3
                    PNTDataTikara(l) = ""
                Case "O", "C"
                    PNTDataIti(l) = ""
                    y2 = InStr(s1, ",", CompareMethod.Binary)
                    PNTDataSokudo(l) = Microsoft.VisualBasic.Left(s1, y2 - 1)
                    s1 = Microsoft.VisualBasic.Right(s1, Len(s1) - y2)
                    y3 = CInt(s1)
                    PNTDataTikara(l) = y3
                Case "U"
                    y2 = InStr(s1, ",", CompareMethod.Binary)
                    PNTDataIti(l) = Microsoft.VisualBasic.Left(s1, y2 - 1)
                    s1 = Microsoft.VisualBasic.Right(s1, Len(s1) - y2)
                    y3 = InStr(s1, ",", CompareMethod.Binary)
                    PNTDataSokudo(l) = Microsoft.VisualBasic.Left(s1, y3 - 1)
                    s1 = Microsoft.VisualBasic.Right(s1, Len(s1) - y3)
                    y4 = CInt(s1)
                    PNTDataTikara(l) = y4
                Case "B"
                    y3 = CInt(s1)
                    PNTDataIti(l) = y3
                    PNTDataSokudo(l) = ""
                    PNTDataTikara(l) = ""
            End Select

            ' Advances past this record's Chr(13) and the character after it. s1 was a working
            ' copy, so RendData_chr is cut only here.
            RendData_chr = Mid(RendData_chr, x + 2, Len(RendData_chr))

        Next i

    End Function

    ''' <summary>
    ''' Same record walk as PNT_Grid_hyouji, for records shaped like Z3=10,1.5 followed by Chr(13).
    ''' The zone number is the text between the first character and "=".
    ''' </summary>
    Private Function ZON_Grid_hyouji(ByVal RendData_chr As String) As Byte

        Dim i As Integer
        Dim l As Integer
        Dim x As Integer
        Dim y As Integer
        Dim s1 As String
        Dim y1 As Integer

        For i = 0 To データ.ZONNum - 1
            ZONData1(i) = ""
            ZONData2(i) = ""
        Next i

        For i = 0 To データ.ZONNum - 1
            s1 = RendData_chr
            y1 = InStr(s1, "=", CompareMethod.Binary)
            If y1 = 0 Then Exit For
            y = InStr(s1, Chr(13), CompareMethod.Binary)
            l = Int(Mid(s1, 2, y1 - 2))
            s1 = Mid(s1, y1 + 1, y - (y1 + 1))
            x = InStr(s1, ",", CompareMethod.Binary)
            ZONData1(l) = Microsoft.VisualBasic.Left(s1, x - 1)
            s1 = Microsoft.VisualBasic.Right(s1, Len(s1) - x)
            ' Single.Parse follows the current culture, so the decimal separator in the reply must
            ' match it. Example: "1.5" becomes "1.50" in ZONData2(3), and ZONData1(3) is "10".
            ZONData2(l) = Format(Single.Parse(s1), "0.00")
            RendData_chr = Mid(RendData_chr, y + 2, Len(RendData_chr))
        Next i

    End Function

    ''' <summary>
    ''' Stops Timer3 and writes command 678 before showing the 連続運転 form and hiding this one.
    ''' DoEvents lets pending messages run before the switch.
    ''' </summary>
    Private Sub 連続運転ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連続運転ToolStripMenuItem.Click

        Timer3.Enabled = False 'Time Lag

        Button_Command = 678

        My.Application.DoEvents()
        連続運転.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Each tick queues a POS_AND_READ_DIO request, but only while no other command is pending.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If Button_Command = AllCommand.NORMAL Then
            Button_Command = AllCommand.POS_AND_READ_DIO

        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' One tick ends the wait after a reply: jusin_kaisuu_hyouji turns Timer1 on and waits
        ' until it is off again.
        Timer1.Enabled = False

    End Sub

    ''' <summary>
    ''' Not wired to an event; the caller passes the entered value, and A_U picks whether the SetA
    ''' or SetU speed box is corrected.
    ''' </summary>
    Private Sub Set_SpeedTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs, ByVal single_data As Single, ByVal A_U As Boolean)

        On Error GoTo ErrHandler

        Dim MIN_Value As Single
        Dim MAX_Value As Single

        ' The first two characters of PRM0_Text are parsed as a number and matched against the
        ' actuator enums. If they are not numeric, Single.Parse raises an error and ErrHandler
        ' shows the message without changing either box.
        Select Case Single.Parse(Microsoft.VisualBasic.Left(PRM0_Text.Text, 2))
            Case Rotary_ActNo.EWHRT1
                'Timing
                MIN_Value = 50
                MAX_Value = 100
            Case Rotary_ActNo.EWHRT3
                'Couter
                MIN_Value = 1
                MAX_Value = 100
            Case Rotary_ActNo.EWHRT5
                'High Speed Counter
                MIN_Value = 1
                MAX_Value = 100
            Case Rotary_ActNo.EWHRT10
                'ProductCouter
                MIN_Value = 1
                MAX_Value = 100
            Case Rotary_ActNo.EWHRT20
                'Frequensy Inverter Set
                MIN_Value = 1
                MAX_Value = 100
            Case Rotary_ActNo.EWHRT40
                'Siut Vent No Operation
                MIN_Value = 1
                MAX_Value = 100
            Case Rotary_ActNo.EWHRT60
                'Shuto Operation
                MIN_Value = 1
                MAX_Value = 100
            Case Slider_ActNo.EWM5SA20, Slider_ActNo.EWM5SA40
                'PLS Punch Nomal Slide Mode
                MIN_Value = 1
                MAX_Value = 50
            Case Slider_ActNo.EWM5HA20, Slider_ActNo.EWM5HA40
                'PLS Punch High Speed Slide Mode
                MIN_Value = 1
                MAX_Value = 120
            Case Hand_ActNo.EWHA12A
                'Temp Vent Screw
                MIN_Value = 1
                MAX_Value = 70
            Case Hand_ActNo.EWHA24A
                'Z large
                MIN_Value = 1
                MAX_Value = 35
            Case Hand_ActNo.EWHA36A
                'Z Mid Medium
                MIN_Value = 1
                MAX_Value = 24
            Case Hand_ActNo.EWHA6H
                'Y Zero
                MIN_Value = 1
                MAX_Value = 140
            Case Hand_ActNo.EWHA12H
                'Y Large
                MIN_Value = 1
                MAX_Value = 180
            Case Hand_ActNo.EWHA24H
                'Y Middle Medium
                MIN_Value = 1
                MAX_Value = 120
            Case Hand_ActNo.EWHA36H
                'Y Middle Small
                MIN_Value = 1
                MAX_Value = 100
            Case Else
                'Normal
                MIN_Value = 1
                MAX_Value = 180
        End Select

        ' Any out-of-range value, low or high, is replaced by MAX_Value. With EWHA24A (1 to 35),
        ' both 40 and 0 become 35.
        If MIN_Value > single_data Or MAX_Value < single_data Then
            MsgBox("Outside of data range.")
            If A_U = True Then
                SetA_SpeedTextBox.Text = MAX_Value
            Else
                SetU_SpeedTextBox.Text = MAX_Value
            End If
        End If

Send_return:
        Exit Sub

ErrHandler:
        MsgBox("Outside of data range.", MsgBoxStyle.Exclamation, "data")

    End Sub

    ''' <summary>
    ''' The limits 1 to 1000 apply to every actuator, and the value checked is the single_data
    ''' argument, not the box text.
    ''' </summary>
    Private Sub Set_AccerationTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs, ByVal single_data As Single, ByVal A_U As Boolean)

        On Error GoTo ErrHandler

Send_return:

        If 1 > single_data Or 1000 < single_data Then
            MsgBox("Outside of data range.")
            If A_U = True Then
                SetA_AccerationTextBox.Text = 1000
            Else
                SetU_AccerationTextBox.Text = 1000
            End If
        End If

        Exit Sub

ErrHandler:
        MsgBox("Outside of data range.", MsgBoxStyle.Exclamation, "data")

    End Sub

    Private Sub Set_InertiaTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetA_InertiaTextBox.Leave

        On Error GoTo ErrHandler

        Dim MIN_Value As Single
        Dim MAX_Value As Single
        Dim CodeData As Single

        Select Case Single.Parse(Microsoft.VisualBasic.Left(PRM0_Text.Text, 2))
            Case Rotary_ActNo.EWHRT1
                'Timing
                MIN_Value = 0
                MAX_Value = 300
            Case Rotary_ActNo.EWHRT3
                'Couter
                MIN_Value = 0
                MAX_Value = 1000
            Case Rotary_ActNo.EWHRT5
                'High Speed Counter
                MIN_Value = 0
                MAX_Value = 3000
            Case Rotary_ActNo.EWHRT10
                'ProductCouter
                MIN_Value = 0
                MAX_Value = 2000
            Case Rotary_ActNo.EWHRT20
                'Frequensy Inverter Set
                MIN_Value = 0
                MAX_Value = 20000
            Case Rotary_ActNo.EWHRT40
                'Siut Vent No Operation
                MIN_Value = 0
                MAX_Value = 50
            Case Rotary_ActNo.EWHRT60
                'Shuto Operation
                MIN_Value = 0
                MAX_Value = 100
            Case Else
                'Normal
                MIN_Value = 0
                MAX_Value = 20000
        End Select

        ' An empty box is accepted without checking. A minimum of 0 means 0 passes, while text
        ' that does not parse jumps to ErrHandler and stays in the box.
        If SetA_InertiaTextBox.Text = "" Then Exit Sub
        CodeData = Single.Parse(SetA_InertiaTextBox.Text)
        If CodeData < MIN_Value Or CodeData > MAX_Value Then
            MsgBox("Outside of data range.")
            SetA_InertiaTextBox.Text = MAX_Value
        End If

Send_return:
        Exit Sub

ErrHandler:
        MsgBox("Outside of data range.", MsgBoxStyle.Exclamation, "data")
    End Sub

    Private Sub Set_HajiSpeedTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetU_HajiSpeedTextBox.Leave

        On Error GoTo ErrHandler

        Dim dummy1 As Single
        Dim data As Single
        Dim MIN_Value As Single
        Dim MAX_Value As Single
        Dim CodeData As Single

        Select Case Single.Parse(Microsoft.VisualBasic.Left(PRM0_Text.Text, 2))
            ' Any actuator number from EWM5SA20 to EWM5HA40 is matched by enum value and limited
            ' to 1 to 10. Case blocks are tried in order, and the first match wins.
            Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                'PLS Punch Mode
                MIN_Value = 1
                MAX_Value = 10
            Case Hand_ActNo.EWHA12A
                'Temp Vent Screw
                MIN_Value = 1
                MAX_Value = 35
            Case Hand_ActNo.EWHA24A
                'Z large
                MIN_Value = 1
                MAX_Value = 10
            Case Hand_ActNo.EWHA36A
                'Z Mid Medium
                MIN_Value = 1
                MAX_Value = 10
            Case Hand_ActNo.EWHA6H
                'Y Zero
                MIN_Value = 1
                MAX_Value = 50
            Case Hand_ActNo.EWHA12H
                'Y Large
                MIN_Value = 1
                MAX_Value = 35
            Case Hand_ActNo.EWHA24H
                'Y Middle Medium
                MIN_Value = 1
                MAX_Value = 20
            Case Hand_ActNo.EWHA36H
                'Y Middle Small
                MIN_Value = 1
                MAX_Value = 10
            Case Else
                'Normal
                MIN_Value = 1
                MAX_Value = 35
        End Select

        If SetU_HajiSpeedTextBox.Text = "" Then Exit Sub
        CodeData = Single.Parse(SetU_HajiSpeedTextBox.Text)
        ' As with speed, a value below MIN_Value is also replaced by MAX_Value; under the Normal
        ' limits, 0 becomes 35.
        If CodeData < MIN_Value Or CodeData > MAX_Value Then
            MsgBox("Outside of data range.")
            SetU_HajiSpeedTextBox.Text = MAX_Value
        End If

Send_return:
        Exit Sub

ErrHandler:
        MsgBox("Outside of data range.", MsgBoxStyle.Exclamation, "data")
    End Sub

End Class
