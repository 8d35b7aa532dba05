<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Question_Init_or_Change_Form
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
        Me.InitButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DifferentButton = New System.Windows.Forms.Button()
        Me.StayButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'InitButton
        '
        Me.InitButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.InitButton.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.InitButton.Location = New System.Drawing.Point(32, 81)
        Me.InitButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.InitButton.Name = "InitButton"
        Me.InitButton.Size = New System.Drawing.Size(155, 75)
        Me.InitButton.TabIndex = 11
        Me.InitButton.Text = "Initialized to match the support software"
        Me.InitButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(19, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(573, 15)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "And support software model has been selected, the model of the controller that is" & _
            " connected is different."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(19, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(228, 15)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Do you want to initialize parameter data?"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(19, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(383, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Would you like to switch the selection model of the support software?"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(19, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(430, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Note: An error may occur during operations if you use it in its current condition" & _
            "."
        '
        'DifferentButton
        '
        Me.DifferentButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DifferentButton.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.DifferentButton.Location = New System.Drawing.Point(234, 81)
        Me.DifferentButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DifferentButton.Name = "DifferentButton"
        Me.DifferentButton.Size = New System.Drawing.Size(155, 75)
        Me.DifferentButton.TabIndex = 16
        Me.DifferentButton.Text = "Change the model in the support software to match the controller."
        Me.DifferentButton.UseVisualStyleBackColor = False
        '
        'StayButton
        '
        Me.StayButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StayButton.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.StayButton.Location = New System.Drawing.Point(423, 81)
        Me.StayButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.StayButton.Name = "StayButton"
        Me.StayButton.Size = New System.Drawing.Size(155, 75)
        Me.StayButton.TabIndex = 17
        Me.StayButton.Text = "Accept the support software"
        Me.StayButton.UseVisualStyleBackColor = False
        '
        'Question_Init_or_Change_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(604, 212)
        Me.Controls.Add(Me.StayButton)
        Me.Controls.Add(Me.DifferentButton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.InitButton)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Question_Init_or_Change_Form"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Different types connected"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InitButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DifferentButton As System.Windows.Forms.Button
    Friend WithEvents StayButton As System.Windows.Forms.Button
End Class
