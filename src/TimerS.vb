' A countdown timer form. The user picks hours, tens of minutes, single minutes, tens of seconds
' and single seconds from five list boxes, and disp課題 turns the picks into 総秒数. Each dpTimer tick
' takes one second off 残り秒数; at zero the window is restored and the sound chosen in the combo box
' is played, or launched if it is a shortcut, script or program. Each sound name keeps its own
' duration and background colour in 設定data, which is read from and written to a tab-separated file
' beside the program. is準備中 stops list-box handlers, playback and recalculation while the code
' itself is changing selections.
Imports WMPLib

Public Class TimerS
#Region "プロパティ"
    Private 時間 As Integer
    Private 分 As Integer
    Private 秒 As Integer
    ''' <summary>
    ''' Letters from every "/" argument that does not start with a digit, lowercased and joined;
    ''' only "t", "b" and "j" are checked, with Contains.
    ''' </summary>
    Private 起動命令 As String = ""
    Private カウント中 As Boolean = False
    ''' <summary>
    ''' Recomputed by disp課題 on every selector change, so START always uses the duration currently
    ''' shown.
    ''' </summary>
    Private 総秒数 As Integer
    Private 課題 As String
    Private 残り秒数 As Integer
    Private 音の種別 As String
    ''' <summary>
    ''' Six-digit HHMMSS string, e.g. "012030" is 1 hour, 20 minutes, 30 seconds; empty is treated
    ''' as "000000".
    ''' </summary>
    Private 時間記録表現 As String
    Private 背景色 As Color
    ''' <summary>
    ''' While True, the list-box handlers, 鳴らす and the combo handler return at once, so setting
    ''' selections in code does not cascade or play sound.
    ''' </summary>
    Private is準備中 As Boolean = True
    ''' <summary>
    ''' Full form height, restored by ストップ; being non-zero also marks that Load has already run.
    ''' </summary>
    Private HeightSave As Integer
    ''' <summary>
    ''' Height while counting: down to the top of the hour list plus the caption height, which hides
    ''' the selectors.
    ''' </summary>
    Private 短縮Height As Integer

    ''' <summary>
    ''' Kept parallel to the combo items: combo index i is the file at 音paths(i).
    ''' </summary>
    Private 音paths As New List(Of String)
    Private 音path As String

    Private MediaPlayer As New WindowsMediaPlayer
    ''' <summary>
    ''' Key is a sound name, value is "HHMMSS&lt;tab&gt;RRGGBB".
    ''' </summary>
    Private 設定data As New Dictionary(Of String, String)
#End Region

#Region "フォーム動作"
    Private Sub MediaPlayer_PlayStateChange(ByVal sender As System.Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent)
        Select Case MediaPlayer.playState
            Case WMPLib.WMPPlayState.wmppsPlaying
            Case WMPLib.WMPPlayState.wmppsStopped, WMPLib.WMPPlayState.wmppsPaused
        End Select
    End Sub

    ''' <summary>
    ''' ListFiles must run before 設定load, which keeps only names present in the combo. Saved
    ''' settings are read before 起動パラメータ解析 so command-line options override them. is準備中 is set True
    ''' again at the end so nothing plays or recalculates until Shown.
    ''' </summary>
    Private Sub KTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs once: Mono raises it again each time ShowInTaskbar re-creates the window.
        If Me.HeightSave <> 0 Then Exit Sub
        Dim caption As Integer = Windows.Forms.SystemInformation.CaptionHeight
        Me.HeightSave = Me.Height
        ' The form shrinks to this height in スタート and returns to HeightSave in ストップ.
        Me.短縮Height = ListBox時.Top + caption
        Me.MediaPlayer.settings.autoStart = False
        ProgressBar1.Visible = False
        is準備中 = True
        ListFiles()
        設定load()
        ListBox初期化()
        Me.時間記録表現 = My.Settings.時間記録表現
        Me.音の種別 = My.Settings.音の種別
        ' A saved name whose file has gone from the sound folder falls back to the first item;
        ' with an empty folder it stays as saved.
        If (Not ComboBox音の種別.Items.Contains(Me.音の種別)) Then
            If 0 < ComboBox音の種別.Items.Count Then
                Me.音の種別 = ComboBox音の種別.Items(0)
            End If
        End If
        Me.背景色 = My.Settings.背景色
        起動パラメータ解析()
        ComboBox音の種別.Text = Me.音の種別
        時間記録表現からlistbox設定(Me.時間記録表現)
        背景色設定()
        is準備中 = True
        ButtonSTART.Focus()
    End Sub
    Private Sub 起動パラメータ解析()
        起動命令 = ""
        Dim 時間記録表現 As String = ""
        For Each arg As String In My.Application.CommandLineArgs
            ' Example: "/013000" sets the duration to "013000"; "/tj" yields "tj", i.e. tray at
            ' start and auto-start on Shown.
            If Mid(arg, 1, 1) = "/" Then
                If IsNumeric(Mid(arg, 2, 1)) Then
                    '指定時間
                    時間記録表現 = Mid(arg, 2)
                Else
                    起動命令 &= Mid(arg, 2).ToLower
                End If
            Else
                ' An argument without "/" that names a saved setting selects that sound and loads
                ' its duration and colour through 設定呼出.
                If 設定data.ContainsKey(arg) Then
                    '設定名の指定
                    音の種別 = arg
                    設定呼出()
                End If
            End If
        Next
        ' Applied after the loop, so a "/" duration beats a named setting's duration whatever the
        ' argument order.
        If 時間記録表現 <> "" Then Me.時間記録表現 = 時間記録表現
        ' "t" is tested first, so when both letters are given the tray wins over the plain
        ' minimize.
        If 起動命令.Contains("t") Then
            'タスクトレイへ最小化 (ShowInTaskbar first: Mono re-creates the window for it, dropping Minimized)
            ShowInTaskbar = False
            WindowState = FormWindowState.Minimized
            NotifyIcon1.Visible = True
        ElseIf 起動命令.Contains("b") Then
            WindowState = FormWindowState.Minimized
            ShowInTaskbar = True
        End If
    End Sub
    Private Sub TimerM_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        is準備中 = False
        ' Auto-start waits for Shown because 鳴らす and the list handlers are blocked until is準備中 is
        ' cleared just above.
        If 起動命令.Contains("j") Then
            スタート()
        End If
    End Sub
    Private Sub KTimer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' 設定記録 runs before 設定save so the current sound's duration and colour are in the file too.
        My.Settings.音の種別 = Me.音の種別
        My.Settings.時間記録表現 = ListBox設定から時間記録表現()
        My.Settings.背景色 = Me.背景色
        設定記録()
        設定save()
    End Sub
