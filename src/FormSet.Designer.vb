<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSet
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSelect = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEditor = New System.Windows.Forms.TextBox
        Me.btnEnd = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtG01 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtG00 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFastZ = New System.Windows.Forms.TextBox
        Me.txtFastY = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFastX = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextPost = New System.Windows.Forms.TextBox
        Me.TextPre = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextMid = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFeed = New System.Windows.Forms.TextBox
        Me.rbnBe = New System.Windows.Forms.RadioButton
        Me.rbnChange = New System.Windows.Forms.RadioButton
        Me.TextMid2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(560, 22)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(77, 31)
        Me.btnSelect.TabIndex = 0
        Me.btnSelect.Text = "選択"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "使用エディター"
        '
        'txtEditor
        '
        Me.txtEditor.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEditor.Location = New System.Drawing.Point(23, 27)
        Me.txtEditor.Name = "txtEditor"
        Me.txtEditor.Size = New System.Drawing.Size(531, 22)
        Me.txtEditor.TabIndex = 2
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(412, 568)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(109, 31)
        Me.btnEnd.TabIndex = 3
        Me.btnEnd.Text = "設定"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(513, 119)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "秒"
        '
        'txtG01
        '
        Me.txtG01.Location = New System.Drawing.Point(456, 115)
        Me.txtG01.Name = "txtG01"
        Me.txtG01.Size = New System.Drawing.Size(51, 23)
        Me.txtG01.TabIndex = 38
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(299, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 16)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "切削送り補正時間　："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(513, 92)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "秒"
        '
        'txtG00
        '
        Me.txtG00.Location = New System.Drawing.Point(456, 89)
        Me.txtG00.Name = "txtG00"
        Me.txtG00.Size = New System.Drawing.Size(51, 23)
        Me.txtG00.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(304, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "　早送り補正時間　："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(197, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 16)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "mm/min"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(197, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 16)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "mm/min"
        '
        'txtFastZ
        '
        Me.txtFastZ.Location = New System.Drawing.Point(108, 138)
        Me.txtFastZ.Name = "txtFastZ"
        Me.txtFastZ.Size = New System.Drawing.Size(83, 23)
        Me.txtFastZ.TabIndex = 31
        '
        'txtFastY
        '
        Me.txtFastY.Location = New System.Drawing.Point(108, 112)
        Me.txtFastY.Name = "txtFastY"
        Me.txtFastY.Size = New System.Drawing.Size(83, 23)
        Me.txtFastY.TabIndex = 30
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(197, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 16)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "mm/min"
        '
        'txtFastX
        '
        Me.txtFastX.Location = New System.Drawing.Point(108, 85)
        Me.txtFastX.Name = "txtFastX"
        Me.txtFastX.Size = New System.Drawing.Size(83, 23)
        Me.txtFastX.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(44, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "　Ｚ軸"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(44, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "　Ｙ軸"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "　Ｘ軸"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(23, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(367, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "◆　工作機械の早送り速度　（加工時間の合計に使用）"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(542, 568)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(109, 31)
        Me.btnCancel.TabIndex = 40
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtEditor)
        Me.Panel1.Controls.Add(Me.btnSelect)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtG01)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtG00)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtFastX)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtFastY)
        Me.Panel1.Controls.Add(Me.txtFastZ)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 175)
        Me.Panel1.TabIndex = 41
        '
        'TextPost
        '
        Me.TextPost.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextPost.Location = New System.Drawing.Point(12, 377)
        Me.TextPost.Multiline = True
        Me.TextPost.Name = "TextPost"
        Me.TextPost.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextPost.Size = New System.Drawing.Size(322, 126)
        Me.TextPost.TabIndex = 154
        '
        'TextPre
        '
        Me.TextPre.AcceptsReturn = True
        Me.TextPre.AllowDrop = True
        Me.TextPre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextPre.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextPre.Location = New System.Drawing.Point(12, 217)
        Me.TextPre.Multiline = True
        Me.TextPre.Name = "TextPre"
        Me.TextPre.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextPre.Size = New System.Drawing.Size(322, 126)
        Me.TextPre.TabIndex = 153
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 355)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 19)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "最終 追加データ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 195)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 19)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "先頭 追加データ"
        '
        'TextMid
        '
        Me.TextMid.AcceptsReturn = True
        Me.TextMid.AllowDrop = True
        Me.TextMid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextMid.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMid.Location = New System.Drawing.Point(358, 217)
        Me.TextMid.Multiline = True
        Me.TextMid.Name = "TextMid"
        Me.TextMid.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextMid.Size = New System.Drawing.Size(319, 126)
        Me.TextMid.TabIndex = 157
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(366, 195)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(185, 19)
        Me.Label15.TabIndex = 158
        Me.Label15.Text = "Ｇ４０の後 追加データ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.SpringGreen
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtFeed)
        Me.GroupBox1.Controls.Add(Me.rbnBe)
        Me.GroupBox1.Controls.Add(Me.rbnChange)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 520)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 85)
        Me.GroupBox1.TabIndex = 160
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ｇ００でＺが下がる時"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(183, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "F"
        '
        'txtFeed
        '
        Me.txtFeed.Location = New System.Drawing.Point(209, 26)
        Me.txtFeed.Name = "txtFeed"
        Me.txtFeed.Size = New System.Drawing.Size(76, 23)
        Me.txtFeed.TabIndex = 2
        '
        'rbnBe
        '
        Me.rbnBe.AutoSize = True
        Me.rbnBe.Location = New System.Drawing.Point(23, 53)
        Me.rbnBe.Name = "rbnBe"
        Me.rbnBe.Size = New System.Drawing.Size(121, 20)
        Me.rbnBe.TabIndex = 1
        Me.rbnBe.TabStop = True
        Me.rbnBe.Text = "そのままにする"
        Me.rbnBe.UseVisualStyleBackColor = True
        '
        'rbnChange
        '
        Me.rbnChange.AutoSize = True
        Me.rbnChange.Location = New System.Drawing.Point(23, 27)
        Me.rbnChange.Name = "rbnChange"
        Me.rbnChange.Size = New System.Drawing.Size(121, 20)
        Me.rbnChange.TabIndex = 0
        Me.rbnChange.TabStop = True
        Me.rbnChange.Text = "Ｇ０１に変える"
        Me.rbnChange.UseVisualStyleBackColor = True
        '
        'TextMid2
        '
        Me.TextMid2.AcceptsReturn = True
        Me.TextMid2.AllowDrop = True
        Me.TextMid2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextMid2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMid2.Location = New System.Drawing.Point(358, 377)
        Me.TextMid2.Multiline = True
        Me.TextMid2.Name = "TextMid2"
        Me.TextMid2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextMid2.Size = New System.Drawing.Size(319, 126)
        Me.TextMid2.TabIndex = 161
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(366, 355)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(243, 19)
        Me.Label17.TabIndex = 162
        Me.Label17.Text = "Ｇ４１、Ｇ４２の前 追加データ"
        '
        'FormSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.ClientSize = New System.Drawing.Size(693, 619)
        Me.Controls.Add(Me.TextMid2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextMid)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextPost)
        Me.Controls.Add(Me.TextPre)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnEnd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FormSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定画面"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEditor As System.Windows.Forms.TextBox
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtG01 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtG00 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFastZ As System.Windows.Forms.TextBox
    Friend WithEvents txtFastY As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFastX As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextPost As System.Windows.Forms.TextBox
    Friend WithEvents TextPre As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextMid As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFeed As System.Windows.Forms.TextBox
    Friend WithEvents rbnBe As System.Windows.Forms.RadioButton
    Friend WithEvents rbnChange As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextMid2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
