<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 指図書_frm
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
        Me.BtnF2 = New System.Windows.Forms.Button()
        Me.BtnF1 = New System.Windows.Forms.Button()
        Me.BtnF10 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.e製番 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.title = New System.Windows.Forms.Label()
        Me.BtnF9 = New System.Windows.Forms.Button()
        Me.e受注日 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.s得意先 = New System.Windows.Forms.Label()
        Me.e得意先 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.e受注番号 = New System.Windows.Forms.TextBox()
        Me.e品名 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.e図番 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.e納期 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.e数量 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.c単位 = New System.Windows.Forms.ComboBox()
        Me.e単価 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.e備考 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.e材質 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.F6得意先 = New System.Windows.Forms.Button()
        Me.s金額 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BtnF2
        '
        Me.BtnF2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF2.Location = New System.Drawing.Point(232, 458)
        Me.BtnF2.Name = "BtnF2"
        Me.BtnF2.Size = New System.Drawing.Size(97, 27)
        Me.BtnF2.TabIndex = 333
        Me.BtnF2.Text = "削除(F2)"
        Me.BtnF2.UseVisualStyleBackColor = True
        '
        'BtnF1
        '
        Me.BtnF1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF1.Location = New System.Drawing.Point(115, 458)
        Me.BtnF1.Name = "BtnF1"
        Me.BtnF1.Size = New System.Drawing.Size(112, 27)
        Me.BtnF1.TabIndex = 332
        Me.BtnF1.Text = "新規登録(F1)"
        Me.BtnF1.UseVisualStyleBackColor = True
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(559, 458)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(90, 27)
        Me.BtnF10.TabIndex = 13
        Me.BtnF10.Text = "保存(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(36, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 324
        Me.Label2.Text = "受注番号"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e製番
        '
        Me.e製番.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e製番.Location = New System.Drawing.Point(114, 52)
        Me.e製番.Name = "e製番"
        Me.e製番.Size = New System.Drawing.Size(76, 26)
        Me.e製番.TabIndex = 0
        Me.e製番.Text = "1"
        Me.e製番.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(68, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 322
        Me.Label1.Text = "製番"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(299, 9)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(175, 33)
        Me.title.TabIndex = 321
        Me.title.Text = "製造指図書"
        '
        'BtnF9
        '
        Me.BtnF9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF9.Location = New System.Drawing.Point(429, 458)
        Me.BtnF9.Name = "BtnF9"
        Me.BtnF9.Size = New System.Drawing.Size(101, 27)
        Me.BtnF9.TabIndex = 362
        Me.BtnF9.Text = "印刷(F9)"
        Me.BtnF9.UseVisualStyleBackColor = True
        '
        'e受注日
        '
        Me.e受注日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e受注日.Location = New System.Drawing.Point(269, 52)
        Me.e受注日.Name = "e受注日"
        Me.e受注日.Size = New System.Drawing.Size(116, 26)
        Me.e受注日.TabIndex = 1
        Me.e受注日.Text = "2009/03/18"
        Me.e受注日.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(207, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 384
        Me.Label3.Text = "受注日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        's得意先
        '
        Me.s得意先.BackColor = System.Drawing.Color.White
        Me.s得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s得意先.Location = New System.Drawing.Point(179, 105)
        Me.s得意先.Name = "s得意先"
        Me.s得意先.Size = New System.Drawing.Size(285, 24)
        Me.s得意先.TabIndex = 404
        Me.s得意先.Text = "㈱ralrenex　リネン部"
        '
        'e得意先
        '
        Me.e得意先.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e得意先.Location = New System.Drawing.Point(115, 104)
        Me.e得意先.Name = "e得意先"
        Me.e得意先.Size = New System.Drawing.Size(58, 26)
        Me.e得意先.TabIndex = 2
        Me.e得意先.Text = "101"
        Me.e得意先.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(52, 109)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 16)
        Me.Label32.TabIndex = 402
        Me.Label32.Text = "得意先"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.Location = New System.Drawing.Point(142, 16)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(40, 30)
        Me.btnNext.TabIndex = 448
        Me.btnNext.Text = "→"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrev.Location = New System.Drawing.Point(92, 16)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(40, 30)
        Me.btnPrev.TabIndex = 447
        Me.btnPrev.Text = "←"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'e受注番号
        '
        Me.e受注番号.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e受注番号.Location = New System.Drawing.Point(115, 144)
        Me.e受注番号.Name = "e受注番号"
        Me.e受注番号.Size = New System.Drawing.Size(288, 26)
        Me.e受注番号.TabIndex = 3
        '
        'e品名
        '
        Me.e品名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e品名.Location = New System.Drawing.Point(115, 178)
        Me.e品名.Name = "e品名"
        Me.e品名.Size = New System.Drawing.Size(288, 26)
        Me.e品名.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(68, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 450
        Me.Label4.Text = "品名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e図番
        '
        Me.e図番.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e図番.Location = New System.Drawing.Point(115, 209)
        Me.e図番.Name = "e図番"
        Me.e図番.Size = New System.Drawing.Size(288, 26)
        Me.e図番.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(68, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 452
        Me.Label5.Text = "図番"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e納期
        '
        Me.e納期.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e納期.Location = New System.Drawing.Point(548, 104)
        Me.e納期.Name = "e納期"
        Me.e納期.Size = New System.Drawing.Size(116, 26)
        Me.e納期.TabIndex = 7
        Me.e納期.Text = "2009/03/18"
        Me.e納期.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(502, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 455
        Me.Label6.Text = "納期"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e数量
        '
        Me.e数量.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e数量.Location = New System.Drawing.Point(548, 144)
        Me.e数量.Name = "e数量"
        Me.e数量.Size = New System.Drawing.Size(56, 26)
        Me.e数量.TabIndex = 8
        Me.e数量.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(502, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 457
        Me.Label7.Text = "数量"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c単位
        '
        Me.c単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c単位.FormattingEnabled = True
        Me.c単位.Location = New System.Drawing.Point(610, 144)
        Me.c単位.Name = "c単位"
        Me.c単位.Size = New System.Drawing.Size(90, 27)
        Me.c単位.TabIndex = 9
        '
        'e単価
        '
        Me.e単価.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e単価.Location = New System.Drawing.Point(548, 178)
        Me.e単価.Name = "e単価"
        Me.e単価.Size = New System.Drawing.Size(136, 26)
        Me.e単価.TabIndex = 10
        Me.e単価.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(502, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 460
        Me.Label8.Text = "単価"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(502, 214)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 461
        Me.Label9.Text = "金額"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e備考
        '
        Me.e備考.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e備考.Location = New System.Drawing.Point(115, 289)
        Me.e備考.Multiline = True
        Me.e備考.Name = "e備考"
        Me.e備考.Size = New System.Drawing.Size(446, 138)
        Me.e備考.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(68, 295)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 462
        Me.Label10.Text = "備考"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e材質
        '
        Me.e材質.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e材質.Location = New System.Drawing.Point(115, 241)
        Me.e材質.Name = "e材質"
        Me.e材質.Size = New System.Drawing.Size(288, 26)
        Me.e材質.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(68, 246)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 464
        Me.Label11.Text = "材質"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'F6得意先
        '
        Me.F6得意先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6得意先.Location = New System.Drawing.Point(130, 84)
        Me.F6得意先.Name = "F6得意先"
        Me.F6得意先.Size = New System.Drawing.Size(43, 18)
        Me.F6得意先.TabIndex = 403
        Me.F6得意先.Text = "F6"
        Me.F6得意先.UseVisualStyleBackColor = True
        '
        's金額
        '
        Me.s金額.BackColor = System.Drawing.Color.White
        Me.s金額.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s金額.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s金額.ForeColor = System.Drawing.Color.Black
        Me.s金額.Location = New System.Drawing.Point(548, 209)
        Me.s金額.Name = "s金額"
        Me.s金額.Size = New System.Drawing.Size(136, 26)
        Me.s金額.TabIndex = 11
        Me.s金額.Text = "0,000"
        Me.s金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '指図書_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(736, 501)
        Me.Controls.Add(Me.s金額)
        Me.Controls.Add(Me.e材質)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.e備考)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.e単価)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.c単位)
        Me.Controls.Add(Me.e数量)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.e納期)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.e図番)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.e品名)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.e受注番号)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.s得意先)
        Me.Controls.Add(Me.F6得意先)
        Me.Controls.Add(Me.e得意先)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.e受注日)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnF9)
        Me.Controls.Add(Me.BtnF2)
        Me.Controls.Add(Me.BtnF1)
        Me.Controls.Add(Me.BtnF10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.e製番)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.title)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "指図書_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "製造指図書"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnF2 As System.Windows.Forms.Button
    Friend WithEvents BtnF1 As System.Windows.Forms.Button
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents e製番 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents BtnF9 As System.Windows.Forms.Button
    Friend WithEvents e受注日 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents s得意先 As System.Windows.Forms.Label
    Friend WithEvents e得意先 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents e受注番号 As System.Windows.Forms.TextBox
    Friend WithEvents e品名 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents e図番 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents e納期 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents e数量 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents c単位 As System.Windows.Forms.ComboBox
    Friend WithEvents e単価 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents e備考 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents e材質 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents F6得意先 As System.Windows.Forms.Button
    Friend WithEvents s金額 As System.Windows.Forms.Label
End Class