#End Region

#Region "ファイルリスト"
    Private Sub ListFiles()
        Dim path As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "sound")
        Dim filePaths() As String = IO.Directory.GetFiles(path) 'ファイルのみ取得
        Dim filePath As String
        Dim fileName_NonE As String
        音paths.Clear()
        With ComboBox音の種別
            .Items.Clear()
            For Each filePath In filePaths
                fileName_NonE = IO.Path.GetFileNameWithoutExtension(filePath)
                ' Files whose name starts with "_" stay in the folder but are neither listed nor
                ' playable.
                If Mid(fileName_NonE, 1, 1) <> "_" Then
                    .Items.Add(fileName_NonE)  '先頭が「_」をスキップ
                    音paths.Add(filePath)
                End If
            Next
        End With
    End Sub
#End Region

#Region "タイマー"
    Private Sub dpTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpTimer.Tick
        残り秒数 -= 1
        ' The decrement comes first, so the last update shows 0 remaining and the progress bar
        ' reaches its maximum.
        If 0 <= 残り秒数 Then
            disp経過状況()
        End If
        If 残り秒数 <= 0 Then
            ' A minimized or tray-hidden window is brought back before the sound starts, so the
            ' end is visible.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
                Me.ShowInTaskbar = True
                Me.NotifyIcon1.Visible = False
            End If
            鳴らす()
            ストップ()
        End If
    End Sub
    ''' <summary>
    ''' 実行もする False is used when switching sound in the combo: audio files are previewed but
    ''' shortcuts and programs are not launched.
    ''' </summary>
    Private Sub 鳴らす(Optional ByVal 実行もする As Boolean = True)
        If is準備中 Then Exit Sub

        Try
            ' With no selection the index is -1, the lookup throws, and the Catch turns it into a
            ' beep.
            Dim index As Integer = ComboBox音の種別.SelectedIndex
            Dim path As String = 音paths(index)

            Select Case IO.Path.GetExtension(path).ToLower
                Case ".url", ".lnk", ".bat", ".cmd", ".exe"
                    If 実行もする Then
                        Call ProcessStart(path)
                    End If
                Case Else
                    MediaPlayer.URL = path
                    MediaPlayer.controls.play()
                    Button音stop.Text = "■"
            End Select
            Button音stop.Visible = True
        Catch ex As Exception
            Beep()
            '失敗
        End Try
    End Sub

    Private Sub ButtonSTART_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSTART.Click
        ' A zero duration makes START a sound test rather than a countdown.
        If 総秒数 = 0 Then
            鳴らす()
        Else
            If Not カウント中 Then
                スタート()
            Else
                ストップ()
            End If
        End If
    End Sub

    Private Sub スタート()
        カウント中 = True

        残り秒数 = 総秒数

        ' Counting mode shows only the task text and progress, with the selectors hidden by
        ' LabelVisible.
        Me.Height = Me.短縮Height

        ButtonSTART.Text = "STOP"
        ProgressBar1.Maximum = 総秒数
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        dpTimer.Start()

        TextBlock課題.ForeColor = Color.Gray
        Me.LabelVisible(False)
        音stop()
    End Sub

    Private Sub ストップ()
        カウント中 = False
        Me.Height = Me.HeightSave
        dpTimer.Stop()

        ButtonSTART.Text = "START"
        ProgressBar1.Visible = False
        TextBlock課題.ForeColor = Control.DefaultForeColor

        T経過.Text = ""
        T残り.Text = ""
        Me.LabelVisible(True)
        ' カウント中 is already False, so Disp restores the task text via disp課題.
        Disp()

        Me.Text = Me.音の種別
    End Sub
    Private Sub LabelVisible(ByVal vis As Boolean)
        Label時.Visible = vis
        Label分.Visible = vis
        Label秒.Visible = vis

        ListBox時.Visible = vis
        ListBox分10.Visible = vis
        ListBox分1.Visible = vis
        ListBox秒10.Visible = vis
        ListBox秒1.Visible = vis
    End Sub
    Private Function get秒数() As Integer
        Return 秒 + (分 * 60) + (時間 * 60 * 60)
    End Function
