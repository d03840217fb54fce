<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 受入_frm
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
        Me.lBox = New System.Windows.Forms.ListBox()
        Me.List = New DataGridView受入()
        Me.BtnF2 = New System.Windows.Forms.Button()
        Me.BtnF1 = New System.Windows.Forms.Button()
        Me.BtnF10 = New System.Windows.Forms.Button()
        Me.F6外注 = New System.Windows.Forms.Button()
        Me.e外注 = New System.Windows.Forms.TextBox()
        Me.s外注 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.e受入日 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.e伝票番号 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.title = New System.Windows.Forms.Label()
        Me.BtnDel = New System.Windows.Forms.Button()
        CType(Me.List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lBox
        '
        Me.lBox.FormattingEnabled = True
        Me.lBox.ItemHeight = 19
        Me.lBox.Location = New System.Drawing.Point(400, 167)
        Me.lBox.Name = "lBox"
        Me.lBox.Size = New System.Drawing.Size(79, 175)
        Me.lBox.TabIndex = 1026
        Me.lBox.Visible = False
        '
        'List
        '
        Me.List.AllowUserToAddRows = False
        Me.List.AllowUserToDeleteRows = False
        Me.List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List.Location = New System.Drawing.Point(9, 88)
        Me.List.Name = "List"
        Me.List.RowHeadersVisible = False
        Me.List.RowTemplate.Height = 21
        Me.List.Size = New System.Drawing.Size(928, 390)
        Me.List.TabIndex = 1013
        '
        'BtnF2
        '
        Me.BtnF2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF2.Location = New System.Drawing.Point(287, 501)
        Me.BtnF2.Name = "BtnF2"
        Me.BtnF2.Size = New System.Drawing.Size(133, 27)
        Me.BtnF2.TabIndex = 1024
        Me.BtnF2.Text = "削除(F2)"
        Me.BtnF2.UseVisualStyleBackColor = True
        '
        'BtnF1
        '
        Me.BtnF1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF1.Location = New System.Drawing.Point(127, 501)
        Me.BtnF1.Name = "BtnF1"
        Me.BtnF1.Size = New System.Drawing.Size(133, 27)
        Me.BtnF1.TabIndex = 1023
        Me.BtnF1.Text = "新規登録(F1)"
        Me.BtnF1.UseVisualStyleBackColor = True
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(632, 501)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(133, 27)
        Me.BtnF10.TabIndex = 1014
        Me.BtnF10.Text = "保存(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'F6外注
        '
        Me.F6外注.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6外注.Location = New System.Drawing.Point(487, 57)
        Me.F6外注.Name = "F6外注"
        Me.F6外注.Size = New System.Drawing.Size(43, 24)
        Me.F6外注.TabIndex = 1022
        Me.F6外注.Text = "F6"
        Me.F6外注.UseVisualStyleBackColor = True
        '
        'e外注
        '
        Me.e外注.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e外注.Location = New System.Drawing.Point(425, 56)
        Me.e外注.Name = "e外注"
        Me.e外注.Size = New System.Drawing.Size(58, 26)
        Me.e外注.TabIndex = 1012
        Me.e外注.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        's外注
        '
        Me.s外注.BackColor = System.Drawing.Color.White
        Me.s外注.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s外注.Location = New System.Drawing.Point(536, 57)
        Me.s外注.Name = "s外注"
        Me.s外注.Size = New System.Drawing.Size(304, 24)
        Me.s外注.TabIndex = 1019
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(360, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 1018
        Me.Label15.Text = "外注"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e受入日
        '
        Me.e受入日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e受入日.Location = New System.Drawing.Point(226, 55)
        Me.e受入日.Name = "e受入日"
        Me.e受入日.Size = New System.Drawing.Size(116, 26)
        Me.e受入日.TabIndex = 1011
        Me.e受入日.Text = "2009/03/18"
        Me.e受入日.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(164, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 1017
        Me.Label3.Text = "受入日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e伝票番号
        '
        Me.e伝票番号.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e伝票番号.Location = New System.Drawing.Point(98, 55)
        Me.e伝票番号.Name = "e伝票番号"
        Me.e伝票番号.Size = New System.Drawing.Size(58, 26)
        Me.e伝票番号.TabIndex = 1010
        Me.e伝票番号.Text = "1"
        Me.e伝票番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(21, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1016
        Me.Label1.Text = "伝票番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(407, 8)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(143, 33)
        Me.title.TabIndex = 1015
        Me.title.Text = "受入処理"
        '
        'BtnDel
        '
        Me.BtnDel.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnDel.Location = New System.Drawing.Point(21, 504)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(72, 22)
        Me.BtnDel.TabIndex = 1027
        Me.BtnDel.Text = "行削除"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        '受入_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(942, 540)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.lBox)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.BtnF2)
        Me.Controls.Add(Me.BtnF1)
        Me.Controls.Add(Me.BtnF10)
        Me.Controls.Add(Me.F6外注)
        Me.Controls.Add(Me.e外注)
        Me.Controls.Add(Me.s外注)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.e受入日)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.e伝票番号)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.title)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "受入_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "受入"
        CType(Me.List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lBox As System.Windows.Forms.ListBox
    Friend WithEvents List As DataGridView受入
    Friend WithEvents BtnF2 As System.Windows.Forms.Button
    Friend WithEvents BtnF1 As System.Windows.Forms.Button
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents F6外注 As System.Windows.Forms.Button
    Friend WithEvents e外注 As System.Windows.Forms.TextBox
    Friend WithEvents s外注 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents e受入日 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e伝票番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents BtnDel As System.Windows.Forms.Button
End Class
