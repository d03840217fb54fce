<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QA_frm
    Inherits System.Windows.Forms.Form

    'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.LBox = New System.Windows.Forms.ListBox
        Me.sMsg = New System.Windows.Forms.Label
        Me.sTitle = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LBox
        '
        Me.LBox.FormattingEnabled = True
        Me.LBox.ItemHeight = 19
        Me.LBox.Location = New System.Drawing.Point(9, 13)
        Me.LBox.Name = "LBox"
        Me.LBox.Size = New System.Drawing.Size(291, 403)
        Me.LBox.TabIndex = 0
        '
        'sMsg
        '
        Me.sMsg.BackColor = System.Drawing.Color.White
        Me.sMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sMsg.Location = New System.Drawing.Point(306, 54)
        Me.sMsg.Name = "sMsg"
        Me.sMsg.Size = New System.Drawing.Size(559, 362)
        Me.sMsg.TabIndex = 1
        Me.sMsg.Text = "Label1"
        '
        'sTitle
        '
        Me.sTitle.AutoSize = True
        Me.sTitle.ForeColor = System.Drawing.Color.Blue
        Me.sTitle.Location = New System.Drawing.Point(306, 13)
        Me.sTitle.Name = "sTitle"
        Me.sTitle.Size = New System.Drawing.Size(199, 19)
        Me.sTitle.TabIndex = 2
        Me.sTitle.Text = "Question and Answer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 428)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(749, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "※ワード形式のマニュアルも御覧下さい。(プログラムと同じフォルダに有ります)"
        '
        'QA_frm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(889, 454)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sTitle)
        Me.Controls.Add(Me.sMsg)
        Me.Controls.Add(Me.LBox)
        Me.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "QA_frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "マニュアル"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBox As System.Windows.Forms.ListBox
    Friend WithEvents sMsg As System.Windows.Forms.Label
    Friend WithEvents sTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
