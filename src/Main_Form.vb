' Declares the controls of a Windows Forms main window as fields: tool strip labels and a button,
' a radio button, a data grid, menu items and separators, text boxes with labels, and file and
' print dialogs. Because the class is Partial, these fields join the class's other declarations at
' compile time. WithEvents lets any method of the class bind to their events with a Handles
' clause, and assigning a new object to a field moves those bindings to it. Each field is Nothing
' until an object is assigned to it.
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    Friend WithEvents Data_Hanni As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Clock_Hyouji As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ZON_hyouji As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' DataGrid_HandZON is the only grid on the form; it is declared separately from ZON_hyouji,
    ''' which is a RadioButton.
    ''' </summary>
    Friend WithEvents DataGrid_HandZON As System.Windows.Forms.DataGridView
    Friend WithEvents 新規作成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 印刷ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 閉じるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem2 is a real menu item, so it can hold drop-down items and raise Click.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 送信ポイントToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 送信パラメータToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 送信ゾーンToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite the name, this field is a ToolStripSeparator, as are ToolStripMenuItem4 and
    ''' ToolStripMenuItem5.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 受信ポイントToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 受信パラメータToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 受信ゾーンToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 初期化ポイントToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 初期化パラメータToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ハンドToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHA12AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHA24AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHA36AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NSスライダToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWM5S_20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWM5S_40ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWM5H_20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWM5H_40ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 初期化ゾーンToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 初期化原点ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 初期化エラー履歴ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents エラー履歴表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Unlike ToolStripMenuItem3, 4 and 5, this field is a ToolStripMenuItem.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NG_Box As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents 受信データ As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Err_Rireki As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' I_ZON is a ToolStripButton, a different type from the RadioButton ZON_hyouji.
    ''' </summary>
    Friend WithEvents I_ZON As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' PrintDialog needs its Document or PrinterSettings set before ShowDialog, or the call throws.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
