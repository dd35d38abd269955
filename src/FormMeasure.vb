Public Class FormMeasure

    ''' <summary>
    ''' Screen (LP1X, LP1Y) and world coordinates (LP1wX, LP1wY) of point 1 and the same for point
    ''' 2, written by Form1.AxScviewer2_MouseDownEvent before it calls SelPoint2 and Measure.
    ''' </summary>
    Public LP1X, LP1Y, LP1wX, LP1wY As Integer
    Public LP2X, LP2Y, LP2wX, LP2wY As Integer

    Private Sub FormMeasure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = My.Resources.strMEASURE
        Button1.Text = My.Resources.strMEASURE
        ' Top right corner of the main window, where it covers the least of the drawing.
        Me.Location = New Point(Form1.Right - Me.Width - 40, Form1.Top + 120)

        Call SelPoint1()

    End Sub

    Private Sub FormMeasure_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clicks in the viewers measure nothing any more.
        Form1.MPoint1 = False
        Form1.MPoint2 = False
    End Sub

    Private Sub SelPoint1()
        Label1.Text = My.Resources.strSELECTPOINT & " 1"
        Label2.Text = My.Resources.strX & ":"
        Label3.Text = My.Resources.strY & ":"
        Form1.MPoint2 = False
        Form1.MPoint1 = True
    End Sub

    Public Sub SelPoint2()
        Label1.Text = My.Resources.strSELECTPOINT & " 2"
        Form1.MPoint2 = True
    End Sub

    Public Sub Measure()
        ' World coordinates are plotter units, 40 per millimetre. Units 1 gives inches, 25.4 mm
        ' each, as in Form1.Preview_Info.
        Dim Units As Double = 1
        Dim UnitStr As String = My.Resources.strMILLIMETER
        Dim NumFormat As String = "#0.00"
        If My.Settings.Units = 1 Then Units = 25.4 : UnitStr = My.Resources.strINCH : NumFormat = "#0.000"
        Dim dX As Double = Math.Abs(LP2wX - LP1wX) / 40 / Units
        Dim dY As Double = Math.Abs(LP2wY - LP1wY) / 40 / Units
        Label1.Text = My.Resources.strDISTANCE & ": " & Format(Math.Sqrt(dX * dX + dY * dY), NumFormat) & " " & UnitStr
        Label2.Text = My.Resources.strX & ": " & Format(dX, NumFormat) & " " & UnitStr
        Label3.Text = My.Resources.strY & ": " & Format(dY, NumFormat) & " " & UnitStr
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call SelPoint1()
    End Sub

End Class
