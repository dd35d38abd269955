' Reports unhandled exceptions by showing a message box and opening a pre-filled support email,
' and selects the value text of four numeric inputs on focus or click. It also returns two fixed
' key strings and repaints the form on resize.
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Dynamic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub GeneralErrorHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)

        ' Any exception whose message mentions favorites.xml is ignored silently, since IndexOf
        ' returns -1 only when the text is absent.
        If e.Exception.Message.IndexOf("favorites.xml") = -1 Then
            Dim errmess As String = My.Resources.strUNEXPECTEDERROR & ": " & vbNewLine _
                & e.Exception.Message

            MsgBox(errmess & vbNewLine & vbNewLine & My.Resources.strCONTACTSUPPORT & "!", MsgBoxStyle.Critical, Me.Text)

            ' Only the error text is escaped for the mailto body, and %0D%0A encodes a line break
            ' between the parts.
            Process.Start("mailto:support@plotmanager.example?subject=" & My.Resources.strSUPPORTREQUEST & " evdeRen PlotManager " & Version & "&body=" & Uri.EscapeDataString(errmess) & "%0D%0A" & _
                                             Environment.OSVersion.ToString & ", Viewer " & ViewerVersion & "%0D%0A" & My.Resources.strREGISTEREDTO & ": " & USERNAME)
            ' Matching is by type name only, and the exit runs after the email client is launched.
            If e.Exception.GetType.Name = "ConfigurationErrorsException" Then
                Application.Exit()
            End If

        End If

    End Sub

    Private Sub NUD_GotFocusSelection(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.GotFocus, NumericUpDown2.GotFocus, NumericUpDown3.GotFocus, NumericUpDown4.GotFocus
        Dim NUD As NumericUpDown = DirectCast(sender, NumericUpDown)
        ' The selection length comes from Value's string, so a value of 150 selects three
        ' characters.
        NUD.Select(0, NUD.Value.ToString.Length)
    End Sub
    Private Sub NUD_MouseClickSelection(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown1.MouseClick, NumericUpDown2.MouseClick, NumericUpDown3.MouseClick, NumericUpDown4.MouseClick
        Dim NUD As NumericUpDown = DirectCast(sender, NumericUpDown)
        NUD.Select(0, NUD.Value.ToString.Length)
    End Sub
    Public Function GetLicKey() As String
        GetLicKey = "LICENSE-KEY-PLACEHOLDER"
    End Function
    Public Function GetVerifyKey() As String
        GetVerifyKey = "VERIFY-KEY-PLACEHOLDER"
    End Function

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Refresh repaints the form and its children at once on every size change.
        Me.Refresh()
    End Sub

End Class
