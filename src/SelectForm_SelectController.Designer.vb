<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectForm_SelectController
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectForm_SelectController))
        Me.TYPE_SET = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SelectForm = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PalseCheckButton = New System.Windows.Forms.RadioButton
        Me.PointCheckButton = New System.Windows.Forms.RadioButton
        Me.TransmitLabel = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.SliderRadioButton = New System.Windows.Forms.RadioButton
        Me.RotaryRadioButton = New System.Windows.Forms.RadioButton
        Me.HandRadioButton = New System.Windows.Forms.RadioButton
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TYPE_SET
        '
        Me.TYPE_SET.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TYPE_SET.Location = New System.Drawing.Point(92, 319)
        Me.TYPE_SET.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TYPE_SET.Name = "TYPE_SET"
        Me.TYPE_SET.Size = New System.Drawing.Size(124, 37)
        Me.TYPE_SET.TabIndex = 3
        Me.TYPE_SET.Text = "Set"
        Me.TYPE_SET.UseVisualStyleBackColor = False
        Me.TYPE_SET.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox2.Controls.Add(Me.SelectForm)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 104)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(289, 74)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select the main unit model."
        Me.GroupBox2.Visible = False
        '
        'SelectForm
        '
        Me.SelectForm.Items.AddRange(New Object() {"84:EWHA12A", "85:EWHA24A", "86:EWHA36A", "87:EWHA6H", "88:EWHA12H", "89:EWHA24H", "90:EWHA36H"})
        Me.SelectForm.Location = New System.Drawing.Point(73, 29)
        Me.SelectForm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SelectForm.MaxDropDownItems = 30
        Me.SelectForm.Name = "SelectForm"
        Me.SelectForm.Size = New System.Drawing.Size(142, 23)
        Me.SelectForm.TabIndex = 3
        Me.SelectForm.Text = "84:EWHA12A"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.PalseCheckButton)
        Me.GroupBox1.Controls.Add(Me.PointCheckButton)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 200)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(289, 98)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select the controller type."
        Me.GroupBox1.Visible = False
        '
        'PalseCheckButton
        '
        Me.PalseCheckButton.AutoSize = True
        Me.PalseCheckButton.Location = New System.Drawing.Point(73, 59)
        Me.PalseCheckButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PalseCheckButton.Name = "PalseCheckButton"
        Me.PalseCheckButton.Size = New System.Drawing.Size(109, 19)
        Me.PalseCheckButton.TabIndex = 2
        Me.PalseCheckButton.Text = "Pulse train type"
        Me.PalseCheckButton.UseVisualStyleBackColor = True
        '
        'PointCheckButton
        '
        Me.PointCheckButton.AutoSize = True
        Me.PointCheckButton.Checked = True
        Me.PointCheckButton.Location = New System.Drawing.Point(73, 29)
        Me.PointCheckButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PointCheckButton.Name = "PointCheckButton"
        Me.PointCheckButton.Size = New System.Drawing.Size(78, 19)
        Me.PointCheckButton.TabIndex = 0
        Me.PointCheckButton.TabStop = True
        Me.PointCheckButton.Text = "Point type"
        Me.PointCheckButton.UseVisualStyleBackColor = True
        '
        'TransmitLabel
        '
        Me.TransmitLabel.AutoSize = True
        Me.TransmitLabel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TransmitLabel.Location = New System.Drawing.Point(15, 182)
        Me.TransmitLabel.Name = "TransmitLabel"
        Me.TransmitLabel.Size = New System.Drawing.Size(295, 24)
        Me.TransmitLabel.TabIndex = 9
        Me.TransmitLabel.Text = "Confirming communications"
        Me.TransmitLabel.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox3.Controls.Add(Me.SliderRadioButton)
        Me.GroupBox3.Controls.Add(Me.RotaryRadioButton)
        Me.GroupBox3.Controls.Add(Me.HandRadioButton)
        Me.GroupBox3.Location = New System.Drawing.Point(19, 15)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(289, 74)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Select the main unit type."
        Me.GroupBox3.Visible = False
        '
        'SliderRadioButton
        '
        Me.SliderRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.SliderRadioButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SliderRadioButton.Location = New System.Drawing.Point(192, 29)
        Me.SliderRadioButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SliderRadioButton.Name = "SliderRadioButton"
        Me.SliderRadioButton.Size = New System.Drawing.Size(82, 27)
        Me.SliderRadioButton.TabIndex = 2
        Me.SliderRadioButton.Text = "NS slider"
        Me.SliderRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SliderRadioButton.UseVisualStyleBackColor = False
        '
        'RotaryRadioButton
        '
        Me.RotaryRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.RotaryRadioButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RotaryRadioButton.Location = New System.Drawing.Point(105, 29)
        Me.RotaryRadioButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RotaryRadioButton.Name = "RotaryRadioButton"
        Me.RotaryRadioButton.Size = New System.Drawing.Size(82, 27)
        Me.RotaryRadioButton.TabIndex = 1
        Me.RotaryRadioButton.Text = "Rotary"
        Me.RotaryRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RotaryRadioButton.UseVisualStyleBackColor = False
        '
        'HandRadioButton
        '
        Me.HandRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.HandRadioButton.BackColor = System.Drawing.Color.GreenYellow
        Me.HandRadioButton.Checked = True
        Me.HandRadioButton.Location = New System.Drawing.Point(17, 29)
        Me.HandRadioButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.HandRadioButton.Name = "HandRadioButton"
        Me.HandRadioButton.Size = New System.Drawing.Size(82, 27)
        Me.HandRadioButton.TabIndex = 0
        Me.HandRadioButton.TabStop = True
        Me.HandRadioButton.Text = "Hand"
        Me.HandRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HandRadioButton.UseVisualStyleBackColor = False
        '
        'SelectForm_SelectController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(322, 368)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TYPE_SET)
        Me.Controls.Add(Me.TransmitLabel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "SelectForm_SelectController"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "communicating"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TYPE_SET As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SelectForm As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PalseCheckButton As System.Windows.Forms.RadioButton
    Friend WithEvents PointCheckButton As System.Windows.Forms.RadioButton
    Friend WithEvents TransmitLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents SliderRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents RotaryRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents HandRadioButton As System.Windows.Forms.RadioButton
End Class
