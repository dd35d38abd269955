Public Class FormFolderWatch

    Private Sub FormFolderWatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = My.Resources.strFOLDERWATCH
        GroupBox1.Text = My.Resources.strFOLDER & ":"
        Label1.Text = Nothing
        Button1.Text = My.Resources.strSELECTFOLDERTOWATCH & " ..."
        Button2.Text = My.Resources.strSTART
        Button2.Enabled = False
        Button3.Text = My.Resources.strEXITFOLDERWATCH

        ' The main window stays hidden while the folder is watched. Form1.LoadFolderWatch shows it
        ' again when this dialog closes.
        Form1.Visible = False

    End Sub

    Private Sub FormFolderWatch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FileSystemWatcher1.EnableRaisingEvents = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FolderBrowserDialog1.Description = My.Resources.strSELECTFOLDERTOWATCH
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Label1.Text = FolderBrowserDialog1.SelectedPath
            Button2.Enabled = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FileSystemWatcher1.EnableRaisingEvents = False Then
            ' Only files created in the folder itself count, not in its subfolders.
            FileSystemWatcher1.Path = Label1.Text
            FileSystemWatcher1.EnableRaisingEvents = True
            Button2.Text = My.Resources.strSTOP
            Button1.Enabled = False
        Else
            FileSystemWatcher1.EnableRaisingEvents = False
            Button2.Text = My.Resources.strSTART
            Button1.Enabled = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on this form's thread (SynchronizingObject), so the files are handled one after the
    ''' other. A plot file goes unchanged to the printer chosen in the Plot Manager tab and is then
    ''' deleted; any other file is left in the folder.
    ''' </summary>
    Private Sub FileSystemWatcher1_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        Dim strResult As String
        Try
            Call WaitForFile(e.FullPath)
            If Form1.CheckIfPlotFile(e.FullPath) = True Then
                RawPrinterHelper.SendFileToPrinter(Form1.ComboBox1.Text, e.FullPath)
                System.IO.File.Delete(e.FullPath)
                strResult = My.Resources.strFILEDELETED
            Else
                strResult = My.Resources.strUNKNOWNFILETYPE
            End If
        Catch ex As Exception
            strResult = My.Resources.strERROR & ": " & ex.Message
        End Try
        ListBox1.Items.Add(Now.ToString & "   " & e.Name & "   " & strResult)
        ListBox1.TopIndex = ListBox1.Items.Count - 1
    End Sub

    ''' <summary>
    ''' The file is reported as soon as it exists, often before the copy has finished. This waits
    ''' (at most 10 seconds) until it can be opened alone and its size stays the same for half a
    ''' second.
    ''' </summary>
    Private Sub WaitForFile(ByVal strFile As String)
        Dim lLength As Long = -1
        For i As Integer = 1 To 20
            Try
                Using fs As New System.IO.FileStream(strFile, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None)
                    If fs.Length = lLength And lLength > 0 Then Exit Sub
                    lLength = fs.Length
                End Using
            Catch ex As System.IO.FileNotFoundException
                Throw
            Catch ex As System.IO.IOException
            End Try
            System.Threading.Thread.Sleep(500)
        Next
    End Sub

End Class
