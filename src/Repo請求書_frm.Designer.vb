<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repo請求書_frm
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
        Me.title = New System.Windows.Forms.Label()
        Me.e年度 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.e月度 = New System.Windows.Forms.TextBox()
        Me.e締日 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.s得意先 = New System.Windows.Forms.Label()
        Me.F6得意先 = New System.Windows.Forms.Button()
        Me.e得意先 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnF10 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(159, 24)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(175, 33)
        Me.title.TabIndex = 237
        Me.title.Text = "請求書発行"
        '
        'e年度
        '
        Me.e年度.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e年度.Location = New System.Drawing.Point(138, 98)
        Me.e年度.Name = "e年度"
        Me.e年度.Size = New System.Drawing.Size(67, 26)
        Me.e年度.TabIndex = 0
        Me.e年度.Text = "1"
        Me.e年度.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(92, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 239
        Me.Label1.Text = "発行"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(211, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 240
        Me.Label2.Text = "年"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(296, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 242
        Me.Label3.Text = "月度"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e月度
        '
        Me.e月度.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e月度.Location = New System.Drawing.Point(241, 98)
        Me.e月度.Name = "e月度"
        Me.e月度.Size = New System.Drawing.Size(40, 26)
        Me.e月度.TabIndex = 1
        Me.e月度.Text = "1"
        Me.e月度.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'e締日
        '
        Me.e締日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e締日.Location = New System.Drawing.Point(138, 130)
        Me.e締日.Name = "e締日"
        Me.e締日.Size = New System.Drawing.Size(46, 26)
        Me.e締日.TabIndex = 2
        Me.e締日.Text = "1"
        Me.e締日.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(92, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 244
        Me.Label4.Text = "締日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(195, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 245
        Me.Label5.Text = "末は31と入力"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        's得意先
        '
        Me.s得意先.BackColor = System.Drawing.Color.White
        Me.s得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s得意先.Location = New System.Drawing.Point(261, 169)
        Me.s得意先.Name = "s得意先"
        Me.s得意先.Size = New System.Drawing.Size(214, 24)
        Me.s得意先.TabIndex = 249
        Me.s得意先.Text = "会社"
        '
        'F6得意先
        '
        Me.F6得意先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.F6得意先.Location = New System.Drawing.Point(202, 170)
        Me.F6得意先.Name = "F6得意先"
        Me.F6得意先.Size = New System.Drawing.Size(43, 24)
        Me.F6得意先.TabIndex = 248
        Me.F6得意先.Text = "F6"
        Me.F6得意先.UseVisualStyleBackColor = True
        '
        'e得意先
        '
        Me.e得意先.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e得意先.Location = New System.Drawing.Point(138, 167)
        Me.e得意先.Name = "e得意先"
        Me.e得意先.Size = New System.Drawing.Size(58, 26)
        Me.e得意先.TabIndex = 3
        Me.e得意先.Text = "1"
        Me.e得意先.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(76, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 247
        Me.Label6.Text = "得意先"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnF10
        '
        Me.BtnF10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnF10.Location = New System.Drawing.Point(187, 237)
        Me.BtnF10.Name = "BtnF10"
        Me.BtnF10.Size = New System.Drawing.Size(133, 27)
        Me.BtnF10.TabIndex = 4
        Me.BtnF10.Text = "発行(F10)"
        Me.BtnF10.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(136, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(281, 12)
        Me.Label7.TabIndex = 250
        Me.Label7.Text = "未入力で対象となる全ての請求書が発行されます。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Repo請求書_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(526, 293)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnF10)
        Me.Controls.Add(Me.s得意先)
        Me.Controls.Add(Me.F6得意先)
        Me.Controls.Add(Me.e得意先)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.e締日)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.e月度)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.e年度)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.title)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "Repo請求書_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "請求書"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents e年度 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents e月度 As System.Windows.Forms.TextBox
    Friend WithEvents e締日 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents s得意先 As System.Windows.Forms.Label
    Friend WithEvents F6得意先 As System.Windows.Forms.Button
    Friend WithEvents e得意先 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnF10 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
