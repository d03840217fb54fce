<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 得意先_frm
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
        Me.title = New System.Windows.Forms.Label()
        Me.BtnF10 = New System.Windows.Forms.Button()
        Me.F6コード = New System.Windows.Forms.Button()
        Me.eコード = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.eカナ = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.e名称 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.e略称 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnF1 = New System.Windows.Forms.Button()
        Me.BtnF2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.e住所１ = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.e住所２ = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.e電話 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.eファックス = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.e部署 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.c税区分 = New System.Windows.Forms.ComboBox()
        Me.c税処理 = New System.Windows.Forms.ComboBox()
        Me.e締日 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.e郵便 = New System.Windows.Forms.MaskedTextBox()
        Me.c敬称 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(180, 9)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(239, 33)
        Me.title.TabIndex = 81
        Me.title.Text = "得意先マスター"
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(434, 480)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(133, 27)
        Me.BtnF10.TabIndex = 25
        Me.BtnF10.Text = "登録(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'F6コード
        '
        Me.F6コード.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6コード.Location = New System.Drawing.Point(196, 75)
        Me.F6コード.Name = "F6コード"
        Me.F6コード.Size = New System.Drawing.Size(43, 24)
        Me.F6コード.TabIndex = 101
        Me.F6コード.Text = "F6"
        Me.F6コード.UseVisualStyleBackColor = True
        '
        'eコード
        '
        Me.eコード.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.eコード.Location = New System.Drawing.Point(114, 74)
        Me.eコード.Name = "eコード"
        Me.eコード.Size = New System.Drawing.Size(76, 26)
        Me.eコード.TabIndex = 0
        Me.eコード.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(52, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'eカナ
        '
        Me.eカナ.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.eカナ.Location = New System.Drawing.Point(114, 106)
        Me.eカナ.Name = "eカナ"
        Me.eカナ.Size = New System.Drawing.Size(125, 26)
        Me.eカナ.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(60, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "ﾌﾘｶﾞﾅ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e名称
        '
        Me.e名称.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e名称.Location = New System.Drawing.Point(114, 138)
        Me.e名称.Name = "e名称"
        Me.e名称.Size = New System.Drawing.Size(329, 26)
        Me.e名称.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(68, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "名称"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e略称
        '
        Me.e略称.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e略称.Location = New System.Drawing.Point(114, 170)
        Me.e略称.Name = "e略称"
        Me.e略称.Size = New System.Drawing.Size(260, 26)
        Me.e略称.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(68, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "略称"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnF1
        '
        Me.BtnF1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF1.Location = New System.Drawing.Point(34, 480)
        Me.BtnF1.Name = "BtnF1"
        Me.BtnF1.Size = New System.Drawing.Size(133, 27)
        Me.BtnF1.TabIndex = 108
        Me.BtnF1.Text = "新規登録(F1)"
        Me.BtnF1.UseVisualStyleBackColor = True
        '
        'BtnF2
        '
        Me.BtnF2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF2.Location = New System.Drawing.Point(194, 480)
        Me.BtnF2.Name = "BtnF2"
        Me.BtnF2.Size = New System.Drawing.Size(133, 27)
        Me.BtnF2.TabIndex = 109
        Me.BtnF2.Text = "削除(F2)"
        Me.BtnF2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(84, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "〒"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e住所１
        '
        Me.e住所１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e住所１.Location = New System.Drawing.Point(114, 234)
        Me.e住所１.Name = "e住所１"
        Me.e住所１.Size = New System.Drawing.Size(401, 26)
        Me.e住所１.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(52, 239)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "住所１"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e住所２
        '
        Me.e住所２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e住所２.Location = New System.Drawing.Point(114, 266)
        Me.e住所２.Name = "e住所２"
        Me.e住所２.Size = New System.Drawing.Size(401, 26)
        Me.e住所２.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(52, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "住所２"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e電話
        '
        Me.e電話.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e電話.Location = New System.Drawing.Point(114, 298)
        Me.e電話.Name = "e電話"
        Me.e電話.Size = New System.Drawing.Size(177, 26)
        Me.e電話.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(68, 303)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "電話"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'eファックス
        '
        Me.eファックス.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.eファックス.Location = New System.Drawing.Point(114, 330)
        Me.eファックス.Name = "eファックス"
        Me.eファックス.Size = New System.Drawing.Size(177, 26)
        Me.eファックス.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(76, 335)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 119
        Me.Label9.Text = "FAX"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e部署
        '
        Me.e部署.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e部署.Location = New System.Drawing.Point(114, 362)
        Me.e部署.Name = "e部署"
        Me.e部署.Size = New System.Drawing.Size(294, 26)
        Me.e部署.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(28, 367)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "部署/担当"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(50, 399)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 122
        Me.Label11.Text = "消費税"
        '
        'c税区分
        '
        Me.c税区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c税区分.FormattingEnabled = True
        Me.c税区分.Location = New System.Drawing.Point(112, 394)
        Me.c税区分.Name = "c税区分"
        Me.c税区分.Size = New System.Drawing.Size(123, 27)
        Me.c税区分.TabIndex = 11
        '
        'c税処理
        '
        Me.c税処理.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c税処理.FormattingEnabled = True
        Me.c税処理.Location = New System.Drawing.Point(241, 394)
        Me.c税処理.Name = "c税処理"
        Me.c税処理.Size = New System.Drawing.Size(123, 27)
        Me.c税処理.TabIndex = 12
        '
        'e締日
        '
        Me.e締日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e締日.Location = New System.Drawing.Point(112, 430)
        Me.e締日.Name = "e締日"
        Me.e締日.Size = New System.Drawing.Size(49, 26)
        Me.e締日.TabIndex = 13
        Me.e締日.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(66, 432)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "締日"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(183, 435)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 16)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "月末は31"
        '
        'e郵便
        '
        Me.e郵便.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e郵便.Location = New System.Drawing.Point(114, 202)
        Me.e郵便.Mask = "000-0000"
        Me.e郵便.Name = "e郵便"
        Me.e郵便.Size = New System.Drawing.Size(90, 26)
        Me.e郵便.TabIndex = 5
        '
        'c敬称
        '
        Me.c敬称.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c敬称.FormattingEnabled = True
        Me.c敬称.Location = New System.Drawing.Point(449, 137)
        Me.c敬称.Name = "c敬称"
        Me.c敬称.Size = New System.Drawing.Size(74, 27)
        Me.c敬称.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(457, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 129
        Me.Label14.Text = "敬称"
        '
        'Mst得意先_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(634, 527)
        Me.Controls.Add(Me.c敬称)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.e郵便)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.e締日)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.c税処理)
        Me.Controls.Add(Me.c税区分)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.e部署)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.eファックス)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.e電話)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.e住所２)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.e住所１)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnF2)
        Me.Controls.Add(Me.BtnF1)
        Me.Controls.Add(Me.e略称)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.e名称)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.eカナ)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.F6コード)
        Me.Controls.Add(Me.eコード)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnF10)
        Me.Controls.Add(Me.title)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "Mst得意先_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "得意先"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents F6コード As System.Windows.Forms.Button
    Friend WithEvents eコード As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents eカナ As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents e名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e略称 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnF1 As System.Windows.Forms.Button
    Friend WithEvents BtnF2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents e住所１ As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents e住所２ As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents e電話 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents eファックス As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents e部署 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents c税区分 As System.Windows.Forms.ComboBox
    Friend WithEvents c税処理 As System.Windows.Forms.ComboBox
    Friend WithEvents e締日 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents e郵便 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c敬称 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
