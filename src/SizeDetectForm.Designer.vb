<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SizeDetectForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SizeDetectForm))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SIZE_YuukouMukouButton = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SIZE_Mukou = New System.Windows.Forms.RadioButton()
        Me.SIZE_Yuukou = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SIZE_Set = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SIZE_Saisyou = New System.Windows.Forms.Button()
        Me.SIZE_Saisyou_Iti = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SIZE_Saidai = New System.Windows.Forms.Button()
        Me.SIZE_Saidai_Iti = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SIZE_Sokudo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SIZE_Houkou = New System.Windows.Forms.ComboBox()
        Me.SIZE_Hajiryoku = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PossibleSizeLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ReturnButton = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 5)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(620, 530)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightBlue
        Me.TabPage1.Controls.Add(Me.SIZE_YuukouMukouButton)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(612, 502)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "size detection function set to enable or disable"
        '
        'SIZE_YuukouMukouButton
        '
        Me.SIZE_YuukouMukouButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SIZE_YuukouMukouButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZE_YuukouMukouButton.Location = New System.Drawing.Point(259, 269)
        Me.SIZE_YuukouMukouButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_YuukouMukouButton.Name = "SIZE_YuukouMukouButton"
        Me.SIZE_YuukouMukouButton.Size = New System.Drawing.Size(65, 38)
        Me.SIZE_YuukouMukouButton.TabIndex = 42
        Me.SIZE_YuukouMukouButton.Text = "Set"
        Me.SIZE_YuukouMukouButton.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(31, 102)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(391, 15)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "This signal can be used to detect and determine the workpiece size."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(31, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(487, 45)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SIZE_Mukou)
        Me.GroupBox2.Controls.Add(Me.SIZE_Yuukou)
        Me.GroupBox2.Location = New System.Drawing.Point(137, 168)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(319, 47)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        '
        'SIZE_Mukou
        '
        Me.SIZE_Mukou.AutoSize = True
        Me.SIZE_Mukou.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZE_Mukou.Location = New System.Drawing.Point(170, 22)
        Me.SIZE_Mukou.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Mukou.Name = "SIZE_Mukou"
        Me.SIZE_Mukou.Size = New System.Drawing.Size(127, 16)
        Me.SIZE_Mukou.TabIndex = 22
        Me.SIZE_Mukou.Text = "detection disable"
        Me.SIZE_Mukou.UseVisualStyleBackColor = True
        '
        'SIZE_Yuukou
        '
        Me.SIZE_Yuukou.AutoSize = True
        Me.SIZE_Yuukou.Checked = True
        Me.SIZE_Yuukou.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZE_Yuukou.Location = New System.Drawing.Point(25, 22)
        Me.SIZE_Yuukou.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Yuukou.Name = "SIZE_Yuukou"
        Me.SIZE_Yuukou.Size = New System.Drawing.Size(123, 16)
        Me.SIZE_Yuukou.TabIndex = 21
        Me.SIZE_Yuukou.TabStop = True
        Me.SIZE_Yuukou.Text = "detection enable"
        Me.SIZE_Yuukou.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(515, 15)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Select whether to enable or disable the size detection function,and press the [Se" & _
            "t] button. "
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightBlue
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.SIZE_Set)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(612, 502)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "size detection function and settings"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(47, 301)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(309, 15)
        Me.Label30.TabIndex = 55
        Me.Label30.Text = "(It is possible to change the position by manual input.)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(47, 283)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(311, 15)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "The measured position is displayed beside the button."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(30, 67)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(127, 15)
        Me.Label28.TabIndex = 53
        Me.Label28.Text = " (size measurement)."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(30, 83)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(363, 15)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "The value is automatically written after the detection operation."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(43, 435)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(495, 15)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "manually input the changes and then press the [Send sample gripping position] but" & _
            "ton."
        '
        'SIZE_Set
        '
        Me.SIZE_Set.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SIZE_Set.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Set.Location = New System.Drawing.Point(205, 454)
        Me.SIZE_Set.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Set.Name = "SIZE_Set"
        Me.SIZE_Set.Size = New System.Drawing.Size(188, 35)
        Me.SIZE_Set.TabIndex = 50
        Me.SIZE_Set.Text = "Send sample gripping position"
        Me.SIZE_Set.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(30, 419)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(383, 15)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "3. If you need to fine tune the position that was set in step 2 above, "
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox3.Controls.Add(Me.SIZE_Saisyou)
        Me.GroupBox3.Controls.Add(Me.SIZE_Saisyou_Iti)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(322, 323)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(281, 75)
        Me.GroupBox3.TabIndex = 48
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "minimum sample gripping position"
        '
        'SIZE_Saisyou
        '
        Me.SIZE_Saisyou.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SIZE_Saisyou.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Saisyou.Location = New System.Drawing.Point(24, 23)
        Me.SIZE_Saisyou.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Saisyou.Name = "SIZE_Saisyou"
        Me.SIZE_Saisyou.Size = New System.Drawing.Size(139, 44)
        Me.SIZE_Saisyou.TabIndex = 35
        Me.SIZE_Saisyou.Text = "set minimum sample gripping position"
        Me.SIZE_Saisyou.UseVisualStyleBackColor = False
        '
        'SIZE_Saisyou_Iti
        '
        Me.SIZE_Saisyou_Iti.BackColor = System.Drawing.Color.White
        Me.SIZE_Saisyou_Iti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Saisyou_Iti.Location = New System.Drawing.Point(174, 40)
        Me.SIZE_Saisyou_Iti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Saisyou_Iti.Name = "SIZE_Saisyou_Iti"
        Me.SIZE_Saisyou_Iti.Size = New System.Drawing.Size(62, 21)
        Me.SIZE_Saisyou_Iti.TabIndex = 23
        Me.SIZE_Saisyou_Iti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(171, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 15)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "minimum position"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(245, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 15)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "mm"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.SIZE_Saidai)
        Me.GroupBox1.Controls.Add(Me.SIZE_Saidai_Iti)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(33, 323)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(283, 75)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "maximum sample gripping position"
        '
        'SIZE_Saidai
        '
        Me.SIZE_Saidai.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SIZE_Saidai.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Saidai.Location = New System.Drawing.Point(24, 23)
        Me.SIZE_Saidai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Saidai.Name = "SIZE_Saidai"
        Me.SIZE_Saidai.Size = New System.Drawing.Size(139, 44)
        Me.SIZE_Saidai.TabIndex = 35
        Me.SIZE_Saidai.Text = "set maximum sample gripping position"
        Me.SIZE_Saidai.UseVisualStyleBackColor = False
        '
        'SIZE_Saidai_Iti
        '
        Me.SIZE_Saidai_Iti.BackColor = System.Drawing.Color.White
        Me.SIZE_Saidai_Iti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Saidai_Iti.Location = New System.Drawing.Point(172, 46)
        Me.SIZE_Saidai_Iti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Saidai_Iti.Name = "SIZE_Saidai_Iti"
        Me.SIZE_Saidai_Iti.Size = New System.Drawing.Size(62, 21)
        Me.SIZE_Saidai_Iti.TabIndex = 23
        Me.SIZE_Saidai_Iti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(169, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 15)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "maximum position"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(245, 54)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 15)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "mm"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(47, 267)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(562, 15)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "A confirmation message is displayed for each operation, follow the instructions t" & _
            "hat are displayed."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(47, 251)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(260, 15)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Detection operation is done as shown above."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(47, 235)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(431, 15)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = """set minimum sample gripping position"", the detection operation will begin."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(47, 219)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(426, 15)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "When you press the button of ""set maximum sample gripping position"" or"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(30, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(157, 15)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "2. Do a size measurement."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(30, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(482, 15)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "1. Decide on the settings that are used when doing the size measurement operation" & _
            "."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(30, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(494, 15)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "The detection operation does a return to origin operation and then a gripping oper" & _
            "ation"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(30, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(306, 15)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "then set the values for the sample gripping positions."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(500, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Set the sample gripping positions.Grip the largest sample and the smallest sample" & _
            " and "
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.SIZE_Sokudo)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.SIZE_Houkou)
        Me.GroupBox5.Controls.Add(Me.SIZE_Hajiryoku)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(68, 124)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(476, 61)
        Me.GroupBox5.TabIndex = 32
        Me.GroupBox5.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(187, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 15)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Level"
        '
        'SIZE_Sokudo
        '
        Me.SIZE_Sokudo.BackColor = System.Drawing.Color.White
        Me.SIZE_Sokudo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Sokudo.Location = New System.Drawing.Point(376, 33)
        Me.SIZE_Sokudo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Sokudo.Name = "SIZE_Sokudo"
        Me.SIZE_Sokudo.Size = New System.Drawing.Size(38, 21)
        Me.SIZE_Sokudo.TabIndex = 20
        Me.SIZE_Sokudo.Text = "10"
        Me.SIZE_Sokudo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(340, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 15)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Gripping speed"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(187, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 15)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Gripping force"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 15)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Detecting direction"
        '
        'SIZE_Houkou
        '
        Me.SIZE_Houkou.BackColor = System.Drawing.Color.White
        Me.SIZE_Houkou.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Houkou.FormattingEnabled = True
        Me.SIZE_Houkou.Items.AddRange(New Object() {"close", "open"})
        Me.SIZE_Houkou.Location = New System.Drawing.Point(33, 33)
        Me.SIZE_Houkou.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Houkou.Name = "SIZE_Houkou"
        Me.SIZE_Houkou.Size = New System.Drawing.Size(86, 23)
        Me.SIZE_Houkou.TabIndex = 18
        Me.SIZE_Houkou.Text = "close side"
        '
        'SIZE_Hajiryoku
        '
        Me.SIZE_Hajiryoku.BackColor = System.Drawing.Color.White
        Me.SIZE_Hajiryoku.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIZE_Hajiryoku.FormattingEnabled = True
        Me.SIZE_Hajiryoku.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.SIZE_Hajiryoku.Location = New System.Drawing.Point(227, 33)
        Me.SIZE_Hajiryoku.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SIZE_Hajiryoku.MaxDropDownItems = 10
        Me.SIZE_Hajiryoku.Name = "SIZE_Hajiryoku"
        Me.SIZE_Hajiryoku.Size = New System.Drawing.Size(47, 23)
        Me.SIZE_Hajiryoku.TabIndex = 19
        Me.SIZE_Hajiryoku.Text = "10"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(420, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 15)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "mm/s"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.PossibleSizeLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 602)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(634, 29)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(20, 24)
        '
        'PossibleSizeLabel
        '
        Me.PossibleSizeLabel.AutoSize = False
        Me.PossibleSizeLabel.BackColor = System.Drawing.Color.Transparent
        Me.PossibleSizeLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.PossibleSizeLabel.Name = "PossibleSizeLabel"
        Me.PossibleSizeLabel.Size = New System.Drawing.Size(480, 24)
        Me.PossibleSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReturnButton
        '
        Me.ReturnButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ReturnButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ReturnButton.Location = New System.Drawing.Point(216, 557)
        Me.ReturnButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ReturnButton.Name = "ReturnButton"
        Me.ReturnButton.Size = New System.Drawing.Size(183, 35)
        Me.ReturnButton.TabIndex = 51
        Me.ReturnButton.Text = "Return"
        Me.ReturnButton.UseVisualStyleBackColor = False
        '
        'SizeDetectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(634, 631)
        Me.Controls.Add(Me.ReturnButton)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(650, 700)
        Me.MinimizeBox = False
        Me.Name = "SizeDetectForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "size detection function screen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SIZE_Mukou As System.Windows.Forms.RadioButton
    Friend WithEvents SIZE_Yuukou As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents SIZE_Sokudo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SIZE_Houkou As System.Windows.Forms.ComboBox
    Friend WithEvents SIZE_Hajiryoku As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SIZE_Saidai_Iti As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents SIZE_Saisyou As System.Windows.Forms.Button
    Friend WithEvents SIZE_Saisyou_Iti As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SIZE_Saidai As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SIZE_Set As System.Windows.Forms.Button
    Friend WithEvents ReturnButton As System.Windows.Forms.Button
    Friend WithEvents SIZE_YuukouMukouButton As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PossibleSizeLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
