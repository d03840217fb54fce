<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 発注_frm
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
        Me.F6外注 = New System.Windows.Forms.Button()
        Me.e外注 = New System.Windows.Forms.TextBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.s外注 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.e発注日 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.e伝票番号 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.title = New System.Windows.Forms.Label()
        Me.lBox = New System.Windows.Forms.ListBox()
        Me.BtnF9 = New System.Windows.Forms.Button()
        Me.BtnF2 = New System.Windows.Forms.Button()
        Me.BtnF1 = New System.Windows.Forms.Button()
        Me.BtnF10 = New System.Windows.Forms.Button()
        Me.List = New 生産販売管理.DataGridView発注()
        Me.BtnDel = New System.Windows.Forms.Button()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'F6外注
        '
        Me.F6外注.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6外注.Location = New System.Drawing.Point(490, 58)
        Me.F6外注.Name = "F6外注"
        Me.F6外注.Size = New System.Drawing.Size(43, 24)
        Me.F6外注.TabIndex = 462
        Me.F6外注.Text = "F6"
        Me.F6外注.UseVisualStyleBackColor = True
        '
        'e外注
        '
        Me.e外注.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e外注.Location = New System.Drawing.Point(428, 57)
        Me.e外注.Name = "e外注"
        Me.e外注.Size = New System.Drawing.Size(58, 26)
        Me.e外注.TabIndex = 2
        Me.e外注.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.Location = New System.Drawing.Point(119, 12)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(40, 30)
        Me.btnNext.TabIndex = 461
        Me.btnNext.Text = "→"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrev.Location = New System.Drawing.Point(69, 12)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(40, 30)
        Me.btnPrev.TabIndex = 460
        Me.btnPrev.Text = "←"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        's外注
        '
        Me.s外注.BackColor = System.Drawing.Color.White
        Me.s外注.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s外注.Location = New System.Drawing.Point(539, 58)
        Me.s外注.Name = "s外注"
        Me.s外注.Size = New System.Drawing.Size(304, 24)
        Me.s外注.TabIndex = 459
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(382, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 458
        Me.Label15.Text = "外注"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e発注日
        '
        Me.e発注日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e発注日.Location = New System.Drawing.Point(229, 56)
        Me.e発注日.Name = "e発注日"
        Me.e発注日.Size = New System.Drawing.Size(116, 26)
        Me.e発注日.TabIndex = 1
        Me.e発注日.Text = "2009/03/18"
        Me.e発注日.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(167, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 457
        Me.Label3.Text = "発注日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e伝票番号
        '
        Me.e伝票番号.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e伝票番号.Location = New System.Drawing.Point(101, 56)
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
        Me.Label1.Location = New System.Drawing.Point(24, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 456
        Me.Label1.Text = "伝票番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(410, 9)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(111, 33)
        Me.title.TabIndex = 455
        Me.title.Text = "発注書"
        '
        'lBox
        '
        Me.lBox.FormattingEnabled = True
        Me.lBox.ItemHeight = 19
        Me.lBox.Location = New System.Drawing.Point(403, 168)
        Me.lBox.Name = "lBox"
        Me.lBox.Size = New System.Drawing.Size(79, 175)
        Me.lBox.TabIndex = 1009
        Me.lBox.Visible = False
        '
        'BtnF9
        '
        Me.BtnF9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF9.Location = New System.Drawing.Point(549, 495)
        Me.BtnF9.Name = "BtnF9"
        Me.BtnF9.Size = New System.Drawing.Size(91, 27)
        Me.BtnF9.TabIndex = 1008
        Me.BtnF9.Text = "印刷(F9)"
        Me.BtnF9.UseVisualStyleBackColor = True
        '
        'BtnF2
        '
        Me.BtnF2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF2.Location = New System.Drawing.Point(312, 495)
        Me.BtnF2.Name = "BtnF2"
        Me.BtnF2.Size = New System.Drawing.Size(133, 27)
        Me.BtnF2.TabIndex = 1007
        Me.BtnF2.Text = "削除(F2)"
        Me.BtnF2.UseVisualStyleBackColor = True
        '
        'BtnF1
        '
        Me.BtnF1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF1.Location = New System.Drawing.Point(152, 495)
        Me.BtnF1.Name = "BtnF1"
        Me.BtnF1.Size = New System.Drawing.Size(133, 27)
        Me.BtnF1.TabIndex = 1006
        Me.BtnF1.Text = "新規登録(F1)"
        Me.BtnF1.UseVisualStyleBackColor = True
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(669, 495)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(133, 27)
        Me.BtnF10.TabIndex = 4
        Me.BtnF10.Text = "保存(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(12, 89)
        Me.List.Name = "List"
        Me.List.RowHeadersVisible = False
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(928, 390)
        Me.List.TabIndex = 3
        '
        'BtnDel
        '
        Me.BtnDel.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnDel.Location = New System.Drawing.Point(24, 498)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(72, 22)
        Me.BtnDel.TabIndex = 1010
        Me.BtnDel.Text = "行削除"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        '発注_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(952, 533)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.lBox)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.BtnF9)
        Me.Controls.Add(Me.BtnF2)
        Me.Controls.Add(Me.BtnF1)
        Me.Controls.Add(Me.BtnF10)
        Me.Controls.Add(Me.F6外注)
        Me.Controls.Add(Me.e外注)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.s外注)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.e発注日)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.e伝票番号)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.title)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "発注_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "発注"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents F6外注 As System.Windows.Forms.Button
    Friend WithEvents e外注 As System.Windows.Forms.TextBox
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents s外注 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents e発注日 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e伝票番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents lBox As System.Windows.Forms.ListBox
    Friend WithEvents List As 生産販売管理.DataGridView発注
    Friend WithEvents BtnF9 As System.Windows.Forms.Button
    Friend WithEvents BtnF2 As System.Windows.Forms.Button
    Friend WithEvents BtnF1 As System.Windows.Forms.Button
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
End Class
