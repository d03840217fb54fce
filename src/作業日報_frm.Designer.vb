<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 作業日報_frm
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
        Me.e製番 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.e日付 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.s得意先 = New System.Windows.Forms.Label()
        Me.s品名 = New System.Windows.Forms.Label()
        Me.s図番 = New System.Windows.Forms.Label()
        Me.e作業者 = New System.Windows.Forms.TextBox()
        Me.s作業者 = New System.Windows.Forms.Label()
        Me.s機械 = New System.Windows.Forms.Label()
        Me.e機械 = New System.Windows.Forms.TextBox()
        Me.e段取 = New System.Windows.Forms.TextBox()
        Me.e実働 = New System.Windows.Forms.TextBox()
        Me.eその他 = New System.Windows.Forms.TextBox()
        Me.title = New System.Windows.Forms.Label()
        Me.Btn登録 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'e製番
        '
        Me.e製番.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e製番.Location = New System.Drawing.Point(117, 111)
        Me.e製番.Name = "e製番"
        Me.e製番.Size = New System.Drawing.Size(58, 26)
        Me.e製番.TabIndex = 1
        Me.e製番.Text = "1"
        Me.e製番.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(71, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 459
        Me.Label1.Text = "製番"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(55, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 460
        Me.Label2.Text = "作業者"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(71, 240)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 461
        Me.Label3.Text = "機械"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(71, 278)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 462
        Me.Label4.Text = "段取"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(71, 318)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 463
        Me.Label5.Text = "実働"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(55, 355)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 464
        Me.Label6.Text = "その他"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'e日付
        '
        Me.e日付.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e日付.Location = New System.Drawing.Point(117, 79)
        Me.e日付.Name = "e日付"
        Me.e日付.Size = New System.Drawing.Size(116, 26)
        Me.e日付.TabIndex = 0
        Me.e日付.Text = "2010/02/25"
        Me.e日付.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(71, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 466
        Me.Label7.Text = "日付"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        's得意先
        '
        Me.s得意先.BackColor = System.Drawing.Color.White
        Me.s得意先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s得意先.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s得意先.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.s得意先.Location = New System.Drawing.Point(181, 111)
        Me.s得意先.Name = "s得意先"
        Me.s得意先.Size = New System.Drawing.Size(274, 24)
        Me.s得意先.TabIndex = 467
        Me.s得意先.Text = "得意先"
        Me.s得意先.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        's品名
        '
        Me.s品名.BackColor = System.Drawing.Color.White
        Me.s品名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s品名.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s品名.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.s品名.Location = New System.Drawing.Point(181, 143)
        Me.s品名.Name = "s品名"
        Me.s品名.Size = New System.Drawing.Size(274, 24)
        Me.s品名.TabIndex = 468
        Me.s品名.Text = "品名"
        Me.s品名.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        's図番
        '
        Me.s図番.BackColor = System.Drawing.Color.White
        Me.s図番.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s図番.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s図番.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.s図番.Location = New System.Drawing.Point(181, 171)
        Me.s図番.Name = "s図番"
        Me.s図番.Size = New System.Drawing.Size(274, 24)
        Me.s図番.TabIndex = 469
        Me.s図番.Text = "図番"
        Me.s図番.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'e作業者
        '
        Me.e作業者.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e作業者.Location = New System.Drawing.Point(117, 202)
        Me.e作業者.Name = "e作業者"
        Me.e作業者.Size = New System.Drawing.Size(58, 26)
        Me.e作業者.TabIndex = 2
        Me.e作業者.Text = "1"
        Me.e作業者.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        's作業者
        '
        Me.s作業者.BackColor = System.Drawing.Color.White
        Me.s作業者.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s作業者.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s作業者.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.s作業者.Location = New System.Drawing.Point(181, 202)
        Me.s作業者.Name = "s作業者"
        Me.s作業者.Size = New System.Drawing.Size(150, 24)
        Me.s作業者.TabIndex = 471
        Me.s作業者.Text = "作業者"
        Me.s作業者.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        's機械
        '
        Me.s機械.BackColor = System.Drawing.Color.White
        Me.s機械.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.s機械.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.s機械.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.s機械.Location = New System.Drawing.Point(181, 237)
        Me.s機械.Name = "s機械"
        Me.s機械.Size = New System.Drawing.Size(150, 24)
        Me.s機械.TabIndex = 473
        Me.s機械.Text = "機械"
        Me.s機械.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'e機械
        '
        Me.e機械.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e機械.Location = New System.Drawing.Point(117, 235)
        Me.e機械.Name = "e機械"
        Me.e機械.Size = New System.Drawing.Size(58, 26)
        Me.e機械.TabIndex = 3
        Me.e機械.Text = "1"
        Me.e機械.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'e段取
        '
        Me.e段取.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e段取.Location = New System.Drawing.Point(117, 273)
        Me.e段取.Name = "e段取"
        Me.e段取.Size = New System.Drawing.Size(58, 26)
        Me.e段取.TabIndex = 4
        Me.e段取.Text = "1"
        Me.e段取.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'e実働
        '
        Me.e実働.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.e実働.Location = New System.Drawing.Point(117, 313)
        Me.e実働.Name = "e実働"
        Me.e実働.Size = New System.Drawing.Size(58, 26)
        Me.e実働.TabIndex = 5
        Me.e実働.Text = "1"
        Me.e実働.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'eその他
        '
        Me.eその他.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.eその他.Location = New System.Drawing.Point(117, 350)
        Me.eその他.Name = "eその他"
        Me.eその他.Size = New System.Drawing.Size(58, 26)
        Me.eその他.TabIndex = 6
        Me.eその他.Text = "1"
        Me.eその他.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.title.ForeColor = System.Drawing.Color.Gray
        Me.title.Location = New System.Drawing.Point(164, 18)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(207, 33)
        Me.title.TabIndex = 477
        Me.title.Text = "作業日報入力"
        '
        'Btn登録
        '
        Me.Btn登録.Location = New System.Drawing.Point(333, 344)
        Me.Btn登録.Name = "Btn登録"
        Me.Btn登録.Size = New System.Drawing.Size(112, 37)
        Me.Btn登録.TabIndex = 7
        Me.Btn登録.Text = "登録"
        Me.Btn登録.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(181, 278)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 16)
        Me.Label8.TabIndex = 478
        Me.Label8.Text = "H"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(181, 318)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 16)
        Me.Label9.TabIndex = 479
        Me.Label9.Text = "H"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(181, 355)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 480
        Me.Label10.Text = "H"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(242, 278)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(184, 16)
        Me.Label11.TabIndex = 481
        Me.Label11.Text = "※30分=0.5　,15分=0.25"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '作業日報_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(526, 423)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Btn登録)
        Me.Controls.Add(Me.title)
        Me.Controls.Add(Me.eその他)
        Me.Controls.Add(Me.e実働)
        Me.Controls.Add(Me.e段取)
        Me.Controls.Add(Me.s機械)
        Me.Controls.Add(Me.e機械)
        Me.Controls.Add(Me.s作業者)
        Me.Controls.Add(Me.e作業者)
        Me.Controls.Add(Me.s図番)
        Me.Controls.Add(Me.s品名)
        Me.Controls.Add(Me.s得意先)
        Me.Controls.Add(Me.e日付)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.e製番)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "作業日報_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "作業日報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents e製番 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents e日付 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents s得意先 As System.Windows.Forms.Label
    Friend WithEvents s品名 As System.Windows.Forms.Label
    Friend WithEvents s図番 As System.Windows.Forms.Label
    Friend WithEvents e作業者 As System.Windows.Forms.TextBox
    Friend WithEvents s作業者 As System.Windows.Forms.Label
    Friend WithEvents s機械 As System.Windows.Forms.Label
    Friend WithEvents e機械 As System.Windows.Forms.TextBox
    Friend WithEvents e段取 As System.Windows.Forms.TextBox
    Friend WithEvents e実働 As System.Windows.Forms.TextBox
    Friend WithEvents eその他 As System.Windows.Forms.TextBox
    Friend WithEvents title As System.Windows.Forms.Label
    Friend WithEvents Btn登録 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
