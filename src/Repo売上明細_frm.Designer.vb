<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repo売上明細_frm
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
        Me.Btn表示 = New System.Windows.Forms.Button
        Me.e得意先 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.s得意先 = New System.Windows.Forms.Label
        Me.F6得意先 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.e日付E = New System.Windows.Forms.TextBox
        Me.e日付S = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.List = New System.Windows.Forms.DataGridView
        Me.Btnエクセル = New System.Windows.Forms.Button
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn表示
        '
        Me.Btn表示.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn表示.Location = New System.Drawing.Point(883, 12)
        Me.Btn表示.Name = "Btn表示"
        Me.Btn表示.Size = New System.Drawing.Size(84, 27)
        Me.Btn表示.TabIndex = 3
        Me.Btn表示.Text = "表示"
        Me.Btn表示.UseVisualStyleBackColor = True
        '
        'e得意先
        '
        Me.e得意先.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e得意先.Location = New System.Drawing.Point(96, 13)
        Me.e得意先.Name = "e得意先"
        Me.e得意先.Size = New System.Drawing.Size(45, 26)
        Me.e得意先.TabIndex = 0
        Me.e得意先.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(34, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 131
        Me.Label2.Text = "得意先"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        's得意先
        '
        Me.s得意先.BackColor = System.Drawing.Color.White
        Me.s得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s得意先.Location = New System.Drawing.Point(196, 13)
        Me.s得意先.Name = "s得意先"
        Me.s得意先.Size = New System.Drawing.Size(321, 24)
        Me.s得意先.TabIndex = 130
        '
        'F6得意先
        '
        Me.F6得意先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6得意先.Location = New System.Drawing.Point(147, 14)
        Me.F6得意先.Name = "F6得意先"
        Me.F6得意先.Size = New System.Drawing.Size(43, 24)
        Me.F6得意先.TabIndex = 129
        Me.F6得意先.Text = "F6"
        Me.F6得意先.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(719, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e日付E
        '
        Me.e日付E.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付E.Location = New System.Drawing.Point(749, 12)
        Me.e日付E.Name = "e日付E"
        Me.e日付E.Size = New System.Drawing.Size(116, 26)
        Me.e日付E.TabIndex = 2
        Me.e日付E.Text = "2009/03/18"
        Me.e日付E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'e日付S
        '
        Me.e日付S.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付S.Location = New System.Drawing.Point(599, 12)
        Me.e日付S.Name = "e日付S"
        Me.e日付S.Size = New System.Drawing.Size(116, 26)
        Me.e日付S.TabIndex = 1
        Me.e日付S.Text = "2009/03/18"
        Me.e日付S.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(537, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "納品日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(13, 52)
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(1084, 619)
        Me.List.TabIndex = 132
        '
        'Btnエクセル
        '
        Me.Btnエクセル.Location = New System.Drawing.Point(973, 12)
        Me.Btnエクセル.Name = "Btnエクセル"
        Me.Btnエクセル.Size = New System.Drawing.Size(124, 27)
        Me.Btnエクセル.TabIndex = 139
        Me.Btnエクセル.Text = "エクセルへ"
        Me.Btnエクセル.UseVisualStyleBackColor = True
        '
        'Repo売上明細_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1109, 683)
        Me.Controls.Add(Me.Btnエクセル)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.Btn表示)
        Me.Controls.Add(Me.e得意先)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.s得意先)
        Me.Controls.Add(Me.F6得意先)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.e日付E)
        Me.Controls.Add(Me.e日付S)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Name = "Repo売上明細_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売上明細"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn表示 As System.Windows.Forms.Button
    Friend WithEvents e得意先 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents s得意先 As System.Windows.Forms.Label
    Friend WithEvents F6得意先 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents e日付E As System.Windows.Forms.TextBox
    Friend WithEvents e日付S As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents List As System.Windows.Forms.DataGridView
    Friend WithEvents Btnエクセル As System.Windows.Forms.Button
End Class
