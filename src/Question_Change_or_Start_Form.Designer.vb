<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Question_Change_or_Start_Form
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
        Me.StartButton = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChangeButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.StayButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StartButton.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.StartButton.Location = New System.Drawing.Point(239, 81)
        Me.StartButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(155, 75)
        Me.StartButton.TabIndex = 23
        Me.StartButton.Text = "Return the support software to the initial screen."
        Me.StartButton.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(34, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(235, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Do you want to return to the initial screen?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(34, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(415, 15)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Do you want to change the selected controller type in the support software?"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(33, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(550, 15)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "The controller selected in the support software and the controller type that is c" & _
            "onnected are different."
        '
        'ChangeButton
        '
        Me.ChangeButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ChangeButton.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ChangeButton.Location = New System.Drawing.Point(37, 81)
        Me.ChangeButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ChangeButton.Name = "ChangeButton"
        Me.ChangeButton.Size = New System.Drawing.Size(155, 75)
        Me.ChangeButton.TabIndex = 18
        Me.ChangeButton.Text = "Change the model in the support software to match the controller."
        Me.ChangeButton.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(34, 169)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(430, 15)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Note: An error may occur during operations if you use it in its current condition" & _
            "."
        '
        'StayButton
        '
        Me.StayButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StayButton.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.StayButton.Location = New System.Drawing.Point(428, 81)
        Me.StayButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.StayButton.Name = "StayButton"
        Me.StayButton.Size = New System.Drawing.Size(155, 75)
        Me.StayButton.TabIndex = 24
        Me.StayButton.Text = "Accept the support software"
        Me.StayButton.UseVisualStyleBackColor = False
        '
        'Question_Change_or_Start_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 212)
        Me.Controls.Add(Me.StayButton)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChangeButton)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Question_Change_or_Start_Form"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "connect variant type"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChangeButton As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StayButton As System.Windows.Forms.Button
End Class
