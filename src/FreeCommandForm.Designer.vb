<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FreeCommandForm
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FreeCommandForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.メニューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.表示クリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.通信ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.回線ONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.回線OFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.FREE_COM_Hyouji = New System.Windows.Forms.ToolStripStatusLabel
        Me.FREE_Port_Stetas = New System.Windows.Forms.ToolStripStatusLabel
        Me.FREE_Clock_Hyouji = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CommunucationText = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PointParameterZoneReceiveText = New System.Windows.Forms.TextBox
        Me.PointParameterZoneReceiveLabel = New System.Windows.Forms.Label
        Me.PointReceiveButton = New System.Windows.Forms.Button
        Me.ParameterReceiveButton = New System.Windows.Forms.Button
        Me.ZoneReceiveButton = New System.Windows.Forms.Button
        Me.FreeLabel = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メニューToolStripMenuItem, Me.表示ToolStripMenuItem, Me.通信ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(833, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'メニューToolStripMenuItem
        '
        Me.メニューToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.メニューToolStripMenuItem.Name = "メニューToolStripMenuItem"
        Me.メニューToolStripMenuItem.Size = New System.Drawing.Size(56, 19)
        Me.メニューToolStripMenuItem.Text = "Return"
        '
        '表示ToolStripMenuItem
        '
        Me.表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.表示クリアToolStripMenuItem})
        Me.表示ToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.表示ToolStripMenuItem.Name = "表示ToolStripMenuItem"
        Me.表示ToolStripMenuItem.Size = New System.Drawing.Size(60, 19)
        Me.表示ToolStripMenuItem.Text = "Display"
        '
        '表示クリアToolStripMenuItem
        '
        Me.表示クリアToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.表示クリアToolStripMenuItem.Name = "表示クリアToolStripMenuItem"
        Me.表示クリアToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.表示クリアToolStripMenuItem.Text = "Clear display"
        '
        '通信ToolStripMenuItem
        '
        Me.通信ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.回線ONToolStripMenuItem, Me.回線OFFToolStripMenuItem})
        Me.通信ToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.通信ToolStripMenuItem.Name = "通信ToolStripMenuItem"
        Me.通信ToolStripMenuItem.Size = New System.Drawing.Size(107, 19)
        Me.通信ToolStripMenuItem.Text = "Communication"
        '
        '回線ONToolStripMenuItem
        '
        Me.回線ONToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.回線ONToolStripMenuItem.Name = "回線ONToolStripMenuItem"
        Me.回線ONToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.回線ONToolStripMenuItem.Text = "Circuit ON"
        '
        '回線OFFToolStripMenuItem
        '
        Me.回線OFFToolStripMenuItem.Enabled = False
        Me.回線OFFToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.回線OFFToolStripMenuItem.Name = "回線OFFToolStripMenuItem"
        Me.回線OFFToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.回線OFFToolStripMenuItem.Text = "Circuit OFF"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.FREE_COM_Hyouji, Me.FREE_Port_Stetas, Me.FREE_Clock_Hyouji})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 675)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(833, 27)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(150, 22)
        '
        'FREE_COM_Hyouji
        '
        Me.FREE_COM_Hyouji.AutoSize = False
        Me.FREE_COM_Hyouji.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.FREE_COM_Hyouji.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FREE_COM_Hyouji.Name = "FREE_COM_Hyouji"
        Me.FREE_COM_Hyouji.Size = New System.Drawing.Size(80, 22)
        '
        'FREE_Port_Stetas
        '
        Me.FREE_Port_Stetas.AutoSize = False
        Me.FREE_Port_Stetas.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.FREE_Port_Stetas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FREE_Port_Stetas.Name = "FREE_Port_Stetas"
        Me.FREE_Port_Stetas.Size = New System.Drawing.Size(200, 22)
        Me.FREE_Port_Stetas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FREE_Clock_Hyouji
        '
        Me.FREE_Clock_Hyouji.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FREE_Clock_Hyouji.Name = "FREE_Clock_Hyouji"
        Me.FREE_Clock_Hyouji.Size = New System.Drawing.Size(0, 22)
        Me.FREE_Clock_Hyouji.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(833, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'CommunucationText
        '
        Me.CommunucationText.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.CommunucationText.Location = New System.Drawing.Point(14, 94)
        Me.CommunucationText.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CommunucationText.Multiline = True
        Me.CommunucationText.Name = "CommunucationText"
        Me.CommunucationText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CommunucationText.Size = New System.Drawing.Size(384, 509)
        Me.CommunucationText.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.PictureBox1.Image = My.Resources.Resources.WELRITOR1
        Me.PictureBox1.Location = New System.Drawing.Point(10, 680)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(138, 18)
        Me.PictureBox1.TabIndex = 43
        Me.PictureBox1.TabStop = False
        '
        'PointParameterZoneReceiveText
        '
        Me.PointParameterZoneReceiveText.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.PointParameterZoneReceiveText.Location = New System.Drawing.Point(425, 94)
        Me.PointParameterZoneReceiveText.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PointParameterZoneReceiveText.Multiline = True
        Me.PointParameterZoneReceiveText.Name = "PointParameterZoneReceiveText"
        Me.PointParameterZoneReceiveText.ReadOnly = True
        Me.PointParameterZoneReceiveText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PointParameterZoneReceiveText.Size = New System.Drawing.Size(384, 509)
        Me.PointParameterZoneReceiveText.TabIndex = 5
        '
        'PointParameterZoneReceiveLabel
        '
        Me.PointParameterZoneReceiveLabel.AutoSize = True
        Me.PointParameterZoneReceiveLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.PointParameterZoneReceiveLabel.Location = New System.Drawing.Point(524, 71)
        Me.PointParameterZoneReceiveLabel.Name = "PointParameterZoneReceiveLabel"
        Me.PointParameterZoneReceiveLabel.Size = New System.Drawing.Size(186, 18)
        Me.PointParameterZoneReceiveLabel.TabIndex = 49
        Me.PointParameterZoneReceiveLabel.Text = "receive point parameters"
        '
        'PointReceiveButton
        '
        Me.PointReceiveButton.BackColor = System.Drawing.Color.Yellow
        Me.PointReceiveButton.Enabled = False
        Me.PointReceiveButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PointReceiveButton.Location = New System.Drawing.Point(484, 611)
        Me.PointReceiveButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PointReceiveButton.Name = "PointReceiveButton"
        Me.PointReceiveButton.Size = New System.Drawing.Size(118, 53)
        Me.PointReceiveButton.TabIndex = 3
        Me.PointReceiveButton.Text = "receive point data"
        Me.PointReceiveButton.UseVisualStyleBackColor = False
        '
        'ParameterReceiveButton
        '
        Me.ParameterReceiveButton.BackColor = System.Drawing.Color.Yellow
        Me.ParameterReceiveButton.Enabled = False
        Me.ParameterReceiveButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ParameterReceiveButton.Location = New System.Drawing.Point(616, 611)
        Me.ParameterReceiveButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ParameterReceiveButton.Name = "ParameterReceiveButton"
        Me.ParameterReceiveButton.Size = New System.Drawing.Size(132, 53)
        Me.ParameterReceiveButton.TabIndex = 4
        Me.ParameterReceiveButton.Text = "receive parameter data"
        Me.ParameterReceiveButton.UseVisualStyleBackColor = False
        '
        'ZoneReceiveButton
        '
        Me.ZoneReceiveButton.BackColor = System.Drawing.Color.Yellow
        Me.ZoneReceiveButton.Enabled = False
        Me.ZoneReceiveButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ZoneReceiveButton.Location = New System.Drawing.Point(483, 611)
        Me.ZoneReceiveButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZoneReceiveButton.Name = "ZoneReceiveButton"
        Me.ZoneReceiveButton.Size = New System.Drawing.Size(118, 53)
        Me.ZoneReceiveButton.TabIndex = 2
        Me.ZoneReceiveButton.Text = "receive zone data"
        Me.ZoneReceiveButton.UseVisualStyleBackColor = False
        Me.ZoneReceiveButton.Visible = False
        '
        'FreeLabel
        '
        Me.FreeLabel.AutoSize = True
        Me.FreeLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.FreeLabel.Location = New System.Drawing.Point(133, 71)
        Me.FreeLabel.Name = "FreeLabel"
        Me.FreeLabel.Size = New System.Drawing.Size(131, 18)
        Me.FreeLabel.TabIndex = 53
        Me.FreeLabel.Text = "free transmission"
        '
        'FreeCommandForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(833, 702)
        Me.Controls.Add(Me.FreeLabel)
        Me.Controls.Add(Me.ZoneReceiveButton)
        Me.Controls.Add(Me.ParameterReceiveButton)
        Me.Controls.Add(Me.PointReceiveButton)
        Me.Controls.Add(Me.PointParameterZoneReceiveLabel)
        Me.Controls.Add(Me.PointParameterZoneReceiveText)
        Me.Controls.Add(Me.CommunucationText)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(849, 740)
        Me.Name = "FreeCommandForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "free command transmission screen"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents メニューToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通信ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 表示クリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 回線ONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 回線OFFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FREE_COM_Hyouji As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FREE_Port_Stetas As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FREE_Clock_Hyouji As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CommunucationText As System.Windows.Forms.TextBox
    Friend WithEvents PointParameterZoneReceiveText As System.Windows.Forms.TextBox
    Friend WithEvents PointParameterZoneReceiveLabel As System.Windows.Forms.Label
    Friend WithEvents PointReceiveButton As System.Windows.Forms.Button
    Friend WithEvents ParameterReceiveButton As System.Windows.Forms.Button
    Friend WithEvents ZoneReceiveButton As System.Windows.Forms.Button
    Friend WithEvents FreeLabel As System.Windows.Forms.Label
End Class
