''' <summary>
''' Work done without a controller: start "Not connected", choose a model, edit, files,
''' calculation.
''' </summary>
<Collection("ui")>
Public Class OfflineTests

    ''' <summary>Starts the program as it starts itself and chooses Not connected, then model.</summary>
    Friend Shared Sub StartOffline(ByVal model As String, ByVal point As Boolean)
        StandIn.ToComWindow()
        Ui.Run(Sub()
                   Dim com = Ui.Forms.COM設定
                   com.COM_BOX.Text = "Not connected"
                   com.COM_SET.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Ui.Forms.SelectForm_SelectController.Visible)
        Ui.Run(Sub()
                   Dim sel = Ui.Forms.SelectForm_SelectController
                   sel.SelectForm.Text = model
                   sel.PointCheckButton.Checked = point
                   sel.PalseCheckButton.Checked = Not point
                   sel.TYPE_SET.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Ui.Forms.Main_Form.Visible)
    End Sub

    ''' <summary>Main_Form's grid of that name (on the UI thread).</summary>
    Private Shared Function Grid(ByVal name As String) As DataGridView
        Return CType(Ui.Forms.Main_Form.Controls.Find(name, True)(0), DataGridView)
    End Function

    ''' <summary>Waits until no message box is open.</summary>
    Private Shared Sub WaitIdle()
        Ui.WaitFor(Function() Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "MessageBoxForm"))
    End Sub

    ''' <summary>Clicks the view radio button: parameter view, or point or zone view.</summary>
    Private Shared Sub View(ByVal parameter As Boolean)
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   If parameter Then
                       m.PRM_hyouji.PerformClick()
                   ElseIf m.PNT_hyouji.Visible Then
                       m.PNT_hyouji.PerformClick()
                   Else
                       m.ZON_hyouji.PerformClick()
                   End If
               End Sub)
    End Sub

    ''' <summary>
    ''' Save (its dialog gets the file name), or Open (its save prompt gets No, its dialog the file
    ''' name). The files are kept in a folder of their own, which the dialogs show quickly.
    ''' </summary>
    Private Shared Function SaveOrOpen(ByVal save As Boolean, ByVal name As String) As String
        ' Each file goes in its own offline-tests folder under the temp path, and the folder is
        ' created first so that either dialog can start in it.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "offline-tests", name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        ' Only a save deletes the file beforehand, so the lines read back afterwards come from
        ' this save; an open needs the file to exist.
        If save Then IO.File.Delete(path)
        Ui.Run(Sub()
                   Ui.Forms.Main_Form.SaveFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(path)
                   Ui.Forms.Main_Form.OpenFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(path)
               End Sub)
        ' The snapshot is emptied here, so the count awaited below counts only the messages raised
        ' by this save or open.
        Ui.Clear()
        ' Open first asks whether to save the current data; that question is answered No before
        ' the click is queued.
        If Not save Then Ui.Answer("No")
        Ui.NextFile = path
        ' The click is queued with Post rather than Run because it opens a file dialog and message
        ' boxes, which would hold a synchronous call until they close.
        Ui.Post(Sub() If save Then Ui.Forms.Main_Form.Data_Save.PerformClick() Else Ui.Forms.Main_Form.Data_Open.PerformClick())
        ' Two messages are awaited in both cases, and callers read the outcome at index 1:
        ' "Saved." after a save, "Completed." or a refusal after an open.
        Ui.WaitFor(Function() Ui.Snapshot().Length = 2)
        WaitIdle()
        Return path
    End Function

    ''' <summary>
    ''' Each row gives a model, point (True) or pulse (False) mode, the data grid that must show,
    ''' and the ending of the window title.
    ''' </summary>
    <Theory>
    <InlineData("85:EWHA24A", True, "DataGrid_HandPNT", "(Hand)")>
    <InlineData("64:EWHRT20A/-B", False, "DataGrid_RotaryZON", "(Rotary)")>
    <InlineData("31:EWM5S*A-40", True, "DataGrid_HandPNT", "(NS Slider)")>
    Public Sub NotConnectedStartShowsMainWindowWithModelGrids(ByVal model As String, ByVal point As Boolean, ByVal data As String, ByVal family As String)
        StartOffline(model, point)
        Ui.Run(Sub()
                   Dim m = Ui.Forms.Main_Form
                   Assert.Equal(model, m.PRM0_Text.Text)
                   Assert.Contains(model, m.PRM0_Text.Items.Cast(Of String)())
                   Assert.EndsWith(family, m.Text)
                   Assert.True(Grid(data).Visible)
               End Sub)
        ' StartOffline ends with the COM window cleared, so an empty snapshot means the whole
        ' offline start showed no message.
        Assert.Empty(Ui.Snapshot())
    End Sub

    <Theory>
    <InlineData("64:EWHRT20A/-B", True, "DataGrid_RotaryPNT", "DataGrid_RotaryPointPRM")>
    <InlineData("86:EWHA36A", False, "DataGrid_HandZON", "DataGrid_HandPulsePRM")>
    Public Sub ViewSwitchShowsParameterGridAndBack(ByVal model As String, ByVal point As Boolean, ByVal data As String, ByVal parameter As String)
        StartOffline(model, point)
        View(True)
        ' Parameter view must show the parameter grid and hide the data grid; the View(False) step
        ' below must swap them back.
        Ui.Run(Sub() Assert.True(Grid(parameter).Visible And Not Grid(data).Visible))
        View(False)
        Ui.Run(Sub() Assert.True(Grid(data).Visible And Not Grid(parameter).Visible))
    End Sub

    ''' <summary>
    ''' A value typed into a cell is checked when the cell is left: kept (and marked red), or the
    ''' program's message is shown and the cell cleared or set back to its default.
    ''' </summary>
    <Theory>
    <InlineData("85:EWHA24A", True, "DataGrid_HandPNT", 2, 0, "A", "5", "5.00")>
    <InlineData("85:EWHA24A", True, "DataGrid_HandPNT", 2, 0, "A", "12", "")>
    <InlineData("85:EWHA24A", True, "DataGrid_HandPNT", 3, 0, "O", "20", "")>
    <InlineData("85:EWHA24A", False, "DataGrid_HandZON", 1, 0, "", "10.5", "")>
    <InlineData("85:EWHA24A", True, "DataGrid_HandPointPRM", 1, 3, "", "150", "100")>
    <InlineData("85:EWHA24A", False, "DataGrid_HandPulsePRM", 1, 2, "", "99", "5")>
    <InlineData("64:EWHRT20A/-B", True, "DataGrid_RotaryPNT", 3, 0, "A", "120", "")>
    <InlineData("64:EWHRT20A/-B", True, "DataGrid_RotaryPointPRM", 1, 4, "", "0", "100")>
    <InlineData("64:EWHRT20A/-B", False, "DataGrid_RotaryZON", 2, 0, "", "400", "")>
    <InlineData("64:EWHRT20A/-B", False, "DataGrid_RotaryPulsePRM", 1, 7, "", "9", "1")>
    Public Sub GridCellIsCheckedOnLeave(ByVal model As String, ByVal point As Boolean, ByVal name As String, ByVal col As Integer, ByVal row As Integer, ByVal mode As String, ByVal text As String, ByVal result As String)
        StartOffline(model, point)
        ' PRM grids are only visible in parameter view, so the view is chosen from the grid name
        ' before any cell is edited.
        View(name.Contains("PRM"))
        Ui.Clear()
        Ui.Post(Sub()
                    Dim g = Grid(name)
                    ' Column 1 holds the mode, such as A or O; the allowed range in the tested
                    ' column depends on it, which is why "5" is kept under A but "12" is not.
                    If mode <> "" Then g.Item(1, row).Value = mode
                    g.Focus()
                    g.CurrentCell = g.Item(col, row)
                    g.BeginEdit(True)
                    g.EditingControl.Text = text
                    ' Moving the current cell to the next row ends the edit and leaves the cell,
                    ' which is what starts the check.
                    g.CurrentCell = g.Item(1, row + 1)
                End Sub)
        ' The check may open a message box, so the test waits for the move to finish and then for
        ' that box to be closed.
        Ui.WaitFor(Function() Grid(name).CurrentCellAddress.Y = row + 1)
        WaitIdle()
        ' A kept value comes back formatted to two decimals. For example, "5" becomes "5.00" and
        ' kept is True, while "150" becomes "100" and kept is False.
        Dim kept = result = text & ".00"
        Ui.Run(Sub()
                   Assert.Equal(result, CStr(Grid(name).Item(col, row).Value))
                   If kept Then Assert.Equal(Drawing.Color.Red, Grid(name).Item(col, row).Style.ForeColor)
               End Sub)
        ' The range message appears exactly when the value was not kept, whether the cell was then
        ' cleared or set back to its default.
        Assert.Equal(kept, Not Ui.Snapshot().Contains("Outside of data range."))
        ' Switching back to the data view leaves it as later steps expect.
        View(False)
    End Sub

    <Fact>
    Public Sub StatusStripShowsInputRangeOfCurrentCell()
        StartOffline("86:EWHA36A", True)
        Ui.Run(Sub()
                   ' Mode U in column 1 sets the range shown for column 3, the cell made current
                   ' next.
                   Grid("DataGrid_HandPNT").Item(1, 0).Value = "U"
                   Grid("DataGrid_HandPNT").CurrentCell = Grid("DataGrid_HandPNT").Item(3, 0)
               End Sub)
        ' Data_Hanni is only updated when the current cell changes, so the test waits for the text
        ' instead of reading it at once.
        Ui.WaitFor(Function() Ui.Forms.Main_Form.Data_Hanni.Text = "Input range :  1.00 - 24.00 (mm/s)")
        ' A second offline start in pulse mode shows the zone grid, whose range here has two
        ' intervals, one negative and one positive.
        StartOffline("31:EWM5S*A-40", False)
        Ui.Run(Sub() Grid("DataGrid_HandZON").CurrentCell = Grid("DataGrid_HandZON").Item(1, 0))
        Ui.WaitFor(Function() Ui.Forms.Main_Form.Data_Hanni.Text = "Input range :  -40.00 - 0.00 or 0.00 - 40.00 (mm)")
    End Sub

    <Fact>
    Public Sub NewDataClearsPointsAndResetsParameters()
        StartOffline("85:EWHA24A", True)
        Ui.Run(Sub()
                   ' One point cell and one parameter are changed, so there is something for New
                   ' Data to clear or reset.
                   Grid("DataGrid_HandPNT").Item(2, 5).Value = "1.00"
                   Grid("DataGrid_HandPointPRM").Item(1, 3).Value = "50"
               End Sub)
        Ui.Clear()
        ' New Data first asks whether to save; No skips the save, so the only messages are the
        ' question and "Completed.".
        Ui.Answer("No")
        Ui.Post(Sub() Ui.Forms.Main_Form.New_Data.PerformClick())
        Ui.WaitMessage("Completed.")
        Ui.Run(Sub()
                   Assert.Equal("", CStr(Grid("DataGrid_HandPNT").Item(2, 5).Value))
                   ' The parameter returns to "100", the same default that an out-of-range value
                   ' falls back to in GridCellIsCheckedOnLeave.
                   Assert.Equal("100", CStr(Grid("DataGrid_HandPointPRM").Item(1, 3).Value))
               End Sub)
        Assert.Equal({"Do you want to save the data?", "Completed."}, Ui.Snapshot())
    End Sub

    ''' <summary>
    ''' The file has a model line, 64 point lines and 64 parameter lines; parameters not in the grid
    ''' are "**". Opening it puts the values back.
    ''' </summary>
    <Fact>
    Public Sub SavedFileHasItsLayoutAndOpensBack()
        StartOffline("85:EWHA24A", True)
        Ui.Run(Sub()
                   Dim g = Grid("DataGrid_HandPNT")
                   g.Item(1, 0).Value = "A" : g.Item(2, 0).Value = "5.00" : g.Item(3, 0).Value = "20" : g.Item(5, 0).Value = "first, point"
                   Grid("DataGrid_HandPointPRM").Item(1, 3).Value = "50"
               End Sub)
        Dim lines = IO.File.ReadAllLines(SaveOrOpen(True, "point.csv"))
        Assert.Equal("Saved.", Ui.Snapshot()(1))
        Assert.Equal(129, lines.Length)
        Assert.StartsWith("EWHA24A,,,,,,,,""", lines(0))
        ' The comment contains a comma, so it is written in double quotes to stay one CSV field.
        Assert.Equal("P0=,A,5.00,20,,""first, point"",,,,", lines(1))
        Assert.Equal({"PRM3=,**,,,,,,,,", "PRM4=,50,,,,,,,,"}, lines.Skip(68).Take(2))
        ' Opened on another family (set by the select form), the file brings its own back.
        StartOffline("31:EWM5S*A-40", True)
        Ui.Run(Sub()
                   ' The comment is emptied and the parameter reset to "100", so the asserts below
                   ' can only pass if the open restores them.
                   Grid("DataGrid_HandPNT").Item(5, 0).Value = ""
                   Grid("DataGrid_HandPointPRM").Item(1, 3).Value = "100"
               End Sub)
        SaveOrOpen(False, "point.csv")
        Assert.Equal("Completed.", Ui.Snapshot()(1))
        Ui.Run(Sub()
                   Assert.Equal("first, point", CStr(Grid("DataGrid_HandPNT").Item(5, 0).Value))
                   Assert.Equal("50", CStr(Grid("DataGrid_HandPointPRM").Item(1, 3).Value))
                   ' Row 0, column 2 of the parameter grid is checked to confirm that the file's
                   ' model took over from the slider model.
                   Assert.Equal("84 - 90", CStr(Grid("DataGrid_HandPointPRM").Item(2, 0).Value))
                   Assert.EndsWith("(Hand)", Ui.Forms.Main_Form.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenRefusesFileOfTheOtherTypeAndKeepsTheModel()
        StartOffline("64:EWHRT20A/-B", True)
        ' The rotary file is saved in point mode; it is then opened in a Hand program started in
        ' pulse mode.
        SaveOrOpen(True, "rotary.csv")
        StartOffline("85:EWHA24A", False)
        SaveOrOpen(False, "rotary.csv")
        ' Index 1 holds the refusal, shown after the save question.
        Assert.Equal("The data is a point type that is different from the support software's controller type.", Ui.Snapshot()(1))
        View(True)
        ' The pulse parameter grid is still shown, so the model and mode chosen at start were
        ' kept.
        Ui.Run(Sub() Assert.True(Grid("DataGrid_HandPulsePRM").Visible))
        View(False)
    End Sub

    ''' <summary>Runs where the default printer writes PDF files to ~/PDF (CUPS with cups-pdf).</summary>
    <Theory>
    <InlineData("85:EWHA24A", "DataGrid_HandPNT", 5, "last point")>
    <InlineData("64:EWHRT20A/-B", "DataGrid_RotaryPNT", 2, "123.45")>
    Public Sub PrintGivesPointAndParameterPages(ByVal model As String, ByVal name As String, ByVal col As Integer, ByVal value As String)
        ' Run returns "" when lpstat cannot be started, so the test also returns without asserting
        ' when there is no lpstat or no PDF default printer.
        If Not Run("lpstat", "-d").Contains("PDF") Then Return
        Dim folder = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        StartOffline(model, True)
        Ui.Run(Sub() Grid(name).Item(col, 63).Value = value)
        ' The files already there are noted first, so only the files this print makes are read.
        Dim before = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder), {})
        Ui.Post(Sub() Ui.Forms.Main_Form.Data_Print.PerformClick())
        Dim made() As String = {}
        Dim limit = DateTime.Now.AddSeconds(30)
        ' The folder is checked every 500 ms until two new files exist (point pages and parameter
        ' pages), or until 30 seconds have passed.
        While made.Length < 2 And DateTime.Now < limit
            Thread.Sleep(500)
            If IO.Directory.Exists(folder) Then made = IO.Directory.GetFiles(folder).Except(before).ToArray()
        End While
        Thread.Sleep(1000)
        ' With "-" as the output, pdftotext writes the text to standard output, which Run returns;
        ' the text of every new file is joined before the checks.
        Dim text = String.Join("", made.Select(Function(f) Run("pdftotext", "-layout """ & f & """ -")))
        Assert.Contains("<point data>", text)
        Assert.Contains(value, text)
        Assert.Contains("<parameter data>", text)
    End Sub

    Private Shared Function Run(ByVal file As String, ByVal args As String) As String
        Try
            Dim p = Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            ' Output is read to its end before WaitForExit, so the whole text is in hand once the
            ' process has exited.
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        Catch ex As ComponentModel.Win32Exception
            Return ""
        End Try
    End Function

    ''' <summary>Fills the tact time boxes of a group in screen order.</summary>
    Private Shared Sub Fill(ByVal group As String, ByVal figures As String)
        ' SetA_ has four boxes and every other group has five; values fill them from the first, so
        ' "10 20 50" leaves the last SetA_ box as it was.
        Dim names = If(group = "SetA_", {"Kyori", "Speed", "Acceration", "Inertia"}, {"Kyori", "Speed", "Acceration", "Haji", "HajiSpeed"})
        ' The figures are split on single spaces, so a string with more figures than names runs
        ' past the end of names.
        Dim values = figures.Split(" "c)
        For i = 0 To values.Length - 1
            Ui.Forms.Main_Form.Controls.Find(group & names(i) & "TextBox", True)(0).Text = values(i)
        Next
    End Sub

    <Theory>
    <InlineData("85:EWHA24A", "SetA_", "10 20 50", "511.4", "maximum acceleration    : 1750.000 (mm/s^2)")>
    <InlineData("85:EWHA24A", "SetU_", "10 20 50 2 5", "808.9", "gripping time                 : 400.000 (ms)")>
    <InlineData("64:EWHRT20A/-B", "SetA_", "90 100 100 0", "199.7", "acceleration distance          : 15.000 (deg)")>
    <InlineData("64:EWHRT20A/-B", "SetA_", "-90 100 100 0", "199.7", "acceleration distance          : 15.000 (deg)")>
    Public Sub TactTimeIsCalculatedWithDetails(ByVal model As String, ByVal group As String, ByVal figures As String, ByVal total As String, ByVal detail As String)
        StartOffline(model, True)
        Ui.Clear()
        Ui.Run(Sub()
                   Fill(group, figures)
                   ' Calculation runs within the click, so the total can be checked in the same UI
                   ' call.
                   CType(Ui.Forms.Main_Form.Controls.Find(group & "CalculationButton", True)(0), Button).PerformClick()
                   Assert.Equal(total, Ui.Forms.Main_Form.TotalTimeTextBox.Text)
               End Sub)
        ' The details appear in a message box, so the click is queued with Post, and the test
        ' waits for that one message.
        Ui.Post(Sub() Ui.Forms.Main_Form.DetailsDisplayButton.PerformClick())
        Ui.WaitFor(Function() Ui.Snapshot().Length = 1)
        Assert.Contains(detail, Ui.Snapshot()(0))
    End Sub

    ''' <summary>
    ''' An empty field, or a gripping distance longer than the move, gives the program's message at
    ''' Calculate; a speed outside the model's range gives it when left, and is set to the maximum.
    ''' </summary>
    <Theory>
    <InlineData("SetA_", "10 20 50", "SetA_SpeedTextBox", "", "SetA_CalculationButton", "Check the figures that were input.")>
    <InlineData("SetU_", "10 20 50 2 5", "SetU_HajiTextBox", "12", "SetU_CalculationButton", "Check the figures that were input.")>
    <InlineData("SetA_", "10 20 50", "SetA_SpeedTextBox", "50", "SetA_KyoriTextBox", "Outside of data range.")>
    Public Sub TactTimeFieldErrorGivesMessage(ByVal group As String, ByVal figures As String, ByVal box As String, ByVal text As String, ByVal target As String, ByVal message As String)
        StartOffline("85:EWHA24A", True)
        Ui.Clear()
        Ui.Post(Sub()
                    Fill(group, figures)
                    Dim f = Ui.Forms.Main_Form.Controls.Find(box, True)(0)
                    Dim t = Ui.Forms.Main_Form.Controls.Find(target, True)(0)
                    ' The box is focused before its text is set, so the later click or focus
                    ' change is what leaves it and triggers its check.
                    f.Focus()
                    f.Text = text
                    ' A Button target means a Calculate click, which checks every field. A text
                    ' box target only moves the focus, which checks the box being left.
                    If TypeOf t Is Button Then CType(t, Button).PerformClick() Else t.Focus()
                End Sub)
        Ui.WaitFor(Function() Ui.Snapshot().Length = 1)
        Assert.Equal(message, Ui.Snapshot()(0))
        ' The maximum is set once the answered message box has returned.
        If target = "SetA_KyoriTextBox" Then Ui.WaitFor(Function() Ui.Forms.Main_Form.SetA_SpeedTextBox.Text = "35")
    End Sub

    <Fact>
    Public Sub TactTimeBoxesTakeOnlyFigures()
        StartOffline("85:EWHA24A", True)
        ' OnKeyPress is protected, so it is called through reflection to run the box's KeyPress
        ' handling on a made-up key; Handled = True means the key was refused.
        Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim refused = Ui.Read(Function() "a5-.x".Select(Function(c)
                                                             Dim e As New KeyPressEventArgs(c)
                                                             press.Invoke(Ui.Forms.Main_Form.SetA_KyoriTextBox, {e})
                                                             Return e.Handled
                                                         End Function).ToArray())
        ' For "a5-.x", the letters are refused, while the digit, minus sign and point are
        ' accepted.
        Assert.Equal({True, False, False, False, True}, refused)
    End Sub

    ''' <summary>
    ''' 機種切替 opens the select form over the disabled main window; the drop-down changes the model
    ''' at once. Both offer the model's initial parameters, also after the same model was chosen
    ''' again in the COM window.
    ''' </summary>
    <Fact>
    Public Sub ChangeModelBySelectFormAndByDropDown()
        StartOffline("85:EWHA24A", True)
        ' The second start goes through the main window's COM change, so the same model is chosen
        ' a second time in the COM window.
        StartOffline("85:EWHA24A", True)
        Ui.Post(Sub() Ui.Forms.Main_Form.CH_TYPE.PerformClick())
        ' The select form must be up and the main window disabled before the form is filled.
        Ui.WaitFor(Function() Ui.Forms.SelectForm_SelectController.Visible And Not Ui.Forms.Main_Form.Enabled)
        Ui.Clear()
        ' The answer Yes is set before the select form is used, so the question about substituting
        ' initial parameters is answered as soon as it shows.
        Ui.Answer("Yes")
        Ui.Post(Sub()
                    Dim sel = Ui.Forms.SelectForm_SelectController
                    sel.RotaryRadioButton.PerformClick()
                    sel.SelectForm.Text = "62:EWHRT5A/-B"
                    sel.PalseCheckButton.PerformClick()
                    sel.TYPE_SET.PerformClick()
                End Sub)
        ' Pulse mode on a rotary model shows the zone grid, and the first parameter becomes "62",
        ' the number in front of the chosen model.
        Ui.WaitFor(Function() Ui.Forms.Main_Form.Enabled And Grid("DataGrid_RotaryZON").Visible And CStr(Grid("DataGrid_RotaryPulsePRM").Item(1, 0).Value) = "62")
        Ui.Answer("Yes")
        ' Selecting in the drop-down changes the model at once and asks the same question,
        ' answered by the second Yes.
        Ui.Post(Sub() Ui.Forms.Main_Form.PRM0_Text.SelectedItem = "65:EWHRT40A/-B")
        Ui.WaitFor(Function() CStr(Grid("DataGrid_RotaryPulsePRM").Item(1, 0).Value) = "65")
        WaitIdle()
        ' The question is asked twice, once for each way of changing the model.
        Assert.Equal(Enumerable.Repeat("Do you want to substitute the initial parameter value for the setting value?", 2), Ui.Snapshot())
    End Sub

    <Fact>
    Public Sub VersionInformationShowsSoftwareVersion()
        StartOffline("85:EWHA24A", True)
        Ui.Clear()
        Ui.Post(Sub() Ui.Forms.Main_Form.Ver.PerformClick())
        Ui.WaitMessage("Support software version : Ver.")
    End Sub

    <Fact>
    Public Sub ComPortChangeAsksToSaveAndShowsComWindow()
        StartOffline("85:EWHA24A", True)
        Ui.Clear()
        ' The COM change asks to save first; No goes on without saving.
        Ui.Answer("No")
        Ui.Post(Sub() Ui.Forms.Main_Form.COM_SETTEI.PerformClick())
        ' The main window must be hidden, and the COM window must offer "Not connected" again.
        Ui.WaitFor(Function() Ui.Forms.COM設定.Visible And Not Ui.Forms.Main_Form.Visible And Ui.Forms.COM設定.COM_BOX.Items.Contains("Not connected"))
        Assert.Equal({"Do you want to save the data?"}, Ui.Snapshot())
        ' Starting offline once more leaves the program in the main window.
        StartOffline("85:EWHA24A", True)
    End Sub

    ''' <summary>Window close and menu 閉じる ask to save; Cancel keeps the program open.</summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub CloseAsksToSaveAndCancelKeepsWindow(ByVal menu As Boolean)
        StartOffline("85:EWHA24A", True)
        Ui.Clear()
        Ui.Answer("Cancel")
        ' menu = True uses the 閉じる menu item, and False closes the form directly; both are posted
        ' because the save question is modal.
        Ui.Post(Sub() If menu Then Ui.Forms.Main_Form.閉じるToolStripMenuItem.PerformClick() Else Ui.Forms.Main_Form.Close())
        Ui.WaitFor(Function() Ui.Snapshot().Length = 1)
        WaitIdle()
        Assert.Equal({"Do you want to save the data?"}, Ui.Snapshot())
        ' After Cancel, the single save question is the only message, and the main window is still
        ' open.
        Assert.True(Ui.Read(Function() Ui.Forms.Main_Form.Visible))
    End Sub
End Class
