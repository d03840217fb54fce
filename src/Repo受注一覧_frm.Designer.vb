<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repo受注一覧_frm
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
        Me.RBtn受注 = New System.Windows.Forms.RadioButton()
        Me.RBtn残件 = New System.Windows.Forms.RadioButton()
        Me.e日付S = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.e日付E = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.s得意先 = New System.Windows.Forms.Label()
        Me.F6得意先 = New System.Windows.Forms.Button()
        Me.e得意先 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.List = New System.Windows.Forms.DataGridView()
        Me.Btn表示 = New System.Windows.Forms.Button()
        Me.Btnエクセル = New System.Windows.Forms.Button()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RBtn受注
        '
        Me.RBtn受注.AutoSize = True
        Me.RBtn受注.Checked = True
        Me.RBtn受注.Location = New System.Drawing.Point(61, 16)
        Me.RBtn受注.Name = "RBtn受注"
        Me.RBtn受注.Size = New System.Drawing.Size(67, 23)
        Me.RBtn受注.TabIndex = 0
        Me.RBtn受注.TabStop = True
        Me.RBtn受注.Text = "受注"
        Me.RBtn受注.UseVisualStyleBackColor = True
        '
        'RBtn残件
        '
        Me.RBtn残件.AutoSize = True
        Me.RBtn残件.Location = New System.Drawing.Point(134, 16)
        Me.RBtn残件.Name = "RBtn残件"
        Me.RBtn残件.Size = New System.Drawing.Size(67, 23)
        Me.RBtn残件.TabIndex = 1
        Me.RBtn残件.Text = "残件"
        Me.RBtn残件.UseVisualStyleBackColor = True
        '
        'e日付S
        '
        Me.e日付S.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付S.Location = New System.Drawing.Point(106, 54)
        Me.e日付S.Name = "e日付S"
        Me.e日付S.Size = New System.Drawing.Size(116, 26)
        Me.e日付S.TabIndex = 0
        Me.e日付S.Text = "2009/03/18"
        Me.e日付S.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(44, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = "受注日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e日付E
        '
        Me.e日付E.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付E.Location = New System.Drawing.Point(256, 54)
        Me.e日付E.Name = "e日付E"
        Me.e日付E.Size = New System.Drawing.Size(116, 26)
        Me.e日付E.TabIndex = 1
        Me.e日付E.Text = "2009/03/18"
        Me.e日付E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(226, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 118
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        's得意先
        '
        Me.s得意先.BackColor = System.Drawing.Color.White
        Me.s得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s得意先.Location = New System.Drawing.Point(501, 55)
        Me.s得意先.Name = "s得意先"
        Me.s得意先.Size = New System.Drawing.Size(321, 24)
        Me.s得意先.TabIndex = 120
        '
        'F6得意先
        '
        Me.F6得意先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6得意先.Location = New System.Drawing.Point(452, 25)
        Me.F6得意先.Name = "F6得意先"
        Me.F6得意先.Size = New System.Drawing.Size(43, 24)
        Me.F6得意先.TabIndex = 119
        Me.F6得意先.Text = "F6"
        Me.F6得意先.UseVisualStyleBackColor = True
        '
        'e得意先
        '
        Me.e得意先.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e得意先.Location = New System.Drawing.Point(450, 54)
        Me.e得意先.Name = "e得意先"
        Me.e得意先.Size = New System.Drawing.Size(45, 26)
        Me.e得意先.TabIndex = 2
        Me.e得意先.Text = "7011"
        Me.e得意先.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(388, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "得意先"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(6, 100)
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(1222, 674)
        Me.List.TabIndex = 123
        '
        'Btn表示
        '
        Me.Btn表示.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn表示.Location = New System.Drawing.Point(861, 54)
        Me.Btn表示.Name = "Btn表示"
        Me.Btn表示.Size = New System.Drawing.Size(84, 27)
        Me.Btn表示.TabIndex = 3
        Me.Btn表示.Text = "表示"
        Me.Btn表示.UseVisualStyleBackColor = True
        '
        'Btnエクセル
        '
        Me.Btnエクセル.Location = New System.Drawing.Point(975, 55)
        Me.Btnエクセル.Name = "Btnエクセル"
        Me.Btnエクセル.Size = New System.Drawing.Size(124, 27)
        Me.Btnエクセル.TabIndex = 138
        Me.Btnエクセル.Text = "エクセルへ"
        Me.Btnエクセル.UseVisualStyleBackColor = True
        '
        'Repo受注一覧_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1235, 786)
        Me.Controls.Add(Me.Btnエクセル)
        Me.Controls.Add(Me.Btn表示)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.e得意先)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.s得意先)
        Me.Controls.Add(Me.F6得意先)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.e日付E)
        Me.Controls.Add(Me.e日付S)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RBtn残件)
        Me.Controls.Add(Me.RBtn受注)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Name = "Repo受注一覧_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "受注一覧"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RBtn受注 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn残件 As System.Windows.Forms.RadioButton
    Friend WithEvents e日付S As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e日付E As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents s得意先 As System.Windows.Forms.Label
    Friend WithEvents F6得意先 As System.Windows.Forms.Button
    Friend WithEvents e得意先 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents List As System.Windows.Forms.DataGridView
    Friend WithEvents Btn表示 As System.Windows.Forms.Button
    Friend WithEvents Btnエクセル As System.Windows.Forms.Button
End Class
