''' <summary>
''' Fills the grids on Main_Form with their starting rows and then sets which cells are locked and
''' how they are shaded. Grid_Make first adds one row per index to the point and zone grids, using
''' the counts in データ.PNTNum and データ.ZONNum. It then adds a fixed list of numbered rows to each of
''' the four parameter grids. Styling comes last because the Item(1, 0) and Rows(0) accesses need
''' those rows to exist already. Nothing clears the grids first, so calling this a second time
''' appends another full set of rows.
''' </summary>
Module 立ち上げ

    ''' <summary>
    ''' グリッドの作成
    ''' </summary>
    Public Sub Grid_Make()

        Dim k As Integer
        Dim i As Integer

        'ポイント（静的）_前
        For k = 0 To (データ.PNTNum - 1)
            ' The Hand and Rotary point grids get the same number of rows, each showing its index
            ' in column 0, so row k means the same index in both. When PNTNum is 0 the loop runs
            ' For 0 To -1, which does nothing, and both grids stay empty.
            Main_Form.DataGrid_HandPNT.Rows.Add(New String() {CStr(k), "", "", ""})
            Main_Form.DataGrid_RotaryPNT.Rows.Add(New String() {CStr(k), "", "", ""})
        Next

        'ゾーン（機能）_前
        For i = 0 To (データ.ZONNum - 1)
            ' Zone rows are built the same way from ZONNum. For example, ZONNum = 3 gives rows
            ' showing "0", "1" and "2" in each zone grid.
            Main_Form.DataGrid_HandZON.Rows.Add(New String() {CStr(i), "", "", ""})
            Main_Form.DataGrid_RotaryZON.Rows.Add(New String() {CStr(i), "", "", ""})
        Next

        'ポイントへのパラメータ（ポイントと対応している）
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(0), "", "", "", "", ""})
        ' The numbers in column 0 continue from row 0 but skip values such as 3 and 6. Row index
        ' and shown number therefore match only for rows 0 to 2, and row 3 shows "4". This grid
        ' ends with 19 rows.
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(1), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(2), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(4), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(5), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(7), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(8), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(9), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(10), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(22), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(24), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(25), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(26), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(30), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(31), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(32), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(33), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(35), "", "", "", "", ""})
        Main_Form.DataGrid_HandPointPRM.Rows.Add(New String() {CStr(36), "", "", "", "", ""})

        ' The Rotary point list is separate from the Hand list and has 14 rows. It is unbroken
        ' from 0 to 5, so row 6 is the first where row index and shown number differ, showing
        ' "10".
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(0), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(1), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(2), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(3), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(4), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(5), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(10), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(21), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(22), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(24), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(25), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(30), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(35), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPointPRM.Rows.Add(New String() {CStr(36), "", "", "", "", ""})

        ' Hand pulse rows number 11, and the mismatch starts at row 1, which shows "5".
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(0), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(5), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(10), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(22), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(35), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(36), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(37), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(38), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(39), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(43), "", "", "", "", ""})
        Main_Form.DataGrid_HandPulsePRM.Rows.Add(New String() {CStr(53), "", "", "", "", ""})

        ' Rotary pulse also has 11 rows. It differs from the Hand pulse list only in having 4
        ' where Hand has 37, so from row 1 on the same row index can show different numbers in the
        ' two pulse grids.
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(0), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(4), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(5), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(10), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(22), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(35), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(36), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(38), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(39), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(43), "", "", "", "", ""})
        Main_Form.DataGrid_RotaryPulsePRM.Rows.Add(New String() {CStr(53), "", "", "", "", ""})

        ' The indexer is Item(column, row), so only column 1 of the first row is locked in each
        ' parameter grid. Other cells in that row, and column 1 in later rows, stay editable as
        ' far as this method goes. This line throws if a grid has no rows or fewer than two
        ' columns, which is why it runs after the adds.
        Main_Form.DataGrid_HandPointPRM.Item(1, 0).ReadOnly = True
        Main_Form.DataGrid_RotaryPointPRM.Item(1, 0).ReadOnly = True
        Main_Form.DataGrid_HandPulsePRM.Item(1, 0).ReadOnly = True
        Main_Form.DataGrid_RotaryPulsePRM.Item(1, 0).ReadOnly = True

        ' Columns 0 and 2 to 5 are shaded while column 1 keeps the grid default, so column 1
        ' stands out from the rest. Indexing column 5 assumes six columns, matching the six values
        ' given per row above.
        Main_Form.DataGrid_HandPointPRM.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPointPRM.Columns(2).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPointPRM.Columns(3).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPointPRM.Columns(4).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPointPRM.Columns(5).DefaultCellStyle.BackColor = Color.WhiteSmoke

        Main_Form.DataGrid_RotaryPointPRM.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPointPRM.Columns(2).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPointPRM.Columns(3).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPointPRM.Columns(4).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPointPRM.Columns(5).DefaultCellStyle.BackColor = Color.WhiteSmoke

        Main_Form.DataGrid_HandPulsePRM.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPulsePRM.Columns(2).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPulsePRM.Columns(3).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPulsePRM.Columns(4).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandPulsePRM.Columns(5).DefaultCellStyle.BackColor = Color.WhiteSmoke

        Main_Form.DataGrid_RotaryPulsePRM.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPulsePRM.Columns(2).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPulsePRM.Columns(3).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPulsePRM.Columns(4).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPulsePRM.Columns(5).DefaultCellStyle.BackColor = Color.WhiteSmoke

        ' In DataGridView a row's DefaultCellStyle takes precedence over a column's
        ' DefaultCellStyle. Row 0 therefore shows LightGray across every column, including the
        ' WhiteSmoke ones set just above.
        Main_Form.DataGrid_HandPointPRM.Rows(0).DefaultCellStyle.BackColor = Color.LightGray
        Main_Form.DataGrid_RotaryPointPRM.Rows(0).DefaultCellStyle.BackColor = Color.LightGray
        Main_Form.DataGrid_HandPulsePRM.Rows(0).DefaultCellStyle.BackColor = Color.LightGray
        Main_Form.DataGrid_RotaryPulsePRM.Rows(0).DefaultCellStyle.BackColor = Color.LightGray

        ' The point and zone grids only have their index column shaded. Their three empty columns
        ' are left with the grid's default style.
        Main_Form.DataGrid_HandPNT.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryPNT.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_HandZON.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Main_Form.DataGrid_RotaryZON.Columns(0).DefaultCellStyle.BackColor = Color.WhiteSmoke

    End Sub

End Module
