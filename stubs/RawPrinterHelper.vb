' Stand-in for the Windows spooler raw-data API: hands the file's bytes unchanged to the named CUPS
' queue with "lp -d <printer> -o raw" and reports a failure as an exception.
Public Class RawPrinterHelper

    Public Shared Function SendFileToPrinter(ByVal szPrinterName As String, ByVal szFileName As String) As Boolean
        Dim psi As New ProcessStartInfo("lp", "-d " & ControlChars.Quote & szPrinterName & ControlChars.Quote & " -o raw")
        psi.UseShellExecute = False
        psi.RedirectStandardInput = True
        psi.RedirectStandardError = True
        psi.RedirectStandardOutput = True
        ' Die Datei geht über die Standardeingabe an lp, so gilt derselbe Pfad wie im Programm.
        Using Datei As IO.FileStream = IO.File.OpenRead(szFileName)
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)
                Try
                    Datei.CopyTo(p.StandardInput.BaseStream)
                    p.StandardInput.Close()
                Catch ex As IO.IOException
                    ' lp hat vorzeitig beendet, seine Meldung folgt unten.
                End Try
                Dim Fehler As String = p.StandardError.ReadToEnd
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New Exception("lp: " & Fehler.Trim)
            End Using
        End Using
        Return True
    End Function

End Class
