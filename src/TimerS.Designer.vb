<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimerS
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TimerS))
        Me.ButtonSTART = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.背景色変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.音源フォルダToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ショートカット作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox時 = New System.Windows.Forms.ListBox()
        Me.ListBox分10 = New System.Windows.Forms.ListBox()
        Me.ListBox分1 = New System.Windows.Forms.ListBox()
        Me.ListBox秒1 = New System.Windows.Forms.ListBox()
        Me.ListBox秒10 = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.T経過 = New System.Windows.Forms.TextBox()
        Me.T残り = New System.Windows.Forms.TextBox()
        Me.TextBlock課題 = New System.Windows.Forms.TextBox()
        Me.ComboBox音の種別 = New System.Windows.Forms.ComboBox()
        Me.dpTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label時 = New System.Windows.Forms.Label()
        Me.Label分 = New System.Windows.Forms.Label()
        Me.Label秒 = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Button音stop = New System.Windows.Forms.Button()
        Me.Button設定 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemタスクトレイ = New System.Windows.Forms.ToolStripMenuItem()
        Me.最小化ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSTART
        '
        Me.ButtonSTART.BackColor = System.Drawing.Color.LightGray
        Me.ButtonSTART.ContextMenuStrip = Me.ContextMenuStrip1
        resources.ApplyResources(Me.ButtonSTART, "ButtonSTART")
        Me.ButtonSTART.ForeColor = System.Drawing.Color.Blue
        Me.ButtonSTART.Name = "ButtonSTART"
        Me.ButtonSTART.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.背景色変更ToolStripMenuItem, Me.音源フォルダToolStripMenuItem1, Me.ショートカット作成ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        '背景色変更ToolStripMenuItem
        '
        Me.背景色変更ToolStripMenuItem.Name = "背景色変更ToolStripMenuItem"
        resources.ApplyResources(Me.背景色変更ToolStripMenuItem, "背景色変更ToolStripMenuItem")
        '
        '音源フォルダToolStripMenuItem1
        '
        Me.音源フォルダToolStripMenuItem1.Name = "音源フォルダToolStripMenuItem1"
        resources.ApplyResources(Me.音源フォルダToolStripMenuItem1, "音源フォルダToolStripMenuItem1")
        '
        'ショートカット作成ToolStripMenuItem
        '
        Me.ショートカット作成ToolStripMenuItem.Name = "ショートカット作成ToolStripMenuItem"
        resources.ApplyResources(Me.ショートカット作成ToolStripMenuItem, "ショートカット作成ToolStripMenuItem")
        '
        'ListBox時
        '
        Me.ListBox時.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ListBox時, "ListBox時")
        Me.ListBox時.ForeColor = System.Drawing.Color.Blue
        Me.ListBox時.FormattingEnabled = True
        Me.ListBox時.Name = "ListBox時"
        '
        'ListBox分10
        '
        Me.ListBox分10.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ListBox分10, "ListBox分10")
        Me.ListBox分10.ForeColor = System.Drawing.Color.Red
        Me.ListBox分10.FormattingEnabled = True
        Me.ListBox分10.Name = "ListBox分10"
        '
        'ListBox分1
        '
        Me.ListBox分1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ListBox分1, "ListBox分1")
        Me.ListBox分1.ForeColor = System.Drawing.Color.Red
        Me.ListBox分1.FormattingEnabled = True
        Me.ListBox分1.Name = "ListBox分1"
        '
        'ListBox秒1
        '
        Me.ListBox秒1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ListBox秒1, "ListBox秒1")
        Me.ListBox秒1.ForeColor = System.Drawing.Color.Teal
        Me.ListBox秒1.FormattingEnabled = True
        Me.ListBox秒1.Name = "ListBox秒1"
        '
        'ListBox秒10
        '
        Me.ListBox秒10.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ListBox秒10, "ListBox秒10")
        Me.ListBox秒10.ForeColor = System.Drawing.Color.Teal
        Me.ListBox秒10.FormattingEnabled = True
        Me.ListBox秒10.Name = "ListBox秒10"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'T経過
        '
        Me.T経過.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.T経過.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T経過.ContextMenuStrip = Me.ContextMenuStrip1
        Me.T経過.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.T経過, "T経過")
        Me.T経過.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.T経過.Name = "T経過"
        Me.T経過.ReadOnly = True
        '
        'T残り
        '
        Me.T残り.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.T残り.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T残り.ContextMenuStrip = Me.ContextMenuStrip1
        Me.T残り.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.T残り, "T残り")
        Me.T残り.ForeColor = System.Drawing.Color.Black
        Me.T残り.Name = "T残り"
        Me.T残り.ReadOnly = True
        '
        'TextBlock課題
        '
        Me.TextBlock課題.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBlock課題.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBlock課題.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TextBlock課題.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TextBlock課題, "TextBlock課題")
        Me.TextBlock課題.ForeColor = System.Drawing.Color.Black
        Me.TextBlock課題.Name = "TextBlock課題"
        Me.TextBlock課題.ReadOnly = True
        '
        'ComboBox音の種別
        '
        resources.ApplyResources(Me.ComboBox音の種別, "ComboBox音の種別")
        Me.ComboBox音の種別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox音の種別.FormattingEnabled = True
        Me.ComboBox音の種別.Items.AddRange(New Object() {resources.GetString("ComboBox音の種別.Items"), resources.GetString("ComboBox音の種別.Items1"), resources.GetString("ComboBox音の種別.Items2"), resources.GetString("ComboBox音の種別.Items3"), resources.GetString("ComboBox音の種別.Items4")})
        Me.ComboBox音の種別.Name = "ComboBox音の種別"
        '
        'dpTimer
        '
        Me.dpTimer.Interval = 1000
        '
        'Label時
        '
        resources.ApplyResources(Me.Label時, "Label時")
        Me.Label時.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label時.ForeColor = System.Drawing.Color.Gray
        Me.Label時.Name = "Label時"
        '
        'Label分
        '
        resources.ApplyResources(Me.Label分, "Label分")
        Me.Label分.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label分.ForeColor = System.Drawing.Color.Gray
        Me.Label分.Name = "Label分"
        '
        'Label秒
        '
        resources.ApplyResources(Me.Label秒, "Label秒")
        Me.Label秒.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label秒.ForeColor = System.Drawing.Color.Gray
        Me.Label秒.Name = "Label秒"
        '
        'NotifyIcon1
        '
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'Button音stop
        '
        resources.ApplyResources(Me.Button音stop, "Button音stop")
        Me.Button音stop.BackColor = System.Drawing.Color.LightGray
        Me.Button音stop.Name = "Button音stop"
        Me.Button音stop.UseVisualStyleBackColor = False
        '
        'Button設定
        '
        Me.Button設定.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Button設定, "Button設定")
        Me.Button設定.Name = "Button設定"
        Me.Button設定.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip2
        '
        resources.ApplyResources(Me.ContextMenuStrip2, "ContextMenuStrip2")
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemタスクトレイ, Me.最小化ToolStripMenuItem1, Me.ToolStripMenuItem終了})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        '
        'ToolStripMenuItemタスクトレイ
        '
        Me.ToolStripMenuItemタスクトレイ.Name = "ToolStripMenuItemタスクトレイ"
        resources.ApplyResources(Me.ToolStripMenuItemタスクトレイ, "ToolStripMenuItemタスクトレイ")
        '
        '最小化ToolStripMenuItem1
        '
        Me.最小化ToolStripMenuItem1.Name = "最小化ToolStripMenuItem1"
        resources.ApplyResources(Me.最小化ToolStripMenuItem1, "最小化ToolStripMenuItem1")
        '
        'ToolStripMenuItem終了
        '
        Me.ToolStripMenuItem終了.Name = "ToolStripMenuItem終了"
        resources.ApplyResources(Me.ToolStripMenuItem終了, "ToolStripMenuItem終了")
        '
        'TimerS
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.Button設定)
        Me.Controls.Add(Me.Button音stop)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ListBox秒1)
        Me.Controls.Add(Me.ListBox秒10)
        Me.Controls.Add(Me.ListBox分1)
        Me.Controls.Add(Me.ListBox分10)
        Me.Controls.Add(Me.Label秒)
        Me.Controls.Add(Me.Label分)
        Me.Controls.Add(Me.Label時)
        Me.Controls.Add(Me.ComboBox音の種別)
        Me.Controls.Add(Me.TextBlock課題)
        Me.Controls.Add(Me.ListBox時)
        Me.Controls.Add(Me.ButtonSTART)
        Me.Controls.Add(Me.T残り)
        Me.Controls.Add(Me.T経過)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TimerS"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSTART As System.Windows.Forms.Button
    Friend WithEvents ListBox時 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox分10 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox分1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox秒1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox秒10 As System.Windows.Forms.ListBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents T経過 As System.Windows.Forms.TextBox
    Friend WithEvents T残り As System.Windows.Forms.TextBox
    Friend WithEvents TextBlock課題 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox音の種別 As System.Windows.Forms.ComboBox
    Friend WithEvents dpTimer As System.Windows.Forms.Timer
    Friend WithEvents Label時 As System.Windows.Forms.Label
    Friend WithEvents Label分 As System.Windows.Forms.Label
    Friend WithEvents Label秒 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents 背景色変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Button音stop As System.Windows.Forms.Button
    Friend WithEvents Button設定 As System.Windows.Forms.Button
    Friend WithEvents ショートカット作成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 音源フォルダToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 最小化ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem終了 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemタスクトレイ As System.Windows.Forms.ToolStripMenuItem

End Class
