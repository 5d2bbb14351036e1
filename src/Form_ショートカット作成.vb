Public Class Form_ショートカット作成
#Region "プロパティ"
    ''' <summary>HHMMSS, passed as /HHMMSS.</summary>
    Public Property 時間文字列 As String = ""
    ''' <summary>The shortcut's name at first, e.g. "3分 alarm".</summary>
    Public Property ファイル名 As String = ""
    ''' <summary>The sound's name, passed in quotes since names may hold spaces.</summary>
    Public Property 設定名 As String = ""
#End Region

    Private Sub Form_ショートカット作成_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox名前.Text = Me.ファイル名
    End Sub

    ''' <summary>
    ''' Makes name.lnk on the desktop that starts this program with /HHMMSS, the sound's name and
    ''' the ticked start options (j, t, b) as one "/" argument, which 起動パラメータ解析 reads.
    ''' </summary>
    Private Sub Button_ショート作成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ショート作成.Click
        Dim 起動命令 As String = ""
        If CheckBox_j.Checked Then 起動命令 &= "j"
        If CheckBox_t.Checked Then 起動命令 &= "t"
        If CheckBox_b.Checked Then 起動命令 &= "b"
        Dim 引数 As String = "/" & Me.時間文字列 & " """ & Me.設定名 & """"
        If 起動命令 <> "" Then 引数 &= " /" & 起動命令

        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim shell As Object = CreateObject("WScript.Shell")
        Dim shortcut As Object = shell.CreateShortcut(IO.Path.Combine(desktop, TextBox名前.Text & ".lnk"))
        shortcut.TargetPath = Application.ExecutablePath
        shortcut.Arguments = 引数
        shortcut.WorkingDirectory = IO.Path.GetDirectoryName(Application.ExecutablePath)
        shortcut.Save()
        Me.Close()
    End Sub
End Class
