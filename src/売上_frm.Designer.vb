<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 売上_frm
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
        Me.BtnF2 = New System.Windows.Forms.Button
        Me.BtnF1 = New System.Windows.Forms.Button
        Me.BtnF10 = New System.Windows.Forms.Button
        Me.e納入日 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.e伝票番号 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.title = New System.Windows.Forms.Label
        Me.s得意先 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.e摘要 = New System.Windows.Forms.TextBox
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.BtnF9 = New System.Windows.Forms.Button
        Me.F6得意先 = New System.Windows.Forms.Button
        Me.e得意先 = New System.Windows.Forms.TextBox
        Me.lBox = New System.Windows.Forms.ListBox
        Me.BtnDel = New System.Windows.Forms.Button
        Me.List = New DataGridView売上
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnF2
        '
        Me.BtnF2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF2.Location = New System.Drawing.Point(337, 547)
        Me.BtnF2.Name = "BtnF2"
        Me.BtnF2.Size = New System.Drawing.Size(133, 27)
        Me.BtnF2.TabIndex = 248
        Me.BtnF2.Text = "削除(F2)"
        Me.BtnF2.UseVisualStyleBackColor = True
        '
        'BtnF1
        '
        Me.BtnF1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF1.Location = New System.Drawing.Point(181, 547)
        Me.BtnF1.Name = "BtnF1"
        Me.BtnF1.Size = New System.Drawing.Size(133, 27)
        Me.BtnF1.TabIndex = 247
        Me.BtnF1.Text = "新規登録(F1)"
        Me.BtnF1.UseVisualStyleBackColor = True
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(676, 547)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(133, 27)
        Me.BtnF10.TabIndex = 5
        Me.BtnF10.Text = "保存(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'e納入日
        '
        Me.e納入日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e納入日.Location = New System.Drawing.Point(271, 56)
        Me.e納入日.Name = "e納入日"
        Me.e納入日.Size = New System.Drawing.Size(116, 26)
        Me.e納入日.TabIndex = 1
        Me.e納入日.Text = "2009/03/18"
        Me.e納入日.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(209, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 245
        Me.Label3.Text = "納入日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e伝票番号
        '
        Me.e伝票番号.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e伝票番号.Location = New System.Drawing.Point(143, 56)
        Me.e伝票番号.Name = "e伝票番号"
        Me.e伝票番号.Size = New System.Drawing.Size(58, 26)
        Me.e伝票番号.TabIndex = 0
        Me.e伝票番号.Text = "1"
        Me.e伝票番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(66, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 237
        Me.Label1.Text = "伝票番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(402, 9)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(111, 33)
        Me.title.TabIndex = 236
        Me.title.Text = "納品書"
        '
        's得意先
        '
        Me.s得意先.BackColor = System.Drawing.Color.White
        Me.s得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s得意先.Location = New System.Drawing.Point(581, 58)
        Me.s得意先.Name = "s得意先"
        Me.s得意先.Size = New System.Drawing.Size(304, 24)
        Me.s得意先.TabIndex = 428
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(405, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 16)
        Me.Label15.TabIndex = 427
        Me.Label15.Text = "得意先"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(98, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(39, 16)
        Me.Label32.TabIndex = 442
        Me.Label32.Text = "摘要"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e摘要
        '
        Me.e摘要.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e摘要.Location = New System.Drawing.Point(143, 89)
        Me.e摘要.Name = "e摘要"
        Me.e摘要.Size = New System.Drawing.Size(620, 26)
        Me.e摘要.TabIndex = 3
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrev.Location = New System.Drawing.Point(111, 12)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(40, 30)
        Me.btnPrev.TabIndex = 443
        Me.btnPrev.Text = "←"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.Location = New System.Drawing.Point(161, 12)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(40, 30)
        Me.btnNext.TabIndex = 444
        Me.btnNext.Text = "→"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'BtnF9
        '
        Me.BtnF9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF9.Location = New System.Drawing.Point(556, 547)
        Me.BtnF9.Name = "BtnF9"
        Me.BtnF9.Size = New System.Drawing.Size(91, 27)
        Me.BtnF9.TabIndex = 447
        Me.BtnF9.Text = "印刷(F9)"
        Me.BtnF9.UseVisualStyleBackColor = True
        '
        'F6得意先
        '
        Me.F6得意先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6得意先.Location = New System.Drawing.Point(532, 58)
        Me.F6得意先.Name = "F6得意先"
        Me.F6得意先.Size = New System.Drawing.Size(43, 24)
        Me.F6得意先.TabIndex = 451
        Me.F6得意先.Text = "F6"
        Me.F6得意先.UseVisualStyleBackColor = True
        '
        'e得意先
        '
        Me.e得意先.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e得意先.Location = New System.Drawing.Point(470, 57)
        Me.e得意先.Name = "e得意先"
        Me.e得意先.Size = New System.Drawing.Size(58, 26)
        Me.e得意先.TabIndex = 2
        Me.e得意先.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lBox
        '
        Me.lBox.FormattingEnabled = True
        Me.lBox.ItemHeight = 19
        Me.lBox.Location = New System.Drawing.Point(426, 219)
        Me.lBox.Name = "lBox"
        Me.lBox.Size = New System.Drawing.Size(79, 175)
        Me.lBox.TabIndex = 1003
        Me.lBox.Visible = False
        '
        'BtnDel
        '
        Me.BtnDel.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnDel.Location = New System.Drawing.Point(46, 550)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(72, 22)
        Me.BtnDel.TabIndex = 1004
        Me.BtnDel.Text = "行削除"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(35, 140)
        Me.List.Name = "List"
        Me.List.RowHeadersVisible = False
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(849, 390)
        Me.List.TabIndex = 4
        '
        'Slp売上_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(930, 612)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.lBox)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.F6得意先)
        Me.Controls.Add(Me.e得意先)
        Me.Controls.Add(Me.BtnF9)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.e摘要)
        Me.Controls.Add(Me.s得意先)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.BtnF2)
        Me.Controls.Add(Me.BtnF1)
        Me.Controls.Add(Me.BtnF10)
        Me.Controls.Add(Me.e納入日)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.e伝票番号)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.title)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "Slp売上_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "納品書"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnF2 As System.Windows.Forms.Button
    Friend WithEvents BtnF1 As System.Windows.Forms.Button
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents e納入日 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e伝票番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents s得意先 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents e摘要 As System.Windows.Forms.TextBox
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents BtnF9 As System.Windows.Forms.Button
    Friend WithEvents F6得意先 As System.Windows.Forms.Button
    Friend WithEvents e得意先 As System.Windows.Forms.TextBox
    Friend WithEvents List As DataGridView売上
    Friend WithEvents lBox As System.Windows.Forms.ListBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button

End Class
