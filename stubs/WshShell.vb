' Stand-in for the Windows Script Host shell object (ProgId "WScript.Shell") and its shortcut
' object, which are Windows COM objects. CreateObject("WScript.Shell") makes this class instead.
' Save() writes no binary .lnk: a plain text file at the path with the target, the arguments and
' the working folder, one a line, so a run shows what the shortcut would start.
Imports System.Runtime.InteropServices

Namespace IWshRuntimeLibrary
    <ProgId("WScript.Shell")>
    Public Class WshShell
        Public Function CreateShortcut(ByVal path As String) As WshShortcut
            Return New WshShortcut(path)
        End Function
    End Class

    Public Class WshShortcut
        Public ReadOnly Property FullName As String
        Public Property TargetPath As String = ""
        Public Property Arguments As String = ""
        Public Property WorkingDirectory As String = ""

        Public Sub New(ByVal path As String)
            FullName = path
        End Sub

        Public Sub Save()
            IO.File.WriteAllLines(FullName, {TargetPath, Arguments, WorkingDirectory})
        End Sub
    End Class
End Namespace
