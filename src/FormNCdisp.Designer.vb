<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNCdisp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.chkNC1 = New System.Windows.Forms.CheckBox()
        Me.txtNC1 = New System.Windows.Forms.TextBox()
        Me.btnColor1 = New System.Windows.Forms.Button()
        Me.chkNC2 = New System.Windows.Forms.CheckBox()
        Me.txtNC2 = New System.Windows.Forms.TextBox()
        Me.btnColor2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbn1 = New System.Windows.Forms.RadioButton()
        Me.rbn1000 = New System.Windows.Forms.RadioButton()
        Me.rbn100 = New System.Windows.Forms.RadioButton()
        Me.btnDisp = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ＮＣデータの重ね書き"
        '
        'BtnSelect
        '
        Me.BtnSelect.Location = New System.Drawing.Point(12, 40)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(110, 30)
        Me.BtnSelect.TabIndex = 1
        Me.BtnSelect.Text = "データ読込"
        Me.BtnSelect.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "複数ファイル選択"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 12)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "フォルダー"
        '
        'txtDir
        '
        Me.txtDir.Location = New System.Drawing.Point(90, 81)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(330, 19)
        Me.txtDir.TabIndex = 4
        '
        'chkNC1
        '
        Me.chkNC1.AutoSize = True
        Me.chkNC1.Checked = True
        Me.chkNC1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNC1.Location = New System.Drawing.Point(12, 112)
        Me.chkNC1.Name = "chkNC1"
        Me.chkNC1.Size = New System.Drawing.Size(72, 16)
        Me.chkNC1.TabIndex = 5
        Me.chkNC1.Text = "NC1 表示"
        Me.chkNC1.UseVisualStyleBackColor = True
        '
        'txtNC1
        '
        Me.txtNC1.Location = New System.Drawing.Point(90, 110)
        Me.txtNC1.Name = "txtNC1"
        Me.txtNC1.Size = New System.Drawing.Size(250, 19)
        Me.txtNC1.TabIndex = 6
        '
        'btnColor1
        '
        Me.btnColor1.Location = New System.Drawing.Point(350, 108)
        Me.btnColor1.Name = "btnColor1"
        Me.btnColor1.Size = New System.Drawing.Size(70, 23)
        Me.btnColor1.TabIndex = 7
        Me.btnColor1.Text = "色"
        Me.btnColor1.UseVisualStyleBackColor = False
        '
        'chkNC2
        '
        Me.chkNC2.AutoSize = True
        Me.chkNC2.Checked = True
        Me.chkNC2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNC2.Location = New System.Drawing.Point(12, 142)
        Me.chkNC2.Name = "chkNC2"
        Me.chkNC2.Size = New System.Drawing.Size(72, 16)
        Me.chkNC2.TabIndex = 8
        Me.chkNC2.Text = "NC2 表示"
        Me.chkNC2.UseVisualStyleBackColor = True
        '
        'txtNC2
        '
        Me.txtNC2.Location = New System.Drawing.Point(90, 140)
        Me.txtNC2.Name = "txtNC2"
        Me.txtNC2.Size = New System.Drawing.Size(250, 19)
        Me.txtNC2.TabIndex = 9
        '
        'btnColor2
        '
        Me.btnColor2.Location = New System.Drawing.Point(350, 138)
        Me.btnColor2.Name = "btnColor2"
        Me.btnColor2.Size = New System.Drawing.Size(70, 23)
        Me.btnColor2.TabIndex = 10
        Me.btnColor2.Text = "色"
        Me.btnColor2.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.rbn1)
        Me.Panel1.Controls.Add(Me.rbn1000)
        Me.Panel1.Controls.Add(Me.rbn100)
        Me.Panel1.Location = New System.Drawing.Point(12, 172)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 30)
        Me.Panel1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 12)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "最小設定単位"
        '
        'rbn1
        '
        Me.rbn1.AutoSize = True
        Me.rbn1.Checked = True
        Me.rbn1.Location = New System.Drawing.Point(100, 7)
        Me.rbn1.Name = "rbn1"
        Me.rbn1.Size = New System.Drawing.Size(50, 16)
        Me.rbn1.TabIndex = 13
        Me.rbn1.Text = "1/1"
        Me.rbn1.UseVisualStyleBackColor = True
        '
        'rbn1000
        '
        Me.rbn1000.AutoSize = True
        Me.rbn1000.Location = New System.Drawing.Point(156, 7)
        Me.rbn1000.Name = "rbn1000"
        Me.rbn1000.Size = New System.Drawing.Size(60, 16)
        Me.rbn1000.TabIndex = 14
        Me.rbn1000.Text = "1/1000"
        Me.rbn1000.UseVisualStyleBackColor = True
        '
        'rbn100
        '
        Me.rbn100.AutoSize = True
        Me.rbn100.Location = New System.Drawing.Point(222, 7)
        Me.rbn100.Name = "rbn100"
        Me.rbn100.Size = New System.Drawing.Size(60, 16)
        Me.rbn100.TabIndex = 15
        Me.rbn100.Text = "1/100"
        Me.rbn100.UseVisualStyleBackColor = True
        '
        'btnDisp
        '
        Me.btnDisp.Location = New System.Drawing.Point(12, 215)
        Me.btnDisp.Name = "btnDisp"
        Me.btnDisp.Size = New System.Drawing.Size(130, 35)
        Me.btnDisp.TabIndex = 16
        Me.btnDisp.Text = "重ね書き表示"
        Me.btnDisp.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(320, 215)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(100, 35)
        Me.btnEnd.TabIndex = 17
        Me.btnEnd.Text = "終了"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        '
        'FormNCdisp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 262)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDir)
        Me.Controls.Add(Me.chkNC1)
        Me.Controls.Add(Me.txtNC1)
        Me.Controls.Add(Me.btnColor1)
        Me.Controls.Add(Me.chkNC2)
        Me.Controls.Add(Me.txtNC2)
        Me.Controls.Add(Me.btnColor2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnDisp)
        Me.Controls.Add(Me.btnEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormNCdisp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ＮＣデータの重ね書き"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDir As System.Windows.Forms.TextBox
    Friend WithEvents chkNC1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtNC1 As System.Windows.Forms.TextBox
    Friend WithEvents btnColor1 As System.Windows.Forms.Button
    Friend WithEvents chkNC2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtNC2 As System.Windows.Forms.TextBox
    Friend WithEvents btnColor2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbn1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn1000 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn100 As System.Windows.Forms.RadioButton
    Friend WithEvents btnDisp As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
