Imports System.Collections.ObjectModel
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts TimerS in this process as My.MyApplication does: the command line is set on
''' My.Application, the form is My.Forms' default instance, and quitting closes it and raises
''' Shutdown. Settings go to a temporary XDG_DATA_HOME, the desktop to a temporary folder, and
''' xdg-open is a script that writes what it was asked to open to 開いたもの.
''' </summary>
Friend Module 起動
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Public ReadOnly 作業 As String = IO.Path.Combine(IO.Path.GetTempPath(), "TimerS.Tests." & Process.GetCurrentProcess().Id)
    Public ReadOnly ExeDir As String = IO.Path.GetDirectoryName(GetType(Global.TimerS.TimerS).Assembly.Location)
    Public ReadOnly SoundDir As String = IO.Path.Combine(ExeDir, "sound")
    Public ReadOnly 設定List As String = IO.Path.Combine(ExeDir, "settingLIst.txt")
    Public ReadOnly Desktop As String = IO.Path.Combine(作業, "Desktop")
    Private ReadOnly 開いたlog As String = IO.Path.Combine(作業, "xdg-open.log")

    Sub New()
        IO.Directory.CreateDirectory(Desktop)
        Dim bin As String = IO.Directory.CreateDirectory(IO.Path.Combine(作業, "bin")).FullName
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & 開いたlog & "'" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", IO.Path.Combine(作業, "data"))
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
    End Sub

    ''' <summary>The sound folder holds just these files; settingLIst.txt holds 設定 or is absent.</summary>
    Public Sub 用意(ByVal 設定 As String, ParamArray ByVal sounds() As String)
        For Each f As String In IO.Directory.GetFiles(SoundDir)
            If Not IO.Path.GetFileName(f).StartsWith("_") Then IO.File.Delete(f)
        Next
        For Each s As String In sounds
            IO.File.WriteAllText(IO.Path.Combine(SoundDir, s), "")
        Next
        IO.File.Delete(設定List)
        If 設定 IsNot Nothing Then IO.File.WriteAllText(設定List, 設定)
        IO.File.Delete(開いたlog)
        Global.TimerS.My.Settings.Reset()
    End Sub

    Public Function Start(ParamArray ByVal args() As String) As Global.TimerS.TimerS
        Dim app As Object = Global.TimerS.My.MyProject.Application
        app.GetType().GetProperty("InternalCommandLine", Flags).SetValue(app, New ReadOnlyCollection(Of String)(args))
        Dim form As Global.TimerS.TimerS = Global.TimerS.My.MyProject.Forms.TimerS
        form.Show()
        Dim managed As Date = Now.AddMilliseconds(300)
        待つ(Function() Now > managed)
        Return form
    End Function

    ''' <summary>Lets the window manager answer: pumps events until done, three seconds at most.</summary>
    Public Sub 待つ(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(3)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop Until done() OrElse Now > until
    End Sub

    Public Sub Quit(ByVal form As Global.TimerS.TimerS)
        form.ToolStripMenuItem終了.PerformClick()
        Dim app As Object = Global.TimerS.My.MyProject.Application
        app.GetType().GetMethod("OnShutdown", Flags).Invoke(app, Nothing)
    End Sub

    Public Sub 選ぶ(ByVal lb As ListBox, ByVal value As Integer)
        lb.Focus()
        lb.SelectedIndex = lb.Items.IndexOf(" " & value)
    End Sub

    Public Sub Tick(ByVal form As Global.TimerS.TimerS, Optional ByVal times As Integer = 1)
        For i As Integer = 1 To times
            GetType(Timer).GetMethod("OnTick", Flags).Invoke(form.dpTimer, {EventArgs.Empty})
        Next
    End Sub

    ''' <summary>Runs answer once the modal dialog that the next call opens is up.</summary>
    Public Sub 答える(ByVal answer As Action)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               answer()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>What the media player stand-in was last told: the URL while playing, else "".</summary>
    Public Function 再生中(ByVal form As Global.TimerS.TimerS) As String
        Dim player As WMPLib.WindowsMediaPlayer = GetType(Global.TimerS.TimerS).GetField("MediaPlayer", Flags).GetValue(form)
        If player.playState <> WMPLib.WMPPlayState.wmppsPlaying Then Return ""
        Return IO.Path.GetFileName(player.URL)
    End Function

    ''' <summary>The file names that xdg-open was asked to open, waiting briefly for the script.</summary>
    Public Function 開いたもの(Optional ByVal expected As Integer = 1) As String()
        Dim until As Date = Now.AddSeconds(5)
        Do While (Not IO.File.Exists(開いたlog) OrElse IO.File.ReadAllLines(開いたlog).Length < expected) AndAlso Now < until
            Threading.Thread.Sleep(50)
        Loop
        If Not IO.File.Exists(開いたlog) Then Return {}
        Return IO.File.ReadAllLines(開いたlog).Select(Function(p) IO.Path.GetFileName(p)).ToArray()
    End Function
End Module
