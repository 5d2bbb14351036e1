Module 共通処理
    ''' <summary>
    ''' Opens a file or folder with the system's shell. On Unix that is xdg-open, since Mono's
    ''' shell-execute fails for folders and .url files.
    ''' </summary>
    Public Sub ProcessStart(ByVal path As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & path & """")
        Else
            Process.Start(path)
        End If
    End Sub

    ''' <summary>
    ''' The file's text, or "" where the file does not exist yet.
    ''' </summary>
    Public Function TextRead(ByVal path As String) As String
        If Not IO.File.Exists(path) Then Return ""
        Return IO.File.ReadAllText(path)
    End Function

    Public Sub TextWrite(ByVal path As String, ByVal text As String)
        IO.File.WriteAllText(path, text)
    End Sub

    ''' <summary>
    ''' Places a form that is not shown yet so that the control, a child of the form, lies under
    ''' the mouse cursor.
    ''' </summary>
    Public Sub Formをマウス位置に配置(ByVal form As Form, ByVal control As Control)
        Dim border As Integer = (form.Width - form.ClientSize.Width) \ 2
        Dim caption As Integer = form.Height - form.ClientSize.Height - border
        Dim x As Integer = Cursor.Position.X - border - control.Left - control.Width \ 2
        Dim y As Integer = Cursor.Position.Y - caption - control.Top - control.Height \ 2
        form.StartPosition = FormStartPosition.Manual
        form.Location = New Point(x, y)
    End Sub
End Module
