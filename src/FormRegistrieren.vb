''' <summary>
''' Unlock dialog: on load it takes its title and captions from the resource strings. The unlock
''' button passes the name, the key and the check box state to sevLock_RegisterKey and reports the
''' outcome in a message box titled like the form. It closes the form only on success, so a wrong
''' key can be entered again.
''' </summary>
Public Class FormRegistrieren

    Private Sub FormRegistrieren_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = My.Resources.strUNLOCKPROGRAM
        Label1.Text = My.Resources.strLICENSEOWNERNAME & ":"
        Label2.Text = My.Resources.strEXAMPLE & ": " & My.Resources.strEXAMPLENAME
        Label3.Text = My.Resources.strLICENSEOWNERKEY & ":"
        Label4.Text = My.Resources.strEXAMPLE & ": " & My.Resources.strEXAMPLEKEY
        CheckBox1.Text = My.Resources.strMAXLICENSEKEY
        Button1.Text = My.Resources.strUNLOCK
        Button2.Text = My.Resources.strCANCEL
    End Sub

    'Freischalten
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty name or key stops the click with a warning, so sevLock_RegisterKey is never
        ' called with either one empty.
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox(My.Resources.strENTERNAMEKEY & "!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If sevLock_RegisterKey(TextBox1.Text, TextBox2.Text, CheckBox1.Checked) Then
            MsgBox(My.Resources.strKEYVALID & "!", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Else
            MsgBox(My.Resources.strKEYINVALID & "!", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

End Class
