Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
''' <summary>
''' This module reads and writes the point, zone and parameter tables as comma-separated text
''' through file number 1, and it resets and prints the grids. INIT_PRM_Menu from 50 to 66 selects
''' the Rotary grids, and any other value the Hand grids. PulseType selects the zone and pulse
''' parameter tables over the point tables.
''' </summary>
Module FileControl
    Private Const SaveData_Propaty As Integer = 1
    '保存結果 (Data_Save_Function)
    Public Const Cancel As Integer = 0
    ''' <summary>
    ''' Data_Save_Function returns one of these three codes. Cancel is 0, the default value of an
    ''' Integer that is never assigned, and Data_Save_Set sees that value when its No branch leaves
    ''' the result unset.
    ''' </summary>
    Public Const Success As Integer = 1
    ''' <summary>
    ''' Failed is returned for any runtime error in the save, not only for a file that is already
    ''' open, but every caller reports it with the same message about an open file.
    ''' </summary>
    Public Const Failed As Integer = 2
    ''' <summary>
    ''' Save writes SaveData_DataValue + 1 fields per line (PRMNumber 0 To 8), and each field ends
    ''' with a comma. The reader counts SaveData_DataValue + crlf_len = 10 items per line. Files
    ''' from older tools hold 6 items per line, or 7 for the old Hand point layout.
    ''' </summary>
    Private SaveData_DataValue As Integer = 8
    ''' <summary>
    ''' The 7-item count is used only in the "EWH" branch when item 6 holds no "Z". Old zone files
    ''' from either tool, and old "EWR" point files, use the 6-item count.
    ''' </summary>
    Private OldHandPNTData_DataValue As Integer = 7
    Private OldData_DataValue As Integer = 6

    '各パラメータ値 Line 
    Public SaveData_PNTStart As Integer = SaveData_Propaty
    ''' <summary>
    ''' Parameter lines begin PNTNum lines after the table start for both point and zone files. The
    ''' pulse save pads its zone block to PNTNum lines, so this one start line serves both kinds of
    ''' file.
    ''' </summary>
    Public SaveData_PRMStart As Integer = SaveData_Propaty + データ.PNTNum
    ''' <summary>
    ''' This is the total line count of a saved file, 1 + PNTNum + PRMNum. It bounds the write
    ''' loops, and Data_Save is declared with it as its upper bound, which is one element more than
    ''' the save ever fills.
    ''' </summary>
    Public SaveData_End As Integer = SaveData_Propaty + データ.PNTNum + データ.PRMNum


    ''' <summary>
    ''' Added to SaveData_DataValue, this gives the 10-item stride the reader uses for each line.
    ''' Save writes nine fields per line, so the stride is one more than the field count.
    ''' </summary>
    Public crlf_len As Integer = 2
    Public SaveData_DataValue_plus_crlf_len As Integer = SaveData_DataValue + crlf_len 'crlfの長さ　数字の後にコンマをつけない条件を追加
    ''' <summary>
    ''' With SaveData_PNTStart = 1 this is 1 * (8 + 1 + 2) - 1 = 10, the item index where the first
    ''' table label is expected. Data_Open_Set finds that label by content, so this value matters
    ''' there only through the limits derived from it.
    ''' </summary>
    Public NowSoft_OpenData_PNTStart As Integer = SaveData_PNTStart * (SaveData_DataValue + 1 + crlf_len) - 1 '「EW」を読み込むため１ずつずれている("EW"があって"EWH"はない)
    ''' <summary>
    ''' This is the item index of the "PRM0=" label: 10 + PNTNum * 10. Data_Read is sized
    ''' NowSoft_OpenData_End + 10, which leaves one spare line after the last parameter line.
    ''' </summary>
    Public NowSoft_OpenData_PRMStart As Integer = NowSoft_OpenData_PNTStart + データ.PNTNum * (SaveData_DataValue + crlf_len)
    ''' <summary>
    ''' This is 10 + (PNTNum + PRMNum) * 10, the item index just past the last parameter line.
    ''' Data_Open_Set sizes its buffer and read limit from it. The pulse save also uses it as the
    ''' upper bound of its parameter-line range, and since it is an item count it is larger than any
    ''' line index written there, so that range covers every parameter line.
    ''' </summary>
    Public NowSoft_OpenData_End As Integer = NowSoft_OpenData_PNTStart + (データ.PNTNum + データ.PRMNum) * (SaveData_DataValue + crlf_len)

    '従来のソフトで作成したファイルを開く時用の変数
    Public OldSoft_OpenData_PNTStart As Integer = SaveData_PNTStart * OldData_DataValue
    ''' <summary>
    ''' The old layout has one 6-item header line, so the table starts at item 6. The table block
    ''' spans PNTNum + 1 lines, and the point loaders skip the last of them. Example: item 26 is row
    ''' (26 - 6) \ 6 = 3, column (26 - 6) Mod 6 = 2.
    ''' </summary>
    Public OldSoft_OpenData_PNT_PRMStart As Integer = OldSoft_OpenData_PNTStart + (データ.PNTNum + 1) * OldData_DataValue
    ''' <summary>
    ''' In zone files the parameter lines follow ZONNum + 1 lines instead of PNTNum + 1.
    ''' </summary>
    Public OldSoft_OpenData_ZON_PRMStart As Integer = OldSoft_OpenData_PNTStart + (データ.ZONNum + 1) * OldData_DataValue
    ''' <summary>
    ''' This is one past the last item of an old point file: a 6-item header, PNTNum + 1 table lines
    ''' and PRMNum parameter lines, all at 6 items per line.
    ''' </summary>
    Public OldSoft_OpenData_PNT_PRMEnd As Integer = OldSoft_OpenData_PNTStart + (データ.PNTNum + データ.PRMNum + 1) * OldData_DataValue
    ''' <summary>
    ''' Old zone files end at the same place but with ZONNum + 1 table lines. Only the listed lines
    ''' inside this range are copied, so every other item in it is read past and ignored.
    ''' </summary>
    Public OldSoft_OpenData_ZON_PRMEnd As Integer = OldSoft_OpenData_PNTStart + (データ.ZONNum + データ.PRMNum + 1) * OldData_DataValue
    ''' <summary>
    ''' Old Hand point files use 7 items per line, so their table starts at item 7.
    ''' </summary>
    Public OldSoft_OpenData_HandPNTStart As Integer = SaveData_PNTStart * OldHandPNTData_DataValue
    ''' <summary>
    ''' With the 7-item header, the Hand point table starts at item 7 and its parameter block at 7 +
    ''' (PNTNum + 1) * 7. The value of parameter line n is at that start + n * 7 + 1.
    ''' </summary>
    Public OldSoft_OpenData_HandPNT_PRMStart As Integer = OldSoft_OpenData_HandPNTStart + (データ.PNTNum + 1) * OldHandPNTData_DataValue
    Public OldSoft_OpenData_HandPNT_PRMEnd As Integer = OldSoft_OpenData_HandPNTStart + (データ.PNTNum + データ.PRMNum + 1) * OldHandPNTData_DataValue
    '************************************
    '  Subroutine:Parameter Initial data set
    '  parameter　setting function 
    '************************************
    Public Sub Parameter_InitData_Set()
        ' Errors end silently at err_exit, and rows already copied keep their new values.
        On Error GoTo err_exit
        Dim i As Integer
        Dim Result As Integer

        ' Only Yes changes anything; No and Cancel fall through.
        Result = MsgBox("Do you want to substitute the initial parameter value for the setting value?", MsgBoxStyle.YesNoCancel, "parameter")
        Select Case Result
            Case MsgBoxResult.Yes 'yesボタンを押した場合
                ' PulseType selects the pulse parameter grids; otherwise the point parameter grids
                ' are used.
                If PulseType Then '２つのプログラムのモードが異なりチェックボックスが変更された
                    'Rotary
                    Select Case INIT_PRM_Menu
                        ' The Rotary range is tested by value, so only codes inside it select the
                        ' Rotary grids. Every other code, including Hand and slider codes, falls
                        ' to Case Else and uses the Hand grids.
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            For i = 0 To 10
                                ' Column 4 holds the initial value, which is copied into column 1.
                                ' The row ranges 0–10, 0–13 and 0–18 must match the row counts
                                ' saved and loaded for each grid.
                                Main_Form.DataGrid_RotaryPulsePRM.Item(1, i).Value = Main_Form.DataGrid_RotaryPulsePRM.Item(4, i).Value
                                ' Each copied cell's text colour is set back to black, so a cell
                                ' that was shown in another colour before the reset is drawn in
                                ' black afterwards.
                                Main_Form.DataGrid_RotaryPulsePRM.Item(1, i).Style.ForeColor = System.Drawing.Color.Black
                            Next i
                        Case Else
                            For i = 0 To 10
                                Main_Form.DataGrid_HandPulsePRM.Item(1, i).Value = Main_Form.DataGrid_HandPulsePRM.Item(4, i).Value
                                Main_Form.DataGrid_HandPulsePRM.Item(1, i).Style.ForeColor = System.Drawing.Color.Black
                            Next i
                    End Select
                Else
                    '点列/Point
                    Select Case INIT_PRM_Menu
                        ' Point parameter grids differ in size: 14 Rotary rows (0 to 13) and 19
                        ' Hand rows (0 to 18). These are the same counts that the loader's
                        ' parameter lists fill.
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            For i = 0 To 13
                                Main_Form.DataGrid_RotaryPointPRM.Item(1, i).Value = Main_Form.DataGrid_RotaryPointPRM.Item(4, i).Value
                                Main_Form.DataGrid_RotaryPointPRM.Item(1, i).Style.ForeColor = System.Drawing.Color.Black
                            Next i
                        Case Else
                            For i = 0 To 18
                                Main_Form.DataGrid_HandPointPRM.Item(1, i).Value = Main_Form.DataGrid_HandPointPRM.Item(4, i).Value
                                Main_Form.DataGrid_HandPointPRM.Item(1, i).Style.ForeColor = System.Drawing.Color.Black
                            Next i
                    End Select
                End If
        End Select
