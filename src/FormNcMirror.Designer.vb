<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNcMirror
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnSelect = New System.Windows.Forms.Button()
        Me.RBtn3 = New System.Windows.Forms.RadioButton()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextAdd = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnStart = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RbtnF = New System.Windows.Forms.RadioButton()
        Me.RbtnR = New System.Windows.Forms.RadioButton()
        Me.RbtnY = New System.Windows.Forms.RadioButton()
        Me.RbtnX = New System.Windows.Forms.RadioButton()
        Me.RbtnXR = New System.Windows.Forms.RadioButton()
        Me.RbtnYR = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnOffDisp = New System.Windows.Forms.Button()
        Me.btnIntF = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnDispAll = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.btnDisp = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnIntFall = New System.Windows.Forms.Button()
        Me.rbn100 = New System.Windows.Forms.RadioButton()
        Me.rbn1000 = New System.Windows.Forms.RadioButton()
        Me.rbn1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMinus = New System.Windows.Forms.TextBox()
        Me.ToolRad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kansho1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MirrorFileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kansho2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSelect
        '
        Me.BtnSelect.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSelect.ForeColor = System.Drawing.Color.Black
        Me.BtnSelect.Location = New System.Drawing.Point(17, 605)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(131, 33)
        Me.BtnSelect.TabIndex = 6
        Me.BtnSelect.Text = "データ読込"
        Me.BtnSelect.UseVisualStyleBackColor = True
        '
        'RBtn3
        '
        Me.RBtn3.AutoSize = True
        Me.RBtn3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBtn3.ForeColor = System.Drawing.Color.MediumBlue
        Me.RBtn3.Location = New System.Drawing.Point(9, 46)
        Me.RBtn3.Name = "RBtn3"
        Me.RBtn3.Size = New System.Drawing.Size(125, 20)
        Me.RBtn3.TabIndex = 3
        Me.RBtn3.Text = "拡張子の追加"
        Me.RBtn3.UseVisualStyleBackColor = True
        '
        'RBtn2
        '
        Me.RBtn2.AutoSize = True
        Me.RBtn2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBtn2.ForeColor = System.Drawing.Color.MediumBlue
        Me.RBtn2.Location = New System.Drawing.Point(9, 23)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Size = New System.Drawing.Size(108, 20)
        Me.RBtn2.TabIndex = 2
        Me.RBtn2.Text = "末尾に追加"
        Me.RBtn2.UseVisualStyleBackColor = True
        '
        'RBtn1
        '
        Me.RBtn1.AutoSize = True
        Me.RBtn1.Checked = True
        Me.RBtn1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBtn1.ForeColor = System.Drawing.Color.MediumBlue
        Me.RBtn1.Location = New System.Drawing.Point(9, 3)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Size = New System.Drawing.Size(108, 20)
        Me.RBtn1.TabIndex = 1
        Me.RBtn1.TabStop = True
        Me.RBtn1.Text = "先頭に追加"
        Me.RBtn1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(381, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "追加文字列"
        '
        'TextAdd
        '
        Me.TextAdd.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextAdd.Location = New System.Drawing.Point(403, 77)
        Me.TextAdd.Name = "TextAdd"
        Me.TextAdd.Size = New System.Drawing.Size(68, 26)
        Me.TextAdd.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(474, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(187, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ファイル名文字列追加"
        '
        'BtnStart
        '
        Me.BtnStart.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnStart.ForeColor = System.Drawing.Color.Black
        Me.BtnStart.Location = New System.Drawing.Point(451, 605)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(96, 33)
        Me.BtnStart.TabIndex = 7
        Me.BtnStart.Text = "実行"
        Me.BtnStart.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.Black
        Me.BtnCancel.Location = New System.Drawing.Point(563, 605)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(96, 33)
        Me.BtnCancel.TabIndex = 10
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(160, 615)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "複数ファイル選択"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.RBtn3)
        Me.Panel1.Controls.Add(Me.RBtn1)
        Me.Panel1.Controls.Add(Me.RBtn2)
        Me.Panel1.Location = New System.Drawing.Point(496, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(144, 73)
        Me.Panel1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(20, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(358, 24)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "輪郭ＮＣデータのミラー＆干渉チェック"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SpringGreen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.RbtnF)
        Me.Panel2.Controls.Add(Me.RbtnR)
        Me.Panel2.Controls.Add(Me.RbtnY)
        Me.Panel2.Controls.Add(Me.RbtnX)
        Me.Panel2.Controls.Add(Me.RbtnXR)
        Me.Panel2.Controls.Add(Me.RbtnYR)
        Me.Panel2.Location = New System.Drawing.Point(19, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(329, 86)
        Me.Panel2.TabIndex = 1
        '
        'RbtnF
        '
        Me.RbtnF.AutoSize = True
        Me.RbtnF.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnF.ForeColor = System.Drawing.Color.MediumBlue
        Me.RbtnF.Location = New System.Drawing.Point(9, 59)
        Me.RbtnF.Name = "RbtnF"
        Me.RbtnF.Size = New System.Drawing.Size(133, 20)
        Me.RbtnF.TabIndex = 3
        Me.RbtnF.Text = "フォーマット変換"
        Me.RbtnF.UseVisualStyleBackColor = True
        '
        'RbtnR
        '
        Me.RbtnR.AutoSize = True
        Me.RbtnR.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnR.ForeColor = System.Drawing.Color.MediumBlue
        Me.RbtnR.Location = New System.Drawing.Point(208, 59)
        Me.RbtnR.Name = "RbtnR"
        Me.RbtnR.Size = New System.Drawing.Size(71, 20)
        Me.RbtnR.TabIndex = 6
        Me.RbtnR.Text = "逆回り"
        Me.RbtnR.UseVisualStyleBackColor = True
        '
        'RbtnY
        '
        Me.RbtnY.AutoSize = True
        Me.RbtnY.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnY.ForeColor = System.Drawing.Color.MediumBlue
        Me.RbtnY.Location = New System.Drawing.Point(208, 33)
        Me.RbtnY.Name = "RbtnY"
        Me.RbtnY.Size = New System.Drawing.Size(91, 20)
        Me.RbtnY.TabIndex = 5
        Me.RbtnY.Text = "Ｙ値ミラー"
        Me.RbtnY.UseVisualStyleBackColor = True
        '
        'RbtnX
        '
        Me.RbtnX.AutoSize = True
        Me.RbtnX.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnX.ForeColor = System.Drawing.Color.MediumBlue
        Me.RbtnX.Location = New System.Drawing.Point(208, 8)
        Me.RbtnX.Name = "RbtnX"
        Me.RbtnX.Size = New System.Drawing.Size(91, 20)
        Me.RbtnX.TabIndex = 4
        Me.RbtnX.Text = "Ｘ値ミラー"
        Me.RbtnX.UseVisualStyleBackColor = True
        '
        'RbtnXR
        '
        Me.RbtnXR.AutoSize = True
        Me.RbtnXR.Checked = True
        Me.RbtnXR.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnXR.ForeColor = System.Drawing.Color.MediumBlue
        Me.RbtnXR.Location = New System.Drawing.Point(10, 8)
        Me.RbtnXR.Name = "RbtnXR"
        Me.RbtnXR.Size = New System.Drawing.Size(153, 20)
        Me.RbtnXR.TabIndex = 1
        Me.RbtnXR.TabStop = True
        Me.RbtnXR.Text = "X値ミラー＆逆回り"
        Me.RbtnXR.UseVisualStyleBackColor = True
        '
        'RbtnYR
        '
        Me.RbtnYR.AutoSize = True
        Me.RbtnYR.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnYR.ForeColor = System.Drawing.Color.MediumBlue
        Me.RbtnYR.Location = New System.Drawing.Point(9, 33)
        Me.RbtnYR.Name = "RbtnYR"
        Me.RbtnYR.Size = New System.Drawing.Size(153, 20)
        Me.RbtnYR.TabIndex = 2
        Me.RbtnYR.Text = "Ｙ値ミラー＆逆回り"
        Me.RbtnYR.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.btnOffDisp)
        Me.Panel3.Controls.Add(Me.btnIntF)
        Me.Panel3.Controls.Add(Me.DataGridView1)
        Me.Panel3.Controls.Add(Me.btnDispAll)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtDir)
        Me.Panel3.Controls.Add(Me.btnDisp)
        Me.Panel3.Controls.Add(Me.btnEdit)
        Me.Panel3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel3.ForeColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(19, 179)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(642, 419)
        Me.Panel3.TabIndex = 9
        '
        'btnOffDisp
        '
        Me.btnOffDisp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOffDisp.ForeColor = System.Drawing.Color.Blue
        Me.btnOffDisp.Location = New System.Drawing.Point(223, 372)
        Me.btnOffDisp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOffDisp.Name = "btnOffDisp"
        Me.btnOffDisp.Size = New System.Drawing.Size(123, 29)
        Me.btnOffDisp.TabIndex = 190
        Me.btnOffDisp.Text = "オフセット作図"
        Me.btnOffDisp.UseVisualStyleBackColor = True
        '
        'btnIntF
        '
        Me.btnIntF.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIntF.ForeColor = System.Drawing.Color.Blue
        Me.btnIntF.Location = New System.Drawing.Point(501, 372)
        Me.btnIntF.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIntF.Name = "btnIntF"
        Me.btnIntF.Size = New System.Drawing.Size(113, 29)
        Me.btnIntF.TabIndex = 5
        Me.btnIntF.Text = "干渉チェック"
        Me.btnIntF.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeight = 30
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ToolRad, Me.FileName, Me.Kansho1, Me.MirrorFileName, Me.Kansho2})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Location = New System.Drawing.Point(10, 41)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(615, 324)
        Me.DataGridView1.TabIndex = 1
        '
        'btnDispAll
        '
        Me.btnDispAll.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDispAll.ForeColor = System.Drawing.Color.Blue
        Me.btnDispAll.Location = New System.Drawing.Point(362, 372)
        Me.btnDispAll.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDispAll.Name = "btnDispAll"
        Me.btnDispAll.Size = New System.Drawing.Size(123, 29)
        Me.btnDispAll.TabIndex = 4
        Me.btnDispAll.Text = "ＮＣ重ね書き"
        Me.btnDispAll.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(19, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 16)
        Me.Label6.TabIndex = 189
        Me.Label6.Text = "フォルダー"
        '
        'txtDir
        '
        Me.txtDir.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDir.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDir.Location = New System.Drawing.Point(98, 12)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.ReadOnly = True
        Me.txtDir.Size = New System.Drawing.Size(527, 23)
        Me.txtDir.TabIndex = 188
        Me.txtDir.TabStop = False
        '
        'btnDisp
        '
        Me.btnDisp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDisp.ForeColor = System.Drawing.Color.Blue
        Me.btnDisp.Location = New System.Drawing.Point(121, 372)
        Me.btnDisp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDisp.Name = "btnDisp"
        Me.btnDisp.Size = New System.Drawing.Size(86, 29)
        Me.btnDisp.TabIndex = 3
        Me.btnDisp.Text = "ＮＣ作図"
        Me.btnDisp.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Blue
        Me.btnEdit.Location = New System.Drawing.Point(19, 372)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(86, 29)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "編集"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnIntFall
        '
        Me.btnIntFall.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIntFall.ForeColor = System.Drawing.Color.Blue
        Me.btnIntFall.Location = New System.Drawing.Point(309, 605)
        Me.btnIntFall.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIntFall.Name = "btnIntFall"
        Me.btnIntFall.Size = New System.Drawing.Size(123, 33)
        Me.btnIntFall.TabIndex = 8
        Me.btnIntFall.Text = "全干渉チェック"
        Me.btnIntFall.UseVisualStyleBackColor = True
        '
        'rbn100
        '
        Me.rbn100.AutoSize = True
        Me.rbn100.Location = New System.Drawing.Point(179, 5)
        Me.rbn100.Name = "rbn100"
        Me.rbn100.Size = New System.Drawing.Size(71, 20)
        Me.rbn100.TabIndex = 2
        Me.rbn100.Text = "1/100"
        Me.rbn100.UseVisualStyleBackColor = True
        '
        'rbn1000
        '
        Me.rbn1000.AutoSize = True
        Me.rbn1000.Checked = True
        Me.rbn1000.Location = New System.Drawing.Point(80, 6)
        Me.rbn1000.Name = "rbn1000"
        Me.rbn1000.Size = New System.Drawing.Size(80, 20)
        Me.rbn1000.TabIndex = 1
        Me.rbn1000.TabStop = True
        Me.rbn1000.Text = "1/1000"
        Me.rbn1000.UseVisualStyleBackColor = True
        '
        'rbn1
        '
        Me.rbn1.AutoSize = True
        Me.rbn1.Location = New System.Drawing.Point(10, 6)
        Me.rbn1.Name = "rbn1"
        Me.rbn1.Size = New System.Drawing.Size(53, 20)
        Me.rbn1.TabIndex = 0
        Me.rbn1.Text = "1/1"
        Me.rbn1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(21, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "最小設定単位"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.rbn100)
        Me.Panel4.Controls.Add(Me.rbn1)
        Me.Panel4.Controls.Add(Me.rbn1000)
        Me.Panel4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel4.ForeColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(137, 136)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(275, 32)
        Me.Panel4.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(427, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 16)
        Me.Label7.TabIndex = 196
        Me.Label7.Text = "干渉チェックマイナス値"
        '
        'txtMinus
        '
        Me.txtMinus.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMinus.Location = New System.Drawing.Point(592, 144)
        Me.txtMinus.Name = "txtMinus"
        Me.txtMinus.Size = New System.Drawing.Size(59, 23)
        Me.txtMinus.TabIndex = 5
        '
        'ToolRad
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.NullValue = Nothing
        Me.ToolRad.DefaultCellStyle = DataGridViewCellStyle5
        Me.ToolRad.HeaderText = "工具半径"
        Me.ToolRad.Name = "ToolRad"
        Me.ToolRad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ToolRad.Width = 80
        '
        'FileName
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.NullValue = Nothing
        Me.FileName.DefaultCellStyle = DataGridViewCellStyle6
        Me.FileName.HeaderText = "元ファイル名"
        Me.FileName.Name = "FileName"
        Me.FileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FileName.Width = 160
        '
        'Kansho1
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Kansho1.DefaultCellStyle = DataGridViewCellStyle7
        Me.Kansho1.HeaderText = "干渉結果"
        Me.Kansho1.Name = "Kansho1"
        Me.Kansho1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kansho1.Width = 80
        '
        'MirrorFileName
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.NullValue = Nothing
        Me.MirrorFileName.DefaultCellStyle = DataGridViewCellStyle8
        Me.MirrorFileName.HeaderText = "ミラー ファイル名"
        Me.MirrorFileName.Name = "MirrorFileName"
        Me.MirrorFileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MirrorFileName.Width = 160
        '
        'Kansho2
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Kansho2.DefaultCellStyle = DataGridViewCellStyle9
        Me.Kansho2.HeaderText = "干渉結果"
        Me.Kansho2.Name = "Kansho2"
        Me.Kansho2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kansho2.Width = 80
        '
        'FormNcMirror
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.ClientSize = New System.Drawing.Size(678, 649)
        Me.Controls.Add(Me.txtMinus)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnIntFall)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnStart)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextAdd)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Blue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.Name = "FormNcMirror"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "輪郭ＮＣデータのミラー＆逆回り"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSelect As Button
    Friend WithEvents TextAdd As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents RBtn3 As RadioButton
    Friend WithEvents RBtn2 As RadioButton
    Friend WithEvents RBtn1 As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents BtnStart As Button
    Friend WithEvents BtnCancel As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents RbtnR As RadioButton
    Friend WithEvents RbtnY As RadioButton
    Friend WithEvents RbtnX As RadioButton
    Friend WithEvents RbtnXR As RadioButton
    Friend WithEvents RbtnYR As RadioButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnDisp As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents rbn100 As RadioButton
    Friend WithEvents rbn1000 As RadioButton
    Friend WithEvents rbn1 As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents txtDir As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents btnDispAll As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnIntFall As Button
    Friend WithEvents btnIntF As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents txtMinus As TextBox
    Friend WithEvents RbtnF As RadioButton
    Friend WithEvents btnOffDisp As Button
    Friend WithEvents ToolRad As DataGridViewTextBoxColumn
    Friend WithEvents FileName As DataGridViewTextBoxColumn
    Friend WithEvents Kansho1 As DataGridViewTextBoxColumn
    Friend WithEvents MirrorFileName As DataGridViewTextBoxColumn
    Friend WithEvents Kansho2 As DataGridViewTextBoxColumn
End Class
