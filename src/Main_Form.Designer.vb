<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Form
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Dim ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新規作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.閉じるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.送信ポイントToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.送信パラメータToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.送信ゾーンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.受信ポイントToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.受信パラメータToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.受信ゾーンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.初期化ポイントToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.初期化パラメータToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ハンドToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHA12AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHA24AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHA36AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHA6HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHA12HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHA24HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHA36HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NSスライダToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWM5S_20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWM5S_40ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWM5H_20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWM5H_40ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ロータリToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHRT1AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHRT3AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHRT5AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHRT10AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHRT20AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHRT40AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EWHRT60AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.初期化パラメータToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.初期化ゾーンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.初期化原点ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.初期化エラー履歴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.エラー履歴表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.照合ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.連続運転ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.原点復帰ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スタートToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ストップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サーボToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サーボOFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ブレーキToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動作切替ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カウンタクリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.COMポート変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.フリーコマンド送受信ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.機種切替ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NSスライダ機種切替ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サイズ検出機能ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ティーチング設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.New_Data = New System.Windows.Forms.ToolStripButton()
        Me.Data_Open = New System.Windows.Forms.ToolStripButton()
        Me.Data_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Data_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.COM_SETTEI = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.I_PNT = New System.Windows.Forms.ToolStripButton()
        Me.I_PRM = New System.Windows.Forms.ToolStripButton()
        Me.I_ZON = New System.Windows.Forms.ToolStripButton()
        Me.I_ORG = New System.Windows.Forms.ToolStripButton()
        Me.I_ERR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.W_PNT = New System.Windows.Forms.ToolStripButton()
        Me.W_PRM = New System.Windows.Forms.ToolStripButton()
        Me.PRM0_Text = New System.Windows.Forms.ToolStripComboBox()
        Me.W_ZON = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PNT = New System.Windows.Forms.ToolStripButton()
        Me.PRM = New System.Windows.Forms.ToolStripButton()
        Me.ZON = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.R_ERR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ver = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.CH_TYPE = New System.Windows.Forms.ToolStripButton()
        Me.NS_CHANGE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.VERIFICATION = New System.Windows.Forms.ToolStripButton()
        Me.GridSetGroup = New System.Windows.Forms.GroupBox()
        Me.PNT_hyouji = New System.Windows.Forms.RadioButton()
        Me.PRM_hyouji = New System.Windows.Forms.RadioButton()
        Me.ZON_hyouji = New System.Windows.Forms.RadioButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.DataGrid_HandPNT = New System.Windows.Forms.DataGridView()
        Me.DataGridView_PNT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_iti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_sokudo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_lebel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_bikou = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGrid_HandPointPRM = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGrid_HandPulsePRM = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGrid_HandZON = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGrid_RotaryPNT = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim RotaryPNT_CommentColumn As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim RotaryPNT_TeachColumn As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGrid_RotaryPointPRM = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGrid_RotaryPulsePRM = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGrid_RotaryZON = New System.Windows.Forms.DataGridView()
        Dim RotaryZON_NoColumn As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim RotaryZON_Zone1Column As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim RotaryZON_Zone2Column As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim RotaryZON_CommentColumn As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim RotaryZON_Teach1Column As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Dim RotaryZON_Teach2Column As System.Windows.Forms.DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PointDriveGroup = New System.Windows.Forms.GroupBox()
        Me.ORG = New System.Windows.Forms.Button()
        Me.MOVP = New System.Windows.Forms.Button()
        Me.STOP_C = New System.Windows.Forms.Button()
        Me.SERVO = New System.Windows.Forms.Button()
        Me.BRK = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NOW_POS = New System.Windows.Forms.TextBox()
        Me.position_label_mm = New System.Windows.Forms.Label()
        Me.position_label_deg = New System.Windows.Forms.Label()
        Me.ZoneDriveGroup = New System.Windows.Forms.GroupBox()
        Me.ZONE_ORG = New System.Windows.Forms.Button()
        Me.ZONE_SERVO = New System.Windows.Forms.Button()
        Me.ZONE_STOP = New System.Windows.Forms.Button()
        Me.ZONE_BRK = New System.Windows.Forms.Button()
        Me.ZONE_MOVE_CHANGE = New System.Windows.Forms.Button()
        Me.ZONE_COUNTER_CLEAR = New System.Windows.Forms.Button()
        Me.ZONE_ALARM_CLEAR = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ZONE_NOW_POS = New System.Windows.Forms.TextBox()
        Me.ZONE_position_label_mm = New System.Windows.Forms.Label()
        Me.ZONE_position_label_deg = New System.Windows.Forms.Label()
        Me.IOGroup = New System.Windows.Forms.GroupBox()
        Me.O_READY = New System.Windows.Forms.Label()
        Me.O_BUSY = New System.Windows.Forms.Label()
        Me.O_INPOS = New System.Windows.Forms.Label()
        Me.O_HOLD = New System.Windows.Forms.Label()
        Me.I_P0 = New System.Windows.Forms.Label()
        Me.I_P1 = New System.Windows.Forms.Label()
        Me.I_P2 = New System.Windows.Forms.Label()
        Me.I_P3 = New System.Windows.Forms.Label()
        Me.I_P4 = New System.Windows.Forms.Label()
        Me.I_P5 = New System.Windows.Forms.Label()
        Me.I_START = New System.Windows.Forms.Label()
        Me.I_STOP = New System.Windows.Forms.Label()
        Me.II_ORG = New System.Windows.Forms.Label()
        Me.SpecialGroup = New System.Windows.Forms.GroupBox()
        Me.SetSize_Button = New System.Windows.Forms.Button()
        Me.SetKasou_Button = New System.Windows.Forms.Button()
        Me.R_ERR_Button = New System.Windows.Forms.Button()
        Me.COMMAND_Button = New System.Windows.Forms.Button()
        Me.TactZoneGroup = New System.Windows.Forms.GroupBox()
        Me.TotalDisplayGroup = New System.Windows.Forms.GroupBox()
        Me.TotalTimeNameLabel = New System.Windows.Forms.Label()
        Me.TotalTimeTextBox = New System.Windows.Forms.TextBox()
        Me.TotalTimeUnitLabel = New System.Windows.Forms.Label()
        Me.DetailsDisplayButton = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PulseTotalTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PulseRateTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PulseSpeedTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SetU_TactPointGroup = New System.Windows.Forms.GroupBox()
        Me.SetU_KyoriNameLabel = New System.Windows.Forms.Label()
        Me.SetU_KyoriTextBox = New System.Windows.Forms.TextBox()
        Me.SetU_KyoriUnitLabel = New System.Windows.Forms.Label()
        Me.SetU_SpeedNameLabel = New System.Windows.Forms.Label()
        Me.SetU_SpeedTextBox = New System.Windows.Forms.TextBox()
        Me.SetU_SpeedUnitLabel = New System.Windows.Forms.Label()
        Me.SetU_AccerationNameLabel = New System.Windows.Forms.Label()
        Me.SetU_AccerationTextBox = New System.Windows.Forms.TextBox()
        Me.SetU_AccerationUnitLabel = New System.Windows.Forms.Label()
        Me.SetU_HajiNameLabel = New System.Windows.Forms.Label()
        Me.SetU_HajiTextBox = New System.Windows.Forms.TextBox()
        Me.SetU_HajiUnitLabel = New System.Windows.Forms.Label()
        Me.SetU_HajiSpeedNameLabel = New System.Windows.Forms.Label()
        Me.SetU_HajiSpeedTextBox = New System.Windows.Forms.TextBox()
        Me.SetU_HajiSpeedUnitLabel = New System.Windows.Forms.Label()
        Me.SetU_CalculationButton = New System.Windows.Forms.Button()
        Me.SetA_TactPointGroup = New System.Windows.Forms.GroupBox()
        Me.SetA_Inertia10UnitLabel = New System.Windows.Forms.Label()
        Me.SetA_InertiamUnitLabel = New System.Windows.Forms.Label()
        Me.SetA_KyoriNameLabel = New System.Windows.Forms.Label()
        Me.SetA_KyoriTextBox = New System.Windows.Forms.TextBox()
        Me.SetA_KyoriUnitLabel = New System.Windows.Forms.Label()
        Me.SetA_SpeedNameLabel = New System.Windows.Forms.Label()
        Me.SetA_SpeedTextBox = New System.Windows.Forms.TextBox()
        Me.SetA_SpeedUnitLabel = New System.Windows.Forms.Label()
        Me.SetA_AccerationNameLabel = New System.Windows.Forms.Label()
        Me.SetA_AccerationTextBox = New System.Windows.Forms.TextBox()
        Me.SetA_AccerationUnitLabel = New System.Windows.Forms.Label()
        Me.SetA_InertiaNameLabel = New System.Windows.Forms.Label()
        Me.SetA_InertiaTextBox = New System.Windows.Forms.TextBox()
        Me.SetA_InertiaUnitLabel = New System.Windows.Forms.Label()
        Me.SetA_CalculationButton = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NG_Box = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.受信データ = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Err_Rireki = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.COM_Hyouji = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Data_Hanni = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Clock_Hyouji = New System.Windows.Forms.ToolStripLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.GridMonitorTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GridSetGroup.SuspendLayout()
        Me.PointDriveGroup.SuspendLayout()
        Me.ZoneDriveGroup.SuspendLayout()
        Me.IOGroup.SuspendLayout()
        Me.SpecialGroup.SuspendLayout()
        Me.TactZoneGroup.SuspendLayout()
        Me.SetA_TactPointGroup.SuspendLayout()
        Me.SetU_TactPointGroup.SuspendLayout()
        Me.TotalDisplayGroup.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.DataGrid_HandPNT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_HandPointPRM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_HandPulsePRM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_HandZON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_RotaryPNT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_RotaryPointPRM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_RotaryPulsePRM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_RotaryZON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ファイルToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.ToolStripMenuItem8})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1200, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成ToolStripMenuItem, Me.開くToolStripMenuItem, Me.保存ToolStripMenuItem, Me.印刷ToolStripMenuItem, Me.閉じるToolStripMenuItem})
        ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        ファイルToolStripMenuItem.Size = New System.Drawing.Size(70, 22)
        ファイルToolStripMenuItem.Text = "File"
        '
        '新規作成ToolStripMenuItem
        '
        Me.新規作成ToolStripMenuItem.Name = "新規作成ToolStripMenuItem"
        Me.新規作成ToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.新規作成ToolStripMenuItem.Text = "New"
        '
        '開くToolStripMenuItem
        '
        Me.開くToolStripMenuItem.Name = "開くToolStripMenuItem"
        Me.開くToolStripMenuItem.Size = New System.Drawing.Size(70, 22)
        Me.開くToolStripMenuItem.Text = "Open"
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Size = New System.Drawing.Size(70, 22)
        Me.保存ToolStripMenuItem.Text = "Save"
        '
        '印刷ToolStripMenuItem
        '
        Me.印刷ToolStripMenuItem.Name = "印刷ToolStripMenuItem"
        Me.印刷ToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.印刷ToolStripMenuItem.Text = "Print"
        '
        '閉じるToolStripMenuItem
        '
        Me.閉じるToolStripMenuItem.Name = "閉じるToolStripMenuItem"
        Me.閉じるToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.閉じるToolStripMenuItem.Text = "Close"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.送信ポイントToolStripMenuItem, Me.送信パラメータToolStripMenuItem, Me.送信ゾーンToolStripMenuItem, Me.ToolStripMenuItem3, Me.受信ポイントToolStripMenuItem, Me.受信パラメータToolStripMenuItem, Me.受信ゾーンToolStripMenuItem, Me.ToolStripMenuItem4, Me.初期化ポイントToolStripMenuItem, Me.初期化パラメータToolStripMenuItem, Me.初期化パラメータToolStripMenuItem1, Me.初期化ゾーンToolStripMenuItem, Me.初期化原点ToolStripMenuItem, Me.初期化エラー履歴ToolStripMenuItem, Me.ToolStripMenuItem5, Me.エラー履歴表示ToolStripMenuItem, Me.ToolStripSeparator16, Me.照合ToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem2.Text = "Communication"
        '
        '送信ポイントToolStripMenuItem
        '
        Me.送信ポイントToolStripMenuItem.Name = "送信ポイントToolStripMenuItem"
        Me.送信ポイントToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.送信ポイントToolStripMenuItem.Text = "Send points"
        '
        '送信パラメータToolStripMenuItem
        '
        Me.送信パラメータToolStripMenuItem.Name = "送信パラメータToolStripMenuItem"
        Me.送信パラメータToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.送信パラメータToolStripMenuItem.Text = "Send parameters"
        '
        '送信ゾーンToolStripMenuItem
        '
        Me.送信ゾーンToolStripMenuItem.Name = "送信ゾーンToolStripMenuItem"
        Me.送信ゾーンToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.送信ゾーンToolStripMenuItem.Text = "Send zones"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(60, 6)
        '
        '受信ポイントToolStripMenuItem
        '
        Me.受信ポイントToolStripMenuItem.Name = "受信ポイントToolStripMenuItem"
        Me.受信ポイントToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.受信ポイントToolStripMenuItem.Text = "Receive points"
        '
        '受信パラメータToolStripMenuItem
        '
        Me.受信パラメータToolStripMenuItem.Name = "受信パラメータToolStripMenuItem"
        Me.受信パラメータToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.受信パラメータToolStripMenuItem.Text = "Receive parameters"
        '
        '受信ゾーンToolStripMenuItem
        '
        Me.受信ゾーンToolStripMenuItem.Name = "受信ゾーンToolStripMenuItem"
        Me.受信ゾーンToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.受信ゾーンToolStripMenuItem.Text = "Receive zones"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(60, 6)
        '
        '初期化ポイントToolStripMenuItem
        '
        Me.初期化ポイントToolStripMenuItem.Name = "初期化ポイントToolStripMenuItem"
        Me.初期化ポイントToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.初期化ポイントToolStripMenuItem.Text = "Initialize points"
        '
        '初期化パラメータToolStripMenuItem
        '
        Me.初期化パラメータToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ハンドToolStripMenuItem, Me.NSスライダToolStripMenuItem, Me.ロータリToolStripMenuItem})
        Me.初期化パラメータToolStripMenuItem.Name = "初期化パラメータToolStripMenuItem"
        Me.初期化パラメータToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.初期化パラメータToolStripMenuItem.Text = "Initialize parameters"
        '
        'ハンドToolStripMenuItem
        '
        Me.ハンドToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EWHA12AToolStripMenuItem, Me.EWHA24AToolStripMenuItem, Me.EWHA36AToolStripMenuItem, Me.EWHA6HToolStripMenuItem, Me.EWHA12HToolStripMenuItem, Me.EWHA24HToolStripMenuItem, Me.EWHA36HToolStripMenuItem})
        Me.ハンドToolStripMenuItem.Name = "ハンドToolStripMenuItem"
        Me.ハンドToolStripMenuItem.Size = New System.Drawing.Size(70, 22)
        Me.ハンドToolStripMenuItem.Text = "Hand"
        '
        'EWHA12AToolStripMenuItem
        '
        Me.EWHA12AToolStripMenuItem.Name = "EWHA12AToolStripMenuItem"
        Me.EWHA12AToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EWHA12AToolStripMenuItem.Text = "84:EWHA12A"
        '
        'EWHA24AToolStripMenuItem
        '
        Me.EWHA24AToolStripMenuItem.Name = "EWHA24AToolStripMenuItem"
        Me.EWHA24AToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EWHA24AToolStripMenuItem.Text = "85:EWHA24A"
        '
        'EWHA36AToolStripMenuItem
        '
        Me.EWHA36AToolStripMenuItem.Name = "EWHA36AToolStripMenuItem"
        Me.EWHA36AToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EWHA36AToolStripMenuItem.Text = "86:EWHA36A"
        '
        'EWHA6HToolStripMenuItem
        '
        Me.EWHA6HToolStripMenuItem.Name = "EWHA6HToolStripMenuItem"
        Me.EWHA6HToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.EWHA6HToolStripMenuItem.Text = "87:EWHA6H"
        '
        'EWHA12HToolStripMenuItem
        '
        Me.EWHA12HToolStripMenuItem.Name = "EWHA12HToolStripMenuItem"
        Me.EWHA12HToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EWHA12HToolStripMenuItem.Text = "88:EWHA12H"
        '
        'EWHA24HToolStripMenuItem
        '
        Me.EWHA24HToolStripMenuItem.Name = "EWHA24HToolStripMenuItem"
        Me.EWHA24HToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EWHA24HToolStripMenuItem.Text = "89:EWHA24H"
        '
        'EWHA36HToolStripMenuItem
        '
        Me.EWHA36HToolStripMenuItem.Name = "EWHA36HToolStripMenuItem"
        Me.EWHA36HToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EWHA36HToolStripMenuItem.Text = "90:EWHA36H"
        '
        'NSスライダToolStripMenuItem
        '
        Me.NSスライダToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EWM5S_20ToolStripMenuItem, Me.EWM5S_40ToolStripMenuItem, Me.EWM5H_20ToolStripMenuItem, Me.EWM5H_40ToolStripMenuItem})
        Me.NSスライダToolStripMenuItem.Name = "NSスライダToolStripMenuItem"
        Me.NSスライダToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.NSスライダToolStripMenuItem.Text = "NS slider"
        '
        'EWM5S_20ToolStripMenuItem
        '
        Me.EWM5S_20ToolStripMenuItem.Name = "EWM5S_20ToolStripMenuItem"
        Me.EWM5S_20ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EWM5S_20ToolStripMenuItem.Text = "30:EWM5S*A-20"
        '
        'EWM5S_40ToolStripMenuItem
        '
        Me.EWM5S_40ToolStripMenuItem.Name = "EWM5S_40ToolStripMenuItem"
        Me.EWM5S_40ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EWM5S_40ToolStripMenuItem.Text = "31:EWM5S*A-40"
        '
        'EWM5H_20ToolStripMenuItem
        '
        Me.EWM5H_20ToolStripMenuItem.Name = "EWM5H_20ToolStripMenuItem"
        Me.EWM5H_20ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EWM5H_20ToolStripMenuItem.Text = "32:EWM5H*A-20"
        '
        'EWM5H_40ToolStripMenuItem
        '
        Me.EWM5H_40ToolStripMenuItem.Name = "EWM5H_40ToolStripMenuItem"
        Me.EWM5H_40ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EWM5H_40ToolStripMenuItem.Text = "33:EWM5H*A-40"
        '
        'ロータリToolStripMenuItem
        '
        Me.ロータリToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EWHRT1AToolStripMenuItem, Me.EWHRT3AToolStripMenuItem, Me.EWHRT5AToolStripMenuItem, Me.EWHRT10AToolStripMenuItem, Me.EWHRT20AToolStripMenuItem, Me.EWHRT40AToolStripMenuItem, Me.EWHRT60AToolStripMenuItem})
        Me.ロータリToolStripMenuItem.Name = "ロータリToolStripMenuItem"
        Me.ロータリToolStripMenuItem.Size = New System.Drawing.Size(84, 22)
        Me.ロータリToolStripMenuItem.Text = "Rotary"
        '
        'EWHRT1AToolStripMenuItem
        '
        Me.EWHRT1AToolStripMenuItem.Name = "EWHRT1AToolStripMenuItem"
        Me.EWHRT1AToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EWHRT1AToolStripMenuItem.Text = "50:EWHRT1A"
        '
        'EWHRT3AToolStripMenuItem
        '
        Me.EWHRT3AToolStripMenuItem.Name = "EWHRT3AToolStripMenuItem"
        Me.EWHRT3AToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EWHRT3AToolStripMenuItem.Text = "61:EWHRT3A/-B"
        '
        'EWHRT5AToolStripMenuItem
        '
        Me.EWHRT5AToolStripMenuItem.Name = "EWHRT5AToolStripMenuItem"
        Me.EWHRT5AToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EWHRT5AToolStripMenuItem.Text = "62:EWHRT5A/-B"
        '
        'EWHRT10AToolStripMenuItem
        '
        Me.EWHRT10AToolStripMenuItem.Name = "EWHRT10AToolStripMenuItem"
        Me.EWHRT10AToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.EWHRT10AToolStripMenuItem.Text = "63:EWHRT10A/-B"
        '
        'EWHRT20AToolStripMenuItem
        '
        Me.EWHRT20AToolStripMenuItem.Name = "EWHRT20AToolStripMenuItem"
        Me.EWHRT20AToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.EWHRT20AToolStripMenuItem.Text = "64:EWHRT20A/-B"
        '
        'EWHRT40AToolStripMenuItem
        '
        Me.EWHRT40AToolStripMenuItem.Name = "EWHRT40AToolStripMenuItem"
        Me.EWHRT40AToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.EWHRT40AToolStripMenuItem.Text = "65:EWHRT40A/-B"
        '
        'EWHRT60AToolStripMenuItem
        '
        Me.EWHRT60AToolStripMenuItem.Name = "EWHRT60AToolStripMenuItem"
        Me.EWHRT60AToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.EWHRT60AToolStripMenuItem.Text = "66:EWHRT60A/-B"
        '
        '初期化パラメータToolStripMenuItem1
        '
        Me.初期化パラメータToolStripMenuItem1.Name = "初期化パラメータToolStripMenuItem1"
        Me.初期化パラメータToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.初期化パラメータToolStripMenuItem1.Text = "Initialize parameters"
        Me.初期化パラメータToolStripMenuItem1.Visible = False
        '
        '初期化ゾーンToolStripMenuItem
        '
        Me.初期化ゾーンToolStripMenuItem.Name = "初期化ゾーンToolStripMenuItem"
        Me.初期化ゾーンToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.初期化ゾーンToolStripMenuItem.Text = "Initialize zones"
        '
        '初期化原点ToolStripMenuItem
        '
        Me.初期化原点ToolStripMenuItem.Name = "初期化原点ToolStripMenuItem"
        Me.初期化原点ToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.初期化原点ToolStripMenuItem.Text = "Initialize origin"
        '
        '初期化エラー履歴ToolStripMenuItem
        '
        Me.初期化エラー履歴ToolStripMenuItem.Name = "初期化エラー履歴ToolStripMenuItem"
        Me.初期化エラー履歴ToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.初期化エラー履歴ToolStripMenuItem.Text = "Initialize error history"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(60, 6)
        '
        'エラー履歴表示ToolStripMenuItem
        '
        Me.エラー履歴表示ToolStripMenuItem.Name = "エラー履歴表示ToolStripMenuItem"
        Me.エラー履歴表示ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.エラー履歴表示ToolStripMenuItem.Text = "Show error history"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(60, 6)
        '
        '照合ToolStripMenuItem
        '
        Me.照合ToolStripMenuItem.Name = "照合ToolStripMenuItem"
        Me.照合ToolStripMenuItem.Size = New System.Drawing.Size(84, 22)
        Me.照合ToolStripMenuItem.Text = "Verify"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.連続運転ToolStripMenuItem, Me.原点復帰ToolStripMenuItem, Me.スタートToolStripMenuItem, Me.ストップToolStripMenuItem, Me.サーボToolStripMenuItem, Me.サーボOFFToolStripMenuItem, Me.ブレーキToolStripMenuItem, Me.動作切替ToolStripMenuItem, Me.カウンタクリアToolStripMenuItem, Me.ToolStripSeparator12, Me.COMポート変更ToolStripMenuItem, Me.ToolStripMenuItem6, Me.フリーコマンド送受信ToolStripMenuItem, Me.ToolStripSeparator14, Me.機種切替ToolStripMenuItem, Me.NSスライダ機種切替ToolStripMenuItem, Me.サイズ検出機能ToolStripMenuItem, Me.ティーチング設定ToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem1.Text = "Tools"
        '
        '連続運転ToolStripMenuItem
        '
        Me.連続運転ToolStripMenuItem.Name = "連続運転ToolStripMenuItem"
        Me.連続運転ToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.連続運転ToolStripMenuItem.Text = "Continuous operation"
        Me.連続運転ToolStripMenuItem.Visible = False
        '
        '原点復帰ToolStripMenuItem
        '
        Me.原点復帰ToolStripMenuItem.Name = "原点復帰ToolStripMenuItem"
        Me.原点復帰ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.原点復帰ToolStripMenuItem.Text = "Return to origin"
        '
        'スタートToolStripMenuItem
        '
        Me.スタートToolStripMenuItem.Name = "スタートToolStripMenuItem"
        Me.スタートToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.スタートToolStripMenuItem.Text = "Start"
        '
        'ストップToolStripMenuItem
        '
        Me.ストップToolStripMenuItem.Name = "ストップToolStripMenuItem"
        Me.ストップToolStripMenuItem.Size = New System.Drawing.Size(70, 22)
        Me.ストップToolStripMenuItem.Text = "Stop"
        '
        'サーボToolStripMenuItem
        '
        Me.サーボToolStripMenuItem.Name = "サーボToolStripMenuItem"
        Me.サーボToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.サーボToolStripMenuItem.Text = "Servo"
        '
        'サーボOFFToolStripMenuItem
        '
        Me.サーボOFFToolStripMenuItem.Name = "サーボOFFToolStripMenuItem"
        Me.サーボOFFToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.サーボOFFToolStripMenuItem.Text = "Servo OFF"
        '
        'ブレーキToolStripMenuItem
        '
        Me.ブレーキToolStripMenuItem.Name = "ブレーキToolStripMenuItem"
        Me.ブレーキToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.ブレーキToolStripMenuItem.Text = "Brake"
        '
        '動作切替ToolStripMenuItem
        '
        Me.動作切替ToolStripMenuItem.Name = "動作切替ToolStripMenuItem"
        Me.動作切替ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.動作切替ToolStripMenuItem.Text = "Operation change"
        '
        'カウンタクリアToolStripMenuItem
        '
        Me.カウンタクリアToolStripMenuItem.Name = "カウンタクリアToolStripMenuItem"
        Me.カウンタクリアToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.カウンタクリアToolStripMenuItem.Text = "Counter clear"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(60, 6)
        '
        'COMポート変更ToolStripMenuItem
        '
        Me.COMポート変更ToolStripMenuItem.Name = "COMポート変更ToolStripMenuItem"
        Me.COMポート変更ToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.COMポート変更ToolStripMenuItem.Text = "Change COM port"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(60, 6)
        '
        'フリーコマンド送受信ToolStripMenuItem
        '
        Me.フリーコマンド送受信ToolStripMenuItem.Name = "フリーコマンド送受信ToolStripMenuItem"
        Me.フリーコマンド送受信ToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.フリーコマンド送受信ToolStripMenuItem.Text = "Free command"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(60, 6)
        '
        '機種切替ToolStripMenuItem
        '
        Me.機種切替ToolStripMenuItem.Name = "機種切替ToolStripMenuItem"
        Me.機種切替ToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.機種切替ToolStripMenuItem.Text = "Model change"
        '
        'NSスライダ機種切替ToolStripMenuItem
        '
        Me.NSスライダ機種切替ToolStripMenuItem.Name = "NSスライダ機種切替ToolStripMenuItem"
        Me.NSスライダ機種切替ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.NSスライダ機種切替ToolStripMenuItem.Text = "NS slider model change"
        '
        'サイズ検出機能ToolStripMenuItem
        '
        Me.サイズ検出機能ToolStripMenuItem.Name = "サイズ検出機能ToolStripMenuItem"
        Me.サイズ検出機能ToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.サイズ検出機能ToolStripMenuItem.Text = "Size detection"
        '
        'ティーチング設定ToolStripMenuItem
        '
        Me.ティーチング設定ToolStripMenuItem.Name = "ティーチング設定ToolStripMenuItem"
        Me.ティーチング設定ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.ティーチング設定ToolStripMenuItem.Text = "Teaching"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョン情報ToolStripMenuItem})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripMenuItem8.Text = "Help"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "Version information"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.New_Data, Me.Data_Open, Me.Data_Save, Me.ToolStripSeparator1, Me.Data_Print, Me.ToolStripSeparator2, Me.COM_SETTEI, Me.ToolStripSeparator3, Me.I_PNT, Me.I_PRM, Me.I_ZON, Me.I_ORG, Me.I_ERR, Me.ToolStripSeparator4, Me.W_PNT, Me.W_PRM, Me.PRM0_Text, Me.W_ZON, Me.ToolStripSeparator5, Me.PNT, Me.PRM, Me.ZON, Me.ToolStripSeparator6, Me.R_ERR, Me.ToolStripSeparator7, Me.Ver, Me.ToolStripSeparator13, Me.CH_TYPE, Me.NS_CHANGE, Me.ToolStripSeparator15, Me.VERIFICATION})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1200, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'New_Data
        '
        Me.New_Data.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.New_Data.Name = "New_Data"
        Me.New_Data.Size = New System.Drawing.Size(26, 22)
        Me.New_Data.Text = "New"
        '
        'Data_Open
        '
        Me.Data_Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Data_Open.Name = "Data_Open"
        Me.Data_Open.Size = New System.Drawing.Size(32, 22)
        Me.Data_Open.Text = "Open"
        '
        'Data_Save
        '
        Me.Data_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Data_Save.Name = "Data_Save"
        Me.Data_Save.Size = New System.Drawing.Size(32, 22)
        Me.Data_Save.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Data_Print
        '
        Me.Data_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Data_Print.Name = "Data_Print"
        Me.Data_Print.Size = New System.Drawing.Size(38, 22)
        Me.Data_Print.Text = "Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'COM_SETTEI
        '
        Me.COM_SETTEI.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.COM_SETTEI.Name = "COM_SETTEI"
        Me.COM_SETTEI.Size = New System.Drawing.Size(26, 22)
        Me.COM_SETTEI.Text = "COM"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'I_PNT
        '
        Me.I_PNT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.I_PNT.Name = "I_PNT"
        Me.I_PNT.Size = New System.Drawing.Size(56, 22)
        Me.I_PNT.Text = "Init PNT"
        '
        'I_PRM
        '
        Me.I_PRM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.I_PRM.Name = "I_PRM"
        Me.I_PRM.Size = New System.Drawing.Size(56, 22)
        Me.I_PRM.Text = "Init PRM"
        '
        'I_ZON
        '
        Me.I_ZON.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.I_ZON.Name = "I_ZON"
        Me.I_ZON.Size = New System.Drawing.Size(56, 22)
        Me.I_ZON.Text = "Init ZON"
        '
        'I_ORG
        '
        Me.I_ORG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.I_ORG.Name = "I_ORG"
        Me.I_ORG.Size = New System.Drawing.Size(56, 22)
        Me.I_ORG.Text = "Init ORG"
        '
        'I_ERR
        '
        Me.I_ERR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.I_ERR.Name = "I_ERR"
        Me.I_ERR.Size = New System.Drawing.Size(56, 22)
        Me.I_ERR.Text = "Init ERR"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'W_PNT
        '
        Me.W_PNT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.W_PNT.Name = "W_PNT"
        Me.W_PNT.Size = New System.Drawing.Size(56, 22)
        Me.W_PNT.Text = "Send PNT"
        '
        'W_PRM
        '
        Me.W_PRM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.W_PRM.Name = "W_PRM"
        Me.W_PRM.Size = New System.Drawing.Size(56, 22)
        Me.W_PRM.Text = "Send PRM"
        '
        'PRM0_Text
        '
        Me.PRM0_Text.Items.AddRange(New Object() {"84:EWHA12A", "85:EWHA24A", "86:EWHA36A", "87:EWHA6H", "88:EWHA12H", "89:EWHA24H", "90:EWHA36H"})
        Me.PRM0_Text.Name = "PRM0_Text"
        Me.PRM0_Text.Size = New System.Drawing.Size(130, 25)
        '
        'W_ZON
        '
        Me.W_ZON.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.W_ZON.Name = "W_ZON"
        Me.W_ZON.Size = New System.Drawing.Size(56, 22)
        Me.W_ZON.Text = "Send ZON"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'PNT
        '
        Me.PNT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PNT.Name = "PNT"
        Me.PNT.Size = New System.Drawing.Size(56, 22)
        Me.PNT.Text = "Recv PNT"
        '
        'PRM
        '
        Me.PRM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PRM.Name = "PRM"
        Me.PRM.Size = New System.Drawing.Size(56, 22)
        Me.PRM.Text = "Recv PRM"
        '
        'ZON
        '
        Me.ZON.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ZON.Name = "ZON"
        Me.ZON.Size = New System.Drawing.Size(56, 22)
        Me.ZON.Text = "Recv ZON"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'R_ERR
        '
        Me.R_ERR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.R_ERR.Name = "R_ERR"
        Me.R_ERR.Size = New System.Drawing.Size(62, 22)
        Me.R_ERR.Text = "Error log"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'Ver
        '
        Me.Ver.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Ver.Name = "Ver"
        Me.Ver.Size = New System.Drawing.Size(50, 22)
        Me.Ver.Text = "Version"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'CH_TYPE
        '
        Me.CH_TYPE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CH_TYPE.Name = "CH_TYPE"
        Me.CH_TYPE.Size = New System.Drawing.Size(38, 22)
        Me.CH_TYPE.Text = "Model"
        '
        'NS_CHANGE
        '
        Me.NS_CHANGE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NS_CHANGE.Name = "NS_CHANGE"
        Me.NS_CHANGE.Size = New System.Drawing.Size(56, 22)
        Me.NS_CHANGE.Text = "NS model"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'VERIFICATION
        '
        Me.VERIFICATION.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VERIFICATION.Name = "VERIFICATION"
        Me.VERIFICATION.Size = New System.Drawing.Size(44, 22)
        Me.VERIFICATION.Text = "Verify"
        '
        'GridSetGroup
        '
        Me.GridSetGroup.BackColor = System.Drawing.Color.LightBlue
        Me.GridSetGroup.Controls.Add(Me.PNT_hyouji)
        Me.GridSetGroup.Controls.Add(Me.PRM_hyouji)
        Me.GridSetGroup.Controls.Add(Me.ZON_hyouji)
        Me.GridSetGroup.Controls.Add(Me.ProgressBar1)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_HandPNT)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_HandPointPRM)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_HandPulsePRM)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_HandZON)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_RotaryPNT)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_RotaryPointPRM)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_RotaryPulsePRM)
        Me.GridSetGroup.Controls.Add(Me.DataGrid_RotaryZON)
        Me.GridSetGroup.Location = New System.Drawing.Point(6, 52)
        Me.GridSetGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridSetGroup.Name = "GridSetGroup"
        Me.GridSetGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridSetGroup.Size = New System.Drawing.Size(712, 177)
        Me.GridSetGroup.TabIndex = 3
        Me.GridSetGroup.TabStop = False
        Me.GridSetGroup.Text = "Data"
        '
        'PNT_hyouji
        '
        Me.PNT_hyouji.AutoSize = True
        Me.PNT_hyouji.Checked = True
        Me.PNT_hyouji.Location = New System.Drawing.Point(12, 16)
        Me.PNT_hyouji.Name = "PNT_hyouji"
        Me.PNT_hyouji.Size = New System.Drawing.Size(57, 19)
        Me.PNT_hyouji.TabIndex = 0
        Me.PNT_hyouji.TabStop = True
        Me.PNT_hyouji.Text = "Point"
        Me.PNT_hyouji.UseVisualStyleBackColor = True
        '
        'PRM_hyouji
        '
        Me.PRM_hyouji.AutoSize = True
        Me.PRM_hyouji.Location = New System.Drawing.Point(100, 16)
        Me.PRM_hyouji.Name = "PRM_hyouji"
        Me.PRM_hyouji.Size = New System.Drawing.Size(85, 19)
        Me.PRM_hyouji.TabIndex = 1
        Me.PRM_hyouji.Text = "Parameter"
        Me.PRM_hyouji.UseVisualStyleBackColor = True
        '
        'ZON_hyouji
        '
        Me.ZON_hyouji.AutoSize = True
        Me.ZON_hyouji.Location = New System.Drawing.Point(210, 16)
        Me.ZON_hyouji.Name = "ZON_hyouji"
        Me.ZON_hyouji.Size = New System.Drawing.Size(50, 19)
        Me.ZON_hyouji.TabIndex = 2
        Me.ZON_hyouji.Text = "Zone"
        Me.ZON_hyouji.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(480, 18)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(220, 16)
        Me.ProgressBar1.TabIndex = 3
        '
        'DataGrid_HandPNT
        '
        Me.DataGrid_HandPNT.AllowUserToAddRows = False
        Me.DataGrid_HandPNT.AllowUserToDeleteRows = False
        Me.DataGrid_HandPNT.ColumnHeadersHeight = 40
        Me.DataGrid_HandPNT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_HandPNT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView_PNT, Me.DataGridViewTextBoxColumn8, Me.DataGridView_iti, Me.DataGridView_sokudo, Me.DataGridView_lebel, Me.DataGridView_bikou, Me.Column8})
        Me.DataGrid_HandPNT.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_HandPNT.Name = "DataGrid_HandPNT"
        Me.DataGrid_HandPNT.RowTemplate.Height = 22
        Me.DataGrid_HandPNT.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_HandPNT.TabIndex = 4
        '
        'DataGridView_PNT
        '
        Me.DataGridView_PNT.HeaderText = "No."
        Me.DataGridView_PNT.Name = "DataGridView_PNT"
        Me.DataGridView_PNT.ReadOnly = True
        Me.DataGridView_PNT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridView_PNT.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Mode"
        Me.DataGridViewTextBoxColumn8.Name = "PRM_Q1"
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 76
        '
        'DataGridView_iti
        '
        Me.DataGridView_iti.HeaderText = "Position (mm)"
        Me.DataGridView_iti.Name = "Brake_Stroke"
        Me.DataGridView_iti.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridView_iti.Width = 88
        '
        'DataGridView_sokudo
        '
        Me.DataGridView_sokudo.HeaderText = "Speed"
        Me.DataGridView_sokudo.Name = "POS"
        Me.DataGridView_sokudo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridView_sokudo.Width = 88
        '
        'DataGridView_lebel
        '
        Me.DataGridView_lebel.HeaderText = "Force"
        Me.DataGridView_lebel.Name = "Speed_Pattern_No"
        Me.DataGridView_lebel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridView_lebel.Width = 82
        '
        'DataGridView_bikou
        '
        Me.DataGridView_bikou.HeaderText = "Comment"
        Me.DataGridView_bikou.Name = "PRM_Q4"
        Me.DataGridView_bikou.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridView_bikou.Width = 164
        '
        'Column8
        '
        Me.Column8.HeaderText = "Teach"
        Me.Column8.Name = "Command_Type"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 82
        '
        'DataGrid_HandPointPRM
        '
        Me.DataGrid_HandPointPRM.AllowUserToAddRows = False
        Me.DataGrid_HandPointPRM.AllowUserToDeleteRows = False
        Me.DataGrid_HandPointPRM.ColumnHeadersHeight = 40
        Me.DataGrid_HandPointPRM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_HandPointPRM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.DataGrid_HandPointPRM.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_HandPointPRM.Name = "DataGrid_HandPointPRM"
        Me.DataGrid_HandPointPRM.RowTemplate.Height = 22
        Me.DataGrid_HandPointPRM.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_HandPointPRM.TabIndex = 5
        Me.DataGrid_HandPointPRM.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "No."
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "Value"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 63
        '
        'Column3
        '
        Me.Column3.HeaderText = "Range"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 183
        '
        'Column4
        '
        Me.Column4.HeaderText = "Unit"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 82
        '
        'Column5
        '
        Me.Column5.HeaderText = "Default"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 57
        '
        'Column6
        '
        Me.Column6.HeaderText = "Description"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 195
        '
        'DataGrid_HandPulsePRM
        '
        Me.DataGrid_HandPulsePRM.AllowUserToAddRows = False
        Me.DataGrid_HandPulsePRM.AllowUserToDeleteRows = False
        Me.DataGrid_HandPulsePRM.ColumnHeadersHeight = 40
        Me.DataGrid_HandPulsePRM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_HandPulsePRM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13})
        Me.DataGrid_HandPulsePRM.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_HandPulsePRM.Name = "DataGrid_HandPulsePRM"
        Me.DataGrid_HandPulsePRM.RowTemplate.Height = 22
        Me.DataGrid_HandPulsePRM.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_HandPulsePRM.TabIndex = 6
        Me.DataGrid_HandPulsePRM.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "No."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 63
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Range"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 183
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 82
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Default"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 57
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 195
        '
        'DataGrid_HandZON
        '
        Me.DataGrid_HandZON.AllowUserToAddRows = False
        Me.DataGrid_HandZON.AllowUserToDeleteRows = False
        Me.DataGrid_HandZON.ColumnHeadersHeight = 40
        Me.DataGrid_HandZON.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_HandZON.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.DataGrid_HandZON.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_HandZON.Name = "DataGrid_HandZON"
        Me.DataGrid_HandZON.RowTemplate.Height = 22
        Me.DataGrid_HandZON.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_HandZON.TabIndex = 7
        Me.DataGrid_HandZON.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "No."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 52
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Zone 1 (mm)"
        Me.DataGridViewTextBoxColumn2.Name = "POS"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 129
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Zone 2 (mm)"
        Me.DataGridViewTextBoxColumn3.Name = "Brake_Stroke"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 129
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Comment"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 168
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Teach 1"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 84
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Teach 2"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 84
        '
        'DataGrid_RotaryPNT
        '
        Me.DataGrid_RotaryPNT.AllowUserToAddRows = False
        Me.DataGrid_RotaryPNT.AllowUserToDeleteRows = False
        Me.DataGrid_RotaryPNT.ColumnHeadersHeight = 40
        Me.DataGrid_RotaryPNT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_RotaryPNT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, RotaryPNT_CommentColumn, RotaryPNT_TeachColumn})
        Me.DataGrid_RotaryPNT.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_RotaryPNT.Name = "DataGrid_RotaryPNT"
        Me.DataGrid_RotaryPNT.RowTemplate.Height = 22
        Me.DataGrid_RotaryPNT.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_RotaryPNT.TabIndex = 8
        Me.DataGrid_RotaryPNT.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "No."
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Mode"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 120
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Position (deg)"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 151
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Speed (%)"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 82
        '
        'RotaryPNT_CommentColumn
        '
        RotaryPNT_CommentColumn.HeaderText = "Comment"
        RotaryPNT_CommentColumn.Name = "RotaryPNT_CommentColumn"
        RotaryPNT_CommentColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryPNT_CommentColumn.Width = 145
        '
        'RotaryPNT_TeachColumn
        '
        RotaryPNT_TeachColumn.HeaderText = "Teach"
        RotaryPNT_TeachColumn.Name = "RotaryPNT_TeachColumn"
        RotaryPNT_TeachColumn.ReadOnly = True
        RotaryPNT_TeachColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryPNT_TeachColumn.Width = 82
        '
        'DataGrid_RotaryPointPRM
        '
        Me.DataGrid_RotaryPointPRM.AllowUserToAddRows = False
        Me.DataGrid_RotaryPointPRM.AllowUserToDeleteRows = False
        Me.DataGrid_RotaryPointPRM.ColumnHeadersHeight = 40
        Me.DataGrid_RotaryPointPRM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_RotaryPointPRM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23})
        Me.DataGrid_RotaryPointPRM.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_RotaryPointPRM.Name = "DataGrid_RotaryPointPRM"
        Me.DataGrid_RotaryPointPRM.RowTemplate.Height = 22
        Me.DataGrid_RotaryPointPRM.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_RotaryPointPRM.TabIndex = 9
        Me.DataGrid_RotaryPointPRM.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "No."
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 50
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 63
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Range"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 183
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 82
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Default"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 57
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 195
        '
        'DataGrid_RotaryPulsePRM
        '
        Me.DataGrid_RotaryPulsePRM.AllowUserToAddRows = False
        Me.DataGrid_RotaryPulsePRM.AllowUserToDeleteRows = False
        Me.DataGrid_RotaryPulsePRM.ColumnHeadersHeight = 40
        Me.DataGrid_RotaryPulsePRM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_RotaryPulsePRM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29})
        Me.DataGrid_RotaryPulsePRM.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_RotaryPulsePRM.Name = "DataGrid_RotaryPulsePRM"
        Me.DataGrid_RotaryPulsePRM.RowTemplate.Height = 22
        Me.DataGrid_RotaryPulsePRM.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_RotaryPulsePRM.TabIndex = 10
        Me.DataGrid_RotaryPulsePRM.Visible = False
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "No."
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn24.Width = 50
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn25.Width = 63
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Range"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn26.Width = 183
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn27.Width = 82
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Default"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn28.Width = 57
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn29.Width = 195
        '
        'DataGrid_RotaryZON
        '
        Me.DataGrid_RotaryZON.AllowUserToAddRows = False
        Me.DataGrid_RotaryZON.AllowUserToDeleteRows = False
        Me.DataGrid_RotaryZON.ColumnHeadersHeight = 40
        Me.DataGrid_RotaryZON.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid_RotaryZON.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {RotaryZON_NoColumn, RotaryZON_Zone1Column, RotaryZON_Zone2Column, RotaryZON_CommentColumn, RotaryZON_Teach1Column, RotaryZON_Teach2Column})
        Me.DataGrid_RotaryZON.Location = New System.Drawing.Point(3, 40)
        Me.DataGrid_RotaryZON.Name = "DataGrid_RotaryZON"
        Me.DataGrid_RotaryZON.RowTemplate.Height = 22
        Me.DataGrid_RotaryZON.Size = New System.Drawing.Size(690, 131)
        Me.DataGrid_RotaryZON.TabIndex = 11
        Me.DataGrid_RotaryZON.Visible = False
        '
        'RotaryZON_NoColumn
        '
        RotaryZON_NoColumn.HeaderText = "No."
        RotaryZON_NoColumn.Name = "RotaryZON_NoColumn"
        RotaryZON_NoColumn.ReadOnly = True
        RotaryZON_NoColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryZON_NoColumn.Width = 52
        '
        'RotaryZON_Zone1Column
        '
        RotaryZON_Zone1Column.HeaderText = "Zone 1 (deg)"
        RotaryZON_Zone1Column.Name = "RotaryZON_Zone1Column"
        RotaryZON_Zone1Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryZON_Zone1Column.Width = 129
        '
        'RotaryZON_Zone2Column
        '
        RotaryZON_Zone2Column.HeaderText = "Zone 2 (deg)"
        RotaryZON_Zone2Column.Name = "RotaryZON_Zone2Column"
        RotaryZON_Zone2Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryZON_Zone2Column.Width = 129
        '
        'RotaryZON_CommentColumn
        '
        RotaryZON_CommentColumn.HeaderText = "Comment"
        RotaryZON_CommentColumn.Name = "RotaryZON_CommentColumn"
        RotaryZON_CommentColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryZON_CommentColumn.Width = 168
        '
        'RotaryZON_Teach1Column
        '
        RotaryZON_Teach1Column.HeaderText = "Teach 1"
        RotaryZON_Teach1Column.Name = "RotaryZON_Teach1Column"
        RotaryZON_Teach1Column.ReadOnly = True
        RotaryZON_Teach1Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryZON_Teach1Column.Width = 84
        '
        'RotaryZON_Teach2Column
        '
        RotaryZON_Teach2Column.HeaderText = "Teach 2"
        RotaryZON_Teach2Column.Name = "RotaryZON_Teach2Column"
        RotaryZON_Teach2Column.ReadOnly = True
        RotaryZON_Teach2Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        RotaryZON_Teach2Column.Width = 84
        '
        'PointDriveGroup
        '
        Me.PointDriveGroup.BackColor = System.Drawing.Color.LightBlue
        Me.PointDriveGroup.Controls.Add(Me.ORG)
        Me.PointDriveGroup.Controls.Add(Me.MOVP)
        Me.PointDriveGroup.Controls.Add(Me.STOP_C)
        Me.PointDriveGroup.Controls.Add(Me.SERVO)
        Me.PointDriveGroup.Controls.Add(Me.BRK)
        Me.PointDriveGroup.Controls.Add(Me.Label3)
        Me.PointDriveGroup.Controls.Add(Me.NOW_POS)
        Me.PointDriveGroup.Controls.Add(Me.position_label_mm)
        Me.PointDriveGroup.Controls.Add(Me.position_label_deg)
        Me.PointDriveGroup.Location = New System.Drawing.Point(6, 235)
        Me.PointDriveGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PointDriveGroup.Name = "PointDriveGroup"
        Me.PointDriveGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PointDriveGroup.Size = New System.Drawing.Size(712, 64)
        Me.PointDriveGroup.TabIndex = 4
        Me.PointDriveGroup.TabStop = False
        Me.PointDriveGroup.Text = "Operation"
        '
        'ORG
        '
        Me.ORG.Location = New System.Drawing.Point(10, 20)
        Me.ORG.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ORG.Name = "ORG"
        Me.ORG.Size = New System.Drawing.Size(100, 34)
        Me.ORG.TabIndex = 0
        Me.ORG.Text = "Return to origin"
        Me.ORG.UseVisualStyleBackColor = True
        '
        'MOVP
        '
        Me.MOVP.Location = New System.Drawing.Point(116, 20)
        Me.MOVP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MOVP.Name = "MOVP"
        Me.MOVP.Size = New System.Drawing.Size(100, 34)
        Me.MOVP.TabIndex = 1
        Me.MOVP.Text = "Move"
        Me.MOVP.UseVisualStyleBackColor = True
        '
        'STOP_C
        '
        Me.STOP_C.Location = New System.Drawing.Point(222, 20)
        Me.STOP_C.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.STOP_C.Name = "STOP_C"
        Me.STOP_C.Size = New System.Drawing.Size(100, 34)
        Me.STOP_C.TabIndex = 2
        Me.STOP_C.Text = "Stop"
        Me.STOP_C.UseVisualStyleBackColor = True
        '
        'SERVO
        '
        Me.SERVO.Location = New System.Drawing.Point(328, 20)
        Me.SERVO.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SERVO.Name = "SERVO"
        Me.SERVO.Size = New System.Drawing.Size(100, 34)
        Me.SERVO.TabIndex = 3
        Me.SERVO.Text = "Servo OFF"
        Me.SERVO.UseVisualStyleBackColor = True
        '
        'BRK
        '
        Me.BRK.Location = New System.Drawing.Point(434, 20)
        Me.BRK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BRK.Name = "BRK"
        Me.BRK.Size = New System.Drawing.Size(100, 34)
        Me.BRK.TabIndex = 4
        Me.BRK.Text = "Brake"
        Me.BRK.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(548, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Current position"
        '
        'NOW_POS
        '
        Me.NOW_POS.Location = New System.Drawing.Point(548, 33)
        Me.NOW_POS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NOW_POS.Name = "NOW_POS"
        Me.NOW_POS.ReadOnly = True
        Me.NOW_POS.Size = New System.Drawing.Size(110, 21)
        Me.NOW_POS.TabIndex = 6
        Me.NOW_POS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'position_label_mm
        '
        Me.position_label_mm.AutoSize = True
        Me.position_label_mm.Location = New System.Drawing.Point(662, 36)
        Me.position_label_mm.Name = "position_label_mm"
        Me.position_label_mm.Size = New System.Drawing.Size(16, 15)
        Me.position_label_mm.TabIndex = 7
        Me.position_label_mm.Text = "mm"
        '
        'position_label_deg
        '
        Me.position_label_deg.AutoSize = True
        Me.position_label_deg.Location = New System.Drawing.Point(662, 36)
        Me.position_label_deg.Name = "position_label_deg"
        Me.position_label_deg.Size = New System.Drawing.Size(23, 15)
        Me.position_label_deg.TabIndex = 8
        Me.position_label_deg.Text = "deg"
        Me.position_label_deg.Visible = False
        '
        'ZoneDriveGroup
        '
        Me.ZoneDriveGroup.BackColor = System.Drawing.Color.LightBlue
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_ORG)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_SERVO)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_STOP)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_BRK)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_MOVE_CHANGE)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_COUNTER_CLEAR)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_ALARM_CLEAR)
        Me.ZoneDriveGroup.Controls.Add(Me.Label4)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_NOW_POS)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_position_label_mm)
        Me.ZoneDriveGroup.Controls.Add(Me.ZONE_position_label_deg)
        Me.ZoneDriveGroup.Location = New System.Drawing.Point(6, 235)
        Me.ZoneDriveGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZoneDriveGroup.Name = "ZoneDriveGroup"
        Me.ZoneDriveGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZoneDriveGroup.Size = New System.Drawing.Size(712, 70)
        Me.ZoneDriveGroup.TabIndex = 5
        Me.ZoneDriveGroup.TabStop = False
        Me.ZoneDriveGroup.Text = "Operation"
        Me.ZoneDriveGroup.Visible = False
        '
        'ZONE_ORG
        '
        Me.ZONE_ORG.Location = New System.Drawing.Point(8, 18)
        Me.ZONE_ORG.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_ORG.Name = "ZONE_ORG"
        Me.ZONE_ORG.Size = New System.Drawing.Size(82, 44)
        Me.ZONE_ORG.TabIndex = 0
        Me.ZONE_ORG.Text = "Return to origin"
        Me.ZONE_ORG.UseVisualStyleBackColor = True
        '
        'ZONE_SERVO
        '
        Me.ZONE_SERVO.Location = New System.Drawing.Point(92, 18)
        Me.ZONE_SERVO.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_SERVO.Name = "ZONE_SERVO"
        Me.ZONE_SERVO.Size = New System.Drawing.Size(82, 44)
        Me.ZONE_SERVO.TabIndex = 1
        Me.ZONE_SERVO.Text = "Servo"
        Me.ZONE_SERVO.UseVisualStyleBackColor = True
        '
        'ZONE_STOP
        '
        Me.ZONE_STOP.Location = New System.Drawing.Point(176, 18)
        Me.ZONE_STOP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_STOP.Name = "ZONE_STOP"
        Me.ZONE_STOP.Size = New System.Drawing.Size(82, 44)
        Me.ZONE_STOP.TabIndex = 2
        Me.ZONE_STOP.Text = "Stop"
        Me.ZONE_STOP.UseVisualStyleBackColor = True
        '
        'ZONE_BRK
        '
        Me.ZONE_BRK.Location = New System.Drawing.Point(260, 18)
        Me.ZONE_BRK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_BRK.Name = "ZONE_BRK"
        Me.ZONE_BRK.Size = New System.Drawing.Size(82, 44)
        Me.ZONE_BRK.TabIndex = 3
        Me.ZONE_BRK.Text = "Brake"
        Me.ZONE_BRK.UseVisualStyleBackColor = True
        '
        'ZONE_MOVE_CHANGE
        '
        Me.ZONE_MOVE_CHANGE.Location = New System.Drawing.Point(344, 18)
        Me.ZONE_MOVE_CHANGE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_MOVE_CHANGE.Name = "ZONE_MOVE_CHANGE"
        Me.ZONE_MOVE_CHANGE.Size = New System.Drawing.Size(82, 44)
        Me.ZONE_MOVE_CHANGE.TabIndex = 4
        Me.ZONE_MOVE_CHANGE.Text = "Operation change"
        Me.ZONE_MOVE_CHANGE.UseVisualStyleBackColor = True
        '
        'ZONE_COUNTER_CLEAR
        '
        Me.ZONE_COUNTER_CLEAR.Location = New System.Drawing.Point(428, 18)
        Me.ZONE_COUNTER_CLEAR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_COUNTER_CLEAR.Name = "ZONE_COUNTER_CLEAR"
        Me.ZONE_COUNTER_CLEAR.Size = New System.Drawing.Size(82, 44)
        Me.ZONE_COUNTER_CLEAR.TabIndex = 5
        Me.ZONE_COUNTER_CLEAR.Text = "Counter clear"
        Me.ZONE_COUNTER_CLEAR.UseVisualStyleBackColor = True
        '
        'ZONE_ALARM_CLEAR
        '
        Me.ZONE_ALARM_CLEAR.Location = New System.Drawing.Point(512, 18)
        Me.ZONE_ALARM_CLEAR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_ALARM_CLEAR.Name = "ZONE_ALARM_CLEAR"
        Me.ZONE_ALARM_CLEAR.Size = New System.Drawing.Size(82, 44)
        Me.ZONE_ALARM_CLEAR.TabIndex = 6
        Me.ZONE_ALARM_CLEAR.Text = "Alarm clear"
        Me.ZONE_ALARM_CLEAR.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(602, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Current position"
        '
        'ZONE_NOW_POS
        '
        Me.ZONE_NOW_POS.Location = New System.Drawing.Point(602, 33)
        Me.ZONE_NOW_POS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZONE_NOW_POS.Name = "ZONE_NOW_POS"
        Me.ZONE_NOW_POS.ReadOnly = True
        Me.ZONE_NOW_POS.Size = New System.Drawing.Size(70, 21)
        Me.ZONE_NOW_POS.TabIndex = 8
        Me.ZONE_NOW_POS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ZONE_position_label_mm
        '
        Me.ZONE_position_label_mm.AutoSize = True
        Me.ZONE_position_label_mm.Location = New System.Drawing.Point(676, 36)
        Me.ZONE_position_label_mm.Name = "ZONE_position_label_mm"
        Me.ZONE_position_label_mm.Size = New System.Drawing.Size(16, 15)
        Me.ZONE_position_label_mm.TabIndex = 9
        Me.ZONE_position_label_mm.Text = "mm"
        '
        'ZONE_position_label_deg
        '
        Me.ZONE_position_label_deg.AutoSize = True
        Me.ZONE_position_label_deg.Location = New System.Drawing.Point(676, 36)
        Me.ZONE_position_label_deg.Name = "ZONE_position_label_deg"
        Me.ZONE_position_label_deg.Size = New System.Drawing.Size(23, 15)
        Me.ZONE_position_label_deg.TabIndex = 10
        Me.ZONE_position_label_deg.Text = "deg"
        Me.ZONE_position_label_deg.Visible = False
        '
        'IOGroup
        '
        Me.IOGroup.BackColor = System.Drawing.Color.LightBlue
        Me.IOGroup.Controls.Add(Me.O_READY)
        Me.IOGroup.Controls.Add(Me.O_BUSY)
        Me.IOGroup.Controls.Add(Me.O_INPOS)
        Me.IOGroup.Controls.Add(Me.O_HOLD)
        Me.IOGroup.Controls.Add(Me.I_P0)
        Me.IOGroup.Controls.Add(Me.I_P1)
        Me.IOGroup.Controls.Add(Me.I_P2)
        Me.IOGroup.Controls.Add(Me.I_P3)
        Me.IOGroup.Controls.Add(Me.I_P4)
        Me.IOGroup.Controls.Add(Me.I_P5)
        Me.IOGroup.Controls.Add(Me.I_START)
        Me.IOGroup.Controls.Add(Me.I_STOP)
        Me.IOGroup.Controls.Add(Me.II_ORG)
        Me.IOGroup.Location = New System.Drawing.Point(6, 305)
        Me.IOGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.IOGroup.Name = "IOGroup"
        Me.IOGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.IOGroup.Size = New System.Drawing.Size(514, 112)
        Me.IOGroup.TabIndex = 6
        Me.IOGroup.TabStop = False
        Me.IOGroup.Text = "I/O"
        '
        'O_READY
        '
        Me.O_READY.BackColor = System.Drawing.Color.Silver
        Me.O_READY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.O_READY.Location = New System.Drawing.Point(10, 20)
        Me.O_READY.Name = "O_READY"
        Me.O_READY.Size = New System.Drawing.Size(80, 22)
        Me.O_READY.TabIndex = 0
        Me.O_READY.Text = "READY"
        Me.O_READY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'O_BUSY
        '
        Me.O_BUSY.BackColor = System.Drawing.Color.Silver
        Me.O_BUSY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.O_BUSY.Location = New System.Drawing.Point(93, 20)
        Me.O_BUSY.Name = "O_BUSY"
        Me.O_BUSY.Size = New System.Drawing.Size(80, 22)
        Me.O_BUSY.TabIndex = 1
        Me.O_BUSY.Text = "BUSY"
        Me.O_BUSY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'O_INPOS
        '
        Me.O_INPOS.BackColor = System.Drawing.Color.Silver
        Me.O_INPOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.O_INPOS.Location = New System.Drawing.Point(176, 20)
        Me.O_INPOS.Name = "O_INPOS"
        Me.O_INPOS.Size = New System.Drawing.Size(80, 22)
        Me.O_INPOS.TabIndex = 2
        Me.O_INPOS.Text = "INPOS"
        Me.O_INPOS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'O_HOLD
        '
        Me.O_HOLD.BackColor = System.Drawing.Color.Silver
        Me.O_HOLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.O_HOLD.Location = New System.Drawing.Point(259, 20)
        Me.O_HOLD.Name = "O_HOLD"
        Me.O_HOLD.Size = New System.Drawing.Size(80, 22)
        Me.O_HOLD.TabIndex = 3
        Me.O_HOLD.Text = "HOLD"
        Me.O_HOLD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_P0
        '
        Me.I_P0.BackColor = System.Drawing.Color.Silver
        Me.I_P0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_P0.Location = New System.Drawing.Point(10, 47)
        Me.I_P0.Name = "I_P0"
        Me.I_P0.Size = New System.Drawing.Size(80, 22)
        Me.I_P0.TabIndex = 4
        Me.I_P0.Text = "POS 0"
        Me.I_P0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_P1
        '
        Me.I_P1.BackColor = System.Drawing.Color.Silver
        Me.I_P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_P1.Location = New System.Drawing.Point(93, 47)
        Me.I_P1.Name = "I_P1"
        Me.I_P1.Size = New System.Drawing.Size(80, 22)
        Me.I_P1.TabIndex = 5
        Me.I_P1.Text = "POS 1"
        Me.I_P1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_P2
        '
        Me.I_P2.BackColor = System.Drawing.Color.Silver
        Me.I_P2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_P2.Location = New System.Drawing.Point(176, 47)
        Me.I_P2.Name = "I_P2"
        Me.I_P2.Size = New System.Drawing.Size(80, 22)
        Me.I_P2.TabIndex = 6
        Me.I_P2.Text = "POS 2"
        Me.I_P2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_P3
        '
        Me.I_P3.BackColor = System.Drawing.Color.Silver
        Me.I_P3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_P3.Location = New System.Drawing.Point(259, 47)
        Me.I_P3.Name = "I_P3"
        Me.I_P3.Size = New System.Drawing.Size(80, 22)
        Me.I_P3.TabIndex = 7
        Me.I_P3.Text = "POS 3"
        Me.I_P3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_P4
        '
        Me.I_P4.BackColor = System.Drawing.Color.Silver
        Me.I_P4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_P4.Location = New System.Drawing.Point(342, 47)
        Me.I_P4.Name = "I_P4"
        Me.I_P4.Size = New System.Drawing.Size(80, 22)
        Me.I_P4.TabIndex = 8
        Me.I_P4.Text = "POS 4"
        Me.I_P4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_P5
        '
        Me.I_P5.BackColor = System.Drawing.Color.Silver
        Me.I_P5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_P5.Location = New System.Drawing.Point(425, 47)
        Me.I_P5.Name = "I_P5"
        Me.I_P5.Size = New System.Drawing.Size(80, 22)
        Me.I_P5.TabIndex = 9
        Me.I_P5.Text = "POS 5"
        Me.I_P5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_START
        '
        Me.I_START.BackColor = System.Drawing.Color.Silver
        Me.I_START.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_START.Location = New System.Drawing.Point(10, 74)
        Me.I_START.Name = "I_START"
        Me.I_START.Size = New System.Drawing.Size(80, 22)
        Me.I_START.TabIndex = 10
        Me.I_START.Text = "START"
        Me.I_START.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I_STOP
        '
        Me.I_STOP.BackColor = System.Drawing.Color.Silver
        Me.I_STOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.I_STOP.Location = New System.Drawing.Point(93, 74)
        Me.I_STOP.Name = "I_STOP"
        Me.I_STOP.Size = New System.Drawing.Size(80, 22)
        Me.I_STOP.TabIndex = 11
        Me.I_STOP.Text = "STOP"
        Me.I_STOP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'II_ORG
        '
        Me.II_ORG.BackColor = System.Drawing.Color.Silver
        Me.II_ORG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.II_ORG.Location = New System.Drawing.Point(176, 74)
        Me.II_ORG.Name = "II_ORG"
        Me.II_ORG.Size = New System.Drawing.Size(80, 22)
        Me.II_ORG.TabIndex = 12
        Me.II_ORG.Text = "ORG"
        Me.II_ORG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SpecialGroup
        '
        Me.SpecialGroup.BackColor = System.Drawing.Color.LightBlue
        Me.SpecialGroup.Controls.Add(Me.SetSize_Button)
        Me.SpecialGroup.Controls.Add(Me.SetKasou_Button)
        Me.SpecialGroup.Controls.Add(Me.R_ERR_Button)
        Me.SpecialGroup.Controls.Add(Me.COMMAND_Button)
        Me.SpecialGroup.Location = New System.Drawing.Point(526, 305)
        Me.SpecialGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SpecialGroup.Name = "SpecialGroup"
        Me.SpecialGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SpecialGroup.Size = New System.Drawing.Size(192, 112)
        Me.SpecialGroup.TabIndex = 7
        Me.SpecialGroup.TabStop = False
        Me.SpecialGroup.Text = "Functions"
        '
        'SetSize_Button
        '
        Me.SetSize_Button.Location = New System.Drawing.Point(8, 18)
        Me.SetSize_Button.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetSize_Button.Name = "SetSize_Button"
        Me.SetSize_Button.Size = New System.Drawing.Size(86, 42)
        Me.SetSize_Button.TabIndex = 0
        Me.SetSize_Button.Text = "Size detection"
        Me.SetSize_Button.UseVisualStyleBackColor = True
        '
        'SetKasou_Button
        '
        Me.SetKasou_Button.Location = New System.Drawing.Point(98, 18)
        Me.SetKasou_Button.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetKasou_Button.Name = "SetKasou_Button"
        Me.SetKasou_Button.Size = New System.Drawing.Size(86, 42)
        Me.SetKasou_Button.TabIndex = 1
        Me.SetKasou_Button.Text = "Teaching"
        Me.SetKasou_Button.UseVisualStyleBackColor = True
        '
        'R_ERR_Button
        '
        Me.R_ERR_Button.Location = New System.Drawing.Point(8, 62)
        Me.R_ERR_Button.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_ERR_Button.Name = "R_ERR_Button"
        Me.R_ERR_Button.Size = New System.Drawing.Size(86, 42)
        Me.R_ERR_Button.TabIndex = 2
        Me.R_ERR_Button.Text = "Error history"
        Me.R_ERR_Button.UseVisualStyleBackColor = True
        '
        'COMMAND_Button
        '
        Me.COMMAND_Button.Location = New System.Drawing.Point(98, 62)
        Me.COMMAND_Button.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.COMMAND_Button.Name = "COMMAND_Button"
        Me.COMMAND_Button.Size = New System.Drawing.Size(86, 42)
        Me.COMMAND_Button.TabIndex = 3
        Me.COMMAND_Button.Text = "Free command"
        Me.COMMAND_Button.UseVisualStyleBackColor = True
        '
        'TactZoneGroup
        '
        Me.TactZoneGroup.BackColor = System.Drawing.Color.LightBlue
        Me.TactZoneGroup.Controls.Add(Me.TotalDisplayGroup)
        Me.TactZoneGroup.Controls.Add(Me.SetU_TactPointGroup)
        Me.TactZoneGroup.Controls.Add(Me.SetA_TactPointGroup)
        Me.TactZoneGroup.Location = New System.Drawing.Point(6, 423)
        Me.TactZoneGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TactZoneGroup.Name = "TactZoneGroup"
        Me.TactZoneGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TactZoneGroup.Size = New System.Drawing.Size(712, 214)
        Me.TactZoneGroup.TabIndex = 8
        Me.TactZoneGroup.TabStop = False
        Me.TactZoneGroup.Text = "Tact time calculation"
        '
        'TotalDisplayGroup
        '
        Me.TotalDisplayGroup.BackColor = System.Drawing.Color.LightBlue
        Me.TotalDisplayGroup.Controls.Add(Me.TotalTimeNameLabel)
        Me.TotalDisplayGroup.Controls.Add(Me.TotalTimeTextBox)
        Me.TotalDisplayGroup.Controls.Add(Me.TotalTimeUnitLabel)
        Me.TotalDisplayGroup.Controls.Add(Me.DetailsDisplayButton)
        Me.TotalDisplayGroup.Controls.Add(Me.Label7)
        Me.TotalDisplayGroup.Controls.Add(Me.PulseTotalTextBox)
        Me.TotalDisplayGroup.Controls.Add(Me.Label8)
        Me.TotalDisplayGroup.Controls.Add(Me.Label5)
        Me.TotalDisplayGroup.Controls.Add(Me.PulseRateTextBox)
        Me.TotalDisplayGroup.Controls.Add(Me.Label6)
        Me.TotalDisplayGroup.Controls.Add(Me.Label1)
        Me.TotalDisplayGroup.Controls.Add(Me.PulseSpeedTextBox)
        Me.TotalDisplayGroup.Controls.Add(Me.Label2)
        Me.TotalDisplayGroup.Location = New System.Drawing.Point(580, 20)
        Me.TotalDisplayGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TotalDisplayGroup.Name = "TotalDisplayGroup"
        Me.TotalDisplayGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TotalDisplayGroup.Size = New System.Drawing.Size(120, 186)
        Me.TotalDisplayGroup.TabIndex = 2
        Me.TotalDisplayGroup.TabStop = False
        Me.TotalDisplayGroup.Text = "Result"
        '
        'TotalTimeNameLabel
        '
        Me.TotalTimeNameLabel.AutoSize = True
        Me.TotalTimeNameLabel.Location = New System.Drawing.Point(8, 22)
        Me.TotalTimeNameLabel.Name = "TotalTimeNameLabel"
        Me.TotalTimeNameLabel.Size = New System.Drawing.Size(72, 15)
        Me.TotalTimeNameLabel.TabIndex = 0
        Me.TotalTimeNameLabel.Text = "total time"
        '
        'TotalTimeTextBox
        '
        Me.TotalTimeTextBox.Location = New System.Drawing.Point(8, 42)
        Me.TotalTimeTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TotalTimeTextBox.Name = "TotalTimeTextBox"
        Me.TotalTimeTextBox.ReadOnly = True
        Me.TotalTimeTextBox.Size = New System.Drawing.Size(70, 21)
        Me.TotalTimeTextBox.TabIndex = 1
        Me.TotalTimeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotalTimeUnitLabel
        '
        Me.TotalTimeUnitLabel.AutoSize = True
        Me.TotalTimeUnitLabel.Location = New System.Drawing.Point(82, 45)
        Me.TotalTimeUnitLabel.Name = "TotalTimeUnitLabel"
        Me.TotalTimeUnitLabel.Size = New System.Drawing.Size(16, 15)
        Me.TotalTimeUnitLabel.TabIndex = 2
        Me.TotalTimeUnitLabel.Text = "ms"
        '
        'DetailsDisplayButton
        '
        Me.DetailsDisplayButton.Location = New System.Drawing.Point(14, 140)
        Me.DetailsDisplayButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DetailsDisplayButton.Name = "DetailsDisplayButton"
        Me.DetailsDisplayButton.Size = New System.Drawing.Size(86, 32)
        Me.DetailsDisplayButton.TabIndex = 3
        Me.DetailsDisplayButton.Text = "Details"
        Me.DetailsDisplayButton.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(126, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "number of pulses"
        '
        'PulseTotalTextBox
        '
        Me.PulseTotalTextBox.Location = New System.Drawing.Point(236, 22)
        Me.PulseTotalTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PulseTotalTextBox.Name = "PulseTotalTextBox"
        Me.PulseTotalTextBox.ReadOnly = True
        Me.PulseTotalTextBox.Size = New System.Drawing.Size(70, 21)
        Me.PulseTotalTextBox.TabIndex = 5
        Me.PulseTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(310, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 15)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "pulse"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(126, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "pulse rate"
        '
        'PulseRateTextBox
        '
        Me.PulseRateTextBox.Location = New System.Drawing.Point(236, 50)
        Me.PulseRateTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PulseRateTextBox.Name = "PulseRateTextBox"
        Me.PulseRateTextBox.ReadOnly = True
        Me.PulseRateTextBox.Size = New System.Drawing.Size(70, 21)
        Me.PulseRateTextBox.TabIndex = 8
        Me.PulseRateTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(310, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "p/s/ms"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(126, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "pulse speed"
        '
        'PulseSpeedTextBox
        '
        Me.PulseSpeedTextBox.Location = New System.Drawing.Point(236, 78)
        Me.PulseSpeedTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PulseSpeedTextBox.Name = "PulseSpeedTextBox"
        Me.PulseSpeedTextBox.ReadOnly = True
        Me.PulseSpeedTextBox.Size = New System.Drawing.Size(70, 21)
        Me.PulseSpeedTextBox.TabIndex = 11
        Me.PulseSpeedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(310, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "pps"
        '
        'SetU_TactPointGroup
        '
        Me.SetU_TactPointGroup.BackColor = System.Drawing.Color.LightBlue
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_KyoriNameLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_KyoriTextBox)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_KyoriUnitLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_SpeedNameLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_SpeedTextBox)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_SpeedUnitLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_AccerationNameLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_AccerationTextBox)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_AccerationUnitLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_HajiNameLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_HajiTextBox)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_HajiUnitLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_HajiSpeedNameLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_HajiSpeedTextBox)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_HajiSpeedUnitLabel)
        Me.SetU_TactPointGroup.Controls.Add(Me.SetU_CalculationButton)
        Me.SetU_TactPointGroup.Location = New System.Drawing.Point(296, 20)
        Me.SetU_TactPointGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_TactPointGroup.Name = "SetU_TactPointGroup"
        Me.SetU_TactPointGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_TactPointGroup.Size = New System.Drawing.Size(278, 186)
        Me.SetU_TactPointGroup.TabIndex = 1
        Me.SetU_TactPointGroup.TabStop = False
        Me.SetU_TactPointGroup.Text = "Push / grip (mode U)"
        '
        'SetU_KyoriNameLabel
        '
        Me.SetU_KyoriNameLabel.AutoSize = True
        Me.SetU_KyoriNameLabel.Location = New System.Drawing.Point(6, 25)
        Me.SetU_KyoriNameLabel.Name = "SetU_KyoriNameLabel"
        Me.SetU_KyoriNameLabel.Size = New System.Drawing.Size(92, 15)
        Me.SetU_KyoriNameLabel.TabIndex = 6
        Me.SetU_KyoriNameLabel.Text = "moving distance"
        '
        'SetU_KyoriTextBox
        '
        Me.SetU_KyoriTextBox.Location = New System.Drawing.Point(176, 22)
        Me.SetU_KyoriTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_KyoriTextBox.Name = "SetU_KyoriTextBox"
        Me.SetU_KyoriTextBox.Size = New System.Drawing.Size(56, 21)
        Me.SetU_KyoriTextBox.TabIndex = 0
        '
        'SetU_KyoriUnitLabel
        '
        Me.SetU_KyoriUnitLabel.AutoSize = True
        Me.SetU_KyoriUnitLabel.Location = New System.Drawing.Point(236, 25)
        Me.SetU_KyoriUnitLabel.Name = "SetU_KyoriUnitLabel"
        Me.SetU_KyoriUnitLabel.Size = New System.Drawing.Size(16, 15)
        Me.SetU_KyoriUnitLabel.TabIndex = 7
        Me.SetU_KyoriUnitLabel.Text = "mm"
        '
        'SetU_SpeedNameLabel
        '
        Me.SetU_SpeedNameLabel.AutoSize = True
        Me.SetU_SpeedNameLabel.Location = New System.Drawing.Point(6, 51)
        Me.SetU_SpeedNameLabel.Name = "SetU_SpeedNameLabel"
        Me.SetU_SpeedNameLabel.Size = New System.Drawing.Size(74, 15)
        Me.SetU_SpeedNameLabel.TabIndex = 8
        Me.SetU_SpeedNameLabel.Text = "moving speed"
        '
        'SetU_SpeedTextBox
        '
        Me.SetU_SpeedTextBox.Location = New System.Drawing.Point(176, 48)
        Me.SetU_SpeedTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_SpeedTextBox.Name = "SetU_SpeedTextBox"
        Me.SetU_SpeedTextBox.Size = New System.Drawing.Size(56, 21)
        Me.SetU_SpeedTextBox.TabIndex = 1
        '
        'SetU_SpeedUnitLabel
        '
        Me.SetU_SpeedUnitLabel.AutoSize = True
        Me.SetU_SpeedUnitLabel.Location = New System.Drawing.Point(236, 51)
        Me.SetU_SpeedUnitLabel.Name = "SetU_SpeedUnitLabel"
        Me.SetU_SpeedUnitLabel.Size = New System.Drawing.Size(30, 15)
        Me.SetU_SpeedUnitLabel.TabIndex = 9
        Me.SetU_SpeedUnitLabel.Text = "mm/s"
        '
        'SetU_AccerationNameLabel
        '
        Me.SetU_AccerationNameLabel.AutoSize = True
        Me.SetU_AccerationNameLabel.Location = New System.Drawing.Point(6, 77)
        Me.SetU_AccerationNameLabel.Name = "SetU_AccerationNameLabel"
        Me.SetU_AccerationNameLabel.Size = New System.Drawing.Size(74, 15)
        Me.SetU_AccerationNameLabel.TabIndex = 10
        Me.SetU_AccerationNameLabel.Text = "acceleration"
        '
        'SetU_AccerationTextBox
        '
        Me.SetU_AccerationTextBox.Location = New System.Drawing.Point(176, 74)
        Me.SetU_AccerationTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_AccerationTextBox.Name = "SetU_AccerationTextBox"
        Me.SetU_AccerationTextBox.Size = New System.Drawing.Size(56, 21)
        Me.SetU_AccerationTextBox.TabIndex = 2
        '
        'SetU_AccerationUnitLabel
        '
        Me.SetU_AccerationUnitLabel.AutoSize = True
        Me.SetU_AccerationUnitLabel.Location = New System.Drawing.Point(236, 77)
        Me.SetU_AccerationUnitLabel.Name = "SetU_AccerationUnitLabel"
        Me.SetU_AccerationUnitLabel.Size = New System.Drawing.Size(10, 15)
        Me.SetU_AccerationUnitLabel.TabIndex = 11
        Me.SetU_AccerationUnitLabel.Text = "%"
        '
        'SetU_HajiNameLabel
        '
        Me.SetU_HajiNameLabel.AutoSize = True
        Me.SetU_HajiNameLabel.Location = New System.Drawing.Point(6, 103)
        Me.SetU_HajiNameLabel.Name = "SetU_HajiNameLabel"
        Me.SetU_HajiNameLabel.Size = New System.Drawing.Size(158, 15)
        Me.SetU_HajiNameLabel.TabIndex = 12
        Me.SetU_HajiNameLabel.Text = "gripping movement distance"
        '
        'SetU_HajiTextBox
        '
        Me.SetU_HajiTextBox.Location = New System.Drawing.Point(176, 100)
        Me.SetU_HajiTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_HajiTextBox.Name = "SetU_HajiTextBox"
        Me.SetU_HajiTextBox.Size = New System.Drawing.Size(56, 21)
        Me.SetU_HajiTextBox.TabIndex = 3
        '
        'SetU_HajiUnitLabel
        '
        Me.SetU_HajiUnitLabel.AutoSize = True
        Me.SetU_HajiUnitLabel.Location = New System.Drawing.Point(236, 103)
        Me.SetU_HajiUnitLabel.Name = "SetU_HajiUnitLabel"
        Me.SetU_HajiUnitLabel.Size = New System.Drawing.Size(16, 15)
        Me.SetU_HajiUnitLabel.TabIndex = 13
        Me.SetU_HajiUnitLabel.Text = "mm"
        '
        'SetU_HajiSpeedNameLabel
        '
        Me.SetU_HajiSpeedNameLabel.AutoSize = True
        Me.SetU_HajiSpeedNameLabel.Location = New System.Drawing.Point(6, 129)
        Me.SetU_HajiSpeedNameLabel.Name = "SetU_HajiSpeedNameLabel"
        Me.SetU_HajiSpeedNameLabel.Size = New System.Drawing.Size(140, 15)
        Me.SetU_HajiSpeedNameLabel.TabIndex = 14
        Me.SetU_HajiSpeedNameLabel.Text = "gripping movement speed"
        '
        'SetU_HajiSpeedTextBox
        '
        Me.SetU_HajiSpeedTextBox.Location = New System.Drawing.Point(176, 126)
        Me.SetU_HajiSpeedTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_HajiSpeedTextBox.Name = "SetU_HajiSpeedTextBox"
        Me.SetU_HajiSpeedTextBox.Size = New System.Drawing.Size(56, 21)
        Me.SetU_HajiSpeedTextBox.TabIndex = 4
        '
        'SetU_HajiSpeedUnitLabel
        '
        Me.SetU_HajiSpeedUnitLabel.AutoSize = True
        Me.SetU_HajiSpeedUnitLabel.Location = New System.Drawing.Point(236, 129)
        Me.SetU_HajiSpeedUnitLabel.Name = "SetU_HajiSpeedUnitLabel"
        Me.SetU_HajiSpeedUnitLabel.Size = New System.Drawing.Size(30, 15)
        Me.SetU_HajiSpeedUnitLabel.TabIndex = 15
        Me.SetU_HajiSpeedUnitLabel.Text = "mm/s"
        '
        'SetU_CalculationButton
        '
        Me.SetU_CalculationButton.Location = New System.Drawing.Point(176, 150)
        Me.SetU_CalculationButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetU_CalculationButton.Name = "SetU_CalculationButton"
        Me.SetU_CalculationButton.Size = New System.Drawing.Size(90, 30)
        Me.SetU_CalculationButton.TabIndex = 5
        Me.SetU_CalculationButton.Text = "Calculate"
        Me.SetU_CalculationButton.UseVisualStyleBackColor = True
        '
        'SetA_TactPointGroup
        '
        Me.SetA_TactPointGroup.BackColor = System.Drawing.Color.LightBlue
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_Inertia10UnitLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_InertiamUnitLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_KyoriNameLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_KyoriTextBox)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_KyoriUnitLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_SpeedNameLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_SpeedTextBox)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_SpeedUnitLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_AccerationNameLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_AccerationTextBox)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_AccerationUnitLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_InertiaNameLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_InertiaTextBox)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_InertiaUnitLabel)
        Me.SetA_TactPointGroup.Controls.Add(Me.SetA_CalculationButton)
        Me.SetA_TactPointGroup.Location = New System.Drawing.Point(6, 20)
        Me.SetA_TactPointGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetA_TactPointGroup.Name = "SetA_TactPointGroup"
        Me.SetA_TactPointGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetA_TactPointGroup.Size = New System.Drawing.Size(284, 186)
        Me.SetA_TactPointGroup.TabIndex = 0
        Me.SetA_TactPointGroup.TabStop = False
        Me.SetA_TactPointGroup.Text = "Positioning (mode A)"
        '
        'SetA_Inertia10UnitLabel
        '
        Me.SetA_Inertia10UnitLabel.AutoSize = True
        Me.SetA_Inertia10UnitLabel.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetA_Inertia10UnitLabel.Location = New System.Drawing.Point(228, 105)
        Me.SetA_Inertia10UnitLabel.Name = "SetA_Inertia10UnitLabel"
        Me.SetA_Inertia10UnitLabel.Size = New System.Drawing.Size(16, 15)
        Me.SetA_Inertia10UnitLabel.TabIndex = 5
        Me.SetA_Inertia10UnitLabel.Text = "-6"
        '
        'SetA_InertiamUnitLabel
        '
        Me.SetA_InertiamUnitLabel.AutoSize = True
        Me.SetA_InertiamUnitLabel.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetA_InertiamUnitLabel.Location = New System.Drawing.Point(268, 105)
        Me.SetA_InertiamUnitLabel.Name = "SetA_InertiamUnitLabel"
        Me.SetA_InertiamUnitLabel.Size = New System.Drawing.Size(10, 15)
        Me.SetA_InertiamUnitLabel.TabIndex = 6
        Me.SetA_InertiamUnitLabel.Text = "2"
        '
        'SetA_KyoriNameLabel
        '
        Me.SetA_KyoriNameLabel.AutoSize = True
        Me.SetA_KyoriNameLabel.Location = New System.Drawing.Point(8, 27)
        Me.SetA_KyoriNameLabel.Name = "SetA_KyoriNameLabel"
        Me.SetA_KyoriNameLabel.Size = New System.Drawing.Size(107, 15)
        Me.SetA_KyoriNameLabel.TabIndex = 7
        Me.SetA_KyoriNameLabel.Text = "moving distance"
        '
        'SetA_KyoriTextBox
        '
        Me.SetA_KyoriTextBox.Location = New System.Drawing.Point(140, 24)
        Me.SetA_KyoriTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetA_KyoriTextBox.Name = "SetA_KyoriTextBox"
        Me.SetA_KyoriTextBox.Size = New System.Drawing.Size(70, 21)
        Me.SetA_KyoriTextBox.TabIndex = 0
        '
        'SetA_KyoriUnitLabel
        '
        Me.SetA_KyoriUnitLabel.AutoSize = True
        Me.SetA_KyoriUnitLabel.Location = New System.Drawing.Point(214, 27)
        Me.SetA_KyoriUnitLabel.Name = "SetA_KyoriUnitLabel"
        Me.SetA_KyoriUnitLabel.Size = New System.Drawing.Size(16, 15)
        Me.SetA_KyoriUnitLabel.TabIndex = 8
        Me.SetA_KyoriUnitLabel.Text = "mm"
        '
        'SetA_SpeedNameLabel
        '
        Me.SetA_SpeedNameLabel.AutoSize = True
        Me.SetA_SpeedNameLabel.Location = New System.Drawing.Point(8, 55)
        Me.SetA_SpeedNameLabel.Name = "SetA_SpeedNameLabel"
        Me.SetA_SpeedNameLabel.Size = New System.Drawing.Size(86, 15)
        Me.SetA_SpeedNameLabel.TabIndex = 9
        Me.SetA_SpeedNameLabel.Text = "moving speed"
        '
        'SetA_SpeedTextBox
        '
        Me.SetA_SpeedTextBox.Location = New System.Drawing.Point(140, 52)
        Me.SetA_SpeedTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetA_SpeedTextBox.Name = "SetA_SpeedTextBox"
        Me.SetA_SpeedTextBox.Size = New System.Drawing.Size(70, 21)
        Me.SetA_SpeedTextBox.TabIndex = 1
        '
        'SetA_SpeedUnitLabel
        '
        Me.SetA_SpeedUnitLabel.AutoSize = True
        Me.SetA_SpeedUnitLabel.Location = New System.Drawing.Point(214, 55)
        Me.SetA_SpeedUnitLabel.Name = "SetA_SpeedUnitLabel"
        Me.SetA_SpeedUnitLabel.Size = New System.Drawing.Size(30, 15)
        Me.SetA_SpeedUnitLabel.TabIndex = 10
        Me.SetA_SpeedUnitLabel.Text = "mm/s"
        '
        'SetA_AccerationNameLabel
        '
        Me.SetA_AccerationNameLabel.AutoSize = True
        Me.SetA_AccerationNameLabel.Location = New System.Drawing.Point(8, 83)
        Me.SetA_AccerationNameLabel.Name = "SetA_AccerationNameLabel"
        Me.SetA_AccerationNameLabel.Size = New System.Drawing.Size(86, 15)
        Me.SetA_AccerationNameLabel.TabIndex = 11
        Me.SetA_AccerationNameLabel.Text = "acceleration"
        '
        'SetA_AccerationTextBox
        '
        Me.SetA_AccerationTextBox.Location = New System.Drawing.Point(140, 80)
        Me.SetA_AccerationTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetA_AccerationTextBox.Name = "SetA_AccerationTextBox"
        Me.SetA_AccerationTextBox.Size = New System.Drawing.Size(70, 21)
        Me.SetA_AccerationTextBox.TabIndex = 2
        '
        'SetA_AccerationUnitLabel
        '
        Me.SetA_AccerationUnitLabel.AutoSize = True
        Me.SetA_AccerationUnitLabel.Location = New System.Drawing.Point(214, 83)
        Me.SetA_AccerationUnitLabel.Name = "SetA_AccerationUnitLabel"
        Me.SetA_AccerationUnitLabel.Size = New System.Drawing.Size(10, 15)
        Me.SetA_AccerationUnitLabel.TabIndex = 12
        Me.SetA_AccerationUnitLabel.Text = "%"
        '
        'SetA_InertiaNameLabel
        '
        Me.SetA_InertiaNameLabel.AutoSize = True
        Me.SetA_InertiaNameLabel.Location = New System.Drawing.Point(8, 111)
        Me.SetA_InertiaNameLabel.Name = "SetA_InertiaNameLabel"
        Me.SetA_InertiaNameLabel.Size = New System.Drawing.Size(86, 15)
        Me.SetA_InertiaNameLabel.TabIndex = 13
        Me.SetA_InertiaNameLabel.Text = "load inertia"
        '
        'SetA_InertiaTextBox
        '
        Me.SetA_InertiaTextBox.Location = New System.Drawing.Point(140, 108)
        Me.SetA_InertiaTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetA_InertiaTextBox.Name = "SetA_InertiaTextBox"
        Me.SetA_InertiaTextBox.Size = New System.Drawing.Size(70, 21)
        Me.SetA_InertiaTextBox.TabIndex = 3
        '
        'SetA_InertiaUnitLabel
        '
        Me.SetA_InertiaUnitLabel.AutoSize = True
        Me.SetA_InertiaUnitLabel.Location = New System.Drawing.Point(214, 111)
        Me.SetA_InertiaUnitLabel.Name = "SetA_InertiaUnitLabel"
        Me.SetA_InertiaUnitLabel.Size = New System.Drawing.Size(72, 15)
        Me.SetA_InertiaUnitLabel.TabIndex = 14
        Me.SetA_InertiaUnitLabel.Text = "10    kg*m"
        '
        'SetA_CalculationButton
        '
        Me.SetA_CalculationButton.Location = New System.Drawing.Point(140, 140)
        Me.SetA_CalculationButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SetA_CalculationButton.Name = "SetA_CalculationButton"
        Me.SetA_CalculationButton.Size = New System.Drawing.Size(100, 32)
        Me.SetA_CalculationButton.TabIndex = 4
        Me.SetA_CalculationButton.Text = "Calculate"
        Me.SetA_CalculationButton.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(730, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 15)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "NG"
        '
        'NG_Box
        '
        Me.NG_Box.Location = New System.Drawing.Point(730, 70)
        Me.NG_Box.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NG_Box.Multiline = True
        Me.NG_Box.Name = "NG_Box"
        Me.NG_Box.ReadOnly = True
        Me.NG_Box.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NG_Box.Size = New System.Drawing.Size(458, 90)
        Me.NG_Box.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(730, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 15)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Received data"
        '
        '受信データ
        '
        Me.受信データ.Location = New System.Drawing.Point(730, 186)
        Me.受信データ.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.受信データ.Multiline = True
        Me.受信データ.Name = "受信データ"
        Me.受信データ.ReadOnly = True
        Me.受信データ.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.受信データ.Size = New System.Drawing.Size(458, 270)
        Me.受信データ.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(730, 464)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 15)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Error history"
        '
        'Err_Rireki
        '
        Me.Err_Rireki.Location = New System.Drawing.Point(730, 482)
        Me.Err_Rireki.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Err_Rireki.Multiline = True
        Me.Err_Rireki.Name = "Err_Rireki"
        Me.Err_Rireki.ReadOnly = True
        Me.Err_Rireki.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Err_Rireki.Size = New System.Drawing.Size(458, 174)
        Me.Err_Rireki.TabIndex = 14
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator9, Me.COM_Hyouji, Me.ToolStripSeparator10, Me.Data_Hanni, Me.ToolStripSeparator11, Me.Clock_Hyouji})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 665)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1200, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel2.Text = "COM port"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'COM_Hyouji
        '
        Me.COM_Hyouji.Name = "COM_Hyouji"
        Me.COM_Hyouji.Size = New System.Drawing.Size(90, 22)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'Data_Hanni
        '
        Me.Data_Hanni.Name = "Data_Hanni"
        Me.Data_Hanni.Size = New System.Drawing.Size(200, 22)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'Clock_Hyouji
        '
        Me.Clock_Hyouji.Name = "Clock_Hyouji"
        Me.Clock_Hyouji.Size = New System.Drawing.Size(120, 22)
        '
        'Timer1
        '
        Me.Timer1.Interval = ReceiveCommandAfterTimer
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'Main_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1200, 690)
        Me.Controls.Add(Me.Err_Rireki)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.受信データ)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.NG_Box)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TactZoneGroup)
        Me.Controls.Add(Me.SpecialGroup)
        Me.Controls.Add(Me.IOGroup)
        Me.Controls.Add(Me.ZoneDriveGroup)
        Me.Controls.Add(Me.PointDriveGroup)
        Me.Controls.Add(Me.GridSetGroup)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Main_Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GridSetGroup.ResumeLayout(False)
        Me.GridSetGroup.PerformLayout()
        CType(Me.DataGrid_HandPNT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_HandPointPRM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_HandPulsePRM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_HandZON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_RotaryPNT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_RotaryPointPRM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_RotaryPulsePRM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_RotaryZON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PointDriveGroup.ResumeLayout(False)
        Me.PointDriveGroup.PerformLayout()
        Me.ZoneDriveGroup.ResumeLayout(False)
        Me.ZoneDriveGroup.PerformLayout()
        Me.IOGroup.ResumeLayout(False)
        Me.IOGroup.PerformLayout()
        Me.SpecialGroup.ResumeLayout(False)
        Me.SpecialGroup.PerformLayout()
        Me.TactZoneGroup.ResumeLayout(False)
        Me.TactZoneGroup.PerformLayout()
        Me.SetA_TactPointGroup.ResumeLayout(False)
        Me.SetA_TactPointGroup.PerformLayout()
        Me.SetU_TactPointGroup.ResumeLayout(False)
        Me.SetU_TactPointGroup.PerformLayout()
        Me.TotalDisplayGroup.ResumeLayout(False)
        Me.TotalDisplayGroup.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GridSetGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DataGrid_HandPointPRM As System.Windows.Forms.DataGridView
    Friend WithEvents DataGrid_HandPNT As System.Windows.Forms.DataGridView
    Friend WithEvents PNT_hyouji As System.Windows.Forms.RadioButton
    Friend WithEvents PRM_hyouji As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連続運転ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IOGroup As System.Windows.Forms.GroupBox
    Friend WithEvents I_P5 As System.Windows.Forms.Label
    Friend WithEvents O_HOLD As System.Windows.Forms.Label
    Friend WithEvents O_INPOS As System.Windows.Forms.Label
    Friend WithEvents O_BUSY As System.Windows.Forms.Label
    Friend WithEvents O_READY As System.Windows.Forms.Label
    Friend WithEvents I_START As System.Windows.Forms.Label
    Friend WithEvents I_P0 As System.Windows.Forms.Label
    Friend WithEvents I_P1 As System.Windows.Forms.Label
    Friend WithEvents I_P2 As System.Windows.Forms.Label
    Friend WithEvents I_P3 As System.Windows.Forms.Label
    Friend WithEvents I_P4 As System.Windows.Forms.Label
    Friend WithEvents I_STOP As System.Windows.Forms.Label
    Friend WithEvents II_ORG As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents New_Data As System.Windows.Forms.ToolStripButton
    Friend WithEvents Data_Open As System.Windows.Forms.ToolStripButton
    Friend WithEvents Data_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Data_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents COM_SETTEI As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents I_PNT As System.Windows.Forms.ToolStripButton
    Friend WithEvents I_PRM As System.Windows.Forms.ToolStripButton
    Friend WithEvents I_ORG As System.Windows.Forms.ToolStripButton
    Friend WithEvents I_ERR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents W_PNT As System.Windows.Forms.ToolStripButton
    Friend WithEvents W_PRM As System.Windows.Forms.ToolStripButton
    Friend WithEvents PRM0_Text As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents W_ZON As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PNT As System.Windows.Forms.ToolStripButton
    Friend WithEvents PRM As System.Windows.Forms.ToolStripButton
    Friend WithEvents ZON As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents R_ERR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Ver As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents COM_Hyouji As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ロータリToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHRT1AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHRT3AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHRT5AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHRT10AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHRT20AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHRT40AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHRT60AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
