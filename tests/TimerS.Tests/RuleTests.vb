''' <summary>The rules under the program's uses: the time lists, the time display, settingLIst.txt and the start options.</summary>
Public Class RuleTests
    Implements IDisposable

    ''' <summary>
    ''' Disposed after each test unless already disposed.
    ''' </summary>
    Private form As Global.TimerS.TimerS

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Dispose()
    End Sub

    <Fact>
    Public Sub Minute_and_second_lists_follow_their_rules()
        用意(Nothing, "alarm.wav")
        form = Start()
        選ぶ(form.ListBox分10, 40)
        選ぶ(form.ListBox分1, 45)
        選ぶ(form.ListBox秒10, 20)
        ' The pick of 45 in ListBox分1 replaces the earlier 40 from ListBox分10, giving 45 minutes.
        Assert.Equal("45分20秒 alarm", form.TextBlock課題.Text)
        ' An hour clears the minutes and seconds.
        選ぶ(form.ListBox時, 2)
        Assert.Equal("2時間 0分 alarm", form.TextBlock課題.Text)
        ' 60 minutes and 60 seconds clear what lies above them, minutes already set included.
        選ぶ(form.ListBox分10, 60)
        Assert.Equal("60分 alarm", form.TextBlock課題.Text)
        選ぶ(form.ListBox時, 1)
        選ぶ(form.ListBox分10, 20)
        選ぶ(form.ListBox秒10, 60)
        Assert.Equal("60秒 alarm", form.TextBlock課題.Text)
        ' Choosing 60 seconds also sets the hour list back to index 0.
        Assert.Equal(0, form.ListBox時.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Remaining_time_of_an_hour_or_more_shows_as_h_m_s()
        用意(Nothing, "alarm.wav")
        ' "/010204" is 1:02:04, so one tick leaves 1:2:3, shown without zero padding, and the
        ' progress bar stands at 1.
        form = Start("/010204")
        form.ButtonSTART.PerformClick()
        Tick(form)
        Assert.Equal("1:2:3 残り", form.Text)
        Assert.Equal(1, form.ProgressBar1.Value)
    End Sub

    <Fact>
    Public Sub SettingList_drops_unknown_sounds_and_short_lines()
        用意("gone" & vbTab & "000100" & vbTab & "FF0000" & vbCrLf & "bell" & vbTab & "000200" & vbCrLf, "alarm.wav", "bell.mp3")
        ' "gone" has no sound file and bell's line has only two fields, so both lines are dropped;
        ' only alarm is saved, with time 000000 and colour C0FFC0.
        Global.TimerS.My.Settings.音の種別 = "alarm"
        form = Start()
        Quit(form)
        Assert.Equal("alarm" & vbTab & "000000" & vbTab & "C0FFC0" & vbCrLf, IO.File.ReadAllText(設定List))
    End Sub

    <Fact>
    Public Sub Start_options_tray_wins_over_taskbar_and_an_unsaved_name_is_ignored()
        用意(Nothing, "alarm.wav", "bell.mp3")
        Global.TimerS.My.Settings.音の種別 = "alarm"
        ' "/bt" asks for both taskbar and tray, and the tray wins; "bell" has no line in
        ' settingLIst.txt, so the sound stays alarm.
        form = Start("/bt", "bell")
        Assert.True(form.NotifyIcon1.Visible)
        Assert.False(form.ShowInTaskbar)
        Assert.Equal("alarm", form.ComboBox音の種別.Text)
        form.Dispose()
        form = Start("/b")
        Assert.False(form.NotifyIcon1.Visible)
        Assert.True(form.ShowInTaskbar)
    End Sub
End Class
