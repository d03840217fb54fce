<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repo原価集計表_frm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.e日付E = New System.Windows.Forms.TextBox()
        Me.e日付S = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RBtn明細 = New System.Windows.Forms.RadioButton()
        Me.RBtn得意先 = New System.Windows.Forms.RadioButton()
        Me.Btn表示 = New System.Windows.Forms.Button()
        Me.List = New System.Windows.Forms.DataGridView()
        Me.Btnエクセル = New System.Windows.Forms.Button()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(325, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e日付E
        '
        Me.e日付E.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付E.Location = New System.Drawing.Point(355, 17)
        Me.e日付E.Name = "e日付E"
        Me.e日付E.Size = New System.Drawing.Size(116, 26)
        Me.e日付E.TabIndex = 1
        Me.e日付E.Text = "2009/03/18"
        Me.e日付E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'e日付S
        '
        Me.e日付S.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付S.Location = New System.Drawing.Point(205, 17)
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
        Me.Label3.Location = New System.Drawing.Point(143, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "納入日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RBtn明細
        '
        Me.RBtn明細.AutoSize = True
        Me.RBtn明細.Location = New System.Drawing.Point(502, 17)
        Me.RBtn明細.Name = "RBtn明細"
        Me.RBtn明細.Size = New System.Drawing.Size(67, 23)
        Me.RBtn明細.TabIndex = 123
        Me.RBtn明細.Text = "明細"
        Me.RBtn明細.UseVisualStyleBackColor = True
        '
        'RBtn得意先
        '
        Me.RBtn得意先.AutoSize = True
        Me.RBtn得意先.Checked = True
        Me.RBtn得意先.Location = New System.Drawing.Point(593, 18)
        Me.RBtn得意先.Name = "RBtn得意先"
        Me.RBtn得意先.Size = New System.Drawing.Size(107, 23)
        Me.RBtn得意先.TabIndex = 124
        Me.RBtn得意先.TabStop = True
        Me.RBtn得意先.Text = "得意先別"
        Me.RBtn得意先.UseVisualStyleBackColor = True
        '
        'Btn表示
        '
        Me.Btn表示.Location = New System.Drawing.Point(768, 13)
        Me.Btn表示.Name = "Btn表示"
        Me.Btn表示.Size = New System.Drawing.Size(123, 27)
        Me.Btn表示.TabIndex = 2
        Me.Btn表示.Text = "表示"
        Me.Btn表示.UseVisualStyleBackColor = True
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(12, 56)
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(1084, 633)
        Me.List.TabIndex = 125
        '
        'Btnエクセル
        '
        Me.Btnエクセル.Location = New System.Drawing.Point(914, 14)
        Me.Btnエクセル.Name = "Btnエクセル"
        Me.Btnエクセル.Size = New System.Drawing.Size(124, 27)
        Me.Btnエクセル.TabIndex = 139
        Me.Btnエクセル.Text = "エクセルへ"
        Me.Btnエクセル.UseVisualStyleBackColor = True
        '
        'Repo原価集計表_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1108, 701)
        Me.Controls.Add(Me.Btnエクセル)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.Btn表示)
        Me.Controls.Add(Me.RBtn得意先)
        Me.Controls.Add(Me.RBtn明細)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.e日付E)
        Me.Controls.Add(Me.e日付S)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "Repo原価集計表_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "原価集計表"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents e日付E As System.Windows.Forms.TextBox
    Friend WithEvents e日付S As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RBtn明細 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn得意先 As System.Windows.Forms.RadioButton
    Friend WithEvents Btn表示 As System.Windows.Forms.Button
    Friend WithEvents List As System.Windows.Forms.DataGridView
    Friend WithEvents Btnエクセル As System.Windows.Forms.Button
End Class
