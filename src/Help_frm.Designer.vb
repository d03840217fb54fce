<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help_frm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.eカナ = New System.Windows.Forms.TextBox()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'List
        '
        Me.List.AllowUserToAddRows = false
        Me.List.AllowUserToDeleteRows = false
        Me.List.BackgroundColor = System.Drawing.SystemColors.ScrollBar
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(12, 38)
        Me.List.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.List.Name = "List"
        Me.List.ReadOnly = true
        Me.List.RowHeadersVisible = false
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(447, 546)
        Me.List.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label1.Location = New System.Drawing.Point(42, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ﾌﾘｶﾞﾅ"
        '
        'eカナ
        '
        Me.eカナ.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.eカナ.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.eカナ.Location = New System.Drawing.Point(96, 8)
        Me.eカナ.Name = "eカナ"
        Me.eカナ.Size = New System.Drawing.Size(65, 23)
        Me.eカナ.TabIndex = 0
        '
        'Help_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(473, 597)
        Me.Controls.Add(Me.eカナ)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.List)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Help_frm"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "検索"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents List As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents eカナ As System.Windows.Forms.TextBox
End Class
