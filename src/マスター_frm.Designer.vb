<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class マスター_frm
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
        Me.lBox = New System.Windows.Forms.ListBox()
        Me.sTitle = New System.Windows.Forms.Label()
        Me.BtnF2 = New System.Windows.Forms.Button()
        Me.BtnF9 = New System.Windows.Forms.Button()
        Me.List = New 生産販売管理.DataGridViewマスター()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lBox
        '
        Me.lBox.FormattingEnabled = True
        Me.lBox.ItemHeight = 19
        Me.lBox.Location = New System.Drawing.Point(399, 161)
        Me.lBox.Name = "lBox"
        Me.lBox.Size = New System.Drawing.Size(79, 175)
        Me.lBox.TabIndex = 179
        Me.lBox.Visible = False
        '
        'sTitle
        '
        Me.sTitle.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.sTitle.Location = New System.Drawing.Point(12, 9)
        Me.sTitle.Name = "sTitle"
        Me.sTitle.Size = New System.Drawing.Size(542, 21)
        Me.sTitle.TabIndex = 181
        Me.sTitle.Text = "Label1"
        Me.sTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnF2
        '
        Me.BtnF2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF2.Location = New System.Drawing.Point(93, 607)
        Me.BtnF2.Name = "BtnF2"
        Me.BtnF2.Size = New System.Drawing.Size(123, 27)
        Me.BtnF2.TabIndex = 182
        Me.BtnF2.Text = "行削除(F2)"
        Me.BtnF2.UseVisualStyleBackColor = True
        '
        'BtnF9
        '
        Me.BtnF9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF9.Location = New System.Drawing.Point(331, 607)
        Me.BtnF9.Name = "BtnF9"
        Me.BtnF9.Size = New System.Drawing.Size(123, 27)
        Me.BtnF9.TabIndex = 183
        Me.BtnF9.Text = "再表示(F9)"
        Me.BtnF9.UseVisualStyleBackColor = True
        '
        'List
        '
        Me.List.ColumnHeadersHeight = 30
        Me.List.Location = New System.Drawing.Point(12, 38)
        Me.List.Name = "List"
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(542, 563)
        Me.List.TabIndex = 180
        '
        'マスター_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(605, 646)
        Me.Controls.Add(Me.BtnF9)
        Me.Controls.Add(Me.BtnF2)
        Me.Controls.Add(Me.sTitle)
        Me.Controls.Add(Me.lBox)
        Me.Controls.Add(Me.List)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "マスター_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "マスター"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lBox As System.Windows.Forms.ListBox
    Friend WithEvents List As 生産販売管理.DataGridViewマスター
    Friend WithEvents sTitle As System.Windows.Forms.Label
    Friend WithEvents BtnF2 As System.Windows.Forms.Button
    Friend WithEvents BtnF9 As System.Windows.Forms.Button
End Class
