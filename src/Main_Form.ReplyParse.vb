' Reads a controller reply for one request kind and applies it to the form. After command_jusin,
' the bytes in データ.RendData are collected up to the first zero byte, appended to the 受信データ log,
' and the method waits until Timer1 is disabled. The first line of the reply (Ver_Data) serves
' single-value requests, while list requests hand the whole text to grid fillers or split it line
' by line into the データ.Verification_Read arrays. The zone ("10") and point ("8") readings set
' flags that the parameter verification ("9") checks before comparing, so those replies must be
' handled first for zones and points to be verified. Model and type replies ("15", "16") may show
' a question form and queue a follow-up command through Button_Command, and every path past the
' outou check, including runtime errors, ends at L21, where a reply containing NG or STOP sets
' tuusin_error, is shown in NG_Box and clears outou.
Option Explicit On

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' naiyou is the request code that picks the reply handler below, as a string such as "4" or
    ''' "26"; Matikaisuu and jusinumu are only handed on to command_jusin. Results go to form
    ''' controls, to fields of データ and to PRM35_data, ORG_data and Button_Command, and failures are
    ''' reported through tuusin_error and outou rather than a return value.
    ''' </summary>
    Private Sub jusin_kaisuu_hyouji(ByVal Matikaisuu As Integer, ByVal naiyou As String, ByVal jusinumu As Boolean)
        ' Any runtime error below jumps to L21, such as Left with a negative length when a line
        ' has no CR, Int or CBool on non-numeric text, or reading past the end of RendData. The
        ' rest of the dispatch is then skipped, but the NG/STOP check still runs on whatever jusin
        ' holds at that moment.
        On Error GoTo L21
        Dim Cnt As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        ' Set by the read loop to the index of the terminating zero byte; when the first byte is
        ' already zero it stays 0.
        Dim jyusin_depth As Integer = 0

        Dim jusin As String = ""
        Dim Disp_jusin As String
        Dim Ver_Data As String = ""

        Disp_jusin = ""
        jyusin_depth = 0

        command_jusin(Matikaisuu, jusinumu)

        ' When outou is False after command_jusin, the method returns before reading RendData and
        ' also skips the NG/STOP check at L21.
        If outou = False Then
            Exit Sub
        End If

        ' Each byte becomes one character of jusin through Chr.
        Cnt = 0
        ' The loop has no index bound and ends only on a zero byte, so RendData must contain one;
        ' otherwise indexing past its end raises an error that goes to L21.
        While True
            My.Application.DoEvents()
            jusin = jusin & Chr(データ.RendData(Cnt))
            ' The whole accumulated text is compared, so this matches only a reply that is exactly
            ' CR LF NUL, at Cnt = 2, and that empty reply is discarded. Any longer reply ends at
            ' the zero-byte branch with the NUL kept as its last character, which the trimming at
            ' L21 relies on.
            If jusin = vbCrLf + vbNullChar Then
                My.Application.DoEvents()
                jusin = ""
                Exit While
            ElseIf データ.RendData(Cnt) = 0 Then
                ' Only set while still 0, so it records where the first zero byte lies: a reply of
                ' 12 characters plus NUL gives 12.
                If jyusin_depth = 0 Then jyusin_depth = Cnt
                Exit While
            End If

            Cnt = Cnt + 1
        End While
        受信データ.Text = 受信データ.Text + jusin

        ' Timer1 is enabled and then polled while events are pumped. The wait ends only when
        ' Timer1.Enabled turns False, which nothing in this method does, so the pause length
        ' depends on whatever disables the timer.
        Timer1.Enabled = True
        While Timer1.Enabled = True
            My.Application.DoEvents()
        End While

        ' Ver_Data is the first line without its CR, e.g. "12.34" from "12.34" CR LF NUL. With no
        ' CR, InStr gives 0 and Left gets length -1, which raises an error and jumps to L21; this
        ' is what happens to the emptied CR LF NUL reply.
        Ver_Data = Microsoft.VisualBasic.Left(jusin, InStr(jusin, vbCr) - 1)
        My.Application.DoEvents()


        ' Each request code has its own reply format; an unknown code falls to Case Else and only
        ' the L21 check runs.
        Select Case naiyou
            Case "4"
                ' PRMData is read right after PRM_Grid_hyouji has been given the reply text; the
                ' model and the pulse type come from its PRMNo_PRM_NO and PRMNo_TYPE_NO entries.
                PRM_Grid_hyouji(jusin)
                データ.INIT_PRM_Menu = PRMData(データ.PRMNo_PRM_NO)
                ' Only a type value of 1 selects pulse mode; 0 and any other value, e.g. 2, give
                ' point mode.
                Select Case PRMData(データ.PRMNo_TYPE_NO)
                    Case 0
                        データ.PulseType = False
                    Case 1
                        データ.PulseType = True
                    Case Else
                        データ.PulseType = False
                End Select

                ' Four grids are possible: pulse or point mode crossed with whether the model lies
                ' in the EWHRT1 to EWHRT60 range. Each branch first calls GRID_ALL_VISIBLE with
                ' its own number (6, 2, 5 or 1) and then copies selected PRMData entries into
                ' column 1 row by row.
                If データ.PulseType = True Then
                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Call GRID_ALL_VISIBLE(6)

                            ' Rows are filled in a fixed order from non-contiguous PRMData
                            ' indexes, so each row of this grid is tied to the index written here;
                            ' changing a row means changing its index in this list.
                            DataGrid_RotaryPulsePRM(1, 0).Value = PRMData(0)
                            DataGrid_RotaryPulsePRM(1, 1).Value = PRMData(4)
                            DataGrid_RotaryPulsePRM(1, 2).Value = PRMData(5)
                            DataGrid_RotaryPulsePRM(1, 3).Value = PRMData(10)

                            DataGrid_RotaryPulsePRM(1, 4).Value = PRMData(22)

                            DataGrid_RotaryPulsePRM(1, 5).Value = PRMData(35)
                            DataGrid_RotaryPulsePRM(1, 6).Value = PRMData(36)
                            DataGrid_RotaryPulsePRM(1, 7).Value = PRMData(38)
                            DataGrid_RotaryPulsePRM(1, 8).Value = PRMData(39)

                            DataGrid_RotaryPulsePRM(1, 9).Value = PRMData(43)
                            DataGrid_RotaryPulsePRM(1, 10).Value = PRMData(53)
                        Case Else
                            Call GRID_ALL_VISIBLE(2)

                            DataGrid_HandPulsePRM(1, 0).Value = PRMData(0)
                            DataGrid_HandPulsePRM(1, 1).Value = PRMData(5)
                            DataGrid_HandPulsePRM(1, 2).Value = PRMData(10)

                            DataGrid_HandPulsePRM(1, 3).Value = PRMData(22)

                            DataGrid_HandPulsePRM(1, 4).Value = PRMData(35)
                            DataGrid_HandPulsePRM(1, 5).Value = PRMData(36)
                            DataGrid_HandPulsePRM(1, 6).Value = PRMData(37)
                            DataGrid_HandPulsePRM(1, 7).Value = PRMData(38)
                            DataGrid_HandPulsePRM(1, 8).Value = PRMData(39)

                            DataGrid_HandPulsePRM(1, 9).Value = PRMData(43)
                            DataGrid_HandPulsePRM(1, 10).Value = PRMData(53)
                    End Select
                Else
                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Call GRID_ALL_VISIBLE(5)

                            DataGrid_RotaryPointPRM(1, 0).Value = PRMData(0)
                            DataGrid_RotaryPointPRM(1, 1).Value = PRMData(1)
                            DataGrid_RotaryPointPRM(1, 2).Value = PRMData(2)
                            DataGrid_RotaryPointPRM(1, 3).Value = PRMData(3)
                            DataGrid_RotaryPointPRM(1, 4).Value = PRMData(4)
                            DataGrid_RotaryPointPRM(1, 5).Value = PRMData(5)
                            DataGrid_RotaryPointPRM(1, 6).Value = PRMData(10)

                            DataGrid_RotaryPointPRM(1, 7).Value = PRMData(21)
                            DataGrid_RotaryPointPRM(1, 8).Value = PRMData(22)
                            DataGrid_RotaryPointPRM(1, 9).Value = PRMData(24)

                            DataGrid_RotaryPointPRM(1, 10).Value = PRMData(25)
                            DataGrid_RotaryPointPRM(1, 11).Value = PRMData(30)
                            DataGrid_RotaryPointPRM(1, 12).Value = PRMData(35)
                            DataGrid_RotaryPointPRM(1, 13).Value = PRMData(36)

                        Case Else
                            Call GRID_ALL_VISIBLE(1)

                            DataGrid_HandPointPRM(1, 0).Value = PRMData(0)
                            DataGrid_HandPointPRM(1, 1).Value = PRMData(1)
                            DataGrid_HandPointPRM(1, 2).Value = PRMData(2)
                            DataGrid_HandPointPRM(1, 3).Value = PRMData(4)
                            DataGrid_HandPointPRM(1, 4).Value = PRMData(5)


                            DataGrid_HandPointPRM(1, 5).Value = PRMData(7)
                            DataGrid_HandPointPRM(1, 6).Value = PRMData(8)
                            DataGrid_HandPointPRM(1, 7).Value = PRMData(9)
                            DataGrid_HandPointPRM(1, 8).Value = PRMData(10)


                            DataGrid_HandPointPRM(1, 9).Value = PRMData(22)

                            DataGrid_HandPointPRM(1, 10).Value = PRMData(24)
                            DataGrid_HandPointPRM(1, 11).Value = PRMData(25)
                            DataGrid_HandPointPRM(1, 12).Value = PRMData(26)

                            DataGrid_HandPointPRM(1, 13).Value = PRMData(30)

                            DataGrid_HandPointPRM(1, 14).Value = PRMData(31)
                            ' The size form shows the raw value divided by 100 with two decimals,
                            ' e.g. 1234 becomes "12.34"; grid rows 14 and 15 keep the raw value.
                            SizeDetectForm.SIZE_Saidai_Iti.Text = Format(PRMData(31) / 100, "0.00")
                            DataGrid_HandPointPRM(1, 15).Value = PRMData(32)
                            SizeDetectForm.SIZE_Saisyou_Iti.Text = Format(PRMData(32) / 100, "0.00")
                            DataGrid_HandPointPRM(1, 16).Value = PRMData(33)

                            DataGrid_HandPointPRM(1, 17).Value = PRMData(35)
                            DataGrid_HandPointPRM(1, 18).Value = PRMData(36)
                            データ.ReceiveStrokeData = PRMData(データ.PRMNo_STROKE_NO)
                    End Select
                End If
            ' Parameter verification: the reply holds one line per parameter number and is split
            ' into データ.Verification_ReadPrm. Zones, points and parameters are then compared with
            ' the Verification_Disp arrays, and only the first mismatch is reported.
            Case "9"
                Dim PRM_NG As Boolean = False
                ' 999 is only an initial value: PRM_No is sent only when PRM_NG is True, and every
                ' place that sets PRM_NG also overwrites PRM_No.
                Dim PRM_No As Integer = 999
                ' Each pass tries to match the current first line against number i. A line whose
                ' number is not i stays in place, so a missing number leaves that
                ' Verification_ReadPrm entry unchanged and the same line is tried against i + 1.
                For i = 0 To データ.PRMNum - 1
                    ' j is the 0-based position of the first CR LF, which is also the length of
                    ' the first line.
                    j = jusin.IndexOf(vbCrLf)
                    ' Remaining text of 5 characters or fewer, such as the trailing CR LF NUL,
                    ' matches nothing, so the passes left do nothing.
                    If Len(jusin) > 5 Then
                        ' The number starts at character 4: with "=" at 5 it is one digit, with
                        ' "=" at 6 two digits, so a line "xxx12=300" is stored for i = 12. A
                        ' non-digit there makes Int raise an error that goes to L21.
                        If Mid(jusin, 5, 1) = "=" Then
                            If Int(Mid(jusin, 4, 1)) = i Then
                                データ.Verification_ReadPrm(i) = Microsoft.VisualBasic.Left(jusin, j)
                                ' The stored line excludes its CR LF; Right then drops that line
                                ' and its CR LF, so the next line becomes the first.
                                jusin = Microsoft.VisualBasic.Right(jusin, Len(jusin) - (j + 2))
                            End If
                        ElseIf Mid(jusin, 6, 1) = "=" Then
                            If Int(Mid(jusin, 4, 2)) = i Then
                                データ.Verification_ReadPrm(i) = Microsoft.VisualBasic.Left(jusin, j)
                                jusin = Microsoft.VisualBasic.Right(jusin, Len(jusin) - (j + 2))
                            End If
                        End If
                    End If
                Next
                ' Zones are compared only after the zone reply "10" has been parsed, which sets
                ' the entry just past the last zone to 1; nothing in this method clears it.
                If データ.Verification_ReadZon(データ.ZONNum) = "1" Then
                    For i = 0 To データ.ZONNum - 1
                        If データ.Verification_DispZon(i) <> データ.Verification_ReadZon(i) Then
                            If PRM_NG = False Then
                                PRM_NG = True
                                ' Zone mismatches are reported as 200 plus the zone index, e.g.
                                ' zone 3 gives 203; points use the bare index and parameters 100
                                ' plus the index.
                                PRM_No = i + 200
                            End If
                        End If
                    Next
                End If
                ' Each group is checked only if no earlier group failed, so zones take priority
                ' over points and points over parameters.
                If PRM_NG = False And データ.Verification_ReadPnt(データ.PNTNum) = "1" Then
                    For i = 0 To データ.PNTNum - 1
                        If データ.Verification_DispPnt(i) <> データ.Verification_ReadPnt(i) Then
                            If PRM_NG = False Then
                                PRM_NG = True
                                PRM_No = i
                            End If
                        End If
                    Next
                End If
                If PRM_NG = False Then
                    For i = 0 To データ.PRMNum - 1
                        ' Entries of "**" in Verification_DispPrm are skipped and never compared.
                        If データ.Verification_DispPrm(i) <> "**" Then
                            ' A CR LF and anything after it is cut from the expected value, and
                            ' the cut value is written back into Verification_DispPrm.
                            j = データ.Verification_DispPrm(i).IndexOf(vbCrLf)
                            If j <> -1 Then
                                データ.Verification_DispPrm(i) = Microsoft.VisualBasic.Left(データ.Verification_DispPrm(i), j)
                            End If
                            If データ.Verification_DispPrm(i) <> データ.Verification_ReadPrm(i) Then
                                If PRM_NG = False Then
                                    PRM_NG = True
                                    PRM_No = i + 100
                                End If
                            End If
                        End If
                    Next
                End If
                ' Either the failure message with the first mismatching number or the success
                ' message is issued for VERIFICATION.
                If PRM_NG = True Then
                    メッセージ.tuusin_NG_Data_sousin(AllCommand.VERIFICATION, PRM_No)
                Else
                    メッセージ.tuusin_Data_jusin(AllCommand.VERIFICATION)
                End If
            ' Point list: PNT_Grid_hyouji is given the reply, then each point's mode, position and
            ' speed from the PNTData arrays, plus force for the hand grid, go into the matching
            ' grid from column 1 on. GRID_ALL_VISIBLE is called on every row.
            Case "3"
                'ＡＸポイント設定
                PNT_Grid_hyouji(jusin)
                My.Application.DoEvents()
                For i = 0 To データ.PNTNum - 1
                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Call GRID_ALL_VISIBLE(4)

                            DataGrid_RotaryPNT(1, i).Value = PNTDataMode(i)
                            ' For rotary mode "B" the position gets ".00" appended; case "8"
                            ' appends the same ".00" to a read point line whose mode is "B".
                            If PNTDataMode(i) = "B" Then
                                DataGrid_RotaryPNT(2, i).Value = PNTDataIti(i) + ".00"
                            Else
                                DataGrid_RotaryPNT(2, i).Value = PNTDataIti(i)
                            End If
                            DataGrid_RotaryPNT(3, i).Value = PNTDataSokudo(i)
                        Case Else
                            Call GRID_ALL_VISIBLE(0)
                            DataGrid_HandPNT(1, i).Value = PNTDataMode(i)
                            DataGrid_HandPNT(2, i).Value = PNTDataIti(i)
                            DataGrid_HandPNT(3, i).Value = PNTDataSokudo(i)
                            DataGrid_HandPNT(4, i).Value = PNTDataTikara(i)
                    End Select
                Next
            ' Point verification reading works like the split in case "9", but the number starts
            ' at character 2: one digit with "=" at 3, or two digits with "=" at 4. After the loop
            ' the entry at PNTNum is set to 1, which enables the point comparison in case "9".
            Case "8"
                For i = 0 To データ.PNTNum - 1
                    j = jusin.IndexOf(vbCrLf)
                    If Len(jusin) > 5 Then
                        If Mid(jusin, 3, 1) = "=" Then
                            If Int(Mid(jusin, 2, 1)) = i Then
                                データ.Verification_ReadPnt(i) = Microsoft.VisualBasic.Left(jusin, j)
                                ' The character right after "=" is the mode; for "B" the whole
                                ' stored line gets ".00" appended.
                                If Mid(jusin, 4, 1) = "B" Then
                                    データ.Verification_ReadPnt(i) = データ.Verification_ReadPnt(i) + ".00"
                                End If
                                jusin = Microsoft.VisualBasic.Right(jusin, Len(jusin) - (j + 2))
                            End If
                        ElseIf Mid(jusin, 4, 1) = "=" Then
                            If Int(Mid(jusin, 2, 2)) = i Then
                                データ.Verification_ReadPnt(i) = Microsoft.VisualBasic.Left(jusin, j)
                                If Mid(jusin, 5, 1) = "B" Then
                                    データ.Verification_ReadPnt(i) = データ.Verification_ReadPnt(i) + ".00"
                                End If
                                jusin = Microsoft.VisualBasic.Right(jusin, Len(jusin) - (j + 2))
                            End If
                        End If
                    End If
                Next
                データ.Verification_ReadPnt(データ.PNTNum) = 1
            ' Zone list: ZON_Grid_hyouji receives the reply, and the two ZONData values of each
            ' zone go into columns 1 and 2 of the rotary (7) or hand (3) zone grid.
            Case "5"
                ZON_Grid_hyouji(jusin)
                My.Application.DoEvents()
                For i = 0 To データ.ZONNum - 1
                    Select Case データ.INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Call GRID_ALL_VISIBLE(7)
                            DataGrid_RotaryZON(1, i).Value = ZONData1(i)
                            DataGrid_RotaryZON(2, i).Value = ZONData2(i)
                        Case Else
                            Call GRID_ALL_VISIBLE(3)
                            DataGrid_HandZON(1, i).Value = ZONData1(i)
                            DataGrid_HandZON(2, i).Value = ZONData2(i)
                    End Select
                Next
            ' Zone verification reading is parsed like case "8" without the "B" handling.
            ' Afterwards the entry at ZONNum is set to 1 for the zone comparison in case "9".
            Case "10"
                For i = 0 To データ.ZONNum - 1
                    j = jusin.IndexOf(vbCrLf)
                    If Len(jusin) > 5 Then
                        If Mid(jusin, 3, 1) = "=" Then
                            If Int(Mid(jusin, 2, 1)) = i Then
                                データ.Verification_ReadZon(i) = Microsoft.VisualBasic.Left(jusin, j)
                                jusin = Microsoft.VisualBasic.Right(jusin, Len(jusin) - (j + 2))
                            End If
                        ElseIf Mid(jusin, 4, 1) = "=" Then
                            If Int(Mid(jusin, 2, 2)) = i Then
                                データ.Verification_ReadZon(i) = Microsoft.VisualBasic.Left(jusin, j)
                                jusin = Microsoft.VisualBasic.Right(jusin, Len(jusin) - (j + 2))
                            End If
                        End If
                    End If
                Next
                データ.Verification_ReadZon(データ.ZONNum) = 1
            ' CInt rounds a decimal value and raises an error for non-numeric text, which goes to
            ' L21.
            Case "6"
                データ.INIT_PRM_Menu = CInt(Ver_Data)
            ' The error history shows the whole reply, including its CR LF and trailing NUL.
            Case "2"
                Err_Rireki.Text = jusin
            Case "26"

                ' InStr returns 0 when the text is absent and False compares as 0, so this tests
                ' that the value contains "."; a value without a decimal point leaves both
                ' position boxes unchanged.
                If InStr(Ver_Data, ".") <> False Then
                    NOW_POS.Text = Ver_Data
                    ZONE_NOW_POS.Text = Ver_Data
                End If
            ' CBool accepts "True"/"False" or a number, where 0 gives False and any other number
            ' True.
            Case "14"
                データ.BRKType = CBool(Ver_Data)
            Case "12"
                データ.PRSType = CBool(Ver_Data)
            Case "17"
                データ.SERVOType = CBool(Ver_Data)
            ' Rows 14 to 16 are the same hand point rows case "4" fills from PRMData(31) to
            ' PRMData(33); Int drops any fraction, and the size form again shows the value divided
            ' by 100, e.g. "1500" gives "15.00".
            Case "18"
                DataGrid_HandPointPRM(1, 14).Value = Int(Ver_Data)
                SizeDetectForm.SIZE_Saidai_Iti.Text = Format(Ver_Data / 100, "0.00")
            Case "19"
                DataGrid_HandPointPRM(1, 15).Value = Int(Ver_Data)
                SizeDetectForm.SIZE_Saisyou_Iti.Text = Format(Ver_Data / 100, "0.00")
            Case "20"
                DataGrid_HandPointPRM(1, 16).Value = Int(Ver_Data)
            ' A reply containing STOP or NG leaves the displays alone. Otherwise, dividing by 1
            ' turns the text into a number so Format can give two decimals, e.g. "7.5" becomes
            ' "7.50".
            Case "24"
                If InStr(Ver_Data, "STOP") <> False Or InStr(Ver_Data, "NG") <> False Then
                Else
                    TeachingForm.TeachingForm_TextBox.Text = Format(Ver_Data / 1, "0.00")
                    NOW_POS.Text = Format(Ver_Data / 1, "0.00")
                    ZONE_NOW_POS.Text = Format(Ver_Data / 1, "0.00")
                End If
            Case "25"
                If InStr(Ver_Data, "STOP") <> False Or InStr(Ver_Data, "NG") <> False Then
                Else
                    ' The teaching box adds PRM35_data / 100, with PRM35_data as left by the last
                    ' "22" reply: 250 and a reply "1.5" give "4.00". The position boxes show the
                    ' reply alone.
                    TeachingForm.TeachingForm_TextBox.Text = Format((PRM35_data / 100) + CSng(Ver_Data / 1), "0.00")
                    NOW_POS.Text = Format(Ver_Data / 1, "0.00")
                    ZONE_NOW_POS.Text = Format(Ver_Data / 1, "0.00")
                End If
            Case "22"
                ' Int truncates, e.g. "250.7" gives 250; this is the offset that case "25" uses.
                PRM35_data = Int(Ver_Data)
            Case "0"
                データ.Ver_Controller = Ver_Data
            Case "1"
                ORG_data = Int(Ver_Data)
            Case "27"
                ' Values 0 and 1 set PulseType to False and True and refresh the screen through
                ' PulsePointChange. Values of 2 or more are ignored, and a negative value converts
                ' to True.
                If Int(Ver_Data) < 2 Then
                    データ.PulseType = Int(Ver_Data)
                    PulsePointChange()
                End If
            Case "15"
                ' The stored model and the controller's model are compared by group: 84–90, 30–33
                ' and 50–66. A match within the same group only makes the Init button visible,
                ' with no dialog. A change between 84–90 and 30–33 opens the dialog with Init
                ' allowed, and any other change hides Init. A stored model outside the three
                ' groups opens no dialog.
                ' A model chosen from the menus or the model box while this reply was awaited is
                ' initialised next (INIT_PRM_Menu); until then the controller has the old model, so
                ' it is neither compared nor taken.
                If Button_Command = AllCommand.INIT_PRM_Menu Then Exit Select
                ' The comparison runs only while DifferentCheck is False; otherwise the model is
                ' neither compared nor taken at the second check. The early Exit Select above also
                ' skips the final reset of DifferentInitStetas.
                If データ.DifferentCheck = False Then
                    Select Case データ.INIT_PRM_Menu
                        Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                            Select Case Int(Ver_Data)
                                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                                    Question_Init_or_Change_Form.InitButton.Visible = True
                                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                                    ' The form is disabled before the dialog and re-enabled in
                                    ' this case only when the status after the dialogs is 1.
                                    Me.Enabled = False
                                    ' The dialog repeats while DifferentInitStetas is 6. Choosing
                                    ' Init sets Button_Command to INIT_PRM_NoQuestion.
                                    Do
                                        データ.DifferentInitStetas = 0
                                        Question_Init_or_Change_Form.InitButton.Visible = True
                                        Question_Init_or_Change_Form.Show()
                                        ' SelectDifferentInitKind gets the stored and the reported
                                        ' model. An Init answer queues INIT_PRM_NoQuestion, which
                                        ' a later status of 1 at the end of this case replaces
                                        ' with COM_SET.
                                        If SelectDifferentInitKind(データ.INIT_PRM_Menu, Int(Ver_Data)) = DifferentInitData.Init Then
                                            Button_Command = AllCommand.INIT_PRM_NoQuestion
                                        End If
                                    Loop While データ.DifferentInitStetas = 6
                                    データ.DifferentCheckStart = True
                                Case Else
                                    Me.Enabled = False
                                    Do
                                        データ.DifferentInitStetas = 0
                                        Question_Init_or_Change_Form.InitButton.Visible = False
                                        Question_Init_or_Change_Form.Show()
                                        If SelectDifferentInitKind(データ.INIT_PRM_Menu, Int(Ver_Data)) = DifferentInitData.Init Then
                                            Button_Command = AllCommand.INIT_PRM_NoQuestion
                                        End If
                                    Loop While データ.DifferentInitStetas = 6
                                    データ.DifferentCheckStart = True
                            End Select
                        Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                            Select Case Int(Ver_Data)
                                Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                                    Me.Enabled = False
                                    Do
                                        データ.DifferentInitStetas = 0
                                        Question_Init_or_Change_Form.InitButton.Visible = True
                                        Question_Init_or_Change_Form.Show()
                                        If SelectDifferentInitKind(データ.INIT_PRM_Menu, Int(Ver_Data)) = DifferentInitData.Init Then
                                            Button_Command = AllCommand.INIT_PRM_NoQuestion
                                        End If
                                    Loop While データ.DifferentInitStetas = 6
                                    データ.DifferentCheckStart = True
                                Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5HA40
                                    Question_Init_or_Change_Form.InitButton.Visible = True
                                Case Else
                                    Me.Enabled = False
                                    Do
                                        データ.DifferentInitStetas = 0
                                        Question_Init_or_Change_Form.InitButton.Visible = False
                                        Question_Init_or_Change_Form.Show()
                                        If SelectDifferentInitKind(データ.INIT_PRM_Menu, Int(Ver_Data)) = DifferentInitData.Init Then
                                            Button_Command = AllCommand.INIT_PRM_NoQuestion
                                        End If
                                    Loop While データ.DifferentInitStetas = 6
                                    データ.DifferentCheckStart = True
                            End Select
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            Select Case Int(Ver_Data)
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    Question_Init_or_Change_Form.InitButton.Visible = True
                                Case Else
                                    Me.Enabled = False
                                    Do
                                        データ.DifferentInitStetas = 0
                                        Question_Init_or_Change_Form.Show()
                                        Question_Init_or_Change_Form.InitButton.Visible = False
                                        If SelectDifferentInitKind(データ.INIT_PRM_Menu, Int(Ver_Data)) = DifferentInitData.Init Then
                                            Button_Command = AllCommand.INIT_PRM_NoQuestion
                                        End If
                                    Loop While データ.DifferentInitStetas = 6
                                    データ.DifferentCheckStart = True
                            End Select
                    End Select


                    ' Status 1 queues COM_SET and re-enables the form. For any other status the
                    ' form stays disabled here.
                    If データ.DifferentInitStetas = 1 Then
                        データ.DifferentInitStetas = 0
                        Button_Command = AllCommand.COM_SET
                        Me.Enabled = True
                    End If
                    ' TopMost is cleared on every path through this block, including the
                    ' same-group cases that show no dialog.
                    Me.TopMost = False
                End If
                ' The controller's model replaces INIT_PRM_Menu: a stored hand model and a
                ' reported slider model leave the slider model stored after the dialog.
                ' DifferentInitStetas is then reset for the next reply.
                If データ.DifferentCheck = False Then

                    データ.INIT_PRM_Menu = Int(Ver_Data)
                End If
                データ.DifferentInitStetas = 0
            ' The type mismatch check runs only while PointPulseCheck is False;
            ' DifferentTypeStetas is reset afterwards in both cases.
            Case "16"
                If データ.PointPulseCheck = False Then
                    ' A mismatch means the zone screen is shown while the controller reports 0, or
                    ' the point screen while it reports 1. SelectDifferentTypeKind gets True for a
                    ' reported 0, and a Start answer queues COM_SET.
                    If (ZON_hyouji.Visible = True And Int(Ver_Data) = 0) Or _
                            (PNT_hyouji.Visible = True And Int(Ver_Data) = 1) Then
                        Me.Enabled = False
                        データ.DifferentTypeStetas = 0

                        Question_Change_or_Start_Form.Show()

                        If Int(Ver_Data) = 0 Then
                            k = SelectDifferentTypeKind(True)
                        Else
                            k = SelectDifferentTypeKind(False)
                        End If

                        If k = DifferentTypeData.Start Then
                            Button_Command = AllCommand.COM_SET
                        End If

                        データ.DifferentCheckStart = True
                    End If
                    ' Unlike case "15", the form is re-enabled here whether or not the dialog was
                    ' shown and whatever was answered.
                    Me.Enabled = True
                    Me.TopMost = False

                End If
                データ.DifferentTypeStetas = 0


            ' I/O status: characters 5 to 8 of the first line drive the four output lamps, and
            ' characters 4 to 12 of the second line drive the nine input lamps. "0" gives Silver,
            ' "1" Magenta and anything else Orange.
            Case "7"
                '0001（3030　3030　3030　3031　0d0a）
                If InStr(Ver_Data, "STOP") <> False Or InStr(Ver_Data, "NG") <> False Then
                Else
                    ' jusin is cut to start after the first line's CR LF, so from here on the L21
                    ' check sees only the second line onward. Disp_jusin is that second line, and
                    ' a missing CR raises an error that goes to L21.
                    jusin = Mid(jusin, InStr(jusin, vbCr) + 2, Len(jusin))
                    Disp_jusin = Microsoft.VisualBasic.Left(jusin, InStr(jusin, vbCr) - 1)

                    For i = 5 To 8
                        My.Application.DoEvents()
                        ' A first line whose characters 5 to 8 are "0110" lights INPOS and BUSY
                        ' Magenta and leaves HOLD and READY Silver.
                        Select Case Mid(Ver_Data, i, 1)
                            Case "0"
                                Select Case i
                                    Case 5
                                        O_HOLD.BackColor = Color.Silver
                                    Case 6
                                        O_INPOS.BackColor = Color.Silver
                                    Case 7
                                        O_BUSY.BackColor = Color.Silver
                                    Case 8
                                        O_READY.BackColor = Color.Silver
                                End Select
                            Case "1"
                                Select Case i
                                    Case 5
                                        O_HOLD.BackColor = Color.Magenta
                                    Case 6
                                        O_INPOS.BackColor = Color.Magenta
                                    Case 7
                                        O_BUSY.BackColor = Color.Magenta
                                    Case 8
                                        O_READY.BackColor = Color.Magenta
                                End Select
                            Case Else
                                Select Case i
                                    Case 5
                                        O_HOLD.BackColor = Color.Orange
                                    Case 6
                                        O_INPOS.BackColor = Color.Orange
                                    Case 7
                                        O_BUSY.BackColor = Color.Orange
                                    Case 8
                                        O_READY.BackColor = Color.Orange
                                End Select
                                My.Application.DoEvents()
                        End Select
                    Next
                End If

                ' This loop runs even for a STOP or NG reply. Disp_jusin is then empty, Mid
                ' returns "" and every input lamp turns Orange.
                For i = 4 To 12
                    My.Application.DoEvents()
                    Select Case Mid(Disp_jusin, i, 1)
                        Case "0"
                            Select Case i
                                Case 4
                                    II_ORG.BackColor = Color.Silver
                                Case 5
                                    I_STOP.BackColor = Color.Silver
                                Case 6
                                    I_START.BackColor = Color.Silver
                                Case 7
                                    I_P5.BackColor = Color.Silver
                                Case 8
                                    I_P4.BackColor = Color.Silver
                                Case 9
                                    I_P3.BackColor = Color.Silver
                                Case 10
                                    I_P2.BackColor = Color.Silver
                                Case 11
                                    I_P1.BackColor = Color.Silver
                                Case 12
                                    I_P0.BackColor = Color.Silver
                            End Select
                        Case "1"
                            Select Case i
                                Case 4
                                    II_ORG.BackColor = Color.Magenta
                                Case 5
                                    I_STOP.BackColor = Color.Magenta
                                Case 6
                                    I_START.BackColor = Color.Magenta
                                Case 7
                                    I_P5.BackColor = Color.Magenta
                                Case 8
                                    I_P4.BackColor = Color.Magenta
                                Case 9
                                    I_P3.BackColor = Color.Magenta
                                Case 10
                                    I_P2.BackColor = Color.Magenta
                                Case 11
                                    I_P1.BackColor = Color.Magenta
                                Case 12
                                    I_P0.BackColor = Color.Magenta
                            End Select
                        Case Else
                            Select Case i
                                Case 4
                                    II_ORG.BackColor = Color.Orange
                                Case 5
                                    I_STOP.BackColor = Color.Orange
                                Case 6
                                    I_START.BackColor = Color.Orange
                                Case 7
                                    I_P5.BackColor = Color.Orange
                                Case 8
                                    I_P4.BackColor = Color.Orange
                                Case 9
                                    I_P3.BackColor = Color.Orange
                                Case 10
                                    I_P2.BackColor = Color.Orange
                                Case 11
                                    I_P1.BackColor = Color.Orange
                                Case 12
                                    I_P0.BackColor = Color.Orange
                            End Select
                            My.Application.DoEvents()
                    End Select
                Next
                Exit Select
            Case Else
        End Select