err_exit:
    End Sub

    '************************************
    '  Subroutine:Newファイル
    '************************************
    Public Sub New_Data_Set(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Errors inside Data_Save_Function are caught there and come back as Failed. Only errors
        ' in this routine's own prompts and grid resets reach err_exit, and cells reset before the
        ' error keep their new values.
        On Error GoTo err_exit
        Dim PointNumber As Integer
        Dim PRMNumber As Integer
        Dim Result1 As Integer
        Dim j As Integer
        Dim jj As Integer
        Dim k As Integer
        Dim l As Integer
        Dim kk As Integer
        Dim ll As Integer
        Dim Result As Integer

        Result = MsgBox("Do you want to save the data?", MsgBoxStyle.YesNoCancel, "New")
        Select Case Result
            Case MsgBoxResult.Yes
                ' The save shows its own file dialog. Cancel there returns Cancel, and the grids
                ' are left untouched.
                Result1 = Data_Save_Function(sender, e)
            Case MsgBoxResult.No
                ' No is mapped to Success so that the reset below runs without saving. The current
                ' grid contents are then discarded.
                Result1 = Success
            Case MsgBoxResult.Cancel
                Exit Sub
        End Select
        ' The Cancel answer has already exited, so Result1 now comes either from the save or from
        ' the No branch. Failed skips every reset and keeps the current data in the grids.
        Select Case Result1
            Case Cancel
                Exit Sub
            Case Success
                ' PulseType decides which pair of tables is reset: the pulse parameters with the
                ' zone table, or the point parameters with the point table. The tables of the
                ' other kind are not touched.
                If PulseType Then
                    'Rotary
                    Select Case INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            'モータ
                            For j = 0 To 10
                                Main_Form.DataGrid_RotaryPulsePRM.Item(1, j).Value = Main_Form.DataGrid_RotaryPulsePRM.Item(4, j).Value
                                Main_Form.DataGrid_RotaryPulsePRM.Item(1, j).Style.ForeColor = System.Drawing.Color.Black
                            Next j
                            ' Zone columns 1 to 3 are cleared, and columns 4 and 5 keep their
                            ' values.
                            For jj = 1 To 5
                                ' Rows 0 to ZONNum - 1 are cleared, which is the same row count
                                ' that the pulse save writes and the loader fills for zones.
                                For k = 0 To ZONNum - 1
                                    Select Case jj
                                        Case 4, 5
                                        Case Else
                                            Main_Form.DataGrid_RotaryZON.Item(jj, k).Value = ""
                                            Main_Form.DataGrid_RotaryZON.Item(jj, k).Style.ForeColor = System.Drawing.Color.Black
                                    End Select
                                Next k
                            Next jj
                        ' Every non-Rotary code comes here and resets the Hand pulse and zone
                        ' grids in the same way as the Rotary branch above.
                        Case Else
                            'モータ
                            For j = 0 To 10
                                Main_Form.DataGrid_HandPulsePRM.Item(1, j).Value = Main_Form.DataGrid_HandPulsePRM.Item(4, j).Value
                                Main_Form.DataGrid_HandPulsePRM.Item(1, j).Style.ForeColor = System.Drawing.Color.Black
                            Next j
                            For jj = 1 To 5
                                For k = 0 To ZONNum - 1
                                    Select Case jj
                                        Case 4, 5
                                        Case Else
                                            Main_Form.DataGrid_HandZON.Item(jj, k).Value = ""
                                            Main_Form.DataGrid_HandZON.Item(jj, k).Style.ForeColor = System.Drawing.Color.Black
                                    End Select
                                Next k
                            Next jj
                    End Select
                Else
                    Select Case INIT_PRM_Menu
                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                            '点列
                            For kk = 1 To 5
                                For l = 0 To PRMNum - 1
                                    Select Case kk
                                        '点列のパラメータを切り分け
                                        Case 5
                                        Case Else
                                            Main_Form.DataGrid_RotaryPNT.Item(kk, l).Value = ""
                                            Main_Form.DataGrid_RotaryPNT.Item(kk, l).Style.ForeColor = System.Drawing.Color.Black
                                    End Select

                                Next l
                            Next kk
                            ' After the table is cleared, column 1 of each point parameter row
                            ' takes the initial value from column 4, as Parameter_InitData_Set
                            ' does for these same rows.
                            For j = 0 To 13
                                Main_Form.DataGrid_RotaryPointPRM.Item(1, j).Value = Main_Form.DataGrid_RotaryPointPRM.Item(4, j).Value
                                Main_Form.DataGrid_RotaryPointPRM.Item(1, j).Style.ForeColor = System.Drawing.Color.Black
                            Next j
                        Case Else
                            ' Hand point columns 1 to 5 are cleared, and column 6 is kept.
                            For kk = 1 To 6
                                For l = 0 To PNTNum - 1
                                    Select Case kk
                                        Case 6
                                        Case Else
                                            Main_Form.DataGrid_HandPNT.Item(kk, l).Value = ""
                                            Main_Form.DataGrid_HandPNT.Item(kk, l).Style.ForeColor = System.Drawing.Color.Black
                                    End Select

                                Next l
                            Next kk
                            '点列 
                            For j = 0 To 18
                                Main_Form.DataGrid_HandPointPRM.Item(1, j).Value = Main_Form.DataGrid_HandPointPRM.Item(4, j).Value
                                Main_Form.DataGrid_HandPointPRM.Item(1, j).Style.ForeColor = System.Drawing.Color.Black
                            Next j
                    End Select
                End If
                ' This message is shown only on the Success path, after every reset loop in the
                ' chosen branch has finished.
                MsgBox("Completed.", MsgBoxStyle.OkOnly, "New")
            Case Failed
                ' Failed leaves all grids unchanged, because the reset runs only under Case
                ' Success.
                MsgBox("A file may be open. Check the files.", MsgBoxStyle.Critical, "New")
                Exit Sub
        End Select
        Exit Sub
err_exit:
        MsgBox("Check the files.", MsgBoxStyle.Critical, "New")
    End Sub

    '************************************
    '  Subroutine:Openコントロールを押したとき
    '************************************
    Public Sub Data_Open_Set(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any runtime error while reading or parsing jumps to err_exit. Grid cells already filled
        ' keep their new values, and the completion steps at the end are skipped.
        On Error GoTo err_exit
        Dim Max_Size_Read As Integer
        ' The buffer holds indices 0 to NowSoft_OpenData_End + 10, and the read loop stops at
        ' index NowSoft_OpenData_End + 9, so the loop cannot write past its end.
        Dim Data_Read(NowSoft_OpenData_End + 10) As String
        Dim Result As Integer
        Dim Result1 As Integer
        Dim DataReadLine As String
        Dim UDS_data As String
        Dim DataColumn_Number As Integer
        Dim DataPoint_number As Integer
        Dim OpenFileStream As System.IO.Stream = Nothing
        Dim FileName_Temp As String
        Dim pno2_1 As Integer
        Dim pno2_2 As Integer
        Dim pno2_3 As Integer

        Result = MsgBox("Do you want to save the data?", MsgBoxStyle.YesNoCancel, "open")
        Select Case Result
            Case MsgBoxResult.Yes
                Result1 = Data_Save_Function(sender, e)
            Case MsgBoxResult.No
                Result1 = Success
            Case MsgBoxResult.Cancel
                Exit Sub
        End Select
        Select Case Result1
            Case Cancel
                Exit Sub
            Case Success
            Case Failed
                MsgBox("A file may be open. Check the files.", MsgBoxStyle.Critical, "open")
                Exit Sub
        End Select

        ' OpenFile opens the chosen file as a stream, and the stream is closed straight away. The
        ' data is read later through file number 1. If OpenFile raises an error, control goes to
        ' err_exit.
        If Main_Form.OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            OpenFileStream = Main_Form.OpenFileDialog1.OpenFile()
            If Not (OpenFileStream Is Nothing) Then
            End If
            If Not (OpenFileStream Is Nothing) Then
                OpenFileStream.Close()
            End If
        Else
            Exit Sub
        End If
        FileName_Temp = Main_Form.OpenFileDialog1.FileName
        ' An empty file name ends the open with no message and leaves the grids as they were.
        If FileName_Temp = "" Then
            Exit Sub
        Else
        End If
        ' This uses file number 1, as Data_Save_Function does. The save above has already closed
        ' that file before this reopens it.
        FileOpen(1, FileName_Temp, OpenMode.Input)
        ' Each Input call reads one comma-separated item, so the loop index counts items, not
        ' lines. A line of nine fields that each end in a comma spans the 10-item stride used
        ' below.
        For Max_Size_Read = 0 To NowSoft_OpenData_End + 10 - 1 'ダミーを入れる
            ' sender is passed ByVal, so using it as the Input buffer does not affect the caller.
            Input(1, sender)
            Data_Read(Max_Size_Read) = sender
            ' EOF is tested after the item is stored, so the last item of the file is kept.
            ' Reading also stops after NowSoft_OpenData_End + 10 items, whatever the file holds.
            If EOF(1) = True Then GoTo Data_Read_End
            ' The table start is found by content, not by position. The last item equal to "P0="
            ' or "Z0=" fixes pno2_1, and the parameter block and the end follow at 10 items per
            ' line. If neither label is found, pno2_1 stays 0.
            If Data_Read(Max_Size_Read) = "P0=" Or Data_Read(Max_Size_Read) = "Z0=" Then
                pno2_1 = Max_Size_Read
                ' Example: with the label at item 10, parameter line r has its value at 10 +
                ' PNTNum * 10 + r * 10 + 1.
                pno2_2 = pno2_1 + (PNTNum * (SaveData_DataValue + crlf_len))
                ' pno2_3 is one past the last parameter line. With the label at item 10 it is 10 +
                ' (PNTNum + PRMNum) * 10, the same value as NowSoft_OpenData_End.
                pno2_3 = pno2_1 + ((PNTNum + PRMNum) * (SaveData_DataValue + crlf_len))
            End If
        Next
Data_Read_End:
        ' The whole file has been read into Data_Read by this point, so all parsing below works
        ' from memory with the file already closed.
        FileClose(1)

        ' Item 0 is the first item of the header line. The exact values "EWH" and "EWR" mark the
        ' two old layouts, and anything else goes to Case Else, which accepts the current layout
        ' only if the item contains "EW".
        DataReadLine = Data_Read(0)
        Select Case DataReadLine
            ' Old files are parsed at fixed item offsets taken from the OldSoft constants. The
            ' pno2_1, pno2_2 and pno2_3 positions found by the read loop are not used in either
            ' old branch.
            Case "EWH"
                ' Old files are identified by their exact first item. "EWH" data always goes to
                ' the Hand grids and "EWR" data to the Rotary grids, whatever INIT_PRM_Menu was
                ' before.
                If InStr(Data_Read(OldSoft_OpenData_PNTStart), "Z") Then
                    If PulseType Then '従来型　ZONE　再現
                        ' This is the value of the first old parameter line, one item after its
                        ' label.
                        INIT_PRM_Menu = Int(Data_Read(OldSoft_OpenData_ZON_PRMStart + 1))
                        ' Items from 6 up to the start of the parameter block are walked one at a
                        ' time, and each index becomes a row and a column. Example: item 6 + 6 * 2
                        ' + 3 = 21 is row 2, column 3.
                        For Max_Size_Read = OldSoft_OpenData_PNTStart To OldSoft_OpenData_ZON_PRMStart - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            DataPoint_number = (Max_Size_Read - OldSoft_OpenData_PNTStart) \ OldData_DataValue    'ｘ行目を取り出し
                            DataColumn_Number = (Max_Size_Read - OldSoft_OpenData_PNTStart) Mod OldData_DataValue   'ｙ列目を取り出し
                            ' Rows at or past ZONNum are dropped here, which covers the extra
                            ' table line of the old zone layout.
                            If DataPoint_number < ZONNum Then
                                Select Case DataColumn_Number
                                    ' Column 0, the row label, is excluded. The upper limit PRMNum
                                    ' - 1 is the only other filter on columns.
                                    Case 1 To PRMNum - 1
                                        ' Zone columns 1 and 2 get two-decimal formatting. Empty
                                        ' text is skipped for the same reason as in the
                                        ' current-layout reader.
                                        If DataColumn_Number < 3 And UDS_data <> "" Then
                                            Main_Form.DataGrid_HandZON.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                        Else
                                            Main_Form.DataGrid_HandZON.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                        End If
                                End Select
                            End If
                        Next Max_Size_Read
                        ' The counter is reset because the parameter loop below reuses it as the
                        ' target grid row, starting from row 0.
                        DataPoint_number = 0
                        ' Only the listed lines are copied, and the n-th listed line goes to
                        ' HandPulsePRM row n. This list must stay in step with the Hand pulse list
                        ' that Save uses.
                        For Max_Size_Read = OldSoft_OpenData_ZON_PRMStart To OldSoft_OpenData_ZON_PRMEnd - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            Select Case Max_Size_Read
                                ' The 11 entries fill HandPulsePRM rows 0 to 10, the rows that the
                                ' New and initial-value routines reset. Each entry adds 1 to step
                                ' past the line's label item. Example: entry 5 is item
                                ' OldSoft_OpenData_ZON_PRMStart + 5 * 6 + 1 = start + 31.
                                Case 0 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 5 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 10 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 22 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 35 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 36 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 37 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 38 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 39 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 43 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 53 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1
                                    Main_Form.DataGrid_HandPulsePRM.Item(1, DataPoint_number).Value = UDS_data
                                    DataPoint_number = DataPoint_number + 1
                            End Select
                        Next Max_Size_Read
                        ' INIT_PRM_Menu is taken from the grid cell just filled. That cell holds
                        ' the same item that set the code above, so later code sees the value as
                        ' it is stored in the grid.
                        INIT_PRM_Menu = Int(Main_Form.DataGrid_HandPulsePRM.Item(1, 0).Value)
                    Else
                        ' A zone file is refused while PulseType is off. The refusal happens
                        ' before any grid changes, and the completion steps at the end are
                        ' skipped.
                        MsgBox("The data is a pulse stream type that is different from the support software's controller type.", MsgBoxStyle.Critical, "open")
                        Exit Sub
                    End If
                Else
                    ' A point file is accepted only when PulseType is 0. Any other PulseType value
                    ' refuses it at the Else below.
                    If PulseType = 0 Then '従来型　ZONE　再現　異なる種類
                        ' This branch uses the 7-item Hand offsets, unlike the 6-item "EWR" point
                        ' branch.
                        INIT_PRM_Menu = Int(Data_Read(OldSoft_OpenData_HandPNT_PRMStart + 1))
                        ' The loop stops one line short of the parameter block, which skips the
                        ' extra line the old layout has after the point table.
                        For Max_Size_Read = OldSoft_OpenData_HandPNTStart To OldSoft_OpenData_HandPNT_PRMStart - OldHandPNTData_DataValue - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            ' Example with 7 items per line: item 7 + 7 * 4 + 2 = 37 is row 4,
                            ' column 2, which is the column that gets two-decimal formatting.
                            DataPoint_number = (Max_Size_Read - OldSoft_OpenData_HandPNTStart) \ OldHandPNTData_DataValue    'ｘ行目を取り出し
                            DataColumn_Number = (Max_Size_Read - OldSoft_OpenData_HandPNTStart) Mod OldHandPNTData_DataValue   'ｙ列目を取り出し
                            Select Case DataColumn_Number
                                Case 1 To PRMNum - 1
                                    ' Point rows format only column 2, while zone rows format
                                    ' columns 1 and 2.
                                    If DataColumn_Number = 2 And UDS_data <> "" Then
                                        Main_Form.DataGrid_HandPNT.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                    Else
                                        Main_Form.DataGrid_HandPNT.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                    End If
                            End Select
                        Next Max_Size_Read
                        DataPoint_number = 0
                        For Max_Size_Read = OldSoft_OpenData_HandPNT_PRMStart To OldSoft_OpenData_HandPNT_PRMEnd - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            Select Case Max_Size_Read
                                ' This 19-entry list holds the same parameter lines that the
                                ' current Hand point save writes, and it fills HandPointPRM rows 0
                                ' to 18 in order.
                                Case 0 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 1 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 2 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 4 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 5 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 7 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 8 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 9 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 10 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 22 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 24 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 25 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 26 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 30 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 31 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 32 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 33 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 35 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1, 36 * OldHandPNTData_DataValue + OldSoft_OpenData_HandPNT_PRMStart + 1
                                    Main_Form.DataGrid_HandPointPRM.Item(1, DataPoint_number).Value = UDS_data
                                    DataPoint_number = DataPoint_number + 1
                            End Select
                        Next Max_Size_Read
                        INIT_PRM_Menu = Int(Main_Form.DataGrid_HandPointPRM.Item(1, 0).Value)
                    Else
                        MsgBox("The data is a point type that is different from the support software's controller type.", MsgBoxStyle.Critical, "open")
                        Exit Sub
                    End If
                End If
            ' The "EWR" branch mirrors the "EWH" one with two differences: every old Rotary file,
            ' point or zone, uses the 6-item offsets, and the data goes to the Rotary grids.
            Case "EWR"
                If InStr(Data_Read(OldSoft_OpenData_PNTStart), "Z") Then
                    If PulseType Then '従来型　ZONE　再現
                        INIT_PRM_Menu = Int(Data_Read(OldSoft_OpenData_ZON_PRMStart + 1))
                        For Max_Size_Read = OldSoft_OpenData_PNTStart To OldSoft_OpenData_ZON_PRMStart - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            DataPoint_number = (Max_Size_Read - OldSoft_OpenData_PNTStart) \ OldData_DataValue    'ｘ行目を取り出し
                            DataColumn_Number = (Max_Size_Read - OldSoft_OpenData_PNTStart) Mod OldData_DataValue   'ｙ列目を取り出し
                            ' Zone files reserve ZONNum + 1 lines, and this check skips the last
                            ' one.
                            If DataPoint_number < ZONNum Then
                                Select Case DataColumn_Number
                                    Case 1 To PRMNum - 1
                                        If DataColumn_Number < 3 And UDS_data <> "" Then
                                            Main_Form.DataGrid_RotaryZON.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                        Else
                                            Main_Form.DataGrid_RotaryZON.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                        End If
                                End Select
                            End If
                        Next Max_Size_Read
                        DataPoint_number = 0
                        For Max_Size_Read = OldSoft_OpenData_ZON_PRMStart To OldSoft_OpenData_ZON_PRMEnd - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            Select Case Max_Size_Read
                                ' This list matches the current Rotary pulse save list entry for
                                ' entry, and its 11 entries fill RotaryPulsePRM rows 0 to 10.
                                ' Example: entry 10 is item OldSoft_OpenData_ZON_PRMStart + 61.
                                Case 0 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 4 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 5 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 10 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 22 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 35 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 36 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 38 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 39 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 43 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1, 53 * OldData_DataValue + OldSoft_OpenData_ZON_PRMStart + 1
                                    Main_Form.DataGrid_RotaryPulsePRM.Item(1, DataPoint_number).Value = UDS_data
                                    DataPoint_number = DataPoint_number + 1
                            End Select
                        Next Max_Size_Read
                        INIT_PRM_Menu = Int(Main_Form.DataGrid_RotaryPulsePRM.Item(1, 0).Value)
                    Else
                        MsgBox("The data is a pulse stream type that is different from the support software's controller type.", MsgBoxStyle.Critical, "open")
                        Exit Sub
                    End If
                Else
                    If PulseType = 0 Then '従来型　ZONE　再現　異なる種類
                        INIT_PRM_Menu = Int(Data_Read(OldSoft_OpenData_PNT_PRMStart + 1))
                        ' The loop stops one line short of the parameter block, which skips the
                        ' extra line after the point table.
                        For Max_Size_Read = OldSoft_OpenData_PNTStart To OldSoft_OpenData_PNT_PRMStart - OldData_DataValue - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            DataPoint_number = (Max_Size_Read - OldSoft_OpenData_PNTStart) \ OldData_DataValue    'ｘ行目を取り出し
                            DataColumn_Number = (Max_Size_Read - OldSoft_OpenData_PNTStart) Mod OldData_DataValue   'ｙ列目を取り出し
                            Select Case DataColumn_Number
                                Case 1 To PRMNum - 1
                                    If DataColumn_Number = 2 And UDS_data <> "" Then
                                        Main_Form.DataGrid_RotaryPNT.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                    Else
                                        Main_Form.DataGrid_RotaryPNT.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                    End If
                            End Select
                        Next Max_Size_Read
                        DataPoint_number = 0
                        For Max_Size_Read = OldSoft_OpenData_PNT_PRMStart To OldSoft_OpenData_PNT_PRMEnd - 1
                            UDS_data = Data_Read(Max_Size_Read)
                            Select Case Max_Size_Read
                                ' These 14 entries fill RotaryPointPRM rows 0 to 13 and match the
                                ' list that the current Rotary point save writes.
                                Case 0 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 1 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 2 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 3 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 4 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 5 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 10 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 21 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 22 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 24 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 25 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 30 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 35 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1, 36 * OldData_DataValue + OldSoft_OpenData_PNT_PRMStart + 1
                                    Main_Form.DataGrid_RotaryPointPRM.Item(1, DataPoint_number).Value = UDS_data
                                    DataPoint_number = DataPoint_number + 1
                            End Select
                        Next Max_Size_Read
                        INIT_PRM_Menu = Int(Main_Form.DataGrid_RotaryPointPRM.Item(1, 0).Value)
                    Else
                        MsgBox("The data is a point type that is different from the support software's controller type.", MsgBoxStyle.Critical, "open")
                        Exit Sub
                    End If
                End If '
            ' This branch reads the current layout at the positions found from the table label
            ' (pno2_1, pno2_2 and pno2_3), not at fixed offsets.
            Case Else '種類データ読込
                ' PRM0's value, the item after the "PRM0=" label, picks the grid family before any
                ' table is read. A file the type check below rejects puts the previous code back.
                INIT_PRM_Menu = Int(Data_Read(pno2_2 + 1))
                ' This is reached only when the first item is neither exactly "EWH" nor "EWR". Any
                ' other first item that contains "EW" is read as the current layout.
                If InStr(Data_Read(0), "EW") Then
                    ' A "Z" in the first table label marks a zone (pulse stream) file, otherwise
                    ' it is a point file. Each kind must match PulseType.
                    If InStr(Data_Read(pno2_1), "Z") Then
                        If PulseType Then 'パルスストリームの場合
                            ' Both bounds come from the label position. The table spans PNTNum
                            ' lines of 10 items, PNTNum * 10 items in all, even for zone files.
                            For Max_Size_Read = pno2_1 To pno2_2 - 1
                                UDS_data = Data_Read(Max_Size_Read)
                                ' Example: item pno2_1 + 23 is row 23 \ 10 = 2 and column 23 Mod
                                ' 10 = 3, which is the quoted field of zone row 2.
                                DataPoint_number = (Max_Size_Read - pno2_1) \ SaveData_DataValue_plus_crlf_len   'ｘ行目を取り出し
                                DataColumn_Number = (Max_Size_Read - pno2_1) Mod SaveData_DataValue_plus_crlf_len   'ｙ列目を取り出し
                                ' Rows from ZONNum up to PNTNum - 1 are the padding lines that the
                                ' pulse save writes with empty fields, and they are skipped here.
                                If DataPoint_number < ZONNum Then
                                    Select Case DataColumn_Number
                                        ' Save writes columns 1 to 5 for zone rows. Columns 6 and
                                        ' up, and the line-end item, are ignored.
                                        Case 1 To 5
                                            Select Case INIT_PRM_Menu
                                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                                    ' Columns 1 and 2 are normalised to two decimals, so
                                                    ' "12.5" becomes "12.50". Empty text is passed
                                                    ' through unchanged, because converting "" to Single
                                                    ' throws and would end the load at err_exit.
                                                    If DataColumn_Number < 3 And UDS_data <> "" Then
                                                        Main_Form.DataGrid_RotaryZON.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                                    Else
                                                        Main_Form.DataGrid_RotaryZON.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                                    End If
                                                Case Else
                                                    If DataColumn_Number < 3 And UDS_data <> "" Then
                                                        Main_Form.DataGrid_HandZON.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                                    Else
                                                        Main_Form.DataGrid_HandZON.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                                    End If
                                            End Select
                                    End Select
                                End If
                            Next Max_Size_Read
                            DataPoint_number = 0
                            ' Parameter lines run from pno2_2 up to pno2_3. Only the item after
                            ' the label of each listed line is copied, and DataPoint_number counts
                            ' grid rows in the order the lines appear.
                            For Max_Size_Read = pno2_2 To pno2_3 - 1
                                UDS_data = Data_Read(Max_Size_Read)
                                Select Case INIT_PRM_Menu
                                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                        Select Case Max_Size_Read
                                            ' This list must match the list in Data_Save_Function
                                            ' item for item. The n-th listed parameter line goes
                                            ' to grid row n, so 11 entries fill rows 0 to 10.
                                            ' Unlisted lines hold "**" and are skipped.
                                            Case 0 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 4 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 5 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 10 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 22 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 35 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 36 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 38 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 39 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 43 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 53 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1
                                                Main_Form.DataGrid_RotaryPulsePRM.Item(1, DataPoint_number).Value = UDS_data
                                                DataPoint_number = DataPoint_number + 1
                                        End Select
                                    Case Else
                                        Select Case Max_Size_Read
                                            ' The Hand pulse list has 11 entries for HandPulsePRM
                                            ' rows 0 to 10. It differs from the Rotary list only
                                            ' in holding 37 instead of 4.
                                            Case 0 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 5 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 10 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 22 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 35 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 36 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 37 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 38 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 39 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 43 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 53 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1
                                                Main_Form.DataGrid_HandPulsePRM.Item(1, DataPoint_number).Value = UDS_data
                                                DataPoint_number = DataPoint_number + 1
                                        End Select
                                End Select
                            Next Max_Size_Read
                            ' Grid row 0 holds PRM0 because 0 is first in every list, so this
                            ' rereads the same menu value from the grid.
                            If INIT_PRM_Menu >= Rotary_ActNo.EWHRT1 And INIT_PRM_Menu <= Rotary_ActNo.EWHRT60 Then
                                INIT_PRM_Menu = Int(Main_Form.DataGrid_RotaryPulsePRM.Item(1, 0).Value)
                            Else
                                INIT_PRM_Menu = Int(Main_Form.DataGrid_HandPulsePRM.Item(1, 0).Value)
                            End If
                        Else
                            INIT_PRM_Menu = Main_Form.BeforePRM0
                            MsgBox("The data is a pulse stream type that is different from the support software's controller type.", MsgBoxStyle.Critical, "open")
                            Exit Sub
                        End If
                    Else        '点列の場合
                        If PulseType = 0 Then
                            ' Point rows have no ZONNum check, so every one of the PNTNum lines
                            ' between the label and the parameter block is copied.
                            For Max_Size_Read = pno2_1 To pno2_2 - 1
                                UDS_data = Data_Read(Max_Size_Read)
                                DataPoint_number = (Max_Size_Read - pno2_1) \ SaveData_DataValue_plus_crlf_len   'ｘ行目を取り出し
                                DataColumn_Number = (Max_Size_Read - pno2_1) Mod SaveData_DataValue_plus_crlf_len   'ｙ列目を取り出し
                                ' The columns copied here are exactly those the save writes for a
                                ' point row: 1 to 5 for Rotary, with column 4 quoted, and 1 to 6
                                ' for Hand, with column 5 quoted.
                                Select Case INIT_PRM_Menu
                                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                        Select Case DataColumn_Number
                                            Case 1 To 5
                                                ' Only the position column, column 2, is
                                                ' reformatted, so "90" becomes "90.00". The other
                                                ' columns keep their text as read.
                                                If DataColumn_Number = 2 And UDS_data <> "" Then
                                                    Main_Form.DataGrid_RotaryPNT.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                                Else
                                                    Main_Form.DataGrid_RotaryPNT.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                                End If
                                        End Select
                                    Case Else
                                        Select Case DataColumn_Number
                                            ' Hand point rows carry columns 1 to 6, one more than
                                            ' Rotary rows.
                                            Case 1 To 6
                                                If DataColumn_Number = 2 And UDS_data <> "" Then
                                                    Main_Form.DataGrid_HandPNT.Item(DataColumn_Number, DataPoint_number).Value = Format(CType(UDS_data, Single), "0.00")
                                                Else
                                                    Main_Form.DataGrid_HandPNT.Item(DataColumn_Number, DataPoint_number).Value = UDS_data
                                                End If
                                        End Select
                                End Select
                            Next Max_Size_Read
                            DataPoint_number = 0
                            ' This is the same parameter walk as in the zone branch, but with the
                            ' point lists. An unlisted line holds "**" and is not copied.
                            For Max_Size_Read = pno2_2 To pno2_3 - 1
                                UDS_data = Data_Read(Max_Size_Read)
                                Select Case INIT_PRM_Menu
                                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                        Select Case Max_Size_Read
                                            ' These 14 entries fill grid rows 0 to 13, the rows
                                            ' reset and printed elsewhere.
                                            Case 0 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 1 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 2 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 3 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 4 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 5 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 10 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 21 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 22 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 24 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 25 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 30 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 35 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 36 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1
                                                Main_Form.DataGrid_RotaryPointPRM.Item(1, DataPoint_number).Value = UDS_data
                                                DataPoint_number = DataPoint_number + 1
                                        End Select
                                    Case Else
                                        Select Case Max_Size_Read
                                            ' These 19 entries fill grid rows 0 to 18.
                                            Case 0 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 1 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 2 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 4 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 5 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 7 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 8 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 9 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 10 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 22 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 24 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 25 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 26 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 30 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 31 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 32 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 33 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 35 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1, 36 * SaveData_DataValue_plus_crlf_len + pno2_2 + 1
                                                Main_Form.DataGrid_HandPointPRM.Item(1, DataPoint_number).Value = UDS_data
                                                DataPoint_number = DataPoint_number + 1
                                        End Select
                                End Select
                            Next Max_Size_Read
                            ' The code is read back from row 0 of the grid just filled.
                            ' INIT_PRM_Menu chose that grid, so this range test sends the read to
                            ' the same grid.
                            If INIT_PRM_Menu >= Rotary_ActNo.EWHRT1 And INIT_PRM_Menu <= Rotary_ActNo.EWHRT60 Then
                                INIT_PRM_Menu = Int(Main_Form.DataGrid_RotaryPointPRM.Item(1, 0).Value)
                            Else
                                INIT_PRM_Menu = Int(Main_Form.DataGrid_HandPointPRM.Item(1, 0).Value)
                            End If
                        Else
                            INIT_PRM_Menu = Main_Form.BeforePRM0
                            MsgBox("The data is a point type that is different from the support software's controller type.", MsgBoxStyle.Critical, "open")
                            Exit Sub
                        End If
                    End If
                Else
                    ' Item 0 has no "EW" in it, so the file is refused. No grid has been changed
                    ' by this point.
                    MsgBox("File cannot be opened.", MsgBoxStyle.Critical, "open")
                    Exit Sub
                End If
        End Select
        ' These steps run only after a complete load, because every rejection path exits before
        ' this point.
        Call Main_Form.SetBeforePRM0()
        Parameter_No_Change()
        MsgBox("Completed.", MsgBoxStyle.OkOnly, "open")
        Exit Sub        'エラー処理
err_exit:
        ' A read error leaves file number 1 open, and the next save or open would fail on it.
        FileClose(1)
        ' Every error in this routine gives this one message, whether it came from opening the
        ' file, reading it or converting a value.
        MsgBox("A file may be open. Check the files.", MsgBoxStyle.Critical, "open")
    End Sub
    '************************************
    '  Subroutine:Save Function
    '************************************
    Public Sub Data_Save_Set(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Data_Save_Function handles its own errors, so this handler catches only failures in this
        ' routine's prompts and messages.
        On Error GoTo err_exit
        Dim Result As Integer
        Dim Result1 As Integer

        Result = MsgBox("Do you want to save the data?", MsgBoxStyle.YesNoCancel, "save")
        Select Case Result
            Case MsgBoxResult.Yes
                Result1 = Data_Save_Function(sender, e)
            ' The No answer leaves Result1 at its default 0, which equals Cancel. The routine then
            ' ends with no save and no message.
            Case MsgBoxResult.No
            Case MsgBoxResult.Cancel
                Exit Sub
        End Select
        Select Case Result1
            Case Cancel
                Exit Sub
            Case Success
                MsgBox("Saved.", MsgBoxStyle.OkOnly, "save")
            Case Failed
                MsgBox("A file may be open. Check the files.", MsgBoxStyle.Critical, "save")
                Exit Sub
        End Select
        Exit Sub
err_exit:
        MsgBox("The data cannot be saved.", MsgBoxStyle.Critical, "save")
    End Sub
    '************************************
    '  Subroutine:Save function
    '************************************
    Public Function Data_Save_Function(ByVal sender As System.Object, ByVal e As System.EventArgs) As Integer
        ' Any error, including a failure to open the file for writing, returns Failed. Callers
        ' report this as a file that may be open.
        On Error GoTo err_exit
        Dim i As Integer
        Dim j As Integer
        ' Each element holds one output line, built field by field in the loops below and written
        ' out in a single pass afterwards.
        Dim Data_Save(SaveData_End) As String
        Dim UDS_data As String
        Dim FileName As String
        Dim Result As Integer
        Dim PointNumber As Integer
        Dim PRMNumber As Integer
        Dim OpenFileStream As System.IO.Stream = Nothing
        ' This counts grid rows. It advances only on listed parameter lines, so grid row order
        ' equals list order.
        Dim PRMNumber2 As Integer = 0

        '値を配列に格納
        If Main_Form.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
        Else
            ' Cancelling the dialog returns before any line is built or any file is opened.
            Return Cancel
        End If

        ' PulseType picks what is saved: a zone table with pulse parameters, or a point table with
        ' point parameters. The header line and the PRM label lines are built the same way in both
        ' branches.
        If PulseType Then
            For PointNumber = 0 To SaveData_End - 1
                ' Nine field passes run for each line, PRMNumber 0 to 8. A pass that adds no text
                ' still adds its comma, so every line has the same number of fields.
                For PRMNumber = 0 To SaveData_DataValue
                    Select Case PointNumber
                        Case 0
                            If PRMNumber = 0 Then
                                ' This drops the first three characters of PRM0_Text, and the rest
                                ' becomes the first item the loader compares with "EW". Text
                                ' shorter than three characters makes Right fail, and the save
                                ' returns Failed.
                                Data_Save(PointNumber) = Microsoft.VisualBasic.Right(Main_Form.PRM0_Text.Text, Microsoft.VisualBasic.Len(Main_Form.PRM0_Text.Text) - 3)
                            Else
                                If PRMNumber = SaveData_DataValue Then
                                    ' The timestamp goes in the last field, in quotes, so that
                                    ' Input reads it back as one item.
                                    Data_Save(PointNumber) = Data_Save(PointNumber) & """" & My.Computer.Clock.LocalTime() & """"
                                End If
                            End If
                        Case SaveData_PNTStart To SaveData_PRMStart - 1
                            ' Rows at or past ZONNum still get their commas. That keeps the zone
                            ' block at PNTNum lines, so the loader's PNTNum * 10 offset to the
                            ' parameters still holds.
                            If PointNumber - SaveData_PNTStart < ZONNum Then
                                Select Case INIT_PRM_Menu
                                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                        Select Case PRMNumber
                                            Case 0
                                                ' The loader finds the table by this exact row-0
                                                ' label, "Z0=" or "P0=".
                                                Data_Save(PointNumber) = "Z" & (PointNumber - SaveData_PNTStart) & "="
                                            Case 3
                                                ' Column 3 is the quoted field of a zone row, so
                                                ' Input keeps it as one item even if it contains a
                                                ' comma.
                                                Data_Save(PointNumber) = Data_Save(PointNumber) & """" & Main_Form.DataGrid_RotaryZON.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value & """"
                                            ' Fields 6 to 8 of a zone row are left empty, and the
                                            ' loader reads columns 1 to 5 only. A row is its "Z2="
                                            ' label, columns 1 and 2, the quoted column 3, then
                                            ' columns 4 and 5.
                                            Case 1, 2, 4, 5
                                                Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_RotaryZON.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value
                                        End Select
                                    Case Else
                                        Select Case PRMNumber
                                            Case 0
                                                Data_Save(PointNumber) = "Z" & (PointNumber - SaveData_PNTStart) & "="
                                            Case 3
                                                Data_Save(PointNumber) = Data_Save(PointNumber) & """" & Main_Form.DataGrid_HandZON.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value & """"
                                            Case 1, 2, 4, 5
                                                Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_HandZON.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value
                                        End Select
                                End Select
                            End If
                        ' Line PRMStart + n gets the label "PRMn=" in field 0 and its value in
                        ' field 1. Fields 2 to 8 stay empty.
                        Case SaveData_PRMStart To NowSoft_OpenData_End - 1
                            Select Case PRMNumber
                                Case 0
                                    Data_Save(PointNumber) = "PRM" & (PointNumber - SaveData_PRMStart) & "="
                                Case 1
                                    Select Case INIT_PRM_Menu
                                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                            Select Case PointNumber - SaveData_PRMStart
                                                ' This list must match the one the loader uses for
                                                ' the same grid. Entry 53 is written only when
                                                ' PRMNum is greater than 53.
                                                Case 0, 4, 5, 10, 22, 35, 36, 38, 39, 43, 53
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_RotaryPulsePRM.Item(PRMNumber, PRMNumber2).Value
                                                    PRMNumber2 = PRMNumber2 + 1
                                                Case Else
                                                    ' Unlisted lines keep their slot with "**", so every
                                                    ' parameter stays at a fixed line offset.
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & "**"
                                            End Select
                                        Case Else
                                            Select Case PointNumber - SaveData_PRMStart
                                                Case 0, 5, 10, 22, 35, 36, 37, 38, 39, 43, 53
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_HandPulsePRM.Item(PRMNumber, PRMNumber2).Value
                                                    PRMNumber2 = PRMNumber2 + 1
                                                Case Else
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & "**"
                                            End Select
                                    End Select
                            End Select
                    End Select
                    ' Every field ends with a comma, including the last one.
                    Data_Save(PointNumber) = Data_Save(PointNumber) & ","
                Next PRMNumber
            Next PointNumber
        Else
            ' The point branch builds the same header and PRM lines, but it fills all PNTNum table
            ' rows with "Pn=" labels, with no ZONNum limit.
            For PointNumber = 0 To SaveData_End - 1
                For PRMNumber = 0 To SaveData_DataValue
                    Select Case PointNumber
                        Case 0
                            If PRMNumber = 0 Then
                                Data_Save(PointNumber) = Microsoft.VisualBasic.Right(Main_Form.PRM0_Text.Text, Microsoft.VisualBasic.Len(Main_Form.PRM0_Text.Text) - 3)
                            Else
                                If PRMNumber = SaveData_DataValue Then
                                    Data_Save(PointNumber) = Data_Save(PointNumber) & """" & My.Computer.Clock.LocalTime() & """"
                                End If
                            End If
                        Case SaveData_PNTStart To SaveData_PRMStart - 1
                            Select Case INIT_PRM_Menu
                                Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                    Select Case PRMNumber
                                        Case 0
                                            Data_Save(PointNumber) = "P" & (PointNumber - SaveData_PNTStart) & "="
                                        Case 4
                                            ' Column 4 is the quoted text field for Rotary points.
                                            ' For Hand points it is column 5.
                                            Data_Save(PointNumber) = Data_Save(PointNumber) & """" & Main_Form.DataGrid_RotaryPNT.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value & """"
                                        Case 1, 2, 3, 5
                                            Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_RotaryPNT.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value
                                    End Select
                                Case Else
                                    Select Case PRMNumber
                                        Case 0
                                            Data_Save(PointNumber) = "P" & (PointNumber - SaveData_PNTStart) & "="
                                        Case 5
                                            Data_Save(PointNumber) = Data_Save(PointNumber) & """" & Main_Form.DataGrid_HandPNT.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value & """"
                                        ' Hand point rows write columns 1 to 6, so fields 7 and 8
                                        ' stay empty. Rotary point rows write columns 1 to 5 and
                                        ' leave fields 6 to 8 empty.
                                        Case 1, 2, 3, 4, 6
                                            Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_HandPNT.Item(PRMNumber, PointNumber - SaveData_PNTStart).Value
                                    End Select
                            End Select
                        ' Unlike the pulse branch, this range ends at SaveData_End - 1, which is
                        ' the last line the loop produces.
                        Case SaveData_PRMStart To SaveData_End - 1
                            Select Case PRMNumber
                                Case 0
                                    Data_Save(PointNumber) = "PRM" & (PointNumber - SaveData_PRMStart) & "="
                                Case 1
                                    Select Case INIT_PRM_Menu
                                        Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                                            Select Case PointNumber - SaveData_PRMStart
                                                Case 0, 1, 2, 3, 4, 5, 10, 21, 22, 24, 25, 30, 35, 36
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_RotaryPointPRM.Item(PRMNumber, PRMNumber2).Value
                                                    PRMNumber2 = PRMNumber2 + 1
                                                Case Else
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & "**"
                                            End Select
                                        Case Else
                                            Select Case PointNumber - SaveData_PRMStart
                                                Case 0, 1, 2, 4, 5, 7, 8, 9, 10, 22, 24, 25, 26, 30, 31, 32, 33, 35, 36
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & Main_Form.DataGrid_HandPointPRM.Item(PRMNumber, PRMNumber2).Value
                                                    PRMNumber2 = PRMNumber2 + 1
                                                Case Else
                                                    Data_Save(PointNumber) = Data_Save(PointNumber) & "**"
                                            End Select
                                    End Select
                            End Select
                    End Select
                    Data_Save(PointNumber) = Data_Save(PointNumber) & ","
                Next PRMNumber
            Next PointNumber
        End If
        FileName = Main_Form.SaveFileDialog1.FileName
        ' The file is opened for output only after every line has been built. An error while
        ' reading the grids therefore returns Failed before the chosen file is created or emptied.
        FileOpen(1, FileName, OpenMode.Output)
        For PointNumber = 0 To SaveData_End - 1
            ' sender is passed ByVal, so reusing it as the line buffer does not affect the caller.
            sender = Data_Save(PointNumber)
            ' Print writes the string as it is, with no quotes or separators added. The commas and
            ' quotes built above are the only delimiters in the file.
            Print(1, sender) ''値を格納
            WriteLine(1)    'PRINTだけでは改行をしないため改行が必要
        Next PointNumber
        ' The file number is released before Success is returned, so Data_Open_Set can use number
        ' 1 again straight after a save.
        FileClose(1)
        Return Success
err_exit:
        Return Failed
    End Function
    '************************************
    '  Subroutine:Printページ設定
    '************************************
    Public Sub Print_PrintPage_Set(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal page As Integer)
        Dim i, j As Integer
        Dim DateTime As String
        Dim Pen As String

        ' The label depends only on these INIT_PRM_Menu ranges. Values outside them print the Hand
        ' label.
        If INIT_PRM_Menu >= Hand_ActNo.EWHA12A And INIT_PRM_Menu <= Hand_ActNo.EWHA36H Then
            Pen = "support software for (Hand)"
        ElseIf INIT_PRM_Menu >= Slider_ActNo.EWM5SA20 And INIT_PRM_Menu <= Slider_ActNo.EWM5HA40 Then
            Pen = "support software (NS slider) "
        ElseIf INIT_PRM_Menu >= Rotary_ActNo.EWHRT1 And INIT_PRM_Menu <= Rotary_ActNo.EWHRT60 Then
            Pen = "support software (Rotary) "
        Else
            Pen = "support software for (Hand)"
        End If

        ' The local time is converted to text once and used in the title of whichever page is
        ' drawn.
        DateTime = My.Computer.Clock.LocalTime
        ' Page 0 prints the point table, page 1 the point parameters, and page 2 the pulse
        ' parameters with the zone table below them.
        Select Case page
            Case 0
                ' Each page draws its title at the top margin, and the table header line follows
                ' 15 below it.
                e.Graphics.DrawString(Pen & "<point data>       " & DateTime, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
                Select Case INIT_PRM_Menu
                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                        ' Rotary headers are drawn for columns 0 to 4 only. i reaches 5, but no
                        ' Case handles it, so column 5 is not printed.
                        For i = 0 To 5
                            Select Case i
                                Case 0, 1, 3
                                    ' Columns are 105 apart for Rotary and 90 apart for Hand. The
                                    ' quoted text column is moved a further 30 to the right, so
                                    ' Rotary column 4 sits at Left + 450.
                                    e.Graphics.DrawString(Main_Form.DataGrid_RotaryPNT.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 105, e.MarginBounds.Top + 15)
                                Case 2
                                    ' On Rotary printouts the header of column 2 is fixed text,
                                    ' and the grid's own header is not used.
                                    e.Graphics.DrawString("position (degrees)", New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 105, e.MarginBounds.Top + 15)
                                Case 4
                                    e.Graphics.DrawString(Main_Form.DataGrid_RotaryPNT.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 105 + 30, e.MarginBounds.Top + 15)
                            End Select
                        Next i
                    Case Else
                        ' Hand headers cover columns 0 to 5, 90 apart, with column 5 moved 30
                        ' further right to Left + 480. i = 6 has no Case and prints nothing.
                        For i = 0 To 6
                            Select Case i
                                Case 0, 1, 2, 3, 4
                                    e.Graphics.DrawString(Main_Form.DataGrid_HandPNT.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + 15)
                                Case 5
                                    e.Graphics.DrawString(Main_Form.DataGrid_HandPNT.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90 + 30, e.MarginBounds.Top + 15)
                            End Select
                        Next i
                End Select

                Select Case INIT_PRM_Menu
                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                        For i = 0 To 5
                            ' Values are drawn column by column: all PNTNum rows of column i are
                            ' drawn before the next column starts, each at the same x as its
                            ' header.
                            For j = 0 To PNTNum - 1
                                Select Case i
                                    Case 0, 1, 2, 3
                                        ' Row j is drawn at Top + (j + 2) * 15, below the title at
                                        ' Top and the headers at Top + 15. Row 0 lands at Top + 30
                                        ' and row 3 at Top + 75.
                                        e.Graphics.DrawString(Main_Form.DataGrid_RotaryPNT.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 105, +e.MarginBounds.Top + ((j + 2) * 15))
                                    Case 4
                                        e.Graphics.DrawString(Main_Form.DataGrid_RotaryPNT.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 105 + 30, +e.MarginBounds.Top + ((j + 2) * 15))
                                End Select
                            Next j
                        Next i
                    Case Else
                        For i = 0 To 6
                            For j = 0 To PNTNum - 1
                                Select Case i
                                    Case 0, 1, 2, 3, 4
                                        ' Hand row values use the same x positions as the Hand
                                        ' headers, so column 5 values also sit at Left + 480.
                                        e.Graphics.DrawString(Main_Form.DataGrid_HandPNT.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, +e.MarginBounds.Top + ((j + 2) * 15))
                                    Case 5
                                        e.Graphics.DrawString(Main_Form.DataGrid_HandPNT.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90 + 30, +e.MarginBounds.Top + ((j + 2) * 15))
                                End Select
                            Next j
                        Next i
                End Select
            Case 1
                ' Page 1 prints columns 0 and 1 of the point parameter grid, 90 apart.
                e.Graphics.DrawString(Pen & "<parameter data>       " & DateTime, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
                Select Case INIT_PRM_Menu
                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                        For i = 0 To 1
                            e.Graphics.DrawString(Main_Form.DataGrid_RotaryPointPRM.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + 15)
                        Next i
                        For i = 0 To 1
                            ' There are 14 Rotary rows here and 19 Hand rows below, the same row
                            ' counts that the loader fills and the reset routines restore.
                            For j = 0 To 13
                                e.Graphics.DrawString(Main_Form.DataGrid_RotaryPointPRM.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + ((j + 2) * 15))
                            Next j
                        Next i
                    Case Else
                        For i = 0 To 1
                            e.Graphics.DrawString(Main_Form.DataGrid_HandPointPRM.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + 15)
                        Next i
                        For i = 0 To 1
                            For j = 0 To 18
                                e.Graphics.DrawString(Main_Form.DataGrid_HandPointPRM.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + ((j + 2) * 15))
                            Next j
                        Next i
                End Select
            Case 2
                ' Pulse parameter rows 0 to 10 are drawn from Top + 30 to Top + 180, well above
                ' the zone table that starts at Top + 400.
                e.Graphics.DrawString(Pen & "<parameter data>       " & DateTime, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
                ' The zone table starts 400 below the top. Its headers are at Top + 415, and row j
                ' is at Top + 430 + 15 * j.
                e.Graphics.DrawString(Pen & "<zone data>", New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + 400)
                Select Case INIT_PRM_Menu
                    Case Rotary_ActNo.EWHRT1 To Rotary_ActNo.EWHRT60
                        For i = 0 To 1
                            e.Graphics.DrawString(Main_Form.DataGrid_RotaryPulsePRM.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + 15)
                        Next i
                        For i = 0 To 1
                            For j = 0 To 10
                                e.Graphics.DrawString(Main_Form.DataGrid_RotaryPulsePRM.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + ((j + 2) * 15))
                            Next j
                        Next i
                        ' Zone columns 0 to 3 are printed, 150 apart for Rotary, at Left, Left +
                        ' 150, Left + 300 and Left + 450. Zone columns 4 and 5 are not printed.
                        For i = 0 To 3
                            Select Case i
                                Case 0
                                    ' Column 0 sits at Left, because i is 0.
                                    e.Graphics.DrawString(Main_Form.DataGrid_RotaryZON.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i, e.MarginBounds.Top + 415)
                                Case Else
                                    e.Graphics.DrawString(Main_Form.DataGrid_RotaryZON.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 150, e.MarginBounds.Top + 415)
                            End Select
                        Next i
                        For i = 0 To 3
                            For j = 0 To ZONNum - 1
                                Select Case i
                                    Case 0
                                        ' Example: Rotary zone row 2, column 3 is drawn at Left +
                                        ' 450 and Top + (4 * 15 + 400) = Top + 460.
                                        e.Graphics.DrawString(Main_Form.DataGrid_RotaryZON.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i, +e.MarginBounds.Top + ((j + 2) * 15 + 400))
                                    Case Else
                                        e.Graphics.DrawString(Main_Form.DataGrid_RotaryZON.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 150, +e.MarginBounds.Top + ((j + 2) * 15 + 400))
                                End Select
                            Next j
                        Next i
                    Case Else
                        For i = 0 To 1
                            e.Graphics.DrawString(Main_Form.DataGrid_HandPulsePRM.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + 15)
                        Next i
                        For i = 0 To 1
                            For j = 0 To 10
                                e.Graphics.DrawString(Main_Form.DataGrid_HandPulsePRM.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 90, e.MarginBounds.Top + ((j + 2) * 15))
                            Next j
                        Next i
                        For i = 0 To 3
                            Select Case i
                                Case 0
                                    e.Graphics.DrawString(Main_Form.DataGrid_HandZON.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i, e.MarginBounds.Top + 415)
                                Case Else
                                    ' Hand zone columns are 140 apart instead of 150, so column 3
                                    ' sits at Left + 420.
                                    e.Graphics.DrawString(Main_Form.DataGrid_HandZON.Columns.Item(i).HeaderText, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 140, e.MarginBounds.Top + 415)
                            End Select
                        Next i
                        For i = 0 To 3
                            For j = 0 To ZONNum - 1
                                Select Case i
                                    Case 0
                                        e.Graphics.DrawString(Main_Form.DataGrid_HandZON.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i, +e.MarginBounds.Top + ((j + 2) * 15 + 400))
                                    Case Else
                                        e.Graphics.DrawString(Main_Form.DataGrid_HandZON.Item(i, j).Value, New Font("Ariel", 9), Brushes.Black, e.MarginBounds.Left + i * 140, +e.MarginBounds.Top + ((j + 2) * 15 + 400))
                                End Select
                            Next j
                        Next i
                End Select
        End Select
    End Sub
End Module