#End Region

#Region "LIstBox"

    Private Sub ListBox時_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox時.SelectedIndexChanged
        If is準備中 Then
            Exit Sub
        End If
        時間 = lval(Me.ListBox時)
        ' Focused separates a user click from a change made in code: only the user's choice resets
        ' the tens of minutes and seconds to 0.
        If ListBox時.Focused Then
            ListBox分10.SelectedIndex = 0
            ListBox秒10.SelectedIndex = 0
        End If
        disp課題()
    End Sub

    Private Sub ListBox分10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox分10.SelectedIndexChanged
        Dim index As Integer

        If is準備中 Then
            Exit Sub
        End If
        If ListBox分10.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' Picking tens rebuilds the single-minute list to the nine values after it, e.g. " 20"
        ' gives 21 to 29.
        index = Val(ListBox分10.SelectedItem) + 1
        ListBoxSet(ListBox分1, index, 1, 9)
        ' The tens list ends at 60; picking it sets hours to 0, so 60 minutes is the largest
        ' minute choice.
        If Val(ListBox分10.SelectedItem) = 60 Then
            ListBox時.SelectedIndex = 0
        End If
        If ListBox分10.Focused Then
            ' Clearing the single-minute list makes the minutes exactly the tens value.
            ListBox分1.SelectedIndex = -1
            ListBox秒10.SelectedIndex = 0
        End If
        分設定()
    End Sub

    Private Sub ListBox分1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox分1.SelectedIndexChanged
        If ListBox分1.Focused Then
            ListBox分10.SelectedIndex = -1
            ListBox秒10.SelectedIndex = 0
        End If
        分設定()
    End Sub

    Private Sub 分設定()
        If is準備中 Then
            Exit Sub
        End If
        分 = get分()
        disp課題()
    End Sub
    Private Function get分() As Integer
        ' Only one of the two lists is meant to have a selection: single-minute items hold the
        ' full value, e.g. nothing in tens plus " 23" gives 23.
        Return lval(ListBox分10) + lval(ListBox分1)
    End Function

    Private Sub ListBox秒10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox秒10.SelectedIndexChanged
        Dim index As Integer
        If is準備中 Then
            Exit Sub
        End If
        ' 60 seconds forces minutes and hours to 0, so the duration is then exactly one minute.
        If Val(ListBox秒10.SelectedItem) = 60 Then
            ListBox分10.SelectedIndex = 0
            ListBox時.SelectedIndex = 0
        End If
        If ListBox秒10.SelectedIndex = -1 Then
            Exit Sub
        End If
        index = Val(ListBox秒10.SelectedItem) + 1
        ListBoxSet(ListBox秒1, index, 1, 9)
        ' Seconds become the tens value alone until a single-second item is picked.
        ListBox秒1.SelectedIndex = -1
        秒設定()
    End Sub

    Private Sub ListBox秒1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox秒1.SelectedIndexChanged
        ' A single-second pick clears the tens list, so get秒 returns the single item's full value.
        ListBox秒10.SelectedIndex = -1
        秒設定()
    End Sub

    Private Sub 秒設定()
        If is準備中 Then
            Exit Sub
        End If
        秒 = get秒()
        disp課題()
    End Sub
    Private Function get秒() As Integer
        Return lval(ListBox秒10) + lval(ListBox秒1)
    End Function
    ''' <summary>
    ''' Example: 3725 gives time 1, remainder 125, min 2, sec 5 and returns "1:2:5" without zero
    ''' padding; 125 gives 2 minutes and 5 seconds using the resource units.
    ''' </summary>
    Private Function FMT時間(ByVal 秒数 As Integer) As String
        Dim time As Integer = 秒数 \ (60 * 60)
        Dim min As Integer
        Dim sec As Integer
        Dim nokori As Integer = 秒数 Mod (60 * 60)

        min = nokori \ 60
        sec = nokori Mod 60
        Dim ans As String = ""
        If 0 < time Then
            ans = time & ":" & min & ":" & sec
        Else
            ans = sec & My.Resources.秒
            If min > 0 Or time > 0 Then
                ans = min & My.Resources.分 & ans
            End If
            If 0 < time Then
                ans = time & My.Resources.時間 & ans
            End If
        End If
        Return ans
    End Function

    Private Sub Disp()
        If カウント中 Then
            disp経過状況()
        Else
            disp課題()
        End If
    End Sub
    Private Sub disp経過状況()
        '設定済み課題/経過時間/残り時間
        '  課題
        '　残り時間/全体時間{====____}
        '  経過状況
        Me.Text = FMT時間(残り秒数) & " " & My.Resources.残り
        ' Elapsed seconds, from 0 to 総秒数, which fits the progress bar range set in スタート.
        Dim 経過 As Integer = 総秒数 - 残り秒数
        ProgressBar1.Value = 経過
        T経過.Text = FMT時間(経過)
        T残り.Text = FMT時間(残り秒数)
    End Sub

    ''' <summary>
    ''' Example: 1 hour, 0 minutes, 30 seconds gives the hour text, a space, then "0" plus the
    ''' minute unit and "30" plus the second unit.
    ''' </summary>
    Private Sub disp課題()
        Dim ans As String = ""
        If 0 < 時間 Or 0 < 分 Then
            ans = 分 & My.Resources.分
        End If
        If 0 < 秒 Then
            ans = ans & 秒 & My.Resources.秒
        End If
        If 時間 > 0 Then
            ans = 時間 & My.Resources.時間 & " " & ans
        End If

        総秒数 = 秒 + (分 * 60) + (時間 * 60 * 60)
        課題 = ans
        TextBlock課題.Text = 課題 & " " & 音の種別
        NotifyIcon1.Text = TextBlock課題.Text
    End Sub

    ''' <summary>
    ''' Val skips the leading space ListBoxSet adds, so " 20" is 20; no list or no selection counts
    ''' as 0.
    ''' </summary>
    Private Function lval(ByVal lb As ListBox) As Integer
        If IsNothing(lb) Then Return 0
        If IsNothing(lb.SelectedItem) Then Return 0
        Return Val(lb.SelectedItem)
    End Function

    Private Function Cval(ByVal lb As ComboBox) As Integer
        If IsNothing(lb) Then Return 0
        Return Val(lb.Text)
    End Function

    Private Sub ComboBox音の種別_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox音の種別.SelectedIndexChanged
        If is準備中 Then Exit Sub
        設定記録()
        Me.音の種別 = ComboBox音の種別.SelectedItem
        設定呼出()
        時間記録表現からlistbox設定(Me.時間記録表現)
        背景色設定()
        Me.Text = Me.音の種別
        鳴らす(False)
    End Sub

    Private Sub ListBox初期化()
        ' Yields hours 0 to 24, tens 0 to 60 in steps of 10, and ones 1 to 9 until a tens pick
        ' rebuilds them.
        ListBoxSet(ListBox時, 0, 1, 25)
        ListBoxSet(ListBox分10, 0, 10, 70)
        ListBoxSet(ListBox分1, 1, 1, 9)
        ListBoxSet(ListBox秒10, 0, 10, 70)
        ListBoxSet(ListBox秒1, 1, 1, 9)
    End Sub
    Private Sub ListBoxSet(ByVal lb As ListBox, ByVal 開始値 As Integer, ByVal add As Integer, ByVal count As Integer)
        Dim index As Integer
        With lb
            lb.Items.Clear()
            ' count is the span of values, not the item count: start 0, step 10, count 70 runs 0
            ' to 69 and adds 0, 10 … 60, seven items.
            For index = 開始値 To 開始値 + count - 1 Step add
                .Items.Add(" " & index.ToString)
            Next
        End With
    End Sub
