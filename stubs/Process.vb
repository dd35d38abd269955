' Stand-in for the Windows shell behind Process.Start, compiled into the program (it shadows
' System.Diagnostics.Process there). Mono 6.8 on this machine does not hand documents, folders, web
' pages and mail links to the desktop's opener as it should (it fails with "Cannot find the
' specified file"), so a single target goes to xdg-open, a path with the system's slashes. As with
' the Windows shell, a target that is neither an existing file or folder nor a web or mail link
' fails. A program is started as before; a file named as its argument is handed on with
' backslashes, as the program's command line expects.
Public Class Process
    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        If System.IO.File.Exists(fileName) OrElse System.IO.Directory.Exists(fileName) Then
            fileName = fileName.Replace("\", "/")
        ElseIf Not (fileName Like "*://*" OrElse fileName.StartsWith("mailto:")) Then
            Throw New System.ComponentModel.Win32Exception(2)
        End If
        Return System.Diagnostics.Process.Start("xdg-open", ControlChars.Quote & fileName & ControlChars.Quote)
    End Function

    Public Shared Function Start(ByVal fileName As String, ByVal arguments As String) As System.Diagnostics.Process
        If System.IO.File.Exists(arguments) Then arguments = System.IO.Path.GetFullPath(arguments).Replace("/", "\")
        Return System.Diagnostics.Process.Start(fileName, ControlChars.Quote & arguments & ControlChars.Quote)
    End Function
End Class
