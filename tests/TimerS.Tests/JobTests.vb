''' <summary>One test a use of the program, through the TimerS form as the program starts it.</summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the form the running test started, so Dispose can release it if the test left it open.
    ''' </summary>
    Private form As Global.TimerS.TimerS
    ''' <summary>
    ''' Matches the colour field FF8000 used in the settingLIst.txt lines below: red 255, green 128
    ''' (0x80), blue 0.
    ''' </summary>
    Private ReadOnly Orange As Color = Color.FromArgb(255, 128, 0)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A form already disposed, for example by the quit menu item, is skipped.
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Dispose()
    End Sub

    <Fact>
    Public Sub Start_fills_the_sound_list_and_brings_back_the_last_settings()
        用意(Nothing, "alarm.wav", "bell.mp3", "_skip.wav")
        ' Settings are set after 用意 because 用意 ends with My.Settings.Reset(), which would
        ' otherwise wipe them.
        Global.TimerS.My.Settings.音の種別 = "bell"
        Global.TimerS.My.Settings.時間記録表現 = "000130"
        Global.TimerS.My.Settings.背景色 = Color.Pink
        form = Start()
        ' Sound names appear without extensions, and the file starting with "_" is left out; the
        ' list is sorted because its order is not asserted.
        Assert.Equal({"alarm", "bell"}, form.ComboBox音の種別.Items.Cast(Of String)().OrderBy(Function(s) s))
        Assert.Equal("bell", form.ComboBox音の種別.Text)
        ' "000130" is HHMMSS: 0 hours, 1 minute, 30 seconds, shown as "1分30秒" and then the sound
        ' name.
        Assert.Equal("1分30秒 bell", form.TextBlock課題.Text)
        Assert.Equal(Color.Pink.ToArgb, form.BackColor.ToArgb)
    End Sub

    <Fact>
    Public Sub Picking_a_time_shows_it_with_the_sound()
        用意(Nothing, "alarm.wav")
        form = Start()
        選ぶ(form.ListBox時, 1)
        選ぶ(form.ListBox分10, 30)
        選ぶ(form.ListBox秒1, 5)
        ' 選ぶ picks the item whose text is " " & value, so the three picks give 1 hour, 30 minutes
        ' and 5 seconds.
        Assert.Equal("1時間 30分5秒 alarm", form.TextBlock課題.Text)
    End Sub

    <Fact>
    Public Sub Start_counts_down_in_the_collapsed_window_and_stop_restores_it()
        用意(Nothing, "alarm.wav")
        ' "/000206" is 2 minutes 6 seconds, so after START and one tick 1 second has passed and 2
        ' minutes 5 seconds remain.
        form = Start("/000206")
        Dim height As Integer = form.Height
        ' Tick calls the timer's OnTick through reflection, so each tick counts as one second
        ' without waiting.
        form.ButtonSTART.PerformClick()
        Tick(form)
        ' While counting, the window shrinks and the time lists are hidden; the second click stops
        ' the count and restores both.
        Assert.True(form.Height < height)
        Assert.False(form.ListBox時.Visible)
        Assert.Equal("2分5秒 残り", form.Text)
        Assert.Equal("1秒", form.T経過.Text)
        Assert.Equal("2分5秒", form.T残り.Text)
        form.ButtonSTART.PerformClick()
        Assert.Equal(height, form.Height)
        Assert.True(form.ListBox時.Visible)
        Assert.Equal("START", form.ButtonSTART.Text)
        Assert.Equal("alarm", form.Text)
    End Sub

    <Fact>
    Public Sub Time_up_brings_the_window_back_from_the_tray_and_plays_the_sound()
        用意(Nothing, "alarm.wav")
        ' Two seconds, so the second tick reaches zero.
        form = Start("/000002")
        ' The window manager applies the minimize later, hence the wait for Minimized before
        ' starting.
        form.ToolStripMenuItemタスクトレイ.PerformClick()
        待つ(Function() form.WindowState = FormWindowState.Minimized)
        form.ButtonSTART.PerformClick()
        Tick(form, 2)
        ' At zero the form leaves the tray: normal state, back in the taskbar, tray icon hidden,
        ' sound playing, button back to START.
        Assert.Equal(FormWindowState.Normal, form.WindowState)
        Assert.True(form.ShowInTaskbar)
        Assert.False(form.NotifyIcon1.Visible)
        Assert.Equal("alarm.wav", 再生中(form))
        Assert.Equal("START", form.ButtonSTART.Text)
    End Sub

    <Fact>
    Public Sub Start_with_no_time_plays_at_once_and_the_sound_button_stops_and_replays()
        用意(Nothing, "alarm.wav")
        form = Start()
        ' With no time chosen, START plays the sound at once without counting, so the button stays
        ' START.
        form.ButtonSTART.PerformClick()
        Assert.Equal("alarm.wav", 再生中(form))
        Assert.Equal("START", form.ButtonSTART.Text)
        ' Button音stop toggles: "■" stops the sound and shows "♪", and "♪" replays it and shows
        ' "■".
        form.Button音stop.PerformClick()
        Assert.Equal("", 再生中(form))
        Assert.Equal("♪", form.Button音stop.Text)
        form.Button音stop.PerformClick()
        Assert.Equal("alarm.wav", 再生中(form))
        Assert.Equal("■", form.Button音stop.Text)
    End Sub

    <Fact>
    Public Sub Choosing_a_sound_keeps_the_old_ones_time_and_brings_back_the_new_ones()
        用意("bell" & vbTab & "000200" & vbTab & "FF8000" & vbCrLf, "alarm.wav", "bell.mp3", "go.bat")
        ' Each settingLIst.txt line holds the name, the HHMMSS time and an RRGGBB colour,
        ' separated by tabs.
        Global.TimerS.My.Settings.音の種別 = "alarm"
        ' alarm starts with 30 seconds; choosing bell stores that time and loads bell's 000200 and
        ' FF8000, and choosing alarm again brings the 30 seconds back.
        form = Start("/000030")
        form.ComboBox音の種別.SelectedItem = "bell"
        Assert.Equal("2分 bell", form.TextBlock課題.Text)
        Assert.Equal(Orange.ToArgb, form.BackColor.ToArgb)
        ' Choosing an audio file plays it at once.
        Assert.Equal("bell.mp3", 再生中(form))
        form.ComboBox音の種別.SelectedItem = "alarm"
        Assert.Equal("30秒 alarm", form.TextBlock課題.Text)
        ' A linked file is not launched when chosen, only when the time is up.
        form.ComboBox音の種別.SelectedItem = "go"
        form.ButtonSTART.PerformClick()
        Tick(form, 30)
        ' After 30 ticks the time is up and go.bat is passed to xdg-open; 開いたもの returns the file
        ' names that the script logged.
        Assert.Equal({"go.bat"}, 開いたもの())
    End Sub

    <Fact>
    Public Sub Settings_menu_changes_the_colour_and_opens_the_sound_folder()
        用意(Nothing, "alarm.wav")
        form = Start()
        答える(Sub()
                 ' 答える runs this from a timer about 100 ms later, while the colour dialog opened
                 ' below is up.
                 form.ColorDialog1.Color = Orange
                 ' Clicking the dialog's OK button makes the dialog return OK, so the chosen
                 ' colour is applied.
                 Dim ok As Button = Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.OfType(Of Button)).First(Function(b) b.Text = "OK")
                 ok.PerformClick()
             End Sub)
        form.背景色変更ToolStripMenuItem.PerformClick()
        Assert.Equal(Orange.ToArgb, form.BackColor.ToArgb)
        Assert.Equal(Orange.ToArgb, form.TextBlock課題.BackColor.ToArgb)
        form.音源フォルダToolStripMenuItem1.PerformClick()
        ' The sound folder is opened through xdg-open, which logs its path; the last part of that
        ' path is "sound".
        Assert.Equal({"sound"}, 開いたもの())
    End Sub

    <Fact>
    Public Sub Make_a_shortcut_writes_the_desktop_file_with_time_sound_and_options()
        用意(Nothing, "alarm clock.wav")
        ' "/000300" is 3 minutes, so the default shortcut name is the time text followed by the
        ' sound name.
        form = Start("/000300")
        Dim name As String = ""
        答える(Sub()
                 Dim dialog As Global.TimerS.Form_ショートカット作成 = Application.OpenForms.OfType(Of Global.TimerS.Form_ショートカット作成).Single()
                 name = dialog.TextBox名前.Text
                 ' j and t are ticked and b is not, so the options argument is "/jt".
                 dialog.CheckBox_j.Checked = True
                 dialog.CheckBox_t.Checked = True
                 dialog.Button_ショート作成.PerformClick()
             End Sub)
        form.ショートカット作成ToolStripMenuItem.PerformClick()
        Assert.Equal("3分 alarm clock", name)
        ' The .lnk file is read as three text lines: target, arguments and working folder.
        Dim lines() As String = IO.File.ReadAllLines(IO.Path.Combine(Desktop, name & ".lnk"))
        ' The sound name is quoted because it contains a space.
        Assert.Equal({Application.ExecutablePath, "/000300 ""alarm clock"" /jt", IO.Path.GetDirectoryName(Application.ExecutablePath)}, lines)
    End Sub

    <Fact>
    Public Sub Command_line_sets_time_and_saved_sound_and_starts_counting()
        用意("bell" & vbTab & "000200" & vbTab & "FF8000" & vbCrLf, "alarm.wav", "bell.mp3")
        Global.TimerS.My.Settings.音の種別 = "alarm"
        ' "bell" brings back bell's saved colour, but the given 3 seconds override its saved
        ' 000200; "/j" starts counting at once, so the button reads STOP.
        form = Start("/000003", "bell", "/j")
        Assert.Equal("3秒 bell", form.TextBlock課題.Text)
        Assert.Equal("STOP", form.ButtonSTART.Text)
        Tick(form, 3)
        Assert.Equal("bell.mp3", 再生中(form))
    End Sub

    <Fact>
    Public Sub Window_menu_goes_to_the_tray_minimizes_and_quits()
        用意(Nothing, "alarm.wav")
        form = Start()
        form.ToolStripMenuItemタスクトレイ.PerformClick()
        待つ(Function() form.WindowState = FormWindowState.Minimized)
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
        Assert.True(form.NotifyIcon1.Visible)
        Assert.False(form.ShowInTaskbar)
        ' NotifyIcon has no public way to raise Click, so its protected OnClick is invoked through
        ' reflection.
        GetType(NotifyIcon).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.NotifyIcon1, {EventArgs.Empty})
        Assert.Equal(FormWindowState.Normal, form.WindowState)
        Assert.False(form.NotifyIcon1.Visible)
        Assert.True(form.ShowInTaskbar)
        form.最小化ToolStripMenuItem1.PerformClick()
        待つ(Function() form.WindowState = FormWindowState.Minimized)
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
        form.ToolStripMenuItem終了.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Quit_saves_sound_time_and_colour_for_the_next_start()
        用意("bell" & vbTab & "000010" & vbTab & "FF8000" & vbCrLf, "alarm.wav", "bell.mp3")
        ' The sound name may come before the time argument.
        form = Start("bell", "/013705")
        ' Quit clicks 終了 and then invokes the application's OnShutdown; afterwards the file holds
        ' bell with the new time 013705.
        Quit(form)
        Assert.Equal("bell" & vbTab & "013705" & vbTab & "FF8000" & vbCrLf, IO.File.ReadAllText(設定List))
        ' Reload drops the in-memory settings, so the next start sees only what was saved.
        Global.TimerS.My.Settings.Reload()
        form = Start()
        ' 013705 is 1 hour, 37 minutes and 5 seconds.
        Assert.Equal("1時間 37分5秒 bell", form.TextBlock課題.Text)
        Assert.Equal(Orange.ToArgb, form.BackColor.ToArgb)
    End Sub
End Class
