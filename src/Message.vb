''' <summary>
''' Turns controller command codes into operator dialogs, and relabels the main, teaching and
''' size-detection forms to match the selected actuator family. A command exchange runs in order:
''' tuusin_kakunin asks a Yes/No question before sending, then tuusin_Data_jusin reports success or
''' tuusin_NG_Data_sousin reports a refusal using the operand the controller returned.
''' Parameter_No_Change, TeachingLabel_PositionChangeMessage and I_O_LabelChange all branch on the
''' Rotary_ActNo, Slider_ActNo and Hand_ActNo ranges of データ.INIT_PRM_Menu or a code passed in, so
''' they only show the right wording once that code is set. The tuusin_error flag is cleared here
''' after its message, and ERR_MSG is shared with Message_Form.
''' </summary>
Module メッセージ

    Public Sub tuusin_Data_jusin(ByVal Command_data As Integer)


        ' Stays True; its only use is as the value tuusin_error is compared with in the error
        ' branch.
        Dim return_scn_flg As Boolean = True
        ' scn_num1 and scn_num2 are read before the Select even though only the DIRECT_TEACH and
        ' TEACH1 prompts use them, so every command depends on the teaching form's current text.
        Dim scn_num1 As String
        Dim scn_num2 As Integer
        ' Holds 1 or 0 to record whether the family code fell into a range; it is reused for both
        ' range tests in the TEACH1 branch.
        Dim nani As Integer

        ' Empty text counts as item 0. Any other text must be a non-negative whole number that
        ' fits UInt32, or Convert.ToUInt32 throws before any message appears, whichever command
        ' arrived.
        If (TeachingForm.NO_SELECT.Text = "") Then
            scn_num2 = 0
        Else
            scn_num2 = System.Convert.ToUInt32(TeachingForm.NO_SELECT.Text)
        End If

        ' Prefix placed in front of the item number in the teach prompts. If P_Z_SELECT shows "A"
        ' and NO_SELECT shows "3", the prompt begins "Set the A3 value.".
        scn_num1 = TeachingForm.P_Z_SELECT.Text

        ' Success messages are shown only when no communication error is flagged; otherwise only
        ' the single error message below is shown.
        If tuusin_error = False Then

            Select Case Command_data

                Case AllCommand.ORG       'return to origin complete

                    ' Command codes that match no case, such as TYPE_LIMIT_CHANGE, produce no
                    ' dialog at all.
                    MsgBox("Completed.", , "communication")

                Case AllCommand.MOVP       'point shift complete

                    MsgBox("The point shift has finished.", , "communication")

                Case AllCommand.SERVO          'servo status change complete

                    MsgBox("The servo status has changed.", , "communication")

                Case AllCommand.SERVO_OFF       'servo off complete

                    MsgBox("The servo has been turned off.", , "communication")

                Case AllCommand.BRK       'brake status change complete

                    MsgBox("The brake status has changed.", , "communication")

                Case AllCommand.VER       'version confirmation

                    ' Puts the running application's ProductVersion next to データ.Ver_Controller, so
                    ' the controller reply must have filled that string before this message is
                    ' shown.
                    MsgBox("Support software version : Ver." + System.Windows.Forms.Application.ProductVersion.ToString + vbCrLf + _
                           "Controller version            : Ver." + データ.Ver_Controller, , "communication")

                Case AllCommand.READ_ERR, AllCommand.READ_PNT, AllCommand.READ_PRM, AllCommand.READ_ZON  'Data receive complete ( error history receive complete，point receive complete，
                    'parameter receive complete，zone receive complete)

                    MsgBox("Reception complete.", , "communication")

                Case AllCommand.WRITE_PNT, AllCommand.WRITE_PRM, AllCommand.WRITE_ZON, AllCommand.WRITE_PRM_OriginShift 'Data transmission complete( point data transfer complete，
                    '           parameter data transfer complete， zone data transfer complete）

                    MsgBox("Sending complete.", , "communication")

                ' INIT_PRM_NoQuestion is reported here as well, although tuusin_kakunin has no
                ' question of its own for that code.
                Case AllCommand.INIT_ERR, AllCommand.INIT_ORG, AllCommand.INIT_PNT, AllCommand.INIT_PRM_ShortCut, AllCommand.INIT_PRM_Menu, AllCommand.INIT_PRM_NoQuestion, AllCommand.INIT_ZON 'Data initialization complete(error history initialization complete，
                    '    origin data initialization complete，point data initialization complete，
                    '    parameter data initialization complete，zone data initialization complete）

                    MsgBox("Initialization complete.", , "communication")

                ' Used as the first step of size detection when no origin return comes first.
                ' MsgBox blocks, so the OK click is the point where the operator confirms the
                ' setup is done.
                Case AllCommand.WRITE_PRM_SIZE_DETECT_NO_ORG      'Detection operation complete

                    MsgBox("Do a size detection." & vbCrLf & _
                              "When the setup is complete, click the [OK] button.", , "size detection")

                ' The same set-up prompt, for the case where an origin return has just finished.
                Case AllCommand.WRITE_PRM_SIZE_DETECT_AFTER_ORG     'Origin return operation complete

                    MsgBox("Return to origin complete. Next, do a size detection. " & vbCrLf & _
                            "When the setup is complete, click the [OK] button.", , "size detection")

                ' GMAX and GMIN share one message, so the dialog does not say which limit was
                ' measured.
                Case AllCommand.GMAX, AllCommand.GMIN 'Detection operation setup complete

                    MsgBox("Size was detected.。", , "size detection")

                Case AllCommand.WRITE_PRM_SIZE_DETECT_DATA_SEND     'size sending complete
                    MsgBox("Size was sent.", , "size")

                Case AllCommand.WRITE_PRM_SIZE_DETECT_POSSIBLE     'size sensing enabled
                    MsgBox("Size detection has been set to enabled.", , "size detection")

                Case AllCommand.WRITE_PRM_SIZE_DETECT_INPOSSIBLE     'size sensing disabled
                    MsgBox("Size detection has been set to disabled.", , "size detection")

                ' Covers only a successful match; a failed match arrives at tuusin_NG_Data_sousin
                ' with the number of the failing item.
                Case AllCommand.VERIFICATION       'match complete

                    MsgBox("Match is OK.", , "Match")

                Case AllCommand.DIRECT_TEACH     'direct teaching shift data setup complete
                    ' Teach_Sentaku decides whether the prompt names the item being taught (prefix
                    ' plus number) or stays generic; the instructions that follow are the same in
                    ' both forms.
                    If データ.Teach_Sentaku = True Then
                        MsgBox("Set the " + scn_num1 + CStr(scn_num2) + " value." + vbCrLf + _
                               "Turn off excitation for the motor." + vbCrLf + _
                               "Do manual input to shift to the position you want to set." + vbCrLf + _
                               "When you have determined the value, press the [Set] button." + vbCrLf + _
                               "To cancel, press the [Cancel] button.", , "direct teaching")
                    Else
                        MsgBox("Turn off excitation for the motor." + vbCrLf + _
                               "Do manual input to shift to the position you want to set." + vbCrLf + _
                               "When you have determined the value, press the [Set] button." + vbCrLf + _
                               "To cancel, press the [Cancel] button.", , "direct teaching")
                    End If

                Case AllCommand.TEACH1     'tracing data setup complete
                    If データ.Teach_Sentaku = True Then

                        ' Picks the button wording. Hand and slider ranges get the open/close
                        ' (+/-) text and the rotary range gets CW/CCW; every other code falls back
                        ' to the open/close text, so only rotary codes ever see CW/CCW. For
                        ' example, a code between Rotary_ActNo.EWHRT1 and EWHRT60 misses both
                        ' ranges here, sets Nani to 1 in the second Select, and gets the CW/CCW
                        ' prompt.
                        Select Case データ.INIT_PRM_Menu

                            Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H  'for slider
                                Nani = 1

                            Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40  'for slider
                                Nani = 1
                            Case Else
                                Nani = 0

                        End Select

                        ' Nani is an Integer used as a condition, so any non-zero value counts as
                        ' true.
                        If Nani Then
                            MsgBox("Set the " + scn_num1 + CStr(scn_num2) + " value." + vbCrLf + _
                           "Use the open and close buttons (+ and - buttons) to do teaching. " + vbCrLf + _
                           "When you have determined the value, press the [Set] button." + vbCrLf + _
                           "To cancel, press the [Cancel] button.", , "teaching shift")

                        Else

                            ' Reached only for codes outside the hand and slider ranges, so the
                            ' rotary test is always the second check.
                            Select Case データ.INIT_PRM_Menu

                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                                    Nani = 1

                                Case Else
                                    Nani = 0
                            End Select


                            ' The Else prompt repeats the open/close wording of the hand and
                            ' slider case, so codes outside every range are treated like a
                            ' gripping actuator.
                            If Nani Then
                                MsgBox("Set the " + scn_num1 + CStr(scn_num2) + " value." + vbCrLf + _
                             "Use the CW and CCW buttons to do teaching. " + vbCrLf + _
                             "When you have determined the value, press the [Set] button." + vbCrLf + _
                             "To cancel, press the [Cancel] button.", , "teaching shift")

                            Else
                                MsgBox("Set the " + scn_num1 + CStr(scn_num2) + " value." + vbCrLf + _
                             "Use the open and close buttons (+ and - buttons) to do teaching. " + vbCrLf + _
                             "When you have determined the value, press the [Set] button." + vbCrLf + _
                             "To cancel, press the [Cancel] button.", , "teaching shift")
                            End If
                        End If
                    Else
                        ' The same two-step range selection as above, for prompts without an item
                        ' name. When a family is added, both copies need the same change or the
                        ' two prompt forms will disagree.
                        Select Case データ.INIT_PRM_Menu

                            Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H  'for slider
                                Nani = 1

                            Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40  'for slider
                                Nani = 1
                            Case Else
                                Nani = 0

                        End Select

                        ' Hand and slider codes get the open/close (+/-) wording here as well.
                        If Nani Then
                            MsgBox("Use the open and close buttons (+ and - buttons) to do teaching. " + vbCrLf + _
                           "When you have determined the value, press the [Set] button." + vbCrLf + _
                           "To cancel, press the [Cancel] button.", , "teaching shift")

                        Else

                            Select Case データ.INIT_PRM_Menu

                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                                    Nani = 1

                                Case Else
                                    Nani = 0
                            End Select


                            ' Only the rotary range reaches the CW/CCW wording; everything else
                            ' uses open/close.
                            If Nani Then
                                MsgBox("Use the CW and CCW buttons to do teaching." + vbCrLf + _
                             "When you have determined the value, press the [Set] button." + vbCrLf + _
                             "To cancel, press the [Cancel] button.", , "teaching shift")

                            Else
                                MsgBox("Use the open and close buttons (+ and - buttons) to do teaching. " + vbCrLf + _
                           "When you have determined the value, press the [Set] button." + vbCrLf + _
                           "To cancel, press the [Cancel] button.", , "teaching shift")
                            End If
                        End If

                    End If

                ' These commands share the generic "Completed." text that ORG also uses, so the
                ' dialog alone does not show which of them finished.
                Case AllCommand.ACTIVE_CHANGE, AllCommand.COUNTER_CLEAR, AllCommand.ALARM_CLEAR, AllCommand.PRS, AllCommand.QPRS, AllCommand.QBRK, AllCommand.AFTER_TEACH_ORG, AllCommand.AFTER_TEACH_OriginShift, AllCommand.INPUT_NUMBER_AFTER_SET_OriginShift 'error history clear complete，
                    '   alarm clear complete，operation mode change complete， operation mode change complete，，
                    '    product number change complete，brake status change complete，servo status change complete

                    MsgBox("Completed.", , "communication")
            End Select
        Else
            ' This branch only runs when tuusin_error is not False, and return_scn_flg is True, so
            ' the error message appears once. Resetting the flag lets the next reply show its
            ' success message.
            If tuusin_error = return_scn_flg Then
                MsgBox("An error was generated.", , "error")
                tuusin_error = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Asks the operator to confirm Command_data before it is sent. It returns 0 for Yes and 1 for
    ''' No. Each case sets the question and the dialog title; an unlisted code still shows a dialog,
    ''' with "????" as both text and title.
    ''' </summary>
    Public Function tuusin_kakunin(ByVal Command_data As Integer) As Integer

        Dim Kakunin_msg As String
        Dim button As Integer
        Dim buttontype As String

        Select Case Command_data

            ' Several codes share a title, for example SERVO and SERVO_OFF both use "servo", and
            ' the size-detection codes all use "size detection". Only the question text tells them
            ' apart.
            Case AllCommand.ORG      'return origin
                Kakunin_msg = "Do you want to return to origin?"
                buttontype = "return to origin"


            Case AllCommand.MOVP      'point shift
                Kakunin_msg = "Do you want to start?"
                buttontype = "point shift"

            Case AllCommand.SERVO      'begin servo
                Kakunin_msg = "Do you want to change the servo status?"
                buttontype = "servo"

            Case AllCommand.SERVO_OFF      'finish servo
                Kakunin_msg = "Do you want to turned off the servo?"
                buttontype = "servo"

            Case AllCommand.ALARM_CLEAR      'Alarm clear
                Kakunin_msg = "Do you want to clear the alarm?"
                buttontype = "clear the alarm"

            Case AllCommand.COUNTER_CLEAR      'counter clear
                Kakunin_msg = "Do you want to clear the counter?"
                buttontype = "clear the counter"

            Case AllCommand.BRK      'Brake status 
                Kakunin_msg = "Do you want to change the brake status?"
                buttontype = "brake status"

            Case AllCommand.PRS      'Mode change
                Kakunin_msg = "Do you want to change the operation mode?"
                buttontype = "operation mode"

            Case AllCommand.VER      'Version confirmation
                Kakunin_msg = "Do you want to get version information?"
                buttontype = "version information"

            Case AllCommand.READ_ERR      'alarm history receive
                Kakunin_msg = "Do you want to get error history?"
                buttontype = "error history"

            Case AllCommand.READ_ZON      'zone receive
                Kakunin_msg = "Do you want to get zone data?"
                buttontype = "get zone data"

            Case AllCommand.WRITE_ZON      'zone transfer
                Kakunin_msg = "Do you want to send zone data?"
                buttontype = "send zone data"

            Case AllCommand.INIT_ERR      'alarm history initialize
                Kakunin_msg = "Do you want to initialize error history?"
                buttontype = "initialize error history"

            Case AllCommand.INIT_ZON      'zone initialize
                Kakunin_msg = "Do you want to initialize zone data?"
                buttontype = "initialize zone date"

            Case AllCommand.INIT_ORG      'origin Initialize
                Kakunin_msg = "Do you want to initialize origin?"
                buttontype = "initialize origin"

            Case AllCommand.READ_PNT   ' point receive
                Kakunin_msg = "Do you want to receive point data?"
                buttontype = "receive point data"

            Case AllCommand.READ_PRM      'parameter receive
                Kakunin_msg = "Do you want to receive parameter data?"
                buttontype = "receive parameter data"

            Case AllCommand.VERIFICATION      'match
                Kakunin_msg = "Do you want to confirm the match?"
                buttontype = "match"

            ' TYPE_LIMIT_CHANGE can be confirmed here, but tuusin_Data_jusin has no completion
            ' message for it.
            Case AllCommand.TYPE_LIMIT_CHANGE      'switch NS slider model
                Kakunin_msg = "Do you want to switch the controller to the NS slider?"
                buttontype = "switch NS slider model"

            Case AllCommand.WRITE_PNT      'point transfer
                Kakunin_msg = "Do you want to send point data?"
                buttontype = "send point data"

            Case AllCommand.WRITE_PRM     'parameter transfer
                Kakunin_msg = "Do you want to send parameter data?"
                buttontype = "send parameter data"

            Case AllCommand.INIT_PNT     'point initialize
                Kakunin_msg = "Do you want to initialize point data?"
                buttontype = "initialize point data"

            ' INIT_PRM_NoQuestion is not among these codes, so passing it here would bring up the
            ' "????" dialog.
            Case AllCommand.INIT_PRM_ShortCut, AllCommand.INIT_PRM_Menu     'parameter initialize
                Kakunin_msg = "Do you want to initialize parameter data?"
                buttontype = "initialize parameter data"

            Case AllCommand.GMAX, AllCommand.GMIN      'detection operation
                Kakunin_msg = "Do you want to do a detection operation?"
                buttontype = "size detection"

            Case AllCommand.WRITE_PRM_SIZE_DETECT_POSSIBLE      'size sensing enabling
                Kakunin_msg = "Do you want to enable size detection?"
                buttontype = "size detection"

            Case AllCommand.WRITE_PRM_SIZE_DETECT_INPOSSIBLE      ' size sensing disabling
                Kakunin_msg = "Do you want to disable size detection?"
                buttontype = "size detection"

            Case AllCommand.WRITE_PRM_SIZE_DETECT_DATA_SEND      ' size sending
                Kakunin_msg = "Do you want to send the size?"
                buttontype = "size"

            ' DIRECT_TEACH and TEACH1 ask about the origin return that comes first, not about
            ' teaching; the teaching instructions come later from tuusin_Data_jusin.
            Case AllCommand.DIRECT_TEACH     'direct teaching
                Kakunin_msg = "Do direct teaching." + vbCrLf + _
                              "First, execute return to origin." + vbCrLf + _
                              "If you are ready to start return to origin, press [Yes]."
                buttontype = "direct teaching"
            Case AllCommand.TEACH1     'teaching playback
                Kakunin_msg = "Do a teaching playback." + vbCrLf + _
                              "First, execute return to origin." + vbCrLf + _
                              "If you are ready to start return to origin, press [Yes]."
                buttontype = "teaching playback"

            ' Fallback for any code not listed above, so the dialog is always shown whatever the
            ' input.
            Case Else
                Kakunin_msg = "????"
                buttontype = "????"


        End Select

        ' MsgBoxStyle.YesNo offers only the two answers handled by the Select below, which maps
        ' Yes to 0 and No to 1.
        button = MsgBox(Kakunin_msg, MsgBoxStyle.YesNo, buttontype)

        Select Case button

            Case MsgBoxResult.Yes
                tuusin_kakunin = 0

            Case MsgBoxResult.No
                tuusin_kakunin = 1

        End Select

    End Function

    ''' <summary>
    ''' Brings the model combo box PRM0_Text and the movement labels of Main_Form into line with
    ''' データ.INIT_PRM_Menu. The list is rebuilt only when the family of its current entries differs
    ''' from the selected family. Then the exact model entry is selected, its TextChanged handler is
    ''' run, and the name, unit and inertia labels switch between angle and distance wording.
    ''' </summary>
    Public Sub Parameter_No_Change()


        ' The first two characters of the list's first entry give the code of the family the list
        ' holds now; "84:EWHA12A" yields "84". The list must have at least one entry at this
        ' point, or Items(0) throws.
        BEFORE_INIT_PRM_Menu = Mid(Main_Form.PRM0_Text.Items(0), 1, 2)  ' Change parameters

        データ.PRM0TextChanged = False

        データ.ReceiveStrokeData = 0

        ' Each family case keeps the list when the old prefix lies in the same range and clears it
        ' otherwise. If the list holds the slider entries, the prefix is "30"; selecting a hand
        ' code keeps the list only if 30 lies in the Hand_ActNo range, otherwise the list is
        ' emptied and PRM0TextChanged becomes True. A code outside all three ranges clears
        ' nothing.
        Select Case データ.INIT_PRM_Menu

            Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H  'for slider
                ' The two-character string is compared with the enum bounds as a number. Every
                ' entry added below must therefore start with a code inside its own family's
                ' range, or the list would be cleared and rebuilt on every call.
                Select Case データ.BEFORE_INIT_PRM_Menu  ' Change parameters
                    Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                    Case Else
                        ' Clear keeps the text. Removing the items one by one would, under Mono,
                        ' move the selection and with it the text, raising TextChanged.
                        Main_Form.PRM0_Text.Items.Clear()
                        データ.PRM0TextChanged = True
                End Select

            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                Select Case データ.BEFORE_INIT_PRM_Menu
                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                    Case Else
                        ' Same clear rule for the rotary family; the Clear and the flag must stay
                        ' together, because the refill depends on the flag alone.
                        Main_Form.PRM0_Text.Items.Clear()
                        データ.PRM0TextChanged = True
                End Select

            Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40  'for slider
                Select Case データ.BEFORE_INIT_PRM_Menu  ' Change parameters
                    Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                    Case Else
                        Main_Form.PRM0_Text.Items.Clear()
                        データ.PRM0TextChanged = True
                End Select

        End Select

        ' The refill runs only after a clear, so switching within a family never adds duplicate
        ' entries.
        If データ.PRM0TextChanged Then
            Select Case データ.INIT_PRM_Menu

                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H  'for slider
                    ' Each entry is "code:model". The digits before the colon become the prefix
                    ' read at the top of this method on the next call.
                    Main_Form.PRM0_Text.Items.Add("84:EWHA12A")
                    Main_Form.PRM0_Text.Items.Add("85:EWHA24A")
                    Main_Form.PRM0_Text.Items.Add("86:EWHA36A")
                    Main_Form.PRM0_Text.Items.Add("87:EWHA6H")
                    Main_Form.PRM0_Text.Items.Add("88:EWHA12H")
                    Main_Form.PRM0_Text.Items.Add("89:EWHA24H")
                    Main_Form.PRM0_Text.Items.Add("90:EWHA36H")

                ' The first rotary entry has a different leading digit from the rest, so it
                ' decides the prefix for this family.
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                    Main_Form.PRM0_Text.Items.Add("50:EWHRT1A")
                    Main_Form.PRM0_Text.Items.Add("61:EWHRT3A/-B")
                    Main_Form.PRM0_Text.Items.Add("62:EWHRT5A/-B")
                    Main_Form.PRM0_Text.Items.Add("63:EWHRT10A/-B")
                    Main_Form.PRM0_Text.Items.Add("64:EWHRT20A/-B")
                    Main_Form.PRM0_Text.Items.Add("65:EWHRT40A/-B")
                    Main_Form.PRM0_Text.Items.Add("66:EWHRT60A/-B")

                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40  'for slider
                    Main_Form.PRM0_Text.Items.Add("30:EWM5S*A-20")
                    Main_Form.PRM0_Text.Items.Add("31:EWM5S*A-40")
                    Main_Form.PRM0_Text.Items.Add("32:EWM5H*A-20")
                    Main_Form.PRM0_Text.Items.Add("33:EWM5H*A-40")
            End Select
        End If

        ' Selects the entry for the exact model and sets SetA_Inertia10UnitLabel. Rotary models
        ' get "-6" or "-3" depending on the model, and every non-rotary code gets an empty string.
        ' Any code not listed, including codes outside all ranges, selects the first hand entry.
        Select Case データ.INIT_PRM_Menu
            Case Slider_ActNo.EWM5SA20         'EWMS20
                Main_Form.PRM0_Text.Text = "30:EWM5S*A-20"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Slider_ActNo.EWM5SA40
                Main_Form.PRM0_Text.Text = "31:EWM5S*A-40"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Slider_ActNo.EWM5HA20
                Main_Form.PRM0_Text.Text = "32:EWM5H*A-20"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Slider_ActNo.EWM5HA40
                Main_Form.PRM0_Text.Text = "33:EWM5H*A-40"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Rotary_ActNo.EWHRT1
                Main_Form.PRM0_Text.Text = "50:EWHRT1A"
                Main_Form.SetA_Inertia10UnitLabel.Text = "-6"
            Case Rotary_ActNo.EWHRT3
                Main_Form.PRM0_Text.Text = "61:EWHRT3A/-B"
                Main_Form.SetA_Inertia10UnitLabel.Text = "-6"
            Case Rotary_ActNo.EWHRT5
                Main_Form.PRM0_Text.Text = "62:EWHRT5A/-B"
                Main_Form.SetA_Inertia10UnitLabel.Text = "-6"
            Case Rotary_ActNo.EWHRT10
                Main_Form.PRM0_Text.Text = "63:EWHRT10A/-B"
                Main_Form.SetA_Inertia10UnitLabel.Text = "-6"
            Case Rotary_ActNo.EWHRT20
                Main_Form.PRM0_Text.Text = "64:EWHRT20A/-B"
                Main_Form.SetA_Inertia10UnitLabel.Text = "-6"
            Case Rotary_ActNo.EWHRT40
                Main_Form.PRM0_Text.Text = "65:EWHRT40A/-B"
                ' The two largest rotary models use "-3" instead of the "-6" used by the smaller
                ' ones.
                Main_Form.SetA_Inertia10UnitLabel.Text = "-3"
            Case Rotary_ActNo.EWHRT60
                Main_Form.PRM0_Text.Text = "66:EWHRT60A/-B"
                Main_Form.SetA_Inertia10UnitLabel.Text = "-3"
            Case Hand_ActNo.EWHA12A
                Main_Form.PRM0_Text.Text = "84:EWHA12A"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Hand_ActNo.EWHA24A
                Main_Form.PRM0_Text.Text = "85:EWHA24A"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Hand_ActNo.EWHA36A
                Main_Form.PRM0_Text.Text = "86:EWHA36A"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Hand_ActNo.EWHA6H
                Main_Form.PRM0_Text.Text = "87:EWHA6H"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Hand_ActNo.EWHA12H
                Main_Form.PRM0_Text.Text = "88:EWHA12H"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Hand_ActNo.EWHA24H
                Main_Form.PRM0_Text.Text = "89:EWHA24H"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Hand_ActNo.EWHA36H
                Main_Form.PRM0_Text.Text = "90:EWHA36H"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
            Case Else
                ' For a code outside every range no list was rebuilt, so this default text may
                ' name an entry the list does not contain.
                Main_Form.PRM0_Text.Text = "84:EWHA12A"
                Main_Form.SetA_Inertia10UnitLabel.Text = ""
        End Select
        ' Mono's combo box keeps its old text inside after it was given a text not in its list, and
        ' raises no TextChanged when that old text comes back, so the handler is run here. Where
        ' the event came, the handler has seen this text already and returns at once.
        Main_Form.PRM0_Text_TextChanged(Main_Form.PRM0_Text, EventArgs.Empty)

        ' Rotary codes switch the movement fields to angle wording and show the inertia input,
        ' with its exponent and superscript labels brought to the front. Hand codes and all others
        ' hide the inertia widgets and send them to the back. The two linear cases differ only in
        ' the SetU_ labels (gripping for hand, pushing for the rest), and the rotary case leaves
        ' the SetU_ labels unchanged.
        Select Case データ.INIT_PRM_Menu
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                Main_Form.SetA_KyoriNameLabel.Text = "moving angle"
                Main_Form.SetA_SpeedNameLabel.Text = "angular velocity"
                Main_Form.SetA_AccerationNameLabel.Text = "angular acceleration"
                Main_Form.SetA_InertiaNameLabel.Text = "load inertia"
                Main_Form.SetA_KyoriUnitLabel.Text = "degrees"
                Main_Form.SetA_SpeedUnitLabel.Text = "%"
                Main_Form.SetA_AccerationUnitLabel.Text = "%"
                ' The unit text leaves a gap after "10"; SetA_Inertia10UnitLabel (set above) and
                ' SetA_InertiamUnitLabel with "2" are brought to the front over it, so all three
                ' must stay visible together.
                Main_Form.SetA_InertiaUnitLabel.Text = "10    kg*m"
                Main_Form.SetA_InertiamUnitLabel.Text = "2"
                Main_Form.SetA_InertiaNameLabel.Visible = True
                Main_Form.SetA_InertiaUnitLabel.Visible = True
                Main_Form.SetA_InertiaTextBox.Visible = True
                Main_Form.SetA_Inertia10UnitLabel.Visible = True
                Main_Form.SetA_InertiamUnitLabel.Visible = True
                Main_Form.SetA_Inertia10UnitLabel.BringToFront()
                Main_Form.SetA_InertiamUnitLabel.BringToFront()
            Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H  'for slider
                Main_Form.SetA_KyoriNameLabel.Text = "moving distance"
                Main_Form.SetA_SpeedNameLabel.Text = "moving speed"
                Main_Form.SetA_AccerationNameLabel.Text = "acceleration"
                Main_Form.SetA_InertiaNameLabel.Text = ""
                Main_Form.SetA_KyoriUnitLabel.Text = "mm"
                Main_Form.SetA_SpeedUnitLabel.Text = "mm/s"
                Main_Form.SetA_AccerationUnitLabel.Text = "%"
                Main_Form.SetA_InertiaUnitLabel.Text = ""
                Main_Form.SetA_InertiamUnitLabel.Text = ""
                Main_Form.SetA_InertiaNameLabel.Visible = False
                Main_Form.SetA_InertiaUnitLabel.Visible = False
                Main_Form.SetA_InertiaTextBox.Visible = False
                Main_Form.SetA_Inertia10UnitLabel.Visible = False
                Main_Form.SetA_InertiamUnitLabel.Visible = False
                ' Sending the unit labels to the back keeps the hidden labels from covering
                ' neighbouring controls if they are shown again later.
                Main_Form.SetA_InertiaUnitLabel.SendToBack()
                Main_Form.SetA_InertiamUnitLabel.SendToBack()
                ' Only the hand family uses gripping wording for these labels; the Case Else
                ' branch below uses pushing wording.
                Main_Form.SetU_HajiNameLabel.Text = "gripping movement distance"
                Main_Form.SetU_HajiSpeedNameLabel.Text = "gripping movement speed"

            Case Else
                Main_Form.SetA_KyoriNameLabel.Text = "moving distance"
                Main_Form.SetA_SpeedNameLabel.Text = "moving speed"
                Main_Form.SetA_AccerationNameLabel.Text = "acceleration"
                Main_Form.SetA_InertiaNameLabel.Text = ""
                Main_Form.SetA_KyoriUnitLabel.Text = "mm"
                Main_Form.SetA_SpeedUnitLabel.Text = "mm/s"
                Main_Form.SetA_AccerationUnitLabel.Text = "%"
                Main_Form.SetA_InertiaUnitLabel.Text = ""
                Main_Form.SetA_InertiamUnitLabel.Text = ""
                Main_Form.SetA_InertiaNameLabel.Visible = False
                Main_Form.SetA_InertiaUnitLabel.Visible = False
                Main_Form.SetA_InertiaTextBox.Visible = False
                Main_Form.SetA_Inertia10UnitLabel.Visible = False
                Main_Form.SetA_InertiamUnitLabel.Visible = False
                Main_Form.SetA_InertiaUnitLabel.SendToBack()
                Main_Form.SetA_InertiamUnitLabel.SendToBack()
                Main_Form.SetU_HajiNameLabel.Text = "pushing movement distance"
                Main_Form.SetU_HajiSpeedNameLabel.Text = "pushing movement speed"


        End Select


    End Sub

    ''' <summary>
    ''' Reports a refused or failed command, using operand_data as the item number. Whatever the
    ''' command, it then re-enables the two teaching input buttons and calls Main_Form.last_syori.
    ''' </summary>
    Public Sub tuusin_NG_Data_sousin(ByVal Command_data As Integer, ByVal operand_data As Integer)

        Select Case Command_data

            Case AllCommand.WRITE_PNT     'Point transfer start error

                ' operand_data is shown unchanged for the three transfer commands, while the match
                ' case below decodes it into a data set and number.
                MsgBox("There is an error in the No." & operand_data & " point data. " & "Check the data that is being transferred.", , "Communication")

            Case AllCommand.WRITE_PRM 'Parameter transfer start error

                MsgBox("There is an error in the No." & operand_data & " parameter data. " & "Check the data that is being transferred.", , "Communication")

            Case AllCommand.WRITE_ZON 'Zone data transfer start error

                MsgBox("There is an error in the No." & operand_data & " zone data. " & "Check the data that is being transferred.", , "Communication")

            Case AllCommand.VERIFICATION 'match error

                ' The hundreds digit of operand_data selects the data set: below 100 is a point
                ' number as is, 100 to 199 is a parameter number after subtracting 100, and 200 or
                ' more is a zone number after subtracting 200. For example, 137 reports parameter
                ' No.37 and 205 reports zone No.5; a negative value falls into the point branch.
                If (operand_data < 100) Then

                    MsgBox("Match is NG." & vbCrLf & _
                        "Point data No." & operand_data & " is incorrect.", , "Match")

                ElseIf (operand_data < 200) Then

                    MsgBox("Match is NG." & vbCrLf & _
                        "Parameter data No." & (operand_data - 100) & " is incorrect.", , "Match")
                Else

                    MsgBox("Match is NG." & vbCrLf & _
                              "Zone data No." & (operand_data - 200) & " is incorrect.", , "Match")


                End If


            Case AllCommand.GMAX, AllCommand.GMIN, AllCommand.DIRECT_TEACH, AllCommand.TEACH1 '  Detection operation, direct teaching or teaching playback stop error or input stop

                MsgBox("An error has occurred or a stop has been input.", , "Communication")

            Case Else

                ' Any code without its own case, including ORG or SERVO, gets this generic
                ' data-error text.
                MsgBox("There is a data error.", , "Communication")

        End Select

        ' This runs after every case, so the teaching buttons are re-enabled even for error codes
        ' that did not come from teaching.
        TeachingForm.Direct_Input.Enabled = True
        TeachingForm.Teach_Input.Enabled = True
        Main_Form.last_syori()

    End Sub

    ''' <summary>
    ''' Relabels the teaching, main and size-detection forms for the family code int_data. Rotary
    ''' gets CW/CCW and degree position labels, slider gets +/- and pushing wording, and every other
    ''' code gets open/close and gripping wording. The rotary case does not touch SizeDetectForm, so
    ''' that form keeps whatever text the last slider or hand call gave it.
    ''' </summary>
    Public Sub TeachingLabel_PositionChangeMessage(ByVal int_data As Integer)
        Select Case int_data
            Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                ' In every case Hei gets the first direction of the pair (CCW, -, Close) and Kai
                ' the second (CW, +, Open), so code that reads these buttons can rely on that
                ' fixed order.
                TeachingForm.Hei.Text = "CCW"
                TeachingForm.Kai.Text = "CW"
                TeachingForm.Teach_Label2.Text = "After confirming the return to origin operation," + vbCrLf + _
                "use the [CW] and [CCW] buttons to decide the position."

                TeachingForm.Teach_Label3.Text = "The [CW] and [CCW] buttons appear after return to origin is done."
                Main_Form.Text = "ELEWAVE Support software (Rotary)"
                ' The mm and degree labels are switched in pairs on the main and zone displays, so
                ' exactly one unit is visible in each place.
                Main_Form.position_label_mm.Visible = False
                Main_Form.position_label_deg.Visible = True
                Main_Form.ZONE_position_label_mm.Visible = False
                Main_Form.ZONE_position_label_deg.Visible = True

            Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40  'for slider
                TeachingForm.Hei.Text = "-"
                TeachingForm.Kai.Text = "+"

                TeachingForm.Teach_Label2.Text = "After confirming the return to origin operation," + vbCrLf + _
                "use the [+ side] and [- side] buttons to decide the position."

                TeachingForm.Teach_Label3.Text = "The [+ side] and [- side] buttons appear after return to origin is done."
                Main_Form.Text = "ELEWAVE Support software (NS Slider)"
                Main_Form.position_label_mm.Visible = True
                Main_Form.position_label_deg.Visible = False
                Main_Form.ZONE_position_label_mm.Visible = True
                Main_Form.ZONE_position_label_deg.Visible = False

                ' The direction list is rebuilt on each call with "+ side" first and "- side"
                ' second; the text is set to the first choice before the list is cleared.
                SizeDetectForm.SIZE_Houkou.Text = "+ side"
                SizeDetectForm.SIZE_Houkou.Items.Clear()
                SizeDetectForm.SIZE_Houkou.Items.Add("+ side")
                SizeDetectForm.SIZE_Houkou.Items.Add("- side")

                ' The slider wording says "pushing" where the hand case says "gripping"; the
                ' layout and the label slots are the same in both cases.
                SizeDetectForm.Label2.Text = "Set the sample pushing positions. Pushing the largest sample and the smallest sample "
                SizeDetectForm.Label3.Text = "and then set the values for the sample pushing positions."
                SizeDetectForm.Label4.Text = "The detection operation does a return to origin operation and then a gripping operation"
                SizeDetectForm.Label7.Text = "pushing force"
                SizeDetectForm.Label28.Text = " (size measurement)."
                SizeDetectForm.Label8.Text = "pushing speed"

                SizeDetectForm.Label11.Text = "3. If you need to fine tune the position that was set in step 2 above, "
                SizeDetectForm.Label12.Text = "manually input the changes and then press the [Send sample pushing position] button."
                SizeDetectForm.Label15.Text = "When you press the button of ""set maximum sample pushing position"" or"
                SizeDetectForm.Label16.Text = """set minimum sample pushing position"", the detection operation will begin."

                ' The signal names INPOS and HOLD here match the output labels that
                ' I_O_LabelChange sets on Main_Form.
                SizeDetectForm.Label19.Text = "By enabling the size detection function, the INPOS signal and the HOLD signal turn on" + vbCrLf + _
                    "when gripping is done in a position between the maximum sample pushing position" + vbCrLf + _
                    "and the minimum sample pushing position."

                SizeDetectForm.SIZE_Saidai.Text = "set maximum sample pushing position"
                SizeDetectForm.SIZE_Saisyou.Text = "set minimum sample pushing position"

                SizeDetectForm.SIZE_Set.Text = "send sample pushing position"
                SizeDetectForm.GroupBox1.Text = "maximum sample pushing position"
                SizeDetectForm.GroupBox3.Text = "minimum sample pushing position"

            Case Else
                ' The fallback covers the hand range and any unknown code alike, giving them
                ' gripping wording.
                TeachingForm.Hei.Text = "Close"
                TeachingForm.Kai.Text = "Open"

                TeachingForm.Teach_Label2.Text = "After confirming the return to origin operation," + vbCrLf + _
               "use the [Open side] and [Close side] buttons to decide the position."

                TeachingForm.Teach_Label3.Text = "The [Open side] and [Close side] buttons appear after return to origin is done."
                Main_Form.Text = "ELEWAVE Support software (Hand)"
                Main_Form.position_label_mm.Visible = True
                Main_Form.position_label_deg.Visible = False
                Main_Form.ZONE_position_label_mm.Visible = True
                Main_Form.ZONE_position_label_deg.Visible = False

                ' Same rebuild order as the slider case, with "Close side" as the first and
                ' default choice.
                SizeDetectForm.SIZE_Houkou.Text = "Close side"
                SizeDetectForm.SIZE_Houkou.Items.Clear()
                SizeDetectForm.SIZE_Houkou.Items.Add("Close side")
                SizeDetectForm.SIZE_Houkou.Items.Add("Open side")

                SizeDetectForm.Label2.Text = "Set the sample gripping positions. Gripping the largest sample and the smallest sample and "
                SizeDetectForm.Label3.Text = "then set the values for the sample gripping positions."
                SizeDetectForm.Label4.Text = "The detection operation does a return to origin operation and then a gripping operation."
                SizeDetectForm.Label28.Text = " (size measurement)."
                SizeDetectForm.Label7.Text = "gripping force"
                SizeDetectForm.Label8.Text = "gripping speed"

                SizeDetectForm.Label11.Text = "3. If you need to fine tune the position that was set in step 2 above, "
                SizeDetectForm.Label12.Text = "manually input the changes and then press the [Send sample gripping position] button."
                SizeDetectForm.Label15.Text = "When you press the button of ""set maximum sample gripping position"" or"
                SizeDetectForm.Label16.Text = """set minimum sample gripping position"", the detection operation will begin."

                SizeDetectForm.Label19.Text = "By enabling the size detection function, the INPOS signal and the HOLD signal turn on" + vbCrLf + _
                    "when gripping is done in a position between the maximum sample gripping position" + vbCrLf + _
                    "and the minimum sample gripping position."

                SizeDetectForm.SIZE_Saidai.Text = "set maximum sample gripping position"
                SizeDetectForm.SIZE_Saisyou.Text = "set minimum sample gripping position"

                SizeDetectForm.SIZE_Set.Text = "send sample gripping position"
                SizeDetectForm.GroupBox1.Text = "maximum sample gripping position"
                SizeDetectForm.GroupBox3.Text = "minimum sample gripping position"
        End Select
    End Sub

    ''' <summary>
    ''' Names the I/O indicators on Main_Form according to データ.PulseType and the family in
    ''' データ.INIT_PRM_Menu. When PulseType is True the inputs carry control functions (ALM, CCLR,
    ''' SRVO, STOP/PPRO) and the outputs read READY, ENABLE, INPOS, ZONE. Otherwise the inputs are
    ''' the position-select bits POS 0 to POS 5 with START and STOP. Within each mode the rotary and
    ''' other families differ in only a few labels.
    ''' </summary>
    Public Sub I_O_LabelChange()
        If (データ.PulseType = True) Then
            Select Case データ.INIT_PRM_Menu
                ' Rotary gets BRK on P2 and a plain INPOS output; the other families get PRESS on
                ' P3 and a combined INPOS/HOLD output.
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                    Main_Form.O_READY.Text = "READY"
                    Main_Form.O_BUSY.Text = "ENABLE"
                    Main_Form.O_INPOS.Text = "INPOS"
                    Main_Form.O_HOLD.Text = "ZONE"
                    Main_Form.I_P0.Text = "ALM"
                    Main_Form.I_P1.Text = "CCLR"
                    Main_Form.I_P2.Text = "BRK"
                    Main_Form.I_P3.Text = "N.C."
                    Main_Form.I_P4.Text = "N.C."
                    Main_Form.I_P5.Text = "N.C."
                    Main_Form.I_START.Text = "SRVO"
                    Main_Form.I_STOP.Text = "STOP/PPRO"
                    Main_Form.II_ORG.Text = "ORG"

                Case Else
                    Main_Form.O_READY.Text = "READY"
                    Main_Form.O_BUSY.Text = "ENABLE"
                    Main_Form.O_INPOS.Text = "INPOS/HOLD"
                    Main_Form.O_HOLD.Text = "ZONE"
                    Main_Form.I_P0.Text = "ALM"
                    Main_Form.I_P1.Text = "CCLR"
                    Main_Form.I_P2.Text = "N.C."
                    Main_Form.I_P3.Text = "PRESS"
                    Main_Form.I_P4.Text = "N.C."
                    Main_Form.I_P5.Text = "N.C."
                    Main_Form.I_START.Text = "SRVO"
                    Main_Form.I_STOP.Text = "STOP/PPRO"
                    Main_Form.II_ORG.Text = "ORG"
            End Select
        Else
            ' In this mode only O_HOLD differs: rotary shows it as N.C., other families as HOLD.
            Select Case データ.INIT_PRM_Menu
                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60  'for rotate
                    Main_Form.O_READY.Text = "READY"
                    Main_Form.O_BUSY.Text = "BUSY"
                    Main_Form.O_INPOS.Text = "INPOS"
                    Main_Form.O_HOLD.Text = "N.C."
                    Main_Form.I_P0.Text = "POS 0"
                    Main_Form.I_P1.Text = "POS 1"
                    Main_Form.I_P2.Text = "POS 2"
                    Main_Form.I_P3.Text = "POS 3"
                    Main_Form.I_P4.Text = "POS 4"
                    Main_Form.I_P5.Text = "POS 5"
                    Main_Form.I_START.Text = "START"
                    Main_Form.I_STOP.Text = "STOP"
                    Main_Form.II_ORG.Text = "ORG"
                Case Else
                    Main_Form.O_READY.Text = "READY"
                    Main_Form.O_BUSY.Text = "BUSY"
                    Main_Form.O_INPOS.Text = "INPOS"
                    Main_Form.O_HOLD.Text = "HOLD"
                    Main_Form.I_P0.Text = "POS 0"
                    Main_Form.I_P1.Text = "POS 1"
                    Main_Form.I_P2.Text = "POS 2"
                    Main_Form.I_P3.Text = "POS 3"
                    Main_Form.I_P4.Text = "POS 4"
                    Main_Form.I_P5.Text = "POS 5"
                    Main_Form.I_START.Text = "START"
                    Main_Form.I_STOP.Text = "STOP"
                    Main_Form.II_ORG.Text = "ORG"
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Each of these subs shows one fixed refusal in a "Communication" dialog and changes no state.
    ''' The text names either a controller type or an actuator type mismatch, split by
    ''' initialization, points, zone or parameters. TypetDifferentReadWritePrmMessage and
    ''' InittDifferentReadWritePrmMessage show the same actuator text.
    ''' </summary>
    Public Sub TypeDifferentInitPntMessage()
        MsgBox("Initialization cannot be done because the controller type is different.", , "Communication")
    End Sub

    Public Sub InitDifferentInitPrmMessage()
        MsgBox("Initialization cannot be done because the actuator type is different.", , "Communication")
    End Sub

    Public Sub TypeDifferentReadWritePntMessage()
        MsgBox("Points cannot be transmitted because the controller type is different.", , "Communication")
    End Sub

    Public Sub TypeDifferentReadWriteZonMessage()
        MsgBox("Zone cannot be transmitted because the controller type is different.", , "Communication")
    End Sub

    Public Sub TypetDifferentReadWritePrmMessage()
        MsgBox("Parameters cannot be transmitted because the actuator type is different.", , "Communication")
    End Sub

    Public Sub InitDifferentReadWritePntMessage()
        MsgBox("Points cannot be transmitted because the actuator type is different.", , "Communication")
    End Sub

    Public Sub InitDifferentReadWriteZonMessage()
        MsgBox("Zone cannot be transmitted because the actuator type is different.", , "Communication")
    End Sub

    Public Sub InittDifferentReadWritePrmMessage()
        MsgBox("Parameters cannot be transmitted because the actuator type is different.", , "Communication")
    End Sub


    ''' <summary>
    ''' These three ask the operator to check the data and run again after the screen, the
    ''' controller or the start screen has changed; they only show text.
    ''' </summary>
    Public Sub ChangeSupportSoftMessage()
        MsgBox("The servo software screen has changed. Check the data and then re-execute.", , "Communication")
    End Sub

    Public Sub ChangeControllerMessage()
        MsgBox("Initialize the controller. Check the data and then re-execute.", , "Communication")
    End Sub

    Public Sub StartSupportSoftMessage()
        MsgBox("Return to the initial screen. Check the data and then re-execute.", , "Communication")
    End Sub

    ''' <summary>
    ''' Fixed reminder shown after the virtual origin is changed; it does not start a return to
    ''' origin itself.
    ''' </summary>
    Public Sub TeachingReturnMessage()

        MsgBox("Always do a return to origin after changing the virtual origin." & vbCrLf & _
               "Operations may not be normal if they are done with first doing a return to origin.", , "Communication")

    End Sub

    ''' <summary>
    ''' Must be set before Message_Form is called. Nothing in this module clears it, so it keeps its
    ''' last value between calls.
    ''' </summary>
    Public ERR_MSG As String

    ''' <summary>
    ''' Shows ERR_MSG as an error, the way the grid range checks show theirs.
    ''' </summary>
    Public Sub Message_Form()
        ' MsgBoxStyle.Critical adds the error icon, and the call blocks until the operator closes
        ' the dialog.
        MsgBox(ERR_MSG, MsgBoxStyle.Critical, "error")
    End Sub

End Module
