<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 認証キー_frm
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
        Me.eキー = New System.Windows.Forms.TextBox
        Me.Btn登録 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "認証キー"
        '
        'eキー
        '
        Me.eキー.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.eキー.Location = New System.Drawing.Point(152, 59)
        Me.eキー.Name = "eキー"
        Me.eキー.Size = New System.Drawing.Size(134, 26)
        Me.eキー.TabIndex = 0
        '
        'Btn登録
        '
        Me.Btn登録.Location = New System.Drawing.Point(105, 119)
        Me.Btn登録.Name = "Btn登録"
        Me.Btn登録.Size = New System.Drawing.Size(121, 27)
        Me.Btn登録.TabIndex = 2
        Me.Btn登録.Text = "登録"
        Me.Btn登録.UseVisualStyleBackColor = True
        '
        '認証キー_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(338, 189)
        Me.Controls.Add(Me.Btn登録)
        Me.Controls.Add(Me.eキー)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "認証キー_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "認証キー"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents eキー As System.Windows.Forms.TextBox
    Friend WithEvents Btn登録 As System.Windows.Forms.Button
End Class
