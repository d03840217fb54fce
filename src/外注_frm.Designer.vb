<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 外注_frm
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
        Me.c敬称 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.e郵便 = New System.Windows.Forms.MaskedTextBox()
        Me.e部署 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.eファックス = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.e電話 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.e住所２ = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.e住所１ = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnF2 = New System.Windows.Forms.Button()
        Me.BtnF1 = New System.Windows.Forms.Button()
        Me.e略称 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.e名称 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.eカナ = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.F6コード = New System.Windows.Forms.Button()
        Me.eコード = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnF10 = New System.Windows.Forms.Button()
        Me.title = New System.Windows.Forms.Label()
        Me.c税処理 = New System.Windows.Forms.ComboBox()
        Me.c税区分 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'c敬称
        '
        Me.c敬称.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c敬称.FormattingEnabled = True
        Me.c敬称.Location = New System.Drawing.Point(500, 141)
        Me.c敬称.Name = "c敬称"
        Me.c敬称.Size = New System.Drawing.Size(123, 27)
        Me.c敬称.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(454, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 162
        Me.Label14.Text = "敬称"
        '
        'e郵便
        '
        Me.e郵便.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e郵便.Location = New System.Drawing.Point(106, 205)
        Me.e郵便.Mask = "000-0000"
        Me.e郵便.Name = "e郵便"
        Me.e郵便.Size = New System.Drawing.Size(90, 26)
        Me.e郵便.TabIndex = 5
        '
        'e部署
        '
        Me.e部署.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e部署.Location = New System.Drawing.Point(106, 365)
        Me.e部署.Name = "e部署"
        Me.e部署.Size = New System.Drawing.Size(294, 26)
        Me.e部署.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(20, 370)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 158
        Me.Label10.Text = "部署/担当"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'eファックス
        '
        Me.eファックス.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.eファックス.Location = New System.Drawing.Point(106, 333)
        Me.eファックス.Name = "eファックス"
        Me.eファックス.Size = New System.Drawing.Size(177, 26)
        Me.eファックス.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(68, 338)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 157
        Me.Label9.Text = "FAX"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e電話
        '
        Me.e電話.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e電話.Location = New System.Drawing.Point(106, 301)
        Me.e電話.Name = "e電話"
        Me.e電話.Size = New System.Drawing.Size(177, 26)
        Me.e電話.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(60, 306)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 156
        Me.Label8.Text = "電話"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e住所２
        '
        Me.e住所２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e住所２.Location = New System.Drawing.Point(106, 269)
        Me.e住所２.Name = "e住所２"
        Me.e住所２.Size = New System.Drawing.Size(401, 26)
        Me.e住所２.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(44, 274)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 155
        Me.Label7.Text = "住所２"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e住所１
        '
        Me.e住所１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e住所１.Location = New System.Drawing.Point(106, 237)
        Me.e住所１.Name = "e住所１"
        Me.e住所１.Size = New System.Drawing.Size(401, 26)
        Me.e住所１.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(44, 242)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = "住所１"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(76, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 153
        Me.Label5.Text = "〒"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnF2
        '
        Me.BtnF2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF2.Location = New System.Drawing.Point(188, 454)
        Me.BtnF2.Name = "BtnF2"
        Me.BtnF2.Size = New System.Drawing.Size(133, 27)
        Me.BtnF2.TabIndex = 152
        Me.BtnF2.Text = "削除(F2)"
        Me.BtnF2.UseVisualStyleBackColor = True
        '
        'BtnF1
        '
        Me.BtnF1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF1.Location = New System.Drawing.Point(28, 454)
        Me.BtnF1.Name = "BtnF1"
        Me.BtnF1.Size = New System.Drawing.Size(133, 27)
        Me.BtnF1.TabIndex = 151
        Me.BtnF1.Text = "新規登録(F1)"
        Me.BtnF1.UseVisualStyleBackColor = True
        '
        'e略称
        '
        Me.e略称.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e略称.Location = New System.Drawing.Point(106, 173)
        Me.e略称.Name = "e略称"
        Me.e略称.Size = New System.Drawing.Size(260, 26)
        Me.e略称.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(60, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "略称"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e名称
        '
        Me.e名称.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e名称.Location = New System.Drawing.Point(106, 141)
        Me.e名称.Name = "e名称"
        Me.e名称.Size = New System.Drawing.Size(329, 26)
        Me.e名称.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(60, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 149
        Me.Label3.Text = "名称"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'eカナ
        '
        Me.eカナ.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.eカナ.Location = New System.Drawing.Point(106, 109)
        Me.eカナ.Name = "eカナ"
        Me.eカナ.Size = New System.Drawing.Size(125, 26)
        Me.eカナ.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(52, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 148
        Me.Label2.Text = "ﾌﾘｶﾞﾅ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'F6コード
        '
        Me.F6コード.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6コード.Location = New System.Drawing.Point(188, 78)
        Me.F6コード.Name = "F6コード"
        Me.F6コード.Size = New System.Drawing.Size(43, 24)
        Me.F6コード.TabIndex = 147
        Me.F6コード.Text = "F6"
        Me.F6コード.UseVisualStyleBackColor = True
        '
        'eコード
        '
        Me.eコード.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.eコード.Location = New System.Drawing.Point(106, 77)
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
        Me.Label1.Location = New System.Drawing.Point(44, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 146
        Me.Label1.Text = "コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(500, 454)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(133, 27)
        Me.BtnF10.TabIndex = 13
        Me.BtnF10.Text = "登録(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(250, 12)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(207, 33)
        Me.title.TabIndex = 145
        Me.title.Text = "外注マスター"
        '
        'c税処理
        '
        Me.c税処理.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c税処理.FormattingEnabled = True
        Me.c税処理.Location = New System.Drawing.Point(237, 397)
        Me.c税処理.Name = "c税処理"
        Me.c税処理.Size = New System.Drawing.Size(123, 27)
        Me.c税処理.TabIndex = 12
        '
        'c税区分
        '
        Me.c税区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c税区分.FormattingEnabled = True
        Me.c税区分.Location = New System.Drawing.Point(108, 397)
        Me.c税区分.Name = "c税区分"
        Me.c税区分.Size = New System.Drawing.Size(123, 27)
        Me.c税区分.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(46, 402)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 173
        Me.Label11.Text = "消費税"
        '
        'Mst外注_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(662, 492)
        Me.Controls.Add(Me.c税処理)
        Me.Controls.Add(Me.c税区分)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.c敬称)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.e郵便)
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
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "Mst外注_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "外注先"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents c敬称 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents e郵便 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents e部署 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents eファックス As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents e電話 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents e住所２ As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents e住所１ As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnF2 As System.Windows.Forms.Button
    Friend WithEvents BtnF1 As System.Windows.Forms.Button
    Friend WithEvents e略称 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents e名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents eカナ As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents F6コード As System.Windows.Forms.Button
    Friend WithEvents eコード As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents c税処理 As System.Windows.Forms.ComboBox
    Friend WithEvents c税区分 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
