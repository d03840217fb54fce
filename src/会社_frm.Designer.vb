<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 会社_frm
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
        Me.e名称 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnF10 = New System.Windows.Forms.Button()
        Me.title = New System.Windows.Forms.Label()
        Me.e郵便 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.e住所１ = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.e住所２ = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.e電話 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.eファックス = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.e日付 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.e税率前 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.e税率後 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'e名称
        '
        Me.e名称.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e名称.Location = New System.Drawing.Point(217, 79)
        Me.e名称.MaxLength = 12
        Me.e名称.Name = "e名称"
        Me.e名称.Size = New System.Drawing.Size(370, 26)
        Me.e名称.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(155, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "会社名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(454, 346)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(133, 27)
        Me.BtnF10.TabIndex = 9
        Me.BtnF10.Text = "登録(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(280, 21)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(207, 33)
        Me.title.TabIndex = 80
        Me.title.Text = "会社マスター"
        '
        'e郵便
        '
        Me.e郵便.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e郵便.Location = New System.Drawing.Point(217, 111)
        Me.e郵便.MaxLength = 12
        Me.e郵便.Name = "e郵便"
        Me.e郵便.Size = New System.Drawing.Size(122, 26)
        Me.e郵便.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(187, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "〒"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e住所１
        '
        Me.e住所１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e住所１.Location = New System.Drawing.Point(217, 143)
        Me.e住所１.MaxLength = 12
        Me.e住所１.Name = "e住所１"
        Me.e住所１.Size = New System.Drawing.Size(370, 26)
        Me.e住所１.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(155, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "住所１"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e住所２
        '
        Me.e住所２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e住所２.Location = New System.Drawing.Point(217, 175)
        Me.e住所２.MaxLength = 12
        Me.e住所２.Name = "e住所２"
        Me.e住所２.Size = New System.Drawing.Size(370, 26)
        Me.e住所２.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(155, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "住所２"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e電話
        '
        Me.e電話.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e電話.Location = New System.Drawing.Point(217, 207)
        Me.e電話.MaxLength = 12
        Me.e電話.Name = "e電話"
        Me.e電話.Size = New System.Drawing.Size(168, 26)
        Me.e電話.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(171, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "電話"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'eファックス
        '
        Me.eファックス.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.eファックス.Location = New System.Drawing.Point(217, 239)
        Me.eファックス.MaxLength = 12
        Me.eファックス.Name = "eファックス"
        Me.eファックス.Size = New System.Drawing.Size(168, 26)
        Me.eファックス.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(163, 244)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "ﾌｧｯｸｽ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e日付
        '
        Me.e日付.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付.Location = New System.Drawing.Point(217, 271)
        Me.e日付.MaxLength = 12
        Me.e日付.Name = "e日付"
        Me.e日付.Size = New System.Drawing.Size(122, 26)
        Me.e日付.TabIndex = 6
        Me.e日付.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(155, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "消費税"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e税率前
        '
        Me.e税率前.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e税率前.Location = New System.Drawing.Point(405, 271)
        Me.e税率前.MaxLength = 12
        Me.e税率前.Name = "e税率前"
        Me.e税率前.Size = New System.Drawing.Size(59, 26)
        Me.e税率前.TabIndex = 7
        Me.e税率前.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(343, 276)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "より前"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(470, 276)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "％ より後"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(625, 276)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "％"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e税率後
        '
        Me.e税率後.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e税率後.Location = New System.Drawing.Point(560, 271)
        Me.e税率後.MaxLength = 12
        Me.e税率後.Name = "e税率後"
        Me.e税率後.Size = New System.Drawing.Size(59, 26)
        Me.e税率後.TabIndex = 8
        Me.e税率後.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '会社_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(747, 408)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.e税率後)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.e税率前)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.e日付)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.eファックス)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.e電話)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.e住所２)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.e住所１)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.e郵便)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.title)
        Me.Controls.Add(Me.BtnF10)
        Me.Controls.Add(Me.e名称)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "会社_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会社"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents e名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents e郵便 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents e住所１ As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e住所２ As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents e電話 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents eファックス As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents e日付 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents e税率前 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents e税率後 As System.Windows.Forms.TextBox
End Class
