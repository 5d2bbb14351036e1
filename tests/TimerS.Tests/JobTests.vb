Public Class JobTests
    Implements IDisposable

    Private form As Global.TimerS.TimerS

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Dispose()
    End Sub

    <Fact>
    Public Sub Start_fills_the_sound_list_and_brings_back_the_last_settings()
        用意(Nothing, "alarm.wav", "bell.mp3", "_skip.wav")
        Global.TimerS.My.Settings.音の種別 = "bell"
        Global.TimerS.My.Settings.時間記録表現 = "000130"
        Global.TimerS.My.Settings.背景色 = Color.Pink
        form = Start()
        Assert.Equal({"alarm", "bell"}, form.ComboBox音の種別.Items.Cast(Of String)().OrderBy(Function(s) s))
        Assert.Equal("bell", form.ComboBox音の種別.Text)
        Assert.Equal("1分30秒 bell", form.TextBlock課題.Text)
        Assert.Equal(Color.Pink.ToArgb, form.BackColor.ToArgb)
    End Sub
End Class
