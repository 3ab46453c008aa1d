Imports System.IO

''' <summary>The main window's jobs, one test each, then the rules they rest on.</summary>
Public Class ScannerTests
    Implements IDisposable

    Private ReadOnly frm As frmScanner

    Public Sub New()
        ' A leftover log is written before each form opens, so the startup test can check that
        ' opening the program deletes it.
        File.WriteAllText(LogFile, "left from an earlier run")
        frm = Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
    End Sub

    ''' <summary>Chooses folder mode and the folder in the Browse dialog, as the buttons do.</summary>
    Private Function Browse(ByVal folder As String) As List(Of String)
        frm.rbtFolder.PerformClick()
        frm.FolderBrowserDialog1.SelectedPath = folder
        ' Because SelectedPath is preset, answering OK hands that folder back to the Browse
        ' handler. An empty folder is answered with Cancel instead, which is how the no-selection
        ' path is reached.
        Return Run(Sub() frm.btnBrowse.PerformClick(), Function(dlg, text) If(folder = "", DialogResult.Cancel, DialogResult.OK))
    End Function

    ''' <summary>
    ''' Browses to the folder first, then scans it. The answer function applies only to dialogs
    ''' raised by the scan.
    ''' </summary>
    Private Function ScanFolder(ByVal folder As String, Optional ByVal answer As Func(Of Form, String, DialogResult) = Nothing) As List(Of String)
        Browse(folder)
        Return Run(Sub() frm.btnScan.PerformClick(), answer)
    End Function

    <Fact>
    Public Sub StartShowsTitleDrivesAndDriveLineAndDeletesOldLog()
        Assert.Equal("LanraLia Version 1.0", frm.Text)
        Assert.Equal(frm.Text, frm.lblTitle.Text)
        Dim drives As String() = Array.ConvertAll(DriveInfo.GetDrives(), Function(d) d.Name)
        ' Both lists hold every drive name in the order DriveInfo gives them.
        Assert.Equal(drives, frm.cboDrive.Items.Cast(Of String)())
        Assert.Equal(drives, frm.cboMenuDrive.Items.Cast(Of String)())
        Assert.Equal(1, frm.cboDrive.SelectedIndex)
        Assert.Equal(1, frm.cboMenuDrive.SelectedIndex)
        ' The pattern checks the layout of the drive line, not its values, because sizes, file
        ' system and serial differ from machine to machine.
        Assert.Matches("^Ready: True +Type: Fixed +File System: \S+ +Total Space: [\d,]+ \w+ +Free Space: [\d,]+ \w+ +% Free: \d+% +Serial # [0-9A-F]{4}-[0-9A-F]{4}$", frm.txtDriveInfo.Text)
        Assert.Equal("Information for Current Volume:  (Drive Letter: /d2   Volume Label: /d2)", frm.lblVolumeInfo.Text)
        Assert.False(File.Exists(LogFile))
        ' A user without administrator rights is warned, and the program closes.
        Dim other As frmScanner = Nothing
        ' Changing the effective user id away from 0 makes the program's administrator check fail.
        ' Finally restores user 0 so later tests keep running as root.
        Mono.Unix.Native.Syscall.seteuid(65534)
        Try
            Assert.Equal({"You must be logged as a user with Administrator privileges to run this program. " & vbCrLf & "LanraLia will now close."},
                         Run(Sub() other = Open()))
        Finally
            Mono.Unix.Native.Syscall.seteuid(0)
        End Try
        Assert.True(other.IsDisposed)
    End Sub

    <Fact>
    Public Sub ChoosingADriveInEitherListMovesTheOtherListAndTheDriveLine()
        ' Setting the index on one list moves the other list too, and renames the scan button and
        ' the scan menu item after the drive.
        frm.cboDrive.SelectedIndex = 0
        Assert.Equal(0, frm.cboMenuDrive.SelectedIndex)
        Assert.Equal("Scan /", frm.btnScan.Text)
        Assert.Equal("Scan /", frm.ScanToolStripMenuItem.Text)
        Assert.Equal("Information for Current Volume:  (Drive Letter: /   Volume Label: /)", frm.lblVolumeInfo.Text)
        frm.cboMenuDrive.SelectedIndex = 1
        Assert.Equal(1, frm.cboDrive.SelectedIndex)
        Assert.Equal("Scan /d2", frm.btnScan.Text)
        Assert.Contains("Drive Letter: /d2", frm.lblVolumeInfo.Text)
    End Sub

    <Fact>
    Public Sub ScanningTheDriveLocksTheCommandsAndShowsProgressAndCounts()
        Dim locked, shown As Boolean
        ' The tick runs every 50 ms while the scan runs. The first tick that finds a folder count
        ' on screen checks the locked state once, then cancels.
        Run(Sub() frm.ScanToolStripMenuItem.PerformClick(), tick:=
            Sub()
                If Not shown AndAlso frm.lblTotalFolders.Text <> "" Then
                    shown = True
                    ' The result is True only if all five input controls are disabled and both
                    ' cancel commands are enabled.
                    locked = Not (frm.btnScan.Enabled Or frm.btnExit.Enabled Or frm.cboDrive.Enabled Or frm.rbtFolder.Enabled Or frm.btnBrowse.Enabled) _
                        And frm.btnCancel.Enabled And frm.CancelToolStripMenuItem.Enabled
                    Assert.Equal(Directory.GetDirectories("/").Length - 2, frm.prgFolders.Maximum)
                    Assert.Equal(1, frm.prgFolders.Value)
                    Assert.StartsWith("Current Base Folder: /", frm.lblRootFolder.Text)
                    Assert.StartsWith("/", frm.txtPath.Text)
                    ' Cancelling from inside the tick ends the scan, so Run returns without
                    ' walking the whole of /.
                    frm.btnCancel.PerformClick()
                End If
            End Sub)
        Assert.True(shown)
        Assert.True(locked)
    End Sub

    <Fact>
    Public Sub FolderModeBrowsesForAFolderAndScansIt()
        Dim folder As String = NewFolder("a.txt", ".b.txt", "sub/", "sub/c.txt", ".hid/")
        frm.rbtFolder.PerformClick()
        Assert.False(frm.btnScan.Enabled)
        Assert.True(frm.btnBrowse.Enabled)
        ' Only the Browse dialog's own caption may be captured. Any further text would be a
        ' warning.
        Assert.Empty(Browse(folder).Skip(1))
        Assert.True(frm.btnScan.Enabled)
        Assert.Equal("Current Base Folder: " & folder, frm.lblRootFolder.Text)
        Run(Sub() frm.btnScan.PerformClick())
        Assert.Equal("Total Folders: 2 Total Files: 3", frm.txtPath.Text)
        Assert.True(frm.btnScan.Enabled)
        Assert.True(frm.rbtFolder.Checked)
    End Sub

    <Fact>
    Public Sub BrowsingWithoutAFolderOrForABareDriveRootWarnsAndKeepsScanOff()
        ' Each result starts with the Browse dialog's caption, followed by the warning. /d2 is a
        ' bare drive root, so it is refused with a hint to switch to drive mode.
        Assert.Equal({"Browse For Folder", "No folder was selected. Please select a folder."}, Browse(""))
        Assert.False(frm.btnScan.Enabled)
        Assert.Equal({"Browse For Folder", "No folder was selected. Please select a folder. Select ""Drive"" to scan a drive."}, Browse("/d2"))
        Assert.False(frm.btnScan.Enabled)
        Assert.False(frm.ScanToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub TheMenusSwitchToFolderModeAndBackToDriveMode()
        frm.FolderToolStripMenuItem.PerformClick()
        Assert.True(frm.rbtFolder.Checked)
        Assert.False(frm.cboDrive.Enabled)
        Assert.True(frm.BrowseToolStripMenuItem.Enabled)
        Assert.Equal("Folder Statistics", frm.lblDriveStats.Text)
        frm.DriveToolStripMenuItem.PerformClick()
        Assert.True(frm.rbtDrive.Checked)
        Assert.True(frm.DriveToolStripMenuItem.Checked)
        Assert.False(frm.FolderToolStripMenuItem.Checked)
        Assert.True(frm.cboDrive.Enabled)
        Assert.False(frm.btnBrowse.Enabled)
        Assert.True(frm.btnScan.Enabled)
        Assert.Equal("Scan /d2", frm.btnScan.Text)
        Assert.Equal("Drive Statistics", frm.lblDriveStats.Text)
    End Sub

    <Fact>
    Public Sub CancellingAScanStopsItClearsTheFormAndGivesBackTheCommands()
        Dim cancelled As Boolean
        Run(Sub() frm.btnScan.PerformClick(), tick:=
            Sub()
                If Not cancelled AndAlso frm.lblTotalFolders.Text <> "" Then
                    cancelled = True
                    frm.CancelToolStripMenuItem.PerformClick()
                End If
            End Sub)
        Assert.True(cancelled)
        Assert.Equal("", frm.lblTotalFolders.Text)
        Assert.Equal("", frm.txtPath.Text)
        Assert.True(frm.btnScan.Enabled And frm.btnExit.Enabled And frm.cboDrive.Enabled And frm.rbtFolder.Enabled)
        Assert.False(frm.btnCancel.Enabled Or frm.CancelToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub FileClearClearsTheResultsAndClosesTheStatistics()
        ' Click is used because setting Checked would not raise the check box's Click handler, and
        ' the panel resizing depends on that handler.
        Click(frm.chkEnableStats)
        ScanFolder(NewFolder("a.txt"))
        Assert.Equal("Total Files: 1", frm.lblTotalFiles.Text)
        frm.ClearToolStripMenuItem.PerformClick()
        Assert.Equal("", frm.lblTotalFiles.Text)
        Assert.Equal("", frm.txtPath.Text)
        Assert.False(frm.chkEnableStats.Checked)
        Assert.Equal(36, frm.pnlDrvStats.Height)
    End Sub

    <Fact>
    Public Sub StatisticsOpenThePanelAndCountFilesAndFoldersByAttribute()
        frm.DisplayDriveFolderStatisticsToolStripMenuItem.PerformClick()
        Assert.True(frm.chkEnableStats.Checked)
        Assert.Equal(203, frm.pnlDrvStats.Height)
        ScanFolder(NewFolder("a.txt", ".b.txt", "sub/", "sub/c.txt", ".hid/", ".hid/d.txt"))
        ' Folders: sub is normal and .hid is hidden. Files: .b.txt is hidden, while a.txt,
        ' sub/c.txt and .hid/d.txt count as normal. This shows that a file inside a hidden folder
        ' is not itself counted as hidden.
        Assert.Equal({"Normal Folders: 1", "Compressed Folders: 0", "Hidden Folders: 1", "System Folders: 0", "Total Folders: 2",
                      "Normal Files: 3", "Compressed Files: 0", "Hidden Files: 1", "System Files: 0", "Total Files: 4"},
                     {frm.lblNormalFolders.Text, frm.lblCompressedFolders.Text, frm.lblHiddenFolders.Text, frm.lblSystemFolders.Text, frm.lblTotalFolders.Text,
                      frm.lblNormalFiles.Text, frm.lblCompressedFiles.Text, frm.lblHiddenFiles.Text, frm.lblSystemFiles.Text, frm.lblTotalFiles.Text})
    End Sub

    <Fact>
    Public Sub WithoutStatisticsAScanCountsOnlyTheTotals()
        ScanFolder(NewFolder("a.txt", ".b.txt", ".hid/"))
        ' With statistics off, only the totals move: 1 folder (.hid) and 2 files. Every
        ' per-attribute count stays at 0.
        Assert.Equal({"Normal Folders: 0", "Hidden Folders: 0", "Total Folders: 1", "Normal Files: 0", "Hidden Files: 0", "Total Files: 2"},
                     {frm.lblNormalFolders.Text, frm.lblHiddenFolders.Text, frm.lblTotalFolders.Text, frm.lblNormalFiles.Text, frm.lblHiddenFiles.Text, frm.lblTotalFiles.Text})
    End Sub

    <Fact>
    Public Sub DisplayPathShowsOrHidesThePathBoxAndResizesTheWindow()
        frm.chkDisplayPath.Checked = False
        Assert.False(frm.txtPath.Visible)
        Assert.False(frm.DisplayPathToolStripMenuItem.Checked)
        ' Hiding the path box shrinks the window from 456 to 377, a difference of 79 pixels.
        Assert.Equal(377, frm.Height)
        frm.DisplayPathToolStripMenuItem.PerformClick()
        Assert.True(frm.txtPath.Visible)
        Assert.True(frm.chkDisplayPath.Checked)
        Assert.Equal(456, frm.Height)
    End Sub

    <Fact>
    Public Sub CheckPathsLogsAndShowsANameOverTheLimitAndViewLogOpensTheLog()
        ' 65 characters is one over the Joliet limit of 64.
        Dim name As String = New String("j"c, 65)
        Dim folder As String = NewFolder(name & "/")
        Click(frm.chkEnable)
        frm.rbtJoliet.PerformClick()
        frm.chkLog.Checked = True
        Dim texts As List(Of String) = ScanFolder(folder)
        Assert.Equal({"Folder: " & name & vbCrLf & vbCrLf & "Has a length of 65 which exceeds the allowed length of 64 characters for the Joliet file system." &
                      vbCrLf & vbCrLf & "Path: " & folder & "/" & name}, texts)
        ' The startup test shows the program deletes the old log, so the file holds only this
        ' entry: five text lines followed by two blank ones.
        Assert.Equal({"Folder: " & name, "Has a length of 65", "Which exceeds the allowed length of 64 characters.", "File System: Joliet",
                      "Path: " & folder & "/" & name, "", ""}, File.ReadAllLines(LogFile))
        Assert.True(frm.btnViewLog.Enabled)
        ClearStubLog()
        frm.btnViewLog.PerformClick()
        Assert.True(StubRecorded("notepad " & LogFile))
    End Sub

    <Fact>
    Public Sub TheLimitIs128ForUdfJoliet64ForJolietAndNoneWhenCheckingIsOff()
        ' The 129-character file breaks the UDF limit of 128. The 65-character folder stays under
        ' 128 but breaks Joliet's 64. That is why the scan gives one message under UDF, two under
        ' Joliet, and none with checking off.
        Dim folder As String = NewFolder(New String("u"c, 129), New String("j"c, 65) & "/")
        ' The menu item turns checking on, and UDF with Joliet bridge is the mode already
        ' selected.
        frm.EnableCheckingPathsToolStripMenuItem.PerformClick()
        Assert.True(frm.rbtUdfJoliet.Checked)
        Dim texts As List(Of String) = ScanFolder(folder)
        Assert.Equal(1, texts.Count)
        Assert.Contains("Has a length of 129 which exceeds the allowed length of 128 characters for the UDF with Joliet bridge file system.", texts(0))
        frm.JolietToolStripMenuItem.PerformClick()
        Assert.True(frm.rbtJoliet.Checked)
        texts = Run(Sub() frm.btnScan.PerformClick())
        Assert.Equal(2, texts.Count)
        Assert.Contains(texts, Function(t) t.StartsWith("File: uuu"))
        Assert.Contains(texts, Function(t) t.StartsWith("Folder: jjj"))
        frm.EnableCheckingPathsToolStripMenuItem.PerformClick()
        Assert.False(frm.chkEnable.Checked)
        Assert.Empty(Run(Sub() frm.btnScan.PerformClick()))
        ' With checking off the scan completes and reports 1 folder (the j folder) and 1 file (the
        ' u file).
        Assert.Equal("Total Folders: 1 Total Files: 1", frm.txtPath.Text)
    End Sub

    <Fact>
    Public Sub CancelInAViolationMessageStopsTheScan()
        Click(frm.chkEnable)
        ' Both 129-character files break the default limit of 128. Cancelling the first message
        ' stops the scan before the second is raised, and the results are cleared.
        Dim texts As List(Of String) = ScanFolder(NewFolder(New String("a"c, 129), New String("b"c, 129), "sub/"), Function(dlg, text) DialogResult.Cancel)
        Assert.Equal(1, texts.Count)
        Assert.Equal("", frm.txtPath.Text)
        Assert.Equal("", frm.lblTotalFiles.Text)
    End Sub

    <Fact>
    Public Sub ACurrentPathOver255CharactersIsWarnedAndCancelStopsTheScan()
        Dim folder As String = NewFolder()
        ' The file's full path is about 322 characters: 13 for the test folder, three
        ' 101-character segments, and "/x.txt".
        Dim deep As String = Path.Combine(folder, New String("d"c, 100), New String("e"c, 100), New String("f"c, 100))
        Directory.CreateDirectory(deep)
        File.WriteAllText(Path.Combine(deep, "x.txt"), "x")
        Dim texts As List(Of String) = ScanFolder(folder, Function(dlg, text) DialogResult.Cancel)
        Assert.Equal(1, texts.Count)
        ' The first warning raised is for the file, and answering Cancel ends the scan with the
        ' path box cleared.
        Assert.EndsWith("x.txt" & vbCrLf & vbCrLf & "Exceeds the Windows allowed path length of 255", texts(0))
        Assert.Equal("", frm.txtPath.Text)
    End Sub

    <Fact>
    Public Sub ViewLogWithoutALogFileSaysSo()
        Click(frm.chkEnable)
        frm.chkDisplay.Checked = False
        ' Turning display off and logging on sends the violation only to the log, so the scan
        ' raises no message box.
        frm.LogPathViolationsToolStripMenuItem.PerformClick()
        ScanFolder(NewFolder(New String("a"c, 129)))
        Assert.True(frm.ViewLogFileToolStripMenuItem.Enabled)
        ' Deleting the log after the scan leaves View Log enabled but with nothing to open.
        File.Delete(LogFile)
        Assert.Equal({"There is currently no log file."}, Run(Sub() frm.ViewLogFileToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub PriorityItemsSetThisProcessPriorityAndMoveTheCheckMark()
        Dim items As ToolStripMenuItem() = {frm.IdleToolStripMenuItem, frm.BelowNormalToolStripMenuItem, frm.NormalToolStripMenuItem,
                                            frm.AboveNormalToolStripMenuItem, frm.RealTimeToolStripMenuItem}
        ' Above Normal and Below Normal start disabled, so the loop clicks only the other three
        ' items.
        Assert.False(frm.AboveNormalToolStripMenuItem.Enabled Or frm.BelowNormalToolStripMenuItem.Enabled)
        Try
            ' Normal comes last so the check mark ends on it. Finally also resets the priority,
            ' because every test shares this process.
            For Each pair In {Tuple.Create(frm.IdleToolStripMenuItem, ProcessPriorityClass.Idle),
                              Tuple.Create(frm.RealTimeToolStripMenuItem, ProcessPriorityClass.RealTime),
                              Tuple.Create(frm.NormalToolStripMenuItem, ProcessPriorityClass.Normal)}
                pair.Item1.PerformClick()
                Assert.Equal(pair.Item2, Process.GetCurrentProcess().PriorityClass)
                ' Exactly one item is checked after each click, and it is the one just clicked.
                Assert.Equal({pair.Item1}, items.Where(Function(item) item.Checked))
            Next
        Finally
            Process.GetCurrentProcess().PriorityClass = ProcessPriorityClass.Normal
        End Try
    End Sub

    <Fact>
    Public Sub HelpMenuOpensAboutAndTheVendorPagesAndClosingOpensTheVendorPage()
        ClearStubLog()
        ' Only the About form is answered, and its caption is what Run captures, because it has no
        ' message-box text field.
        Assert.Equal({"LanraLia"}, Run(Sub() frm.AboutToolStripMenuItem.PerformClick(),
                                       Function(dlg, text) If(TypeOf dlg Is frmAbout, DialogResult.OK, DialogResult.None)))
        frm.VisitUsToolStripMenuItem.PerformClick()
        frm.DonateToolStripMenuItem.PerformClick()
        Assert.True(StubRecorded("browser http://www.vendor.example"))
        Assert.True(StubRecorded("browser http://www.vendor.example/product.html"))
        ' The vendor page opens on closing the main form, so it is checked after Close.
        frm.Close()
        Assert.True(StubRecorded("browser http://www.sample-vendor.example"))
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        frm.btnExit.PerformClick()
        Assert.True(frm.IsDisposed)
        ' The first form is already disposed, so a second one is opened to try the Exit menu item.
        Dim other As frmScanner = Open()
        other.ExitToolStripMenuItem.PerformClick()
        Assert.True(other.IsDisposed)
    End Sub

End Class