' Reached after every handled reply and from the On Error jump. jusin here may be the whole reply,
' an emptied one, or the remainder left by the line-splitting cases.
L21:
        My.Application.DoEvents()

        Select Case naiyou
            ' For the position requests "23", "24" and "25" only NG counts as a communication
            ' error; STOP replies pass without a flag.
            Case "23", "25", "24"
                If InStr(jusin, "NG") <> False Then
                    ' Keeps the text from NG on, less its last three characters: with jusin =
                    ' "NG12" CR LF NUL (length 7) and NG at 1, the length is 7 - 1 - 2 = 4, giving
                    ' "NG12".
                    jusin = Mid(jusin, InStr(jusin, "NG"), Len(jusin) - InStr(jusin, "NG") - Len("NG"))

                    ' tuusin_error and outou are the only failure signals left by this method;
                    ' NG_Box gets the Clock_Hyouji text, a line break and the trimmed message.
                    tuusin_error = True
                    NG_Box.Text = Clock_Hyouji.Text + vbCrLf + jusin
                    My.Application.DoEvents()
                    outou = False
                    Exit Sub
                End If
            Case Else
                ' Other requests check NG before STOP, so a reply containing both is reported from
                ' the NG position.
                If InStr(jusin, "NG") <> False Then
                    jusin = Mid(jusin, InStr(jusin, "NG"), Len(jusin) - InStr(jusin, "NG") - Len("NG"))


                    tuusin_error = True
                    NG_Box.Text = Clock_Hyouji.Text + vbCrLf + jusin
                    My.Application.DoEvents()
                    outou = False
                    Exit Sub
                ElseIf InStr(jusin, "STOP") <> False Then
                    ' As for NG, the text from STOP on is kept, less the CR LF and NUL after it.
                    jusin = Mid(jusin, InStr(jusin, "STOP"), Len(jusin) - InStr(jusin, "STOP") - 2)

                    tuusin_error = True
                    NG_Box.Text = Clock_Hyouji.Text + vbCrLf + jusin
                    My.Application.DoEvents()
                    outou = False
                End If
        End Select
    End Sub

End Class
