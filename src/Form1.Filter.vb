' Stores the text box's filter in the settings and refills the list view whenever it changes, and
' a button sets that filter to "plt".
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Setting Text here raises TextChanged again, so saving and refilling run twice when the
        ' box is emptied.
        If TextBox1.Text = "" Then TextBox1.Text = "*"
        My.Settings.FileFilter = TextBox1.Text
        ListView1_Fill()
        TextBox1.Focus()
    End Sub

    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click
        TextBox1.Text = "plt"
    End Sub

End Class
