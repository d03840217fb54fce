<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class menu_frm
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lTitle = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.BtnQA = New System.Windows.Forms.Button
        Me.BtnInfo = New System.Windows.Forms.Button
        Me.Btn認証キー = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Btn単位 = New System.Windows.Forms.Button
        Me.Btn作業者 = New System.Windows.Forms.Button
        Me.Btn機械 = New System.Windows.Forms.Button
        Me.Btn外注先 = New System.Windows.Forms.Button
        Me.Btn得意先 = New System.Windows.Forms.Button
        Me.Btn会社 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Btn売上明細 = New System.Windows.Forms.Button
        Me.Btn原価集計表 = New System.Windows.Forms.Button
        Me.Btn作業集計表 = New System.Windows.Forms.Button
        Me.Btn売上推移 = New System.Windows.Forms.Button
        Me.Btn請求書 = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Btn単価チェック = New System.Windows.Forms.Button
        Me.Btn日報 = New System.Windows.Forms.Button
        Me.Btn発注書 = New System.Windows.Forms.Button
        Me.Btn発注一覧 = New System.Windows.Forms.Button
        Me.Btn受入 = New System.Windows.Forms.Button
        Me.Btn受注一覧 = New System.Windows.Forms.Button
        Me.Btn売上 = New System.Windows.Forms.Button
        Me.Btn指図書 = New System.Windows.Forms.Button
        Me.oTabControl = New System.Windows.Forms.TabControl
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.oTabControl.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Green
        Me.Label1.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(409, 327)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "2015.9.2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Green
        Me.Label2.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(24, 324)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "elviVik"
        '
        'lTitle
        '
        Me.lTitle.AutoSize = True
        Me.lTitle.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lTitle.Location = New System.Drawing.Point(99, 11)
        Me.lTitle.Name = "lTitle"
        Me.lTitle.Size = New System.Drawing.Size(335, 33)
        Me.lTitle.TabIndex = 9
        Me.lTitle.Text = "生産販売管理システム"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.BtnQA)
        Me.TabPage4.Controls.Add(Me.BtnInfo)
        Me.TabPage4.Controls.Add(Me.Btn認証キー)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(451, 223)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "その他"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'BtnQA
        '
        Me.BtnQA.Location = New System.Drawing.Point(24, 70)
        Me.BtnQA.Name = "BtnQA"
        Me.BtnQA.Size = New System.Drawing.Size(119, 36)
        Me.BtnQA.TabIndex = 10
        Me.BtnQA.Text = "マニュアル"
        Me.BtnQA.UseVisualStyleBackColor = True
        '
        'BtnInfo
        '
        Me.BtnInfo.Location = New System.Drawing.Point(24, 28)
        Me.BtnInfo.Name = "BtnInfo"
        Me.BtnInfo.Size = New System.Drawing.Size(119, 36)
        Me.BtnInfo.TabIndex = 9
        Me.BtnInfo.Text = "ﾊﾞｰｼﾞｮﾝ"
        Me.BtnInfo.UseVisualStyleBackColor = True
        '
        'Btn認証キー
        '
        Me.Btn認証キー.Location = New System.Drawing.Point(300, 28)
        Me.Btn認証キー.Name = "Btn認証キー"
        Me.Btn認証キー.Size = New System.Drawing.Size(119, 36)
        Me.Btn認証キー.TabIndex = 8
        Me.Btn認証キー.Text = "認証キー"
        Me.Btn認証キー.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Btn単位)
        Me.TabPage3.Controls.Add(Me.Btn作業者)
        Me.TabPage3.Controls.Add(Me.Btn機械)
        Me.TabPage3.Controls.Add(Me.Btn外注先)
        Me.TabPage3.Controls.Add(Me.Btn得意先)
        Me.TabPage3.Controls.Add(Me.Btn会社)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(451, 223)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "マスター"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Btn単位
        '
        Me.Btn単位.Location = New System.Drawing.Point(166, 112)
        Me.Btn単位.Name = "Btn単位"
        Me.Btn単位.Size = New System.Drawing.Size(119, 36)
        Me.Btn単位.TabIndex = 14
        Me.Btn単位.Text = "単位"
        Me.Btn単位.UseVisualStyleBackColor = True
        '
        'Btn作業者
        '
        Me.Btn作業者.Location = New System.Drawing.Point(166, 70)
        Me.Btn作業者.Name = "Btn作業者"
        Me.Btn作業者.Size = New System.Drawing.Size(119, 36)
        Me.Btn作業者.TabIndex = 13
        Me.Btn作業者.Text = "作業者"
        Me.Btn作業者.UseVisualStyleBackColor = True
        '
        'Btn機械
        '
        Me.Btn機械.Location = New System.Drawing.Point(166, 29)
        Me.Btn機械.Name = "Btn機械"
        Me.Btn機械.Size = New System.Drawing.Size(119, 36)
        Me.Btn機械.TabIndex = 12
        Me.Btn機械.Text = "機械"
        Me.Btn機械.UseVisualStyleBackColor = True
        '
        'Btn外注先
        '
        Me.Btn外注先.Location = New System.Drawing.Point(25, 112)
        Me.Btn外注先.Name = "Btn外注先"
        Me.Btn外注先.Size = New System.Drawing.Size(119, 36)
        Me.Btn外注先.TabIndex = 11
        Me.Btn外注先.Text = "外注先"
        Me.Btn外注先.UseVisualStyleBackColor = True
        '
        'Btn得意先
        '
        Me.Btn得意先.Location = New System.Drawing.Point(25, 70)
        Me.Btn得意先.Name = "Btn得意先"
        Me.Btn得意先.Size = New System.Drawing.Size(119, 36)
        Me.Btn得意先.TabIndex = 10
        Me.Btn得意先.Text = "得意先"
        Me.Btn得意先.UseVisualStyleBackColor = True
        '
        'Btn会社
        '
        Me.Btn会社.Location = New System.Drawing.Point(25, 28)
        Me.Btn会社.Name = "Btn会社"
        Me.Btn会社.Size = New System.Drawing.Size(119, 36)
        Me.Btn会社.TabIndex = 9
        Me.Btn会社.Text = "会社"
        Me.Btn会社.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Btn売上明細)
        Me.TabPage2.Controls.Add(Me.Btn原価集計表)
        Me.TabPage2.Controls.Add(Me.Btn作業集計表)
        Me.TabPage2.Controls.Add(Me.Btn売上推移)
        Me.TabPage2.Controls.Add(Me.Btn請求書)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(451, 223)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "月次処理"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Btn売上明細
        '
        Me.Btn売上明細.Location = New System.Drawing.Point(25, 112)
        Me.Btn売上明細.Name = "Btn売上明細"
        Me.Btn売上明細.Size = New System.Drawing.Size(119, 36)
        Me.Btn売上明細.TabIndex = 15
        Me.Btn売上明細.Text = "売上明細"
        Me.Btn売上明細.UseVisualStyleBackColor = True
        '
        'Btn原価集計表
        '
        Me.Btn原価集計表.Location = New System.Drawing.Point(166, 28)
        Me.Btn原価集計表.Name = "Btn原価集計表"
        Me.Btn原価集計表.Size = New System.Drawing.Size(119, 36)
        Me.Btn原価集計表.TabIndex = 14
        Me.Btn原価集計表.Text = "原価集計表"
        Me.Btn原価集計表.UseVisualStyleBackColor = True
        '
        'Btn作業集計表
        '
        Me.Btn作業集計表.Location = New System.Drawing.Point(166, 70)
        Me.Btn作業集計表.Name = "Btn作業集計表"
        Me.Btn作業集計表.Size = New System.Drawing.Size(119, 36)
        Me.Btn作業集計表.TabIndex = 13
        Me.Btn作業集計表.Text = "作業集計表"
        Me.Btn作業集計表.UseVisualStyleBackColor = True
        '
        'Btn売上推移
        '
        Me.Btn売上推移.Location = New System.Drawing.Point(25, 70)
        Me.Btn売上推移.Name = "Btn売上推移"
        Me.Btn売上推移.Size = New System.Drawing.Size(119, 36)
        Me.Btn売上推移.TabIndex = 11
        Me.Btn売上推移.Text = "売上推移"
        Me.Btn売上推移.UseVisualStyleBackColor = True
        '
        'Btn請求書
        '
        Me.Btn請求書.Location = New System.Drawing.Point(25, 28)
        Me.Btn請求書.Name = "Btn請求書"
        Me.Btn請求書.Size = New System.Drawing.Size(119, 36)
        Me.Btn請求書.TabIndex = 9
        Me.Btn請求書.Text = "請求書発行"
        Me.Btn請求書.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Btn単価チェック)
        Me.TabPage1.Controls.Add(Me.Btn日報)
        Me.TabPage1.Controls.Add(Me.Btn発注書)
        Me.TabPage1.Controls.Add(Me.Btn発注一覧)
        Me.TabPage1.Controls.Add(Me.Btn受入)
        Me.TabPage1.Controls.Add(Me.Btn受注一覧)
        Me.TabPage1.Controls.Add(Me.Btn売上)
        Me.TabPage1.Controls.Add(Me.Btn指図書)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(451, 216)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "日次処理"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Btn単価チェック
        '
        Me.Btn単価チェック.Location = New System.Drawing.Point(25, 154)
        Me.Btn単価チェック.Name = "Btn単価チェック"
        Me.Btn単価チェック.Size = New System.Drawing.Size(119, 36)
        Me.Btn単価チェック.TabIndex = 19
        Me.Btn単価チェック.Text = "単価ﾁｪｯｸ"
        Me.Btn単価チェック.UseVisualStyleBackColor = True
        '
        'Btn日報
        '
        Me.Btn日報.Location = New System.Drawing.Point(303, 28)
        Me.Btn日報.Name = "Btn日報"
        Me.Btn日報.Size = New System.Drawing.Size(119, 36)
        Me.Btn日報.TabIndex = 18
        Me.Btn日報.Text = "日報入力"
        Me.Btn日報.UseVisualStyleBackColor = True
        '
        'Btn発注書
        '
        Me.Btn発注書.Location = New System.Drawing.Point(166, 28)
        Me.Btn発注書.Name = "Btn発注書"
        Me.Btn発注書.Size = New System.Drawing.Size(119, 36)
        Me.Btn発注書.TabIndex = 17
        Me.Btn発注書.Text = "発注書"
        Me.Btn発注書.UseVisualStyleBackColor = True
        '
        'Btn発注一覧
        '
        Me.Btn発注一覧.Location = New System.Drawing.Point(166, 70)
        Me.Btn発注一覧.Name = "Btn発注一覧"
        Me.Btn発注一覧.Size = New System.Drawing.Size(119, 36)
        Me.Btn発注一覧.TabIndex = 16
        Me.Btn発注一覧.Text = "発注一覧"
        Me.Btn発注一覧.UseVisualStyleBackColor = True
        '
        'Btn受入
        '
        Me.Btn受入.Location = New System.Drawing.Point(166, 112)
        Me.Btn受入.Name = "Btn受入"
        Me.Btn受入.Size = New System.Drawing.Size(119, 36)
        Me.Btn受入.TabIndex = 12
        Me.Btn受入.Text = "受入"
        Me.Btn受入.UseVisualStyleBackColor = True
        '
        'Btn受注一覧
        '
        Me.Btn受注一覧.Location = New System.Drawing.Point(25, 112)
        Me.Btn受注一覧.Name = "Btn受注一覧"
        Me.Btn受注一覧.Size = New System.Drawing.Size(119, 36)
        Me.Btn受注一覧.TabIndex = 11
        Me.Btn受注一覧.Text = "受注一覧"
        Me.Btn受注一覧.UseVisualStyleBackColor = True
        '
        'Btn売上
        '
        Me.Btn売上.Location = New System.Drawing.Point(25, 70)
        Me.Btn売上.Name = "Btn売上"
        Me.Btn売上.Size = New System.Drawing.Size(119, 36)
        Me.Btn売上.TabIndex = 10
        Me.Btn売上.Text = "納品書"
        Me.Btn売上.UseVisualStyleBackColor = True
        '
        'Btn指図書
        '
        Me.Btn指図書.Location = New System.Drawing.Point(25, 28)
        Me.Btn指図書.Name = "Btn指図書"
        Me.Btn指図書.Size = New System.Drawing.Size(119, 36)
        Me.Btn指図書.TabIndex = 8
        Me.Btn指図書.Text = "製造指図書"
        Me.Btn指図書.UseVisualStyleBackColor = True
        '
        'oTabControl
        '
        Me.oTabControl.Controls.Add(Me.TabPage1)
        Me.oTabControl.Controls.Add(Me.TabPage2)
        Me.oTabControl.Controls.Add(Me.TabPage3)
        Me.oTabControl.Controls.Add(Me.TabPage4)
        Me.oTabControl.Location = New System.Drawing.Point(24, 54)
        Me.oTabControl.Name = "oTabControl"
        Me.oTabControl.SelectedIndex = 0
        Me.oTabControl.Size = New System.Drawing.Size(459, 249)
        Me.oTabControl.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Green
        Me.PictureBox1.Location = New System.Drawing.Point(0, 312)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(508, 41)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'menu_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(500, 350)
        Me.Controls.Add(Me.oTabControl)
        Me.Controls.Add(Me.lTitle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.Name = "menu_frm"
        Me.Opacity = 0.95
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メニュー"
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.oTabControl.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lTitle As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Btn外注先 As System.Windows.Forms.Button
    Friend WithEvents Btn得意先 As System.Windows.Forms.Button
    Friend WithEvents Btn会社 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Btn請求書 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Btn指図書 As System.Windows.Forms.Button
    Friend WithEvents oTabControl As System.Windows.Forms.TabControl
    Friend WithEvents Btn売上 As System.Windows.Forms.Button
    Friend WithEvents Btn受注一覧 As System.Windows.Forms.Button
    Friend WithEvents Btn受入 As System.Windows.Forms.Button
    Friend WithEvents Btn売上推移 As System.Windows.Forms.Button
    Friend WithEvents Btn発注一覧 As System.Windows.Forms.Button
    Friend WithEvents Btn認証キー As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Btn日報 As System.Windows.Forms.Button
    Friend WithEvents Btn発注書 As System.Windows.Forms.Button
    Friend WithEvents Btn単位 As System.Windows.Forms.Button
    Friend WithEvents Btn作業者 As System.Windows.Forms.Button
    Friend WithEvents Btn機械 As System.Windows.Forms.Button
    Friend WithEvents Btn原価集計表 As System.Windows.Forms.Button
    Friend WithEvents Btn作業集計表 As System.Windows.Forms.Button
    Friend WithEvents Btn単価チェック As System.Windows.Forms.Button
    Friend WithEvents BtnInfo As System.Windows.Forms.Button
    Friend WithEvents Btn売上明細 As System.Windows.Forms.Button
    Friend WithEvents BtnQA As System.Windows.Forms.Button
End Class
