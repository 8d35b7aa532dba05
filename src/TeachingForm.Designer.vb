<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TeachingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TeachingForm))
        Me.TeachingFormTeachingGroup = New System.Windows.Forms.GroupBox()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.Explanation_Label = New System.Windows.Forms.Label()
        Me.Direct_Label4 = New System.Windows.Forms.Label()
        Me.Direct_CancelButton = New System.Windows.Forms.Button()
        Me.Direct_Label3 = New System.Windows.Forms.Label()
        Me.Direct_DatSetButton = New System.Windows.Forms.Button()
        Me.Direct_StartButton = New System.Windows.Forms.Button()
        Me.Direct_Label1 = New System.Windows.Forms.Label()
        Me.Direct_Label2 = New System.Windows.Forms.Label()
        Me.Teach_Label3 = New System.Windows.Forms.Label()
        Me.Teach_Label6 = New System.Windows.Forms.Label()
        Me.Teach_Label5 = New System.Windows.Forms.Label()
        Me.Teach_Label4 = New System.Windows.Forms.Label()
        Me.Teach_StartButton = New System.Windows.Forms.Button()
        Me.Teach_Label2 = New System.Windows.Forms.Label()
        Me.Teach_Label1 = New System.Windows.Forms.Label()
        Me.Teach_CancelButton = New System.Windows.Forms.Button()
        Me.Teach_DatSetButton = New System.Windows.Forms.Button()
        Me.TeachingForm_LabelDeg = New System.Windows.Forms.Label()
        Me.Kai = New System.Windows.Forms.Button()
        Me.TeachingForm_LabelMm = New System.Windows.Forms.Label()
        Me.TeachingForm_TextBox = New System.Windows.Forms.TextBox()
        Me.Hei = New System.Windows.Forms.Button()
        Me.TeachMethodGroup = New System.Windows.Forms.GroupBox()
        Me.MethodSelectButton = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Teach_Input = New System.Windows.Forms.RadioButton()
        Me.Direct_Input = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ReturnButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Kasou = New System.Windows.Forms.RadioButton()
        Me.Mokuhyou = New System.Windows.Forms.RadioButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PossibleSizeLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.P_Z_SELECT = New System.Windows.Forms.TextBox()
        Me.NO_SELECT = New System.Windows.Forms.TextBox()
        Me.TeachingFormTeachingGroup.SuspendLayout()
        Me.TeachMethodGroup.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TeachingFormTeachingGroup
        '
        Me.TeachingFormTeachingGroup.BackColor = System.Drawing.Color.LightBlue
        Me.TeachingFormTeachingGroup.Controls.Add(Me.StopButton)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Explanation_Label)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Direct_Label4)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Direct_CancelButton)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Direct_Label3)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Direct_DatSetButton)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Direct_StartButton)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Direct_Label1)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Direct_Label2)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_Label3)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_Label6)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_Label5)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_Label4)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_StartButton)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_Label2)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_Label1)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_CancelButton)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Teach_DatSetButton)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.TeachingForm_LabelDeg)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Kai)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.TeachingForm_LabelMm)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.TeachingForm_TextBox)
        Me.TeachingFormTeachingGroup.Controls.Add(Me.Hei)
        Me.TeachingFormTeachingGroup.Location = New System.Drawing.Point(12, 168)
        Me.TeachingFormTeachingGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TeachingFormTeachingGroup.Name = "TeachingFormTeachingGroup"
        Me.TeachingFormTeachingGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TeachingFormTeachingGroup.Size = New System.Drawing.Size(477, 388)
        Me.TeachingFormTeachingGroup.TabIndex = 21
        Me.TeachingFormTeachingGroup.TabStop = False
        Me.TeachingFormTeachingGroup.Text = "Teaching"
        '
        'StopButton
        '
        Me.StopButton.BackColor = System.Drawing.Color.Red
        Me.StopButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopButton.Location = New System.Drawing.Point(194, 173)
        Me.StopButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(107, 39)
        Me.StopButton.TabIndex = 50
        Me.StopButton.Text = "Stop"
        Me.StopButton.UseVisualStyleBackColor = False
        Me.StopButton.Visible = False
        '
        'Explanation_Label
        '
        Me.Explanation_Label.AutoSize = True
        Me.Explanation_Label.Location = New System.Drawing.Point(23, 27)
        Me.Explanation_Label.Name = "Explanation_Label"
        Me.Explanation_Label.Size = New System.Drawing.Size(386, 15)
        Me.Explanation_Label.TabIndex = 32
        Me.Explanation_Label.Text = "Pressing the [Decide selection] button displays the setting procedure."
        '
        'Direct_Label4
        '
        Me.Direct_Label4.AutoSize = True
        Me.Direct_Label4.Location = New System.Drawing.Point(23, 194)
        Me.Direct_Label4.Name = "Direct_Label4"
        Me.Direct_Label4.Size = New System.Drawing.Size(270, 15)
        Me.Direct_Label4.TabIndex = 46
        Me.Direct_Label4.Text = "To not do the settings, press the [Cancel] button."
        Me.Direct_Label4.Visible = False
        '
        'Direct_CancelButton
        '
        Me.Direct_CancelButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Direct_CancelButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Direct_CancelButton.Location = New System.Drawing.Point(258, 341)
        Me.Direct_CancelButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Direct_CancelButton.Name = "Direct_CancelButton"
        Me.Direct_CancelButton.Size = New System.Drawing.Size(107, 39)
        Me.Direct_CancelButton.TabIndex = 49
        Me.Direct_CancelButton.Text = "Cancel"
        Me.Direct_CancelButton.UseVisualStyleBackColor = False
        Me.Direct_CancelButton.Visible = False
        '
        'Direct_Label3
        '
        Me.Direct_Label3.AutoSize = True
        Me.Direct_Label3.Location = New System.Drawing.Point(23, 179)
        Me.Direct_Label3.Name = "Direct_Label3"
        Me.Direct_Label3.Size = New System.Drawing.Size(273, 15)
        Me.Direct_Label3.TabIndex = 45
        Me.Direct_Label3.Text = "After deciding the position, press the [Set] button."
        Me.Direct_Label3.Visible = False
        '
        'Direct_DatSetButton
        '
        Me.Direct_DatSetButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Direct_DatSetButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Direct_DatSetButton.Location = New System.Drawing.Point(124, 341)
        Me.Direct_DatSetButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Direct_DatSetButton.Name = "Direct_DatSetButton"
        Me.Direct_DatSetButton.Size = New System.Drawing.Size(107, 39)
        Me.Direct_DatSetButton.TabIndex = 48
        Me.Direct_DatSetButton.Text = "Set"
        Me.Direct_DatSetButton.UseVisualStyleBackColor = False
        Me.Direct_DatSetButton.Visible = False
        '
        'Direct_StartButton
        '
        Me.Direct_StartButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Direct_StartButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Direct_StartButton.Location = New System.Drawing.Point(194, 112)
        Me.Direct_StartButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Direct_StartButton.Name = "Direct_StartButton"
        Me.Direct_StartButton.Size = New System.Drawing.Size(107, 39)
        Me.Direct_StartButton.TabIndex = 47
        Me.Direct_StartButton.Text = "Start execution"
        Me.Direct_StartButton.UseVisualStyleBackColor = False
        Me.Direct_StartButton.Visible = False
        '
        'Direct_Label1
        '
        Me.Direct_Label1.AutoSize = True
        Me.Direct_Label1.Location = New System.Drawing.Point(23, 42)
        Me.Direct_Label1.Name = "Direct_Label1"
        Me.Direct_Label1.Size = New System.Drawing.Size(189, 15)
        Me.Direct_Label1.TabIndex = 31
        Me.Direct_Label1.Text = "Press the [Start execution] button."
        Me.Direct_Label1.Visible = False
        '
        'Direct_Label2
        '
        Me.Direct_Label2.AutoSize = True
        Me.Direct_Label2.Location = New System.Drawing.Point(23, 57)
        Me.Direct_Label2.Name = "Direct_Label2"
        Me.Direct_Label2.Size = New System.Drawing.Size(252, 30)
        Me.Direct_Label2.TabIndex = 32
        Me.Direct_Label2.Text = "After confirming the return to origin operation," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "use manual input to decide the " & _
            "position."
        Me.Direct_Label2.Visible = False
        '
        'Teach_Label3
        '
        Me.Teach_Label3.AutoSize = True
        Me.Teach_Label3.Location = New System.Drawing.Point(23, 87)
        Me.Teach_Label3.Name = "Teach_Label3"
        Me.Teach_Label3.Size = New System.Drawing.Size(429, 15)
        Me.Teach_Label3.TabIndex = 46
        Me.Teach_Label3.Text = "The [Open side] and [Close side] buttons appear after return to origin is done."
        Me.Teach_Label3.Visible = False
        '
        'Teach_Label6
        '
        Me.Teach_Label6.AutoSize = True
        Me.Teach_Label6.Location = New System.Drawing.Point(23, 194)
        Me.Teach_Label6.Name = "Teach_Label6"
        Me.Teach_Label6.Size = New System.Drawing.Size(270, 15)
        Me.Teach_Label6.TabIndex = 45
        Me.Teach_Label6.Text = "To not do the settings, press the [Cancel] button."
        Me.Teach_Label6.Visible = False
        '
        'Teach_Label5
        '
        Me.Teach_Label5.AutoSize = True
        Me.Teach_Label5.Location = New System.Drawing.Point(23, 179)
        Me.Teach_Label5.Name = "Teach_Label5"
        Me.Teach_Label5.Size = New System.Drawing.Size(273, 15)
        Me.Teach_Label5.TabIndex = 43
        Me.Teach_Label5.Text = "After deciding the position, press the [Set] button."
        Me.Teach_Label5.Visible = False
        '
        'Teach_Label4
        '
        Me.Teach_Label4.AutoSize = True
        Me.Teach_Label4.Location = New System.Drawing.Point(23, 164)
        Me.Teach_Label4.Name = "Teach_Label4"
        Me.Teach_Label4.Size = New System.Drawing.Size(307, 15)
        Me.Teach_Label4.TabIndex = 42
        Me.Teach_Label4.Text = "Press and hold the button to do continuous operations."
        Me.Teach_Label4.Visible = False
        '
        'Teach_StartButton
        '
        Me.Teach_StartButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Teach_StartButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teach_StartButton.Location = New System.Drawing.Point(194, 112)
        Me.Teach_StartButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Teach_StartButton.Name = "Teach_StartButton"
        Me.Teach_StartButton.Size = New System.Drawing.Size(107, 39)
        Me.Teach_StartButton.TabIndex = 40
        Me.Teach_StartButton.Text = "Start execution"
        Me.Teach_StartButton.UseVisualStyleBackColor = False
        Me.Teach_StartButton.Visible = False
        '
        'Teach_Label2
        '
        Me.Teach_Label2.AutoSize = True
        Me.Teach_Label2.Location = New System.Drawing.Point(23, 57)
        Me.Teach_Label2.Name = "Teach_Label2"
        Me.Teach_Label2.Size = New System.Drawing.Size(354, 30)
        Me.Teach_Label2.TabIndex = 39
        Me.Teach_Label2.Text = "After confirming the return to origin operation," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "use [Open side] and [Close side] but" & _
            "tons to decide the position."
        Me.Teach_Label2.Visible = False
        '
        'Teach_Label1
        '
        Me.Teach_Label1.AutoSize = True
        Me.Teach_Label1.Location = New System.Drawing.Point(23, 42)
        Me.Teach_Label1.Name = "Teach_Label1"
        Me.Teach_Label1.Size = New System.Drawing.Size(189, 15)
        Me.Teach_Label1.TabIndex = 38
        Me.Teach_Label1.Text = "Press the [Start execution] button."
        Me.Teach_Label1.Visible = False
        '
        'Teach_CancelButton
        '
        Me.Teach_CancelButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Teach_CancelButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teach_CancelButton.Location = New System.Drawing.Point(258, 341)
        Me.Teach_CancelButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Teach_CancelButton.Name = "Teach_CancelButton"
        Me.Teach_CancelButton.Size = New System.Drawing.Size(107, 39)
        Me.Teach_CancelButton.TabIndex = 37
        Me.Teach_CancelButton.Text = "CANCEL"
        Me.Teach_CancelButton.UseVisualStyleBackColor = False
        Me.Teach_CancelButton.Visible = False
        '
        'Teach_DatSetButton
        '
        Me.Teach_DatSetButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Teach_DatSetButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teach_DatSetButton.Location = New System.Drawing.Point(124, 341)
        Me.Teach_DatSetButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Teach_DatSetButton.Name = "Teach_DatSetButton"
        Me.Teach_DatSetButton.Size = New System.Drawing.Size(107, 39)
        Me.Teach_DatSetButton.TabIndex = 36
        Me.Teach_DatSetButton.Text = "SET"
        Me.Teach_DatSetButton.UseVisualStyleBackColor = False
        Me.Teach_DatSetButton.Visible = False
        '
        'TeachingForm_LabelDeg
        '
        Me.TeachingForm_LabelDeg.AutoSize = True
        Me.TeachingForm_LabelDeg.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeachingForm_LabelDeg.Location = New System.Drawing.Point(287, 303)
        Me.TeachingForm_LabelDeg.Name = "TeachingForm_LabelDeg"
        Me.TeachingForm_LabelDeg.Size = New System.Drawing.Size(35, 18)
        Me.TeachingForm_LabelDeg.TabIndex = 23
        Me.TeachingForm_LabelDeg.Text = "deg"
        Me.TeachingForm_LabelDeg.Visible = False
        '
        'Kai
        '
        Me.Kai.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Kai.Enabled = False
        Me.Kai.Location = New System.Drawing.Point(273, 226)
        Me.Kai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Kai.Name = "Kai"
        Me.Kai.Size = New System.Drawing.Size(92, 50)
        Me.Kai.TabIndex = 13
        Me.Kai.Text = "opened side"
        Me.Kai.UseVisualStyleBackColor = False
        Me.Kai.Visible = False
        '
        'TeachingForm_LabelMm
        '
        Me.TeachingForm_LabelMm.AutoSize = True
        Me.TeachingForm_LabelMm.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeachingForm_LabelMm.Location = New System.Drawing.Point(286, 303)
        Me.TeachingForm_LabelMm.Name = "TeachingForm_LabelMm"
        Me.TeachingForm_LabelMm.Size = New System.Drawing.Size(32, 18)
        Me.TeachingForm_LabelMm.TabIndex = 13
        Me.TeachingForm_LabelMm.Text = "mm"
        Me.TeachingForm_LabelMm.Visible = False
        '
        'TeachingForm_TextBox
        '
        Me.TeachingForm_TextBox.BackColor = System.Drawing.Color.White
        Me.TeachingForm_TextBox.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeachingForm_TextBox.Location = New System.Drawing.Point(194, 289)
        Me.TeachingForm_TextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TeachingForm_TextBox.Multiline = True
        Me.TeachingForm_TextBox.Name = "TeachingForm_TextBox"
        Me.TeachingForm_TextBox.Size = New System.Drawing.Size(87, 32)
        Me.TeachingForm_TextBox.TabIndex = 14
        Me.TeachingForm_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TeachingForm_TextBox.Visible = False
        '
        'Hei
        '
        Me.Hei.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Hei.Enabled = False
        Me.Hei.Location = New System.Drawing.Point(109, 226)
        Me.Hei.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Hei.Name = "Hei"
        Me.Hei.Size = New System.Drawing.Size(92, 50)
        Me.Hei.TabIndex = 12
        Me.Hei.Text = "closed side"
        Me.Hei.UseVisualStyleBackColor = False
        Me.Hei.Visible = False
        '
        'TeachMethodGroup
        '
        Me.TeachMethodGroup.Controls.Add(Me.MethodSelectButton)
        Me.TeachMethodGroup.Controls.Add(Me.Label3)
        Me.TeachMethodGroup.Controls.Add(Me.GroupBox7)
        Me.TeachMethodGroup.Controls.Add(Me.Label1)
        Me.TeachMethodGroup.Location = New System.Drawing.Point(12, 4)
        Me.TeachMethodGroup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TeachMethodGroup.Name = "TeachMethodGroup"
        Me.TeachMethodGroup.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TeachMethodGroup.Size = New System.Drawing.Size(477, 156)
        Me.TeachMethodGroup.TabIndex = 33
        Me.TeachMethodGroup.TabStop = False
        Me.TeachMethodGroup.Text = "Selecting teaching items"
        '
        'MethodSelectButton
        '
        Me.MethodSelectButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MethodSelectButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MethodSelectButton.Location = New System.Drawing.Point(147, 107)
        Me.MethodSelectButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MethodSelectButton.Name = "MethodSelectButton"
        Me.MethodSelectButton.Size = New System.Drawing.Size(175, 39)
        Me.MethodSelectButton.TabIndex = 34
        Me.MethodSelectButton.Text = "Decide selection"
        Me.MethodSelectButton.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(409, 15)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "After deciding the teaching procedure, press the [Decide selection] button."
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox7.Controls.Add(Me.Teach_Input)
        Me.GroupBox7.Controls.Add(Me.Direct_Input)
        Me.GroupBox7.Location = New System.Drawing.Point(70, 41)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(316, 40)
        Me.GroupBox7.TabIndex = 30
        Me.GroupBox7.TabStop = False
        '
        'Teach_Input
        '
        Me.Teach_Input.AutoSize = True
        Me.Teach_Input.Location = New System.Drawing.Point(163, 16)
        Me.Teach_Input.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Teach_Input.Name = "Teach_Input"
        Me.Teach_Input.Size = New System.Drawing.Size(123, 19)
        Me.Teach_Input.TabIndex = 9
        Me.Teach_Input.Text = "teaching playback"
        Me.Teach_Input.UseVisualStyleBackColor = True
        '
        'Direct_Input
        '
        Me.Direct_Input.AutoSize = True
        Me.Direct_Input.Checked = True
        Me.Direct_Input.Location = New System.Drawing.Point(26, 16)
        Me.Direct_Input.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Direct_Input.Name = "Direct_Input"
        Me.Direct_Input.Size = New System.Drawing.Size(105, 19)
        Me.Direct_Input.TabIndex = 8
        Me.Direct_Input.TabStop = True
        Me.Direct_Input.Text = "direct teaching"
        Me.Direct_Input.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 15)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Select the teaching procedure."
        '
        'ReturnButton
        '
        Me.ReturnButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ReturnButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReturnButton.Location = New System.Drawing.Point(205, 564)
        Me.ReturnButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ReturnButton.Name = "ReturnButton"
        Me.ReturnButton.Size = New System.Drawing.Size(107, 39)
        Me.ReturnButton.TabIndex = 35
        Me.ReturnButton.Text = "Return"
        Me.ReturnButton.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.Kasou)
        Me.GroupBox1.Controls.Add(Me.Mokuhyou)
        Me.GroupBox1.Location = New System.Drawing.Point(523, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(169, 89)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'Kasou
        '
        Me.Kasou.AutoSize = True
        Me.Kasou.Location = New System.Drawing.Point(26, 50)
        Me.Kasou.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Kasou.Name = "Kasou"
        Me.Kasou.Size = New System.Drawing.Size(91, 19)
        Me.Kasou.TabIndex = 9
        Me.Kasou.Text = "virtual origin"
        Me.Kasou.UseVisualStyleBackColor = True
        '
        'Mokuhyou
        '
        Me.Mokuhyou.AutoSize = True
        Me.Mokuhyou.Checked = True
        Me.Mokuhyou.Location = New System.Drawing.Point(26, 22)
        Me.Mokuhyou.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Mokuhyou.Name = "Mokuhyou"
        Me.Mokuhyou.Size = New System.Drawing.Size(103, 19)
        Me.Mokuhyou.TabIndex = 8
        Me.Mokuhyou.TabStop = True
        Me.Mokuhyou.Text = "target position"
        Me.Mokuhyou.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.PossibleSizeLabel, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 613)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(504, 29)
        Me.StatusStrip1.TabIndex = 37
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
        Me.PossibleSizeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PossibleSizeLabel.Name = "PossibleSizeLabel"
        Me.PossibleSizeLabel.Size = New System.Drawing.Size(450, 24)
        Me.PossibleSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AutoSize = False
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(435, 18)
        '
        'P_Z_SELECT
        '
        Me.P_Z_SELECT.Location = New System.Drawing.Point(523, 125)
        Me.P_Z_SELECT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.P_Z_SELECT.Name = "P_Z_SELECT"
        Me.P_Z_SELECT.Size = New System.Drawing.Size(35, 21)
        Me.P_Z_SELECT.TabIndex = 38
        Me.P_Z_SELECT.Visible = False
        '
        'NO_SELECT
        '
        Me.NO_SELECT.Location = New System.Drawing.Point(523, 153)
        Me.NO_SELECT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NO_SELECT.Name = "NO_SELECT"
        Me.NO_SELECT.Size = New System.Drawing.Size(35, 21)
        Me.NO_SELECT.TabIndex = 39
        Me.NO_SELECT.Visible = False
        '
        'TeachingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(504, 642)
        Me.Controls.Add(Me.NO_SELECT)
        Me.Controls.Add(Me.P_Z_SELECT)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TeachingFormTeachingGroup)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ReturnButton)
        Me.Controls.Add(Me.TeachMethodGroup)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(520, 680)
        Me.Name = "TeachingForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teaching setting"
        Me.TeachingFormTeachingGroup.ResumeLayout(False)
        Me.TeachingFormTeachingGroup.PerformLayout()
        Me.TeachMethodGroup.ResumeLayout(False)
        Me.TeachMethodGroup.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TeachingFormTeachingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TeachingForm_LabelDeg As System.Windows.Forms.Label
    Friend WithEvents Kai As System.Windows.Forms.Button
    Friend WithEvents Hei As System.Windows.Forms.Button
    Friend WithEvents TeachingForm_LabelMm As System.Windows.Forms.Label
    Friend WithEvents TeachingForm_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Teach_StartButton As System.Windows.Forms.Button
    Friend WithEvents Teach_Label2 As System.Windows.Forms.Label
    Friend WithEvents Teach_Label1 As System.Windows.Forms.Label
    Friend WithEvents Teach_CancelButton As System.Windows.Forms.Button
    Friend WithEvents Teach_DatSetButton As System.Windows.Forms.Button
    Friend WithEvents Teach_Label4 As System.Windows.Forms.Label
    Friend WithEvents TeachMethodGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MethodSelectButton As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Teach_Input As System.Windows.Forms.RadioButton
    Friend WithEvents Direct_Input As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Teach_Label5 As System.Windows.Forms.Label
    Friend WithEvents Teach_Label6 As System.Windows.Forms.Label
    Friend WithEvents Teach_Label3 As System.Windows.Forms.Label
    Friend WithEvents ReturnButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Kasou As System.Windows.Forms.RadioButton
    Friend WithEvents Mokuhyou As System.Windows.Forms.RadioButton
    Friend WithEvents Direct_Label4 As System.Windows.Forms.Label
    Friend WithEvents Direct_Label3 As System.Windows.Forms.Label
    Friend WithEvents Direct_Label2 As System.Windows.Forms.Label
    Friend WithEvents Direct_Label1 As System.Windows.Forms.Label
    Friend WithEvents Direct_CancelButton As System.Windows.Forms.Button
    Friend WithEvents Direct_DatSetButton As System.Windows.Forms.Button
    Friend WithEvents Direct_StartButton As System.Windows.Forms.Button
    Friend WithEvents Explanation_Label As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PossibleSizeLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents P_Z_SELECT As System.Windows.Forms.TextBox
    Friend WithEvents NO_SELECT As System.Windows.Forms.TextBox
End Class
