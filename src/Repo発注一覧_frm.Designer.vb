<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repo発注一覧_frm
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
        Me.Btn表示 = New System.Windows.Forms.Button
        Me.List = New System.Windows.Forms.DataGridView
        Me.e外注 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.s外注 = New System.Windows.Forms.Label
        Me.F6仕入先 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.e日付E = New System.Windows.Forms.TextBox
        Me.e日付S = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.RBtn残件 = New System.Windows.Forms.RadioButton
        Me.RBtn発注 = New System.Windows.Forms.RadioButton
        Me.Btnエクセル = New System.Windows.Forms.Button
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn表示
        '
        Me.Btn表示.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn表示.Location = New System.Drawing.Point(871, 61)
        Me.Btn表示.Name = "Btn表示"
        Me.Btn表示.Size = New System.Drawing.Size(84, 27)
        Me.Btn表示.TabIndex = 3
        Me.Btn表示.Text = "表示"
        Me.Btn表示.UseVisualStyleBackColor = True
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(12, 104)
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(1133, 507)
        Me.List.TabIndex = 135
        '
        'e外注
        '
        Me.e外注.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e外注.Location = New System.Drawing.Point(460, 61)
        Me.e外注.Name = "e外注"
        Me.e外注.Size = New System.Drawing.Size(45, 26)
        Me.e外注.TabIndex = 2
        Me.e外注.Text = "7011"
        Me.e外注.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(398, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "外注"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        's外注
        '
        Me.s外注.BackColor = System.Drawing.Color.White
        Me.s外注.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s外注.Location = New System.Drawing.Point(511, 62)
        Me.s外注.Name = "s外注"
        Me.s外注.Size = New System.Drawing.Size(341, 24)
        Me.s外注.TabIndex = 132
        '
        'F6仕入先
        '
        Me.F6仕入先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6仕入先.Location = New System.Drawing.Point(462, 32)
        Me.F6仕入先.Name = "F6仕入先"
        Me.F6仕入先.Size = New System.Drawing.Size(43, 24)
        Me.F6仕入先.TabIndex = 131
        Me.F6仕入先.Text = "F6"
        Me.F6仕入先.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(236, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e日付E
        '
        Me.e日付E.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付E.Location = New System.Drawing.Point(266, 61)
        Me.e日付E.Name = "e日付E"
        Me.e日付E.Size = New System.Drawing.Size(116, 26)
        Me.e日付E.TabIndex = 1
        Me.e日付E.Text = "2009/03/18"
        Me.e日付E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'e日付S
        '
        Me.e日付S.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付S.Location = New System.Drawing.Point(116, 61)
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
        Me.Label3.Location = New System.Drawing.Point(54, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "発注日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RBtn残件
        '
        Me.RBtn残件.AutoSize = True
        Me.RBtn残件.Location = New System.Drawing.Point(144, 23)
        Me.RBtn残件.Name = "RBtn残件"
        Me.RBtn残件.Size = New System.Drawing.Size(67, 23)
        Me.RBtn残件.TabIndex = 126
        Me.RBtn残件.Text = "残件"
        Me.RBtn残件.UseVisualStyleBackColor = True
        '
        'RBtn発注
        '
        Me.RBtn発注.AutoSize = True
        Me.RBtn発注.Checked = True
        Me.RBtn発注.Location = New System.Drawing.Point(71, 23)
        Me.RBtn発注.Name = "RBtn発注"
        Me.RBtn発注.Size = New System.Drawing.Size(67, 23)
        Me.RBtn発注.TabIndex = 125
        Me.RBtn発注.TabStop = True
        Me.RBtn発注.Text = "発注"
        Me.RBtn発注.UseVisualStyleBackColor = True
        '
        'Btnエクセル
        '
        Me.Btnエクセル.Location = New System.Drawing.Point(992, 60)
        Me.Btnエクセル.Name = "Btnエクセル"
        Me.Btnエクセル.Size = New System.Drawing.Size(124, 27)
        Me.Btnエクセル.TabIndex = 139
        Me.Btnエクセル.Text = "エクセルへ"
        Me.Btnエクセル.UseVisualStyleBackColor = True
        '
        'Repo発注一覧_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1151, 620)
        Me.Controls.Add(Me.Btnエクセル)
        Me.Controls.Add(Me.Btn表示)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.e外注)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.s外注)
        Me.Controls.Add(Me.F6仕入先)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.e日付E)
        Me.Controls.Add(Me.e日付S)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RBtn残件)
        Me.Controls.Add(Me.RBtn発注)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "Repo発注一覧_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "発注一覧"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn表示 As System.Windows.Forms.Button
    Friend WithEvents List As System.Windows.Forms.DataGridView
    Friend WithEvents e外注 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents s外注 As System.Windows.Forms.Label
    Friend WithEvents F6仕入先 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents e日付E As System.Windows.Forms.TextBox
    Friend WithEvents e日付S As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RBtn残件 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn発注 As System.Windows.Forms.RadioButton
    Friend WithEvents Btnエクセル As System.Windows.Forms.Button
End Class