#End Region

#Region "UI操作"
    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Me.NotifyIcon1.Visible = False
        Me.Activate()
    End Sub


    Private Sub Button音stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button音stop.Click
        Select Case Button音stop.Text
            Case "■"
                音stop()
                Button音stop.Text = "♪"
            Case "♪"
                鳴らす()
        End Select
    End Sub
    Private Sub 音stop()
        Me.MediaPlayer.controls.stop()
    End Sub

#End Region


    Private Sub 時間記録表現からlistbox設定(ByVal 時間記録表現 As String)
        ' The selections below would fire the list handlers; this flag makes them return so the
        ' parsed values are not overwritten.
        is準備中 = True

        If 時間記録表現 = "" Then 時間記録表現 = "000000"
        秒 = Val(Mid(時間記録表現, 5, 2))
        分 = Val(Mid(時間記録表現, 3, 2))
        時間 = Val(Mid(時間記録表現, 1, 2))
        ' Hour items start at 0 with step 1, so the index equals the hour.
        ListBox時.SelectedIndex = 時間

        分listbox設定(分)
        秒listbox設定(秒)
        disp課題()
        is準備中 = False
    End Sub
    Private Sub 分listbox設定(ByVal 分 As Integer)
        Dim 分10 As Integer
        Dim 分1 As Integer

        分10 = 分 \ 10
        分1 = 分 Mod 10
        ' Example 23: tens 2, ones 3; the list becomes 21 to 29, index 2 selects " 23" and tens is
        ' cleared. For 20 the index is -1 and tens index 2 selects " 20".
        ListBoxSet(ListBox分1, 分10 * 10 + 1, 1, 9)
        ListBox分1.SelectedIndex = 分1 - 1

        If 分1 = 0 Then
            ListBox分10.SelectedIndex = 分10
        Else
            ListBox分10.SelectedIndex = -1
        End If
    End Sub

    Private Sub 秒listbox設定(ByVal 秒 As Integer)
        Dim 秒10 As Integer
        Dim 秒1 As Integer
        秒10 = 秒 \ 10
        秒1 = 秒 Mod 10
        ListBoxSet(ListBox秒1, 秒10 * 10 + 1, 1, 9)
        ListBox秒1.SelectedIndex = 秒1 - 1

        If 秒1 = 0 Then
            ListBox秒10.SelectedIndex = 秒10
        Else
            ListBox秒10.SelectedIndex = -1
        End If

    End Sub
    Private Function ListBox設定から時間記録表現() As String
        ' SelectedIndex stands for the hour value because the hour list starts at 0; the result is
        ' e.g. "012030".
        Dim hstr As String = ListBox時.SelectedIndex.ToString("00")
        Dim mstr As String = get分().ToString("00")
        Dim secstr As String = get秒().ToString("00")
        Return hstr & mstr & secstr
    End Function

