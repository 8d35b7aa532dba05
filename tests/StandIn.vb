''' <summary>
''' Test helper: starts the controller stand-in (stubs/start.sh --only) on a pseudo-terminal COM1
''' in a new folder, makes that the working folder, and connects the program to it the way a
''' user does: COM port change (or the first COM window), COM1, Set.
''' </summary>
Friend Module StandIn
    Public Pid As String
    Public Folder As String

    ''' <summary>Shows the COM window: at the first start, or by the main window's COM change.</summary>
    Public Sub ToComWindow()
        Ui.Clear()
        If Ui.Read(Function() Ui.Forms.Main_Form.Visible) Then
            Ui.Answer("No")
            Ui.Post(Sub() Ui.Forms.Main_Form.COM_SETTEI.PerformClick())
        Else
            Ui.Run(Sub() Ui.Forms.COM設定.Show())
        End If
        Ui.WaitFor(Function() Ui.Forms.COM設定.Visible)
        Ui.Clear()
    End Sub

    Public Sub Connect(ByVal model As Integer, ByVal type As Integer)
        Dim root = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "../../../.."))
        Dim p = Process.Start(New ProcessStartInfo("bash", $"{root}/stubs/start.sh -v --only {model} {type}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim line = p.StandardOutput.ReadToEnd()
        p.WaitForExit(10000)
        Dim old = Pid
        Folder = line.Split(" "c)(0).Substring(4)
        Pid = line.Split(" "c)(1).Substring(4).Trim()
        Environment.CurrentDirectory = Folder
        ToComWindow()
        If old IsNot Nothing Then Process.Start("kill", old).WaitForExit() Else AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Process.Start("kill", Pid).WaitForExit()
        SetCom1()
    End Sub

    ''' <summary>Connects again to the running stand-in through the COM window.</summary>
    Public Sub Reconnect()
        ToComWindow()
        SetCom1()
    End Sub

    Private Sub SetCom1()
        Ui.WaitFor(Function() Ui.Forms.COM設定.COM_BOX.Items.Contains("COM1"))
        Ui.Clear()
        Ui.Run(Sub()
                   Ui.Forms.COM設定.COM_BOX.SelectedItem = "COM1"
                   Ui.Forms.COM設定.COM_SET.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Ui.Forms.Main_Form.Visible And Ui.Forms.Main_Form.PRM0_Text.Text <> "" And Ui.Forms.Main_Form.R_ERR.Enabled, 30)
    End Sub
End Module

''' <summary>Stops the last stand-in when the "ui" collection is done.</summary>
<CollectionDefinition("ui")>
Public Class UiCollection
    Implements ICollectionFixture(Of UiCollection.LastStandIn)

    Public Class LastStandIn
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            If StandIn.Pid IsNot Nothing Then Process.Start("kill", StandIn.Pid).WaitForExit(10000)
        End Sub
    End Class
End Class
