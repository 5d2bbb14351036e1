<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ショートカット作成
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
        Me.Label名前 = New System.Windows.Forms.Label()
        Me.TextBox名前 = New System.Windows.Forms.TextBox()
        Me.CheckBox_j = New System.Windows.Forms.CheckBox()
        Me.CheckBox_t = New System.Windows.Forms.CheckBox()
        Me.CheckBox_b = New System.Windows.Forms.CheckBox()
        Me.Button_ショート作成 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label名前
        '
        Me.Label名前.Location = New System.Drawing.Point(8, 10)
        Me.Label名前.Name = "Label名前"
        Me.Label名前.Size = New System.Drawing.Size(44, 20)
        Me.Label名前.TabIndex = 0
        Me.Label名前.Text = "名前"
        '
        'TextBox名前
        '
        Me.TextBox名前.Location = New System.Drawing.Point(56, 9)
        Me.TextBox名前.Name = "TextBox名前"
        Me.TextBox名前.Size = New System.Drawing.Size(224, 19)
        Me.TextBox名前.TabIndex = 1
        '
        'CheckBox_j
        '
        Me.CheckBox_j.Location = New System.Drawing.Point(12, 38)
        Me.CheckBox_j.Name = "CheckBox_j"
        Me.CheckBox_j.Size = New System.Drawing.Size(268, 20)
        Me.CheckBox_j.TabIndex = 2
        Me.CheckBox_j.Text = "すぐにカウント開始 (/j)"
        '
        'CheckBox_t
        '
        Me.CheckBox_t.Location = New System.Drawing.Point(12, 62)
        Me.CheckBox_t.Name = "CheckBox_t"
        Me.CheckBox_t.Size = New System.Drawing.Size(268, 20)
        Me.CheckBox_t.TabIndex = 3
        Me.CheckBox_t.Text = "タスクトレイで起動 (/t)"
        '
        'CheckBox_b
        '
        Me.CheckBox_b.Location = New System.Drawing.Point(12, 86)
        Me.CheckBox_b.Name = "CheckBox_b"
        Me.CheckBox_b.Size = New System.Drawing.Size(268, 20)
        Me.CheckBox_b.TabIndex = 4
        Me.CheckBox_b.Text = "最小化して起動 (/b)"
        '
        'Button_ショート作成
        '
        Me.Button_ショート作成.Location = New System.Drawing.Point(196, 112)
        Me.Button_ショート作成.Name = "Button_ショート作成"
        Me.Button_ショート作成.Size = New System.Drawing.Size(84, 26)
        Me.Button_ショート作成.TabIndex = 5
        Me.Button_ショート作成.Text = "作成"
        '
        'Form_ショートカット作成
        '
        Me.ClientSize = New System.Drawing.Size(288, 146)
        Me.Controls.Add(Me.Button_ショート作成)
        Me.Controls.Add(Me.CheckBox_b)
        Me.Controls.Add(Me.CheckBox_t)
        Me.Controls.Add(Me.CheckBox_j)
        Me.Controls.Add(Me.TextBox名前)
        Me.Controls.Add(Me.Label名前)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ショートカット作成"
        Me.ShowInTaskbar = False
        Me.Text = "ショートカット作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label名前 As System.Windows.Forms.Label
    Friend WithEvents TextBox名前 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_j As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_t As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_b As System.Windows.Forms.CheckBox
    Friend WithEvents Button_ショート作成 As System.Windows.Forms.Button

End Class