#Region "設定data"
    Private Sub 設定記録()
        ' Colour stored as six hex digits, red, green, blue; 設定呼出 reads it back with FromHtml.
        Dim 背色 As String = String.Format("{0:X2}{1:X2}{2:X2}", 背景色.R, 背景色.G, 背景色.B)
        Dim 時分秒 As String = ListBox設定から時間記録表現()
        Dim text As String = 時分秒 & vbTab & 背色
        設定data(音の種別) = text
    End Sub
    Private Sub 設定呼出()
        ' A missing or empty record leaves the current duration and colour unchanged.
        If Not 設定data.ContainsKey(音の種別) Then Exit Sub
        Dim text As String = 設定data(音の種別)
        If text = "" Then Exit Sub

        Dim ss() As String = Split(text, vbTab)
        時間記録表現 = ss(0)
        Dim 背色 As String = ss(1)
        背景色 = ColorTranslator.FromHtml("0x" & 背色)
    End Sub

    Private Sub 設定load()
        Dim text As String = TextRead(get設定path)
        Dim lines() As String
        '音の種別,時分秒,背色
        設定data.Clear()
        lines = Split(text, vbCrLf)
        For Each line As String In lines
            If line <> "" Then
                Dim ss() As String = Split(line, vbTab)
                ' Lines with fewer than three fields, or naming a sound no longer in the combo,
                ' are dropped and so disappear from the file on the next save.
                If ss.Length >= 3 Then
                    Dim 音の種別 As String = ss(0)
                    Dim 時分秒 As String = ss(1)
                    Dim 背色 As String = ss(2)
                    If ComboBox音の種別.Items.Contains(音の種別) Then
                        設定data.Add(音の種別, 時分秒 & vbTab & 背色)
                    End If
                End If
            End If
        Next
    End Sub
    Private Sub 設定save()
        Dim text As New Text.StringBuilder

        For Each vv As KeyValuePair(Of String, String) In 設定data
            text.Append(vv.Key & vbTab & vv.Value & vbCrLf)
        Next
        TextWrite(get設定path, text.ToString)
    End Sub
    Private Function get設定path() As String
        Return IO.Path.Combine(My.Application.Info.DirectoryPath, "settingLIst.txt")
    End Function
