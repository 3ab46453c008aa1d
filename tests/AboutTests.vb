Imports System.IO

''' <summary>The About dialog's job and the error paths of its links and buttons.</summary>
Public Class AboutTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own dialog,
    ''' and Dispose closes it only when the test has not already done so.
    ''' </summary>
    Private ReadOnly about As New frmAbout()

    Public Sub New()
        about.Show()
        ' Pumping messages once lets the Load handler and the first paint run before any test
        ' reads the labels.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not about.IsDisposed Then about.Close()
    End Sub

    ''' <summary>
    ''' Pumps the message queue in 20 ms steps instead of sleeping in one block, so the dialog's
    ''' timer can still fire on this thread. For example, Wait(1200) runs about sixty rounds.
    ''' </summary>
    Private Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndMachineAndTicksEachSecond()
        Dim os As Version = Environment.OSVersion.Version
        Assert.Equal({"LanraLia", "LanraLia", "LanraLia Version 1.0 ", "Copyright © 2026 LanraLia", "LanraLia is a product of LanraLia",
                      "Version " & os.Major & "." & os.Minor & " Build " & os.Build, "NET Framework Version 4.0"},
                     {about.Text, about.lblTitle.Text, about.lblVersion.Text, about.lblCopyright.Text, about.lblCompany.Text,
                      about.lblProductVersion.Text, about.lblFramework.Text})
        Assert.Equal(My.Computer.Info.OSFullName, about.lblOSDescription.Text)
        ' Waiting longer than a second lets the clock and up-time labels get their first tick
        ' before they are read.
        Wait(1200)
        Assert.StartsWith(FormatDateTime(Now, DateFormat.LongDate), about.lblDateTime.Text)
        Assert.Matches("^Up Time: \d+:\d\d:\d\d:\d\d$", about.lblUpTime.Text)
        Dim shown As String = about.lblDateTime.Text
        ' Another 1.1 seconds gives the timer at least one more tick, so the date-time text must
        ' differ from the copy taken above.
        Wait(1100)
        Assert.NotEqual(shown, about.lblDateTime.Text)
        about.cmdOK.PerformClick()
        Assert.True(about.IsDisposed)
    End Sub

    <Fact>
    Public Sub EscapeClosesTheDialog()
        ' OnKeyDown is protected, so reflection calls it to simulate the Escape key without a real
        ' keyboard.
        GetType(Form).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(about, {New KeyEventArgs(Keys.Escape)})
        Assert.True(about.IsDisposed)
    End Sub

    <Fact>
    Public Sub SystemInfoAndTheLinksStartTheirPrograms()
        ClearStubLog()
        about.btnSysInfo.PerformClick()
        ClickLink(about.llbEULA)
        ClickLink(about.llbSupport)
        Assert.True(StubRecorded("msinfo32"))
        Assert.True(StubRecorded("notepad " & Path.Combine(ProgramFolder, "EULA.txt")))
        Assert.True(StubRecorded("browser http://www.dradario.com"))
    End Sub

    <Fact>
    Public Sub AMissingEulaOrSystemInfoIsReported()
        Dim eula As String = Path.Combine(ProgramFolder, "EULA.txt")
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Moving EULA.txt aside and narrowing PATH makes both the text file and the
        ' system-information program unfindable. Finally puts both back even when an assertion
        ' fails.
        File.Move(eula, eula & ".away")
        Environment.SetEnvironmentVariable("PATH", "/usr/bin:/bin")
        Try
            ' The expected messages follow the order of the two actions in the lambda.
            Assert.Equal({"The EULA.txt file cannot be found.", "Microsoft System Informtion cannot be found."},
                         Run(Sub()
                                 ClickLink(about.llbEULA)
                                 about.btnSysInfo.PerformClick()
                             End Sub))
        Finally
            File.Move(eula & ".away", eula)
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

End Class
