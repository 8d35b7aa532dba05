''' <summary>
''' Lets the user pick an actuator family by radio button, fills the model combo box with that
''' family's numbered models, and applies the choice to Main_Form when TYPE_SET is clicked. The
''' pulse/point choice is stored in the shared PulseType flag before Main_Form's layout methods run.
''' DifferentInitStetas decides between re-enabling Main_Form and resetting the check flags and
''' bringing it to the front. Only the two-digit prefix of the chosen text is checked before it is
''' copied into PRM0_Text.
''' </summary>
Public Class SelectForm_SelectController
    Private Sub TYPE_SET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TYPE_SET.Click

        ' Any runtime error jumps to runs, including a selection whose first two characters aren't
        ' a number.
        On Error GoTo runs
        If PointCheckButton.Checked Then
            ' PulseType must be set here because PulsePointChange and the layout calls below run
            ' after it.
            PulseType = False
        Else
            PulseType = True
        End If
        Me.Hide()
        Main_Form.PulsePointChange()
        Main_Form.ControllerTypeVisibleSelect()
        Main_Form.DisplaySizeChange()
        ' A positive DifferentInitStetas is forced to 5 and the main form is only re-enabled;
        ' otherwise the check flags are reset and the main form is shown on top.
        If 0 < DifferentInitStetas Then
            DifferentInitStetas = 5
            Main_Form.Enabled = True
        Else
            DifferentCheck = False
            PointPulseCheck = False
            Main_Form.TopMost = True
            Main_Form.Enabled = True
            If Main_Form.Visible = False Then Main_Form.Show()
        End If
        ' DoEvents lets the main form paint while TopMost, and TopMost is dropped afterwards so it
        ' doesn't stay above other windows.
        Application.DoEvents()
        Main_Form.TopMost = False
        TYPE_SET.Tag = "nuke"
        ' Setting the text the model box already has raises no TextChanged, which would clear the
        ' "no_check" tag set by the COM window; it is cleared here instead.
        If Main_Form.PRM0_Text.Text = SelectForm.Text Then Main_Form.PRM0_Text.Tag = ""
        Dim checkprm0 As Object
        ' Int of the first two characters gives the model number, e.g. "64:EWHRT20A/-B" yields 64,
        ' which falls in the 50 to 66 range.
        checkprm0 = Int(Microsoft.VisualBasic.Left(SelectForm.Text, 2))
        ' Only the ranges used by the hand, rotary and slider lists reach PRM0_Text; any other
        ' prefix, such as 70, leaves it unchanged and shows the warning.
        If 84 <= checkprm0 And checkprm0 <= 90 Then
            Main_Form.PRM0_Text.Text = SelectForm.Text
            Exit Sub
        End If
        If 50 <= checkprm0 And checkprm0 <= 66 Then
            Main_Form.PRM0_Text.Text = SelectForm.Text
            Exit Sub
        End If
        If 30 <= checkprm0 And checkprm0 <= 33 Then
            Main_Form.PRM0_Text.Text = SelectForm.Text
            Exit Sub
        End If
        MsgBox("Confirm the actuator type.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "actuator type")


        Exit Sub
runs:
        MsgBox("だめ", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "おかしい")
        TYPE_SET.Tag = "nuke"

    End Sub
    Private Sub SelectForm_SelectController_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is always cancelled; if the main form is visible the "nuke" tags are set,
        ' otherwise the serial port is closed and End terminates the whole application.
        e.Cancel = True
        Application.DoEvents()
        If Main_Form.Visible = True Then
            Main_Form.Tag = "nuke"
            TYPE_SET.Tag = "nuke"
        Else
            If COM設定.SerialPort1.IsOpen Then COM設定.SerialPort1.Close()
            End
        End If

    End Sub

    Private Sub HandRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HandRadioButton.CheckedChanged
        KisyuRadioButton_CheckedChanged()
    End Sub

    Private Sub RotaryRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotaryRadioButton.CheckedChanged
        KisyuRadioButton_CheckedChanged()
    End Sub

    Private Sub SliderRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SliderRadioButton.CheckedChanged
        KisyuRadioButton_CheckedChanged()
    End Sub
    ''' <summary>
    ''' Rebuilds the model list for the checked radio button, highlights that button and preselects
    ''' a default model; each prefix lies in a range TYPE_SET accepts. If no button is checked the
    ''' list stays empty.
    ''' </summary>
    Public Sub KisyuRadioButton_CheckedChanged()
        SelectForm.Items.Clear()
        If HandRadioButton.Checked Then
            HandRadioButton.BackColor = Color.GreenYellow
            RotaryRadioButton.BackColor = Color.WhiteSmoke
            SliderRadioButton.BackColor = Color.WhiteSmoke


            SelectForm.Text = "84:EWHA12A"

            SelectForm.Items.Add("84:EWHA12A")
            SelectForm.Items.Add("85:EWHA24A")
            SelectForm.Items.Add("86:EWHA36A")

            SelectForm.Items.Add("87:EWHA6H")
            SelectForm.Items.Add("88:EWHA12H")
            SelectForm.Items.Add("89:EWHA24H")
            SelectForm.Items.Add("90:EWHA36H")

        ElseIf RotaryRadioButton.Checked Then
            HandRadioButton.BackColor = Color.WhiteSmoke
            RotaryRadioButton.BackColor = Color.GreenYellow
            SliderRadioButton.BackColor = Color.WhiteSmoke

            ' The rotary default is a middle model, not the first item in the list.
            SelectForm.Text = "64:EWHRT20A/-B"

            SelectForm.Items.Add("50:EWHRT1A")
            SelectForm.Items.Add("61:EWHRT3A/-B")
            SelectForm.Items.Add("62:EWHRT5A/-B")
            SelectForm.Items.Add("63:EWHRT10A/-B")
            SelectForm.Items.Add("64:EWHRT20A/-B")
            SelectForm.Items.Add("65:EWHRT40A/-B")
            SelectForm.Items.Add("66:EWHRT60A/-B")
        ElseIf SliderRadioButton.Checked Then
            HandRadioButton.BackColor = Color.WhiteSmoke
            RotaryRadioButton.BackColor = Color.WhiteSmoke
            SliderRadioButton.BackColor = Color.GreenYellow

            SelectForm.Text = "30:EWM5S*A-20"

            SelectForm.Items.Add("30:EWM5S*A-20")
            SelectForm.Items.Add("31:EWM5S*A-40")
            SelectForm.Items.Add("32:EWM5H*A-20")
            SelectForm.Items.Add("33:EWM5H*A-40")
        End If
    End Sub
End Class
