<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repo売上推移_frm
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
        Me.List = New System.Windows.Forms.DataGridView()
        Me.Btn表示 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.e年 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.e月 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.e期間 = New System.Windows.Forms.TextBox()
        Me.Btnエクセル = New System.Windows.Forms.Button()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(12, 59)
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(959, 640)
        Me.List.TabIndex = 259
        '
        'Btn表示
        '
        Me.Btn表示.Location = New System.Drawing.Point(506, 12)
        Me.Btn表示.Name = "Btn表示"
        Me.Btn表示.Size = New System.Drawing.Size(95, 27)
        Me.Btn表示.TabIndex = 3
        Me.Btn表示.Text = "表示"
        Me.Btn表示.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(230, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 262
        Me.Label2.Text = "年"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e年
        '
        Me.e年.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e年.Location = New System.Drawing.Point(159, 12)
        Me.e年.Name = "e年"
        Me.e年.Size = New System.Drawing.Size(65, 26)
        Me.e年.TabIndex = 0
        Me.e年.Text = "2009"
        Me.e年.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(308, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 264
        Me.Label1.Text = "月～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e月
        '
        Me.e月.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e月.Location = New System.Drawing.Point(260, 11)
        Me.e月.Name = "e月"
        Me.e月.Size = New System.Drawing.Size(42, 26)
        Me.e月.TabIndex = 1
        Me.e月.Text = "12"
        Me.e月.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(402, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 266
        Me.Label3.Text = "ヵ月"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e期間
        '
        Me.e期間.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e期間.Location = New System.Drawing.Point(354, 11)
        Me.e期間.Name = "e期間"
        Me.e期間.Size = New System.Drawing.Size(42, 26)
        Me.e期間.TabIndex = 2
        Me.e期間.Text = "12"
        Me.e期間.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Btnエクセル
        '
        Me.Btnエクセル.Location = New System.Drawing.Point(648, 12)
        Me.Btnエクセル.Name = "Btnエクセル"
        Me.Btnエクセル.Size = New System.Drawing.Size(124, 27)
        Me.Btnエクセル.TabIndex = 267
        Me.Btnエクセル.Text = "エクセルへ"
        Me.Btnエクセル.UseVisualStyleBackColor = True
        '
        'Repo売上推移_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(983, 716)
        Me.Controls.Add(Me.Btnエクセル)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.e期間)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.e月)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.e年)
        Me.Controls.Add(Me.Btn表示)
        Me.Controls.Add(Me.List)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Name = "Repo売上推移_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売上推移"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents List As System.Windows.Forms.DataGridView
    Friend WithEvents Btn表示 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents e年 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents e月 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e期間 As System.Windows.Forms.TextBox
    Friend WithEvents Btnエクセル As System.Windows.Forms.Button
End Class
