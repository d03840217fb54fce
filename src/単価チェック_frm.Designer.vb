<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 単価チェック_frm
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
        Me.s得意先 = New System.Windows.Forms.Label()
        Me.e得意先 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.e図番 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.e品名 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.F6得意先 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabCtrl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ListG = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.s品名 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.s図番 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ListD = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.TabCtrl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.ListG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.ListD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        's得意先
        '
        Me.s得意先.BackColor = System.Drawing.Color.White
        Me.s得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s得意先.Location = New System.Drawing.Point(212, 35)
        Me.s得意先.Name = "s得意先"
        Me.s得意先.Size = New System.Drawing.Size(285, 24)
        Me.s得意先.TabIndex = 407
        '
        'e得意先
        '
        Me.e得意先.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e得意先.Location = New System.Drawing.Point(95, 35)
        Me.e得意先.Name = "e得意先"
        Me.e得意先.Size = New System.Drawing.Size(58, 26)
        Me.e得意先.TabIndex = 0
        Me.e得意先.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(32, 40)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 16)
        Me.Label32.TabIndex = 406
        Me.Label32.Text = "得意先"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e図番
        '
        Me.e図番.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e図番.Location = New System.Drawing.Point(95, 67)
        Me.e図番.Name = "e図番"
        Me.e図番.Size = New System.Drawing.Size(196, 26)
        Me.e図番.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(48, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 454
        Me.Label5.Text = "図番"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e品名
        '
        Me.e品名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.e品名.Location = New System.Drawing.Point(418, 67)
        Me.e品名.Name = "e品名"
        Me.e品名.Size = New System.Drawing.Size(196, 26)
        Me.e品名.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(371, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 456
        Me.Label4.Text = "品名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'F6得意先
        '
        Me.F6得意先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6得意先.Location = New System.Drawing.Point(159, 36)
        Me.F6得意先.Name = "F6得意先"
        Me.F6得意先.Size = New System.Drawing.Size(43, 25)
        Me.F6得意先.TabIndex = 457
        Me.F6得意先.Text = "F6"
        Me.F6得意先.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(297, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 458
        Me.Label1.Text = "一部分"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(620, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 459
        Me.Label2.Text = "一部分"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabCtrl
        '
        Me.TabCtrl.Controls.Add(Me.TabPage1)
        Me.TabCtrl.Controls.Add(Me.TabPage2)
        Me.TabCtrl.Location = New System.Drawing.Point(21, 117)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SelectedIndex = 0
        Me.TabCtrl.Size = New System.Drawing.Size(801, 406)
        Me.TabCtrl.TabIndex = 460
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ListG)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(793, 373)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "リスト"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ListG
        '
        Me.ListG.AllowUserToAddRows = False
        Me.ListG.AllowUserToDeleteRows = False
        Me.ListG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ListG.Location = New System.Drawing.Point(9, 8)
        Me.ListG.Name = "ListG"
        Me.ListG.ReadOnly = True
        Me.ListG.RowTemplate.Height = 21
        Me.ListG.Size = New System.Drawing.Size(773, 355)
        Me.ListG.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.s品名)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.s図番)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.ListD)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(793, 373)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "価格推移"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        's品名
        '
        Me.s品名.BackColor = System.Drawing.Color.White
        Me.s品名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s品名.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s品名.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.s品名.Location = New System.Drawing.Point(349, 10)
        Me.s品名.Name = "s品名"
        Me.s品名.Size = New System.Drawing.Size(248, 27)
        Me.s品名.TabIndex = 458
        Me.s品名.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(303, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 457
        Me.Label8.Text = "品名"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        's図番
        '
        Me.s図番.BackColor = System.Drawing.Color.White
        Me.s図番.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s図番.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s図番.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.s図番.Location = New System.Drawing.Point(81, 10)
        Me.s図番.Name = "s図番"
        Me.s図番.Size = New System.Drawing.Size(178, 27)
        Me.s図番.TabIndex = 456
        Me.s図番.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(35, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 455
        Me.Label6.Text = "図番"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListD
        '
        Me.ListD.AllowUserToAddRows = False
        Me.ListD.AllowUserToDeleteRows = False
        Me.ListD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ListD.Location = New System.Drawing.Point(10, 46)
        Me.ListD.Name = "ListD"
        Me.ListD.ReadOnly = True
        Me.ListD.RowTemplate.Height = 21
        Me.ListD.Size = New System.Drawing.Size(773, 318)
        Me.ListD.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(32, 528)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(344, 16)
        Me.Label3.TabIndex = 461
        Me.Label3.Text = "※リストをダブルクリックで価格の推移を表示"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(709, 62)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(78, 34)
        Me.BtnOK.TabIndex = 3
        Me.BtnOK.Text = "表示"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        '単価チェック_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(834, 553)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TabCtrl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.F6得意先)
        Me.Controls.Add(Me.e品名)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.e図番)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.s得意先)
        Me.Controls.Add(Me.e得意先)
        Me.Controls.Add(Me.Label32)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "単価チェック_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "単価チェック"
        Me.TabCtrl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.ListG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.ListD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents s得意先 As System.Windows.Forms.Label
    Friend WithEvents e得意先 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents e図番 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents e品名 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents F6得意先 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabCtrl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListG As System.Windows.Forms.DataGridView
    Friend WithEvents ListD As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents s図番 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents s品名 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
