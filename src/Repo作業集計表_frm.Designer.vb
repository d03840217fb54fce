<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repo作業集計表_frm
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
        Me.Btn表示 = New System.Windows.Forms.Button()
        Me.RBtn機械 = New System.Windows.Forms.RadioButton()
        Me.RBtn作業者 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.e日付E = New System.Windows.Forms.TextBox()
        Me.e日付S = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.List = New System.Windows.Forms.DataGridView()
        Me.Btnエクセル = New System.Windows.Forms.Button()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn表示
        '
        Me.Btn表示.Location = New System.Drawing.Point(526, 15)
        Me.Btn表示.Name = "Btn表示"
        Me.Btn表示.Size = New System.Drawing.Size(71, 27)
        Me.Btn表示.TabIndex = 2
        Me.Btn表示.Text = "表示"
        Me.Btn表示.UseVisualStyleBackColor = True
        '
        'RBtn機械
        '
        Me.RBtn機械.AutoSize = True
        Me.RBtn機械.Location = New System.Drawing.Point(446, 18)
        Me.RBtn機械.Name = "RBtn機械"
        Me.RBtn機械.Size = New System.Drawing.Size(67, 23)
        Me.RBtn機械.TabIndex = 131
        Me.RBtn機械.Text = "機械"
        Me.RBtn機械.UseVisualStyleBackColor = True
        '
        'RBtn作業者
        '
        Me.RBtn作業者.AutoSize = True
        Me.RBtn作業者.Checked = True
        Me.RBtn作業者.Location = New System.Drawing.Point(359, 17)
        Me.RBtn作業者.Name = "RBtn作業者"
        Me.RBtn作業者.Size = New System.Drawing.Size(87, 23)
        Me.RBtn作業者.TabIndex = 130
        Me.RBtn作業者.TabStop = True
        Me.RBtn作業者.Text = "作業者"
        Me.RBtn作業者.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(197, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e日付E
        '
        Me.e日付E.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付E.Location = New System.Drawing.Point(227, 15)
        Me.e日付E.Name = "e日付E"
        Me.e日付E.Size = New System.Drawing.Size(116, 26)
        Me.e日付E.TabIndex = 1
        Me.e日付E.Text = "2009/03/18"
        Me.e日付E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'e日付S
        '
        Me.e日付S.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付S.Location = New System.Drawing.Point(77, 15)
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
        Me.Label3.Location = New System.Drawing.Point(22, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "作業日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(12, 64)
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(715, 579)
        Me.List.TabIndex = 132
        '
        'Btnエクセル
        '
        Me.Btnエクセル.Location = New System.Drawing.Point(603, 15)
        Me.Btnエクセル.Name = "Btnエクセル"
        Me.Btnエクセル.Size = New System.Drawing.Size(124, 27)
        Me.Btnエクセル.TabIndex = 139
        Me.Btnエクセル.Text = "エクセルへ"
        Me.Btnエクセル.UseVisualStyleBackColor = True
        '
        'Repo作業集計表_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(739, 663)
        Me.Controls.Add(Me.Btnエクセル)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.Btn表示)
        Me.Controls.Add(Me.RBtn機械)
        Me.Controls.Add(Me.RBtn作業者)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.e日付E)
        Me.Controls.Add(Me.e日付S)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "Repo作業集計表_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "作業集計表"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn表示 As System.Windows.Forms.Button
    Friend WithEvents RBtn機械 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn作業者 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents e日付E As System.Windows.Forms.TextBox
    Friend WithEvents e日付S As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents List As System.Windows.Forms.DataGridView
    Friend WithEvents Btnエクセル As System.Windows.Forms.Button
End Class
