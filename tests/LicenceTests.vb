''' <summary>
''' The licence rules of the start (days left, expiry, clock set back). Each start runs in a
''' process of its own with a home folder of its own, where the stand-in's stored trial state is
''' written as a user's machine would hold it (install date, expired flag).
''' </summary>
Public Class LicenceTests
    Private Shared ReadOnly Expired As String = norvoRia.My.Resources.strEXPIRED & "!    " & norvoRia.My.Resources.strUNLOCKPROGRAM & "?"

    ''' <summary>Starts the program in a new home whose trial state is the given one; returns its output.</summary>
    Private Shared Function StartInstalled(daysAgo As Integer, flag As Integer, answers As String, Optional run As Boolean = False) As String
        Dim home As String = NewFolder()
        Dim lockDir As String = Path.Combine(home, ".config", "evdeRen PlotManager")
        Directory.CreateDirectory(lockDir)
        File.WriteAllLines(Path.Combine(lockDir, "sevLock.dat"), {Now.AddDays(-daysAgo).ToString("s"), flag.ToString})
        Dim output As String = RunChild("", "HOME", home, "XDG_CONFIG_HOME", Path.Combine(home, ".config"), "PM_ANSWERS", answers, "PM_RUN", If(run, "1", ""))
        Return output & "|STATE=" & File.ReadAllLines(Path.Combine(lockDir, "sevLock.dat"))(1)
    End Function

    <Fact> Public Sub DaysLeftCountDownFromInstallDate()
        Dim output As String = StartInstalled(29, 0, "No")
        Assert.Contains("MSG=" & norvoRia.My.Resources.strEVALUATION & "    " & norvoRia.My.Resources.strDAYSLEFT & ": 1    ", output)
        Assert.Contains("CLOSED=False", output)
    End Sub

    ''' <summary>Expired starts run the program's own start: the process has to end by itself.</summary>
    <Fact> Public Sub ExpiredTrialEndsProgramUnlessRegistered()
        Dim output As String = StartInstalled(30, 0, "No", True)
        Assert.Contains("MSG=" & Expired, output)
        Assert.DoesNotContain(norvoRia.My.Resources.strDAYSLEFT, output)
        Assert.DoesNotContain("STILL RUNNING", output)
        Assert.EndsWith("STATE=1", output)
        output = StartInstalled(0, 1, "Yes", True)
        Assert.Contains("MSG=" & Expired, output)
        Assert.Contains("DIALOG=FormRegistrieren", output)
        Assert.DoesNotContain("STILL RUNNING", output)
    End Sub

    <Fact> Public Sub ClockSetBackCountsAsExpired()
        Dim output As String = StartInstalled(-5, 0, "OK,No", True)
        Assert.Contains("MSG=" & norvoRia.My.Resources.strSYSTEMCLOCKBACK & "!" & vbLf & "MSG=" & Expired, output.Replace(vbCr, ""))
        Assert.DoesNotContain("STILL RUNNING", output)
        Assert.EndsWith("STATE=1", output)
    End Sub
End Class
