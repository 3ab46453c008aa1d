' Drives the scanner form's switch between drive mode and folder mode, its two display toggles and
' the start of a scan, keeping each button or checkbox in step with its matching menu item. The
' mode handlers set mblnScanDrive or mblnScanFolder, resolve the drive through ChangeDrive and
' ObtainDriveType, and enable or disable controls by whether that drive reports ready.
' ScanDriveOrFolder starts a scan: it resets the display and counters through ClearForm, refreshes
' the drive state, locks the controls and then hands off to ScanDrive or ScanSelectedFolder.
' ObtainDriveType fills mstrDriveType, mblnDriveReady and mstrVolumeName, so code that reads those
' fields has to run after it.
Option Strict On
Option Explicit On

Imports System.IO

Partial Public Class frmScanner
    Inherits System.Windows.Forms.Form

#Region " Procedures "
#Region " Sub Name: btnViewLog_Click "
    ''' <summary>
    ''' Opens Path.log from the application's folder in Notepad, which runs as a separate process
    ''' that this handler does not wait on; a missing file produces an information message rather
    ''' than an error.
    ''' </summary>
    Private Sub btnViewLog_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnViewLog.Click

        Try
            Dim psiLog As ProcessStartInfo


            ' This test and the launch below must name the same file in the application folder;
            ' the test builds the path by concatenation and the launch uses Path.Combine, so
            ' change both together.
            If File.Exists(My.Application.Info.DirectoryPath & "\" & "Path.log") Then
                ' The inner Try catches failures to start Notepad, such as the program not being
                ' found, and gives them their own message about the log file; the outer Catch
                ' covers anything else in the handler.
                Try

                    'Display the log file containing the currently checked paths
                    psiLog = New ProcessStartInfo("notepad.exe", Path.Combine(My.Application.Info.DirectoryPath, "Path.log"))
                    psiLog.WindowStyle = ProcessWindowStyle.Normal
                    Process.Start(psiLog)

                Catch eLog As Exception
                    MessageBox.Show("Unable to open log file. The system returned the following information:" & vbCrLf & _
                                    "Source: " & eLog.Source & vbCrLf & _
                                    "Description: " & eLog.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Else

                MessageBox.Show("There is currently no log file.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""btnViewLog_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: rbtDrive_Click "
    '==========================================================================
    'This sub sets the current drive for scanning the drive
    '==========================================================================
    Private Sub rbtDrive_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbtDrive.Click

        Try
            rbtDrive.Checked = True
            ' The guard tests mintIndex as it stands from the earlier selection, before this
            ' handler updates it; when the guard fails, the radio button has already been checked,
            ' but the menu items, the drive and the other controls are left as they were.
            If mintIndex < 0 Or mintIndex > cboDrive.Items.Count Or mintIndex > cboMenuDrive.Items.Count Then Exit Sub
            DriveToolStripMenuItem.Checked = True
            FolderToolStripMenuItem.Checked = False
            ' The toolbar list and the menu list can hold different selections, and the larger
            ' SelectedIndex is copied to the other list. For example, cboDrive at 2 and
            ' cboMenuDrive at 0 gives mintIndex 2 and moves the menu list to 2; equal indexes only
            ' copy the shared value into mintIndex.
            If cboDrive.SelectedIndex <> cboMenuDrive.SelectedIndex Then
                If cboDrive.SelectedIndex > cboMenuDrive.SelectedIndex Then
                    mintIndex = cboDrive.SelectedIndex
                    cboMenuDrive.SelectedIndex = mintIndex
                ElseIf cboDrive.SelectedIndex < cboMenuDrive.SelectedIndex Then
                    mintIndex = cboMenuDrive.SelectedIndex
                    cboDrive.SelectedIndex = mintIndex
                End If
            Else
                mintIndex = cboDrive.SelectedIndex
            End If

            'Set the new current drive
            ChangeDrive()
            ' This runs after ChangeDrive, which has just set mstrDrive from mintIndex and
            ' refreshed mblnDriveReady, so the drive information and the readiness test below both
            ' refer to the newly chosen drive.
            GetDriveInfo(mstrDrive)

            'Enable the appropriate controls and disable any other controls
            mblnScanDrive = True
            ' The two mode flags are set as a pair so only one mode is active; ScanDriveOrFolder
            ' tests mblnScanDrive first and reads mblnScanFolder only when that is False.
            mblnScanFolder = False
            cboDrive.Enabled = True
            cboMenuDrive.Enabled = True
            btnBrowse.Enabled = False
            BrowseToolStripMenuItem.Enabled = False
            lblDriveStats.Text = "Drive Statistics"
            'Make sure we only enable "Scan" if the drive is ready (in case it's a floppy or CD-ROM).
            If mblnDriveReady = True Then
                ' The not-ready case needs no Else here, because ChangeDrive has already turned
                ' off both Scan controls for it.
                btnScan.Enabled = True
                ScanToolStripMenuItem.Enabled = True
            End If
            ' Empties any path text left over from folder mode.
            txtPath.Text = ""

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""rbtDrive_CheckedChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region
#Region " Sub Name: DriveToolStripMenuItem_Click "
    ''' <summary>
    ''' This is the menu twin of rbtDrive_Click, with the same guard, list sync and control setup,
    ''' so changes to one should be made to the other. It also checks rbtDrive itself, because a
    ''' menu click does not touch the radio button.
    ''' </summary>
    Private Sub DriveToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles DriveToolStripMenuItem.Click

        Try
            If mintIndex < 0 Or mintIndex > cboDrive.Items.Count Or mintIndex > cboMenuDrive.Items.Count Then Exit Sub
            DriveToolStripMenuItem.Checked = True
            FolderToolStripMenuItem.Checked = False
            rbtDrive.Checked = True
            If cboDrive.SelectedIndex <> cboMenuDrive.SelectedIndex Then
                If cboDrive.SelectedIndex > cboMenuDrive.SelectedIndex Then
                    mintIndex = cboDrive.SelectedIndex
                    cboMenuDrive.SelectedIndex = mintIndex
                ElseIf cboDrive.SelectedIndex < cboMenuDrive.SelectedIndex Then
                    mintIndex = cboMenuDrive.SelectedIndex
                    cboDrive.SelectedIndex = mintIndex
                End If
            Else
                mintIndex = cboDrive.SelectedIndex
            End If

            'Set the new current drive
            ChangeDrive()
            GetDriveInfo(mstrDrive)

            'Enable the appropriate controls and disable any other controls
            mblnScanDrive = True
            mblnScanFolder = False
            cboDrive.Enabled = True
            cboMenuDrive.Enabled = True
            btnBrowse.Enabled = False
            BrowseToolStripMenuItem.Enabled = False
            lblDriveStats.Text = "Drive Statistics"
            'Make sure we only enable "Scan" if the drive is ready (in case it's a floppy or CD-ROM).
            If mblnDriveReady = True Then
                btnScan.Enabled = True
                ScanToolStripMenuItem.Enabled = True
            End If
            txtPath.Text = ""

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""DriveToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: rbtFolder_Click "
    '==========================================================================
    'This procedure selects the folder for scanning
    '==========================================================================
    Private Sub rbtFolder_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles rbtFolder.Click

        ' Folder mode disables both drive lists and enables Browse. Scan is turned off and its
        ' caption goes from the drive form, such as "Scan C:\", back to plain "Scan", so no scan
        ' can be started from this state through these controls.
        Try
            'Enable the appropriate controls and disable any other controls
            FolderToolStripMenuItem.Checked = True
            DriveToolStripMenuItem.Checked = False
            ' Only rbtDrive is cleared here, since clicking rbtFolder has already checked it.
            rbtDrive.Checked = False
            mblnScanDrive = False
            mblnScanFolder = True
            cboDrive.Enabled = False
            cboMenuDrive.Enabled = False
            btnBrowse.Enabled = True
            BrowseToolStripMenuItem.Enabled = True
            lblDriveStats.Text = "Folder Statistics"
            btnScan.Enabled = False
            ScanToolStripMenuItem.Enabled = False
            ScanToolStripMenuItem.Text = "Scan"
            btnScan.Text = "Scan"
            txtPath.Text = ""

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""rbtFolder_CheckedChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: FolderToolStripMenuItem_Click "
    ''' <summary>
    ''' This is the menu version of rbtFolder_Click; it checks rbtFolder explicitly because the menu
    ''' click does not reach the radio button.
    ''' </summary>
    Private Sub FolderToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FolderToolStripMenuItem.Click

        Try
            'Enable the appropriate controls and disable any other controls
            FolderToolStripMenuItem.Checked = True
            DriveToolStripMenuItem.Checked = False
            rbtFolder.Checked = True
            rbtDrive.Checked = False
            mblnScanDrive = False
            mblnScanFolder = True
            cboDrive.Enabled = False
            cboMenuDrive.Enabled = False
            btnBrowse.Enabled = True
            BrowseToolStripMenuItem.Enabled = True
            lblDriveStats.Text = "Folder Statistics"
            ScanToolStripMenuItem.Enabled = False
            ScanToolStripMenuItem.Text = "Scan"
            btnScan.Enabled = False
            btnScan.Text = "Scan"
            txtPath.Text = ""

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""FolderToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: chkEnableStats_click "
    ''' <summary>
    ''' The handler listens to Click, which the checkbox raises after toggling, so Checked already
    ''' holds the new state. The stats panel grows to 203 pixels when stats are on and collapses to
    ''' 36 when they are off. Setting Checked from code raises no Click, so this handler does not
    ''' run when the menu item changes the box.
    ''' </summary>
    Private Sub chkEnableStats_click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles chkEnableStats.Click
        Try
            If chkEnableStats.Checked = True Then
                DisplayDriveFolderStatisticsToolStripMenuItem.Checked = True
                mblnEnableStats = True
                pnlDrvStats.Height = 203
            ElseIf chkEnableStats.Checked = False Then
                DisplayDriveFolderStatisticsToolStripMenuItem.Checked = False
                mblnEnableStats = False
                pnlDrvStats.Height = 36
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""chkEnableStats_CheckChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region " Sub Name: DisplayDriveFolderStatisticsToolStripMenuItem_Click "
    ''' <summary>
    ''' The toggle is taken from the checkbox's current state rather than the menu item's own, and
    ''' every step of chkEnableStats_click is repeated here, because setting chkEnableStats.Checked
    ''' from code does not raise the Click event that handler listens to. Example: with the box
    ''' checked, a menu click leaves it unchecked, with mblnEnableStats False and the panel at 36
    ''' pixels.
    ''' </summary>
    Private Sub DisplayDriveFolderStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles DisplayDriveFolderStatisticsToolStripMenuItem.Click

        Try

            If chkEnableStats.Checked = True Then
                DisplayDriveFolderStatisticsToolStripMenuItem.Checked = False
                chkEnableStats.Checked = False
                mblnEnableStats = False
                pnlDrvStats.Height = 36
            ElseIf chkEnableStats.Checked = False Then
                DisplayDriveFolderStatisticsToolStripMenuItem.Checked = True
                chkEnableStats.Checked = True
                mblnEnableStats = True
                pnlDrvStats.Height = 203
            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""DisplayDriveFolderStatisticsToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: chkDisplayPath_CheckedChanged "
    ''' <summary>
    ''' Unlike the stats toggle, this handler listens to CheckedChanged, which also fires when code
    ''' sets Checked, so it runs for user clicks and for DisplayPathToolStripMenuItem_Click alike.
    ''' Showing the path row makes the form 79 pixels taller, going from 377 to 456.
    ''' </summary>
    Private Sub chkDisplayPath_CheckedChanged(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles chkDisplayPath.CheckedChanged
        Try
            If chkDisplayPath.Checked = True Then
                mblnDisplayPath = True
                lblPath.Visible = True
                txtPath.Visible = True
                DisplayPathToolStripMenuItem.Checked = True
                Me.Height = 456
            ElseIf chkDisplayPath.Checked = False Then
                mblnDisplayPath = False
                lblPath.Visible = False
                txtPath.Visible = False
                DisplayPathToolStripMenuItem.Checked = False
                Me.Height = 377
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""chkDisplayPath_CheckChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region " Sub Name: DisplayPathToolStripMenuItem_Click "
    ''' <summary>
    ''' The handler inverts the menu item's own Checked value and then sets chkDisplayPath.Checked.
    ''' That raises chkDisplayPath_CheckedChanged, which makes the same assignments a second time;
    ''' since each one sets the same value again, the repeat leaves the state unchanged.
    ''' </summary>
    Private Sub DisplayPathToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles DisplayPathToolStripMenuItem.Click

        Try
            If DisplayPathToolStripMenuItem.Checked = True Then

                DisplayPathToolStripMenuItem.Checked = False
                mblnDisplayPath = False
                lblPath.Visible = False
                txtPath.Visible = False
                chkDisplayPath.Checked = False
                Me.Height = 377

            ElseIf DisplayPathToolStripMenuItem.Checked = False Then

                DisplayPathToolStripMenuItem.Checked = True
                mblnDisplayPath = True
                lblPath.Visible = True
                txtPath.Visible = True
                chkDisplayPath.Checked = True
                Me.Height = 456

            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""DisplayPathToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region
#Region " Sub Name: ScanDriveOrFolder "
    '==========================================================================
    'The sub is used to scan either the current drive or the selected folder
    '==========================================================================
    Private Sub ScanDriveOrFolder()

        ' ClearForm has to run before ObtainDriveType below. ClearVariables empties mstrDriveType
        ' and mstrVolumeName and sets mblnCancel to False, so reversing the order would erase the
        ' drive details just read.
        Try
            'Clear any previous values displayed in the form
            ClearForm()

            'Initialize the progress bar.
            prgFolders.Value = 0
            ' A maximum of 100 matches the mintFBMax value that ClearVariables has just reset, and
            ' mintErrors starts again from zero for each scan.
            prgFolders.Maximum = 100
            mintErrors = 0
            'Start processing the drive.
            If mblnScanDrive = True Then
                ' Drive scans use the block bar, which shows its Value, while the folder branch
                ' below switches to Marquee.
                prgFolders.Style = ProgressBarStyle.Blocks

                'First obtain the current drive type
                ObtainDriveType(mstrDrive)

                'If the current drive is ready, then scan the drive
                If mblnDriveReady = True Then

                    'Disable the appropriate controls if we are about to scan the drive
                    'since no other task can be performed until everything has been scanned
                    btnScan.Enabled = False
                    ScanToolStripMenuItem.Enabled = False
                    btnBrowse.Enabled = False
                    BrowseToolStripMenuItem.Enabled = False
                    cboDrive.Enabled = False
                    cboMenuDrive.Enabled = False
                    rbtFolder.Enabled = False
                    rbtDrive.Enabled = False
                    FolderToolStripMenuItem.Enabled = False
                    DriveToolStripMenuItem.Enabled = False
                    chkEnableStats.Enabled = False
                    DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = False
                    ' Among all the controls in this list, only Cancel and its menu item are left
                    ' enabled while the drive is scanned; Exit and the mode selectors are locked
                    ' along with the rest.
                    btnCancel.Enabled = True
                    CancelToolStripMenuItem.Enabled = True
                    btnExit.Enabled = False
                    ExitToolStripMenuItem.Enabled = False
                    ' The caption names the drive root, for example "Scan C:\" when mstrDrive is
                    ' "C:\".
                    btnScan.Text = "Scan " & mstrDrive
                    ScanToolStripMenuItem.Text = "Scan " & mstrDrive
                    lblRootFolder.Text = "Current Base Folder: " & mstrDrive

                    'Scan the drive
                    ScanDrive(mstrDrive)

                ElseIf mblnDriveReady = False Then
                    ' When the drive is not ready, no scan starts, and everything in this list
                    ' except the two drive lists is disabled, including Exit and the mode
                    ' selectors.
                    btnScan.Enabled = False
                    ScanToolStripMenuItem.Enabled = False
                    btnBrowse.Enabled = False
                    BrowseToolStripMenuItem.Enabled = False
                    cboDrive.Enabled = True
                    cboMenuDrive.Enabled = True
                    rbtFolder.Enabled = False
                    rbtDrive.Enabled = False
                    FolderToolStripMenuItem.Enabled = False
                    DriveToolStripMenuItem.Enabled = False
                    chkEnableStats.Enabled = False
                    DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = False
                    btnCancel.Enabled = False
                    CancelToolStripMenuItem.Enabled = False
                    btnExit.Enabled = False
                    ExitToolStripMenuItem.Enabled = False
                    btnScan.Text = "Scan " & mstrDrive
                    ScanToolStripMenuItem.Text = "Scan " & mstrDrive
                    lblRootFolder.Text = "Current Base Folder: " & mstrDrive

                End If


            ElseIf mblnScanFolder = True Then

                'If there is no folder selected, display an error and get out
                If mstrSelectedFolder = "" Then
                    ' ClearForm has already run by this point, so returning here for an empty
                    ' selection leaves the statistics labels blank.
                    MessageBox.Show("Please select a folder.", _
                                    My.Application.Info.Title, _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' The first three characters of mstrSelectedFolder then become mstrDrive; for
                ' example, "D:\Data\Photos" gives "D:\", the same root form as the DriveInfo.Name
                ' that ObtainDriveType compares against. A path shorter than three characters
                ' makes Substring throw, and the Catch below reports it.
                prgFolders.Style = ProgressBarStyle.Marquee

                'Since the user could have changed the drive while browsing, we always
                'use the drive that is part of any folder the user might have selected.
                'This is just in case the current drive went offline even though the
                'user previously selected a different drive.
                mstrDrive = mstrSelectedFolder.Substring(0, 3)

                'Obtain the drive information
                GetDriveInfo(mstrDrive)

                'First check the current drive type
                ObtainDriveType(mstrDrive)


                ' GetDriveInfo and ObtainDriveType have both just been given the folder's own
                ' drive, so this readiness test is about that drive and not about whatever the
                ' lists show.
                If mblnDriveReady = True Then
                    'If the drive is ready then disable the appropriate controls
                    'before we start processing the drive.
                    btnScan.Enabled = False
                    ScanToolStripMenuItem.Enabled = False
                    cboDrive.Enabled = False
                    cboMenuDrive.Enabled = False
                    btnCancel.Enabled = True
                    btnBrowse.Enabled = False
                    BrowseToolStripMenuItem.Enabled = False
                    CancelToolStripMenuItem.Enabled = True
                    rbtFolder.Enabled = False
                    rbtDrive.Enabled = False
                    FolderToolStripMenuItem.Enabled = False
                    DriveToolStripMenuItem.Enabled = False
                    chkEnableStats.Enabled = False
                    DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = False
                    btnExit.Enabled = False
                    ExitToolStripMenuItem.Enabled = False
                    btnScan.Text = "Scan"
                    ScanToolStripMenuItem.Text = "Scan"
                    lblRootFolder.Text = "Current Base Folder: " & mstrSelectedFolder

                    ' DoEvents lets the disabled controls and the new base-folder caption repaint
                    ' before the scan runs on this thread; it also processes any input already
                    ' queued, and Cancel is enabled by now.
                    Application.DoEvents()

                    'Now, scan the folder.
                    ScanSelectedFolder(mstrSelectedFolder)
                ElseIf mblnDriveReady = False Then
                    ' On a drive that is not ready, the drive lists and Browse stay enabled so
                    ' another drive or folder can be picked, while Scan, Cancel and Exit are
                    ' disabled.
                    btnScan.Enabled = False
                    ScanToolStripMenuItem.Enabled = False
                    cboDrive.Enabled = True
                    cboMenuDrive.Enabled = True
                    btnCancel.Enabled = False
                    btnBrowse.Enabled = True
                    BrowseToolStripMenuItem.Enabled = True
                    CancelToolStripMenuItem.Enabled = False
                    btnExit.Enabled = False
                    ExitToolStripMenuItem.Enabled = False
                    btnScan.Text = "Scan"
                    ScanToolStripMenuItem.Text = "Scan"
                    lblRootFolder.Text = "Current Base Folder: " & mstrSelectedFolder
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ScanDriveOrFolder""" & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: CheckDrive "
    ''' <summary>
    ''' Re-reads the readiness of mstrDrive and sets the idle control state to match. Scan and the
    ''' path-checking controls are enabled only for a ready drive, while the drive lists and Exit
    ''' are enabled either way. Unlike ChangeDrive, it leaves the Scan captions as they are.
    ''' </summary>
    Private Sub CheckDrive()

        Try
            'First obtain the current drive type
            ObtainDriveType(mstrDrive)

            If mblnDriveReady = True Then
                lblRootFolder.Text = "Current Base Folder: " & mstrDrive
                btnScan.Enabled = True
                ScanToolStripMenuItem.Enabled = True
                cboDrive.Enabled = True
                cboMenuDrive.Enabled = True
                btnCancel.Enabled = False
                CancelToolStripMenuItem.Enabled = False
                btnExit.Enabled = True
                ExitToolStripMenuItem.Enabled = True
                chkEnable.Enabled = True
                EnableCheckingPathsToolStripMenuItem.Enabled = True

            ElseIf mblnDriveReady = False Then
                lblRootFolder.Text = "Current Base Folder: " & mstrDrive
                btnScan.Enabled = False
                ScanToolStripMenuItem.Enabled = False
                cboDrive.Enabled = True
                cboMenuDrive.Enabled = True
                btnCancel.Enabled = False
                CancelToolStripMenuItem.Enabled = False
                btnExit.Enabled = True
                ExitToolStripMenuItem.Enabled = True
                chkEnable.Enabled = False
                EnableCheckingPathsToolStripMenuItem.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""CheckDrive""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region " Sub Name: ClearForm "
    '==========================================================================
    'This sub clears the form items before we start scanning
    '==========================================================================
    Private Sub ClearForm()

        ' Steps run in this order: reset the bar, blank the labels, call DoEvents so the blank
        ' form gets painted, then zero the counters and empty the cached drive fields.
        Try

            'Initialize the progress bar
            prgFolders.Value = 0
            prgFolders.Style = ProgressBarStyle.Blocks

            'Clear all labels and TextBox
            ClearLabels()

            'Allow the app some time to process other events
            Application.DoEvents()

            'Clear any previous information before we start processing
            ClearVariables()

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ClearForm""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: ClearVariables "
    '==========================================================================
    'This sub clears all the variables required for the scan
    '==========================================================================
    Private Sub ClearVariables()

        ' Zeroing the folder and file totals for each attribute keeps a second scan from adding
        ' onto the first, and resetting mblnCancel stops a cancel left over from an earlier scan
        ' from ending the next one.
        Try
            'Make sure that any previous totals are cleared before scanning the drive
            mintNormalFolders = 0
            mintCompressedFolders = 0
            mintHiddenFolders = 0
            mintSystemFolders = 0
            mintTotalFolders = 0
            mintNormalFiles = 0
            mintCompressedFiles = 0
            mintHiddenFiles = 0
            mintSystemFiles = 0
            mintTotalFiles = 0

            'Initialize the variables before we begin
            mintFBMax = 100
            ' The values 100 and 0 match the Maximum and Value that ScanDriveOrFolder gives the
            ' progress bar.
            mintFBValue = 0
            mintFolderCount = 0
            mintNumberFolders = 0
            mstrCurrentPath = ""
            ' These three strings are emptied here and are refilled only by ChangeDrive and
            ' ObtainDriveType, so anything that reads them must run after those calls.
            mstrRootFolder = ""
            mstrVolumeName = ""
            mstrDriveType = ""
            mblnCancel = False

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ClearVariables""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region " Sub Name: ChangeDrive "
    ''' <summary>
    ''' Uses mintIndex as a subscript into mstrDriveArray to pick the drive, records the drive as
    ''' mstrRootFolder, then sets the idle control state from its readiness. An index outside the
    ''' array throws before mstrDrive is assigned, so the Catch reports the error and mstrDrive
    ''' keeps its old value.
    ''' </summary>
    Private Sub ChangeDrive()
        Try
            'Obtain the new drive using the index as a subscript to the drive array
            mstrDrive = mstrDriveArray(mintIndex)
            mstrRootFolder = mstrDrive

            'Check the drive type to determine if we can scan the drive.
            'If the drive is not ready (for example a CD-ROM or floppy drive
            'without media) then we cannot scan it.
            ObtainDriveType(mstrDrive)

            ' Both branches set the same captions and leave the drive lists and Exit enabled; they
            ' differ only in Scan and the path-checking controls, which need a ready drive.
            If mblnDriveReady = True Then
                'Since the drive is a valid drive, change the appropriate buttons to indicate
                'the current drive.
                btnScan.Enabled = True
                ScanToolStripMenuItem.Enabled = True
                cboDrive.Enabled = True
                cboMenuDrive.Enabled = True
                btnCancel.Enabled = False
                CancelToolStripMenuItem.Enabled = False
                btnExit.Enabled = True
                ExitToolStripMenuItem.Enabled = True
                chkEnable.Enabled = True
                EnableCheckingPathsToolStripMenuItem.Enabled = True
                btnScan.Text = "Scan " & mstrDrive
                ScanToolStripMenuItem.Text = "Scan " & mstrDrive
                lblRootFolder.Text = "Current Base Folder: " & mstrDrive

            ElseIf mblnDriveReady = False Then

                'The drive is not ready, so do not allow the user to scan it.
                btnScan.Enabled = False
                ScanToolStripMenuItem.Enabled = False
                cboDrive.Enabled = True
                cboMenuDrive.Enabled = True
                btnCancel.Enabled = False
                CancelToolStripMenuItem.Enabled = False
                btnExit.Enabled = True
                ExitToolStripMenuItem.Enabled = True
                chkEnable.Enabled = False
                EnableCheckingPathsToolStripMenuItem.Enabled = False
                btnScan.Text = "Scan " & mstrDrive
                ScanToolStripMenuItem.Text = "Scan " & mstrDrive
                lblRootFolder.Text = "Current Base Folder: " & mstrDrive
            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ChangeDrive""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
#End Region
#Region " Sub Name: ObtainDriveType "
    ''' <summary>
    ''' Finds the DriveInfo whose Name equals strRoot exactly, so strRoot must be in root form such
    ''' as "C:\", with matching letter case. If no drive matches, mstrDriveType, mblnDriveReady and
    ''' mstrVolumeName keep the values they held before the call. DriveInfo.GetDrives is called
    ''' before the Try, so a failure while listing drives goes to the caller's handler rather than
    ''' to this one.
    ''' </summary>
    Private Sub ObtainDriveType(ByVal strRoot As String)

        'Declare all variables
        Dim arrDrives() As DriveInfo = DriveInfo.GetDrives()
        Dim dInfo As DriveInfo

        Try
            'Loop through the drive array to find the current drive such that we know
            'what type of drive we are dealing with and whether it is ready.
            For Each dInfo In arrDrives

                ' The loop does not exit on a match, but drive names are unique, so at most one
                ' entry sets the fields.
                If strRoot = dInfo.Name Then

                    mstrDriveType = dInfo.DriveType.ToString()
                    mblnDriveReady = dInfo.IsReady
                    'If the drive is ready then obtain the volume label
                    If dInfo.IsReady = True Then
                        ' The label is read only for a ready drive, because DriveInfo throws when
                        ' asked for the volume label of a drive that is not ready.
                        mstrVolumeName = dInfo.VolumeLabel
                    Else
                        mstrVolumeName = ""
                    End If
                End If
            Next dInfo

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ObtainDriveType""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region " Sub Name: ClearLabels "
    ''' <summary>
    ''' Blanks the ten statistics labels and the path box, and resets the base-folder heading to its
    ''' bare caption. The statistics heading is set back to "Drive Statistics" here in either mode.
    ''' A DoEvents call after each group lets the cleared text paint at once.
    ''' </summary>
    Private Sub ClearLabels()

        Try

            'Clear all of the labels and TextBoxes
            lblNormalFolders.Text = ""
            lblCompressedFolders.Text = ""
            lblHiddenFolders.Text = ""
            lblSystemFolders.Text = ""
            lblTotalFolders.Text = ""
            lblNormalFiles.Text = ""
            lblCompressedFiles.Text = ""
            lblHiddenFiles.Text = ""
            lblSystemFiles.Text = ""
            lblTotalFiles.Text = ""
            lblRootFolder.Text = "Current Base Folder: "
            lblDriveStats.Text = "Drive Statistics"

            'Just in case, allow some time after each of the labels are
            'updated to process other events
            Application.DoEvents()

            txtPath.Text = ""


            'Just in case, allow some time after each of the labels are
            'updated to process other events
            Application.DoEvents()

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ClearLabels""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
#Region " Sub Name: ScanSelectedFolder "
    '==========================================================================
    'This sub starts the scanning process for a user selected folder
    '==========================================================================
    Private Sub ScanSelectedFolder(ByVal strFolder As String)

        ' ClearVariables sets mblnCancel to False at the start of ScanDriveOrFolder, so this exit
        ' is taken only if something set it after that reset. The early exit raises no AllDone and
        ' leaves the bar style as it was.
        Try
            'If the user presses the cancel button, then quit.
            If mblnCancel = True Then
                Exit Sub
            End If

            'Set the style of the progress bar control
            prgFolders.Style = ProgressBarStyle.Marquee

            'Update the progress label to reflect current activity and the path for the
            'folder currently being processed
            lblProgress.Text = "Working:"

            ' mstrCurrentPath is assigned before the event is raised, so the value is already in
            ' place for whatever handles the "Current Path" notification.
            mstrCurrentPath = strFolder

            'Fire the event, and display the information in the path label
            RaiseEvent Scan("Current Path")

            'Recursively scan the selected folder
            ScanFolder(strFolder)

            ' After ScanFolder returns, the bar goes back to Blocks and the label to "Progress:",
            ' and mblnAllDone together with the "AllDone" event marks the end of the scan.
            prgFolders.Style = ProgressBarStyle.Blocks
            lblProgress.Text = "Progress:"


            mblnAllDone = True
            RaiseEvent Scan("AllDone")


        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ScanSelectedFolder""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' This is reached after the error message, and it restores the same bar style and
            ' label as the normal path and still raises AllDone, so the end of the scan is
            ' signalled on failure as well.
            prgFolders.Style = ProgressBarStyle.Blocks
            lblProgress.Text = "Progress:"

            mblnAllDone = True
            RaiseEvent Scan("AllDone")

        End Try

    End Sub
#End Region

#End Region 'Procedures

End Class 'frmScanner