#End Region

    Private Sub Button設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button設定.Click
        With ContextMenuStrip1
            .Show(Cursor.Position)
        End With
    End Sub

    Private Sub 背景色変更ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景色変更ToolStripMenuItem.Click
        With ColorDialog1
            .AnyColor = True
            .FullOpen = True
            .Color = Me.背景色
            If .ShowDialog() = DialogResult.OK Then
                背景色 = .Color
                背景色設定()
            End If
        End With
    End Sub
    Private Sub ショートカット作成ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ショートカット作成ToolStripMenuItem.Click
        Dim frm As New Form_ショートカット作成
        ' The dialog gets the current HHMMSS, the task text as file name, and the selected setting
        ' name.
        Formをマウス位置に配置(frm, frm.Button_ショート作成)
        With frm
            .時間文字列 = ListBox設定から時間記録表現()
            .ファイル名 = Me.TextBlock課題.Text
            .設定名 = Me.ComboBox音の種別.Text
            .ShowDialog()
        End With
    End Sub

    Private Sub 音源フォルダToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 音源フォルダToolStripMenuItem1.Click
        Dim path As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "sound")
        ProcessStart(path)
    End Sub

    Private Sub 最小化ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最小化ToolStripMenuItem1.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ToolStripMenuItem終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem終了.Click
        Close()
    End Sub
    Private Sub ToolStripMenuItemタスクトレイ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemタスクトレイ.Click
        ' ShowInTaskbar is set before minimizing, in the same order as the "t" start option.
        Me.ShowInTaskbar = False
        WindowState = FormWindowState.Minimized
        Me.NotifyIcon1.Visible = True
    End Sub

#Region "背景色"
    ''' <summary>
    ''' Only the form, task text, labels and time readouts get the colour; the list boxes keep their
    ''' own.
    ''' </summary>
    Private Sub 背景色設定()
        Me.TextBlock課題.BackColor = Me.背景色
        Me.BackColor = Me.背景色
        Me.Label時.BackColor = Me.背景色
        Me.Label分.BackColor = Me.背景色
        Me.Label秒.BackColor = Me.背景色
        Me.T残り.BackColor = Me.背景色
        Me.T経過.BackColor = Me.背景色
    End Sub
    Private Sub TextBlock課題_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBlock課題.TextChanged

    End Sub
#End Region

End Class
