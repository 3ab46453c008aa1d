Imports System
Imports System.IO
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Diagnostics

Partial Public Class frmScanner
    Inherits System.Windows.Forms.Form

#Region "Event Handling"
    ''' <summary>
    ''' This runs after the form has closed. Process.Start hands the address to the shell, which
    ''' opens it with the default handler.
    ''' </summary>
    Private Sub frmScanner_FormClosed(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.FormClosedEventArgs) _
       Handles Me.FormClosed
        'Start the default Internet page
        System.Diagnostics.Process.Start("http://www.sample-vendor.example")
    End Sub
    Private Sub frmScanner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Verify user is logged in as an Administrator
            If Info.UserIsAdministrator = False Then
                MessageBox.Show("You must be logged as a user with Administrator privilege" & _
                    "s to run this program. " & ControlChars.CrLf & Info.AppTitle & " will now close.", Info.AppTitle, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            ' For example, major version 2 and minor version 1 give "<title> Version 2.1". The
            ' minor part is not padded.
            Me.Text = Info.AppTitle & " Version " & Info.AppShortVersion

            ' Must follow the Me.Text assignment, because the label copies the finished window
            ' title.
            lblTitle.Text = Me.Text
            ' Create an array with all logical drives on system
            mstrDriveArray = Info.DrivesLetter
            ' Clear all items in combo box
            Me.cboDrive.Items.Clear()
            ' The loop counter is a form field, so any other code that uses mintCount finds it
            ' overwritten here. An empty array has UBound -1, so the loop body does not run.
            For Me.mintCount = LBound(mstrDriveArray) To UBound(mstrDriveArray)
                ' Add all drives found to combo box
                Me.cboDrive.Items.Add(mstrDriveArray(mintCount))
            Next
            ' Both combo lists must be filled before either SelectedIndex is set. Selecting in one
            ' combo makes its change handler copy the index into the other.
            Me.cboMenuDrive.Items.Clear()
            For Me.mintCount = LBound(mstrDriveArray) To UBound(mstrDriveArray)
                ' Add all drives found to combo box
                Me.cboMenuDrive.Items.Add(mstrDriveArray(mintCount))
            Next
            ' Select the second drive in the list
            Me.cboDrive.SelectedIndex = 1
            ' The cboDrive change raised just above has already set this index and loaded the
            ' drive info. Index 1 needs at least two drives. With fewer, the assignment above
            ' throws and the Catch skips everything below, including attaching the Scan handler.
            Me.cboMenuDrive.SelectedIndex = 1
            ' Display drive properties of selected drive
            ChangeDrive()
            ' Start the main event handler
            AddHandler Scan, New ScanEventHandler(AddressOf FormActions)
            ' Display path box by default
            lblPath.Visible = True
            txtPath.Visible = True
            ' Minimize drive properties by default
            pnlDrvStats.Height = 36
            ' Disable cancel and browse buttons
            Me.btnCancel.Enabled = False
            Me.btnBrowse.Enabled = False
            Me.BrowseToolStripMenuItem.Enabled = False
            ' Set cursor to drive mode by default
            Me.rbtDrive.Checked = True
            Me.DriveToolStripMenuItem.Checked = True
            Me.FolderToolStripMenuItem.Checked = False
            Me.rbtFolder.Checked = False
            ' Disable the Cancel item on the menu
            Me.CancelToolStripMenuItem.Enabled = False
            ' Disable the Clear item on the menu
            Me.ClearToolStripMenuItem.Enabled = False
            ' Enable the Enable Checking Paths item on the menu
            Me.EnableCheckingPathsToolStripMenuItem.Enabled = True
            Me.EnableCheckingPathsToolStripMenuItem.Checked = False
            Me.chkEnable.Enabled = True
            Me.chkEnable.CheckState = CheckState.Unchecked
            ' The Joliet object is disabled
            Me.JolietToolStripMenuItem.Enabled = False
            Me.JolietToolStripMenuItem.Checked = False
            Me.rbtJoliet.Enabled = False
            Me.rbtJoliet.Checked = False
            ' Set the UdfJoliet option as the default one
            Me.UDFJolietToolStripMenuItem.Enabled = False
            Me.UDFJolietToolStripMenuItem.Checked = False
            Me.rbtUdfJoliet.Enabled = False
            Me.rbtUdfJoliet.Checked = True
            ' Disable the Log File object
            Me.LogPathViolationsToolStripMenuItem.Enabled = False
            Me.LogPathViolationsToolStripMenuItem.Checked = False
            Me.chkLog.Enabled = False
            Me.chkLog.CheckState = CheckState.Unchecked
            Me.DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
            Me.DisplayMessageForPathViolationsToolStripMenuItem.Checked = False
            Me.chkDisplay.Enabled = False
            Me.chkDisplay.Checked = True
            ' Initialize Path option to true
            Me.chkDisplayPath.Checked = True
            Me.DisplayPathToolStripMenuItem.Checked = True
            ' Disable the View Log results menu item (View results button)
            Me.ViewLogFileToolStripMenuItem.Enabled = False
            Me.btnViewLog.Enabled = False
            ' Enable the path text box
            Me.txtPath.Enabled = True
            ' Initialize variables
            mblnJoliet = False
            mblnUDFJoliet = False
            ' 260 is the Windows MAX_PATH limit, which counts the terminating null.
            mintAllowedLength = 260
            mblnLogPathViolations = False
            mblnDisplayPathViolations = False
            mblnScanDrive = True
            mblnScanFolder = False
            ' delete a path.log file if one exists
            If File.Exists(My.Application.Info.DirectoryPath & "\Path.log") Then
                ' The log is removed at every start, so it holds only this session's entries. If
                ' the delete fails, the Catch skips the remaining setup, including the priority
                ' menu state.
                File.Delete(My.Application.Info.DirectoryPath & "\Path.log")
            End If
            ' Initialize the drive properties
            GetDriveInfo(mstrDrive)
            ' Set the priority menu item to normal
            Me.NormalToolStripMenuItem.Checked = True
            ' Set priorities for NT platforms only
            If Info.OSMajorVersion >= 5 And Info.OSPlatform = "Win32NT" Then
                ' The above-normal and below-normal priority classes are offered only on NT-family
                ' systems of major version 5 or later. Note that And evaluates both conditions.
                Me.AboveNormalToolStripMenuItem.Enabled = True
                Me.BelowNormalToolStripMenuItem.Enabled = True
            Else
                Me.AboveNormalToolStripMenuItem.Enabled = False
                Me.BelowNormalToolStripMenuItem.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""DriveScanner_Load" & """" _
                & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
                & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
                & ControlChars.CrLf & "Description: " & ex.Message, _
                Info.AppTitle, MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Closing fires before FormClosed, so the timer and picture are already disposed when that
    ''' handler runs. Nothing after this point may use them.
    ''' </summary>
    Private Sub frmScanner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Release resources taken by the application
        Me.aTimer.Dispose()
        ' Dispose of the drive picture
        Me.picDrive.Dispose()
        ' Set the structure to nothing
        Me.mstrDriveInfo = Nothing
    End Sub
    ''' <summary>
    ''' Only the five exact strings below are recognised. Any other value leaves the priority
    ''' unchanged without raising an error.
    ''' </summary>
    Private Sub SetPriority(ByVal strPriority As String)
        Try
            ' This sub defines the scanner process priority
            Dim pCurrentProc As System.Diagnostics.Process
            ' Get the current process
            pCurrentProc = System.Diagnostics.Process.GetCurrentProcess()
            ' Set the priority according to passed argument (strPriority)
            Select Case strPriority
                ' These keys must match the caller's text exactly, including the inner spaces in
                ' "Below Normal", "Above Normal" and "Real Time".
                Case "Idle"
                    pCurrentProc.PriorityClass = ProcessPriorityClass.Idle
                Case "Below Normal"
                    pCurrentProc.PriorityClass = ProcessPriorityClass.BelowNormal
                Case "Normal"
                    pCurrentProc.PriorityClass = ProcessPriorityClass.Normal
                Case "Above Normal"
                    pCurrentProc.PriorityClass = ProcessPriorityClass.AboveNormal
                Case "Real Time"
                    pCurrentProc.PriorityClass = ProcessPriorityClass.RealTime
            End Select
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""SetPriority" & """" _
                & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
                & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
                & ControlChars.CrLf & "Description: " & ex.Message, _
                Info.AppTitle, MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Handles every Scan event. After whichever action ran, it always checks mstrCurrentPath
    ''' against 255 characters, even for "Count" and "Progress". So a long current path is reported
    ''' again each time any action is raised while that path is current. If mstrCurrentPath is
    ''' Nothing, the Length call throws and the Catch shows an error. Choosing Cancel in the warning
    ''' calls StopScan and returns.
    ''' </summary>
    Private Sub FormActions(ByVal strAction As String)
        Dim msgStopScan As DialogResult
        Try
            ' This sub serves as the main event handler of the application 
            Select Case strAction
                ' Skipped once mblnCancel is set. This keeps late counts from repainting labels
                ' that ClearForm has already blanked.
                Case "Count"
                    ' Display the folder and file count in the statistics panel
                    If Not mblnCancel Then
                        ' Display normal file count
                        Me.lblNormalFolders.Text = "Normal Folders: " & _
                            FormatNumber(mintNormalFolders, 0)
                        Me.lblNormalFolders.ForeColor = Color.Black
                        ' Display compressed folder count
                        Me.lblCompressedFolders.Text = "Compressed Folders: " & _
                            FormatNumber(mintCompressedFolders, 0)
                        Me.lblCompressedFolders.ForeColor = Color.Black
                        ' Hidden files
                        Me.lblHiddenFolders.Text = "Hidden Folders: " & _
                            FormatNumber(mintHiddenFolders, 0)
                        Me.lblSystemFolders.Text = "System Folders: " & _
                            FormatNumber(mintSystemFolders, 0)
                        ' Display total folders 
                        Me.lblTotalFolders.Text = "Total Folders: " & _
                            FormatNumber(mintTotalFolders, 0)
                        Me.lblTotalFolders.ForeColor = Color.Maroon
                        ' Display normal file count
                        Me.lblNormalFiles.Text = "Normal Files: " & _
                            FormatNumber(mintNormalFiles, 0)
                        ' Display compressed files
                        Me.lblCompressedFiles.Text = "Compressed Files: " & _
                            FormatNumber(mintCompressedFiles, 0)
                        ' Hidden files
                        Me.lblHiddenFiles.Text = "Hidden Files: " & _
                            FormatNumber(mintHiddenFiles, 0)
                        Me.lblSystemFiles.Text = "System Files: " & _
                            FormatNumber(mintSystemFiles, 0)
                        ' Display total files 
                        Me.lblTotalFiles.Text = "Total Files: " & _
                            FormatNumber(mintTotalFiles, 0)
                        Me.lblTotalFiles.ForeColor = Color.Maroon
                        ' Display current base drive or folder
                        If mblnScanDrive Then
                            ' Drive mode shows mstrRootFolder and folder mode shows
                            ' mstrSelectedFolder. If neither flag is set, the label keeps its old
                            ' text.
                            Me.lblRootFolder.Text = _
                                "Current Base Folder: " & mstrRootFolder
                        ElseIf mblnScanFolder Then
                            Me.lblRootFolder.Text = _
                                "Current Base Folder: " & mstrSelectedFolder
                        End If
                    End If
                ' DoEvents processes pending messages, so other handlers, such as a Cancel click,
                ' can run inside this branch. mblnCancel is read after that, so a cancel handled
                ' there blanks the path box instead of showing totals. Because mstrCurrentPath is
                ' replaced by the totals string, the length check below runs on that string.
                Case "AllDone"
                    ' Reset the all-done flag
                    mblnAllDone = False
                    ' Display scan results
                    Application.DoEvents()
                    ' Reset the progress bar
                    Me.prgFolders.Value = 0
                    ' Change the style back to block
                    Me.prgFolders.Style = ProgressBarStyle.Blocks
                    ' Display total counts at the Path box , only if action "Done" was finished 
                    ' succesfully, and not interrupted. Blank out the path box otherwise.
                    If Not mblnCancel Then
                        ' Create a variable to hold the results
                        mstrCurrentPath = "Total Folders: " & _
                        FormatNumber(mintTotalFolders, 0) & " Total Files: " & FormatNumber(mintTotalFiles, 0)
                        ' Display results
                        Me.txtPath.Text = mstrCurrentPath
                    Else
                        ' A cancelled scan leaves no partial totals in the path box.
                        Me.txtPath.Text = ""
                    End If
                    ' Disable the cancel button
                    Me.btnCancel.Enabled = False
                    ' Disable the cancel menu item
                    Me.CancelToolStripMenuItem.Enabled = False
                    ' Enable the find button
                    Me.btnScan.Enabled = True
                    ' Enable the find menu item
                    Me.ScanToolStripMenuItem.Enabled = True
                    ' Enable the exit button
                    Me.btnExit.Enabled = True
                    ' If scanning by drive, display the following
                    If mblnScanDrive = True Then
                        Me.cboDrive.Enabled = True
                        Me.cboMenuDrive.Enabled = True
                        Me.rbtDrive.Checked = True
                        Me.DriveToolStripMenuItem.Checked = True
                        Me.DriveToolStripMenuItem.Enabled = True
                        Me.FolderToolStripMenuItem.Enabled = True
                        Me.DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = True
                        Me.rbtFolder.Enabled = True
                        Me.rbtDrive.Enabled = True
                        Me.chkEnableStats.Enabled = True
                        ' If scanning by folder, display the following
                    ElseIf mblnScanFolder = True Then
                        ' In folder mode the drive combos are left in whatever state they had.
                        ' Only the folder and browse controls are restored.
                        Me.BrowseToolStripMenuItem.Enabled = True
                        Me.DriveToolStripMenuItem.Enabled = True
                        Me.DriveToolStripMenuItem.Checked = False
                        Me.FolderToolStripMenuItem.Enabled = True
                        Me.FolderToolStripMenuItem.Checked = True
                        Me.btnBrowse.Enabled = True
                        Me.BrowseToolStripMenuItem.Enabled = True
                        Me.rbtFolder.Checked = True
                        Me.rbtFolder.Enabled = True
                        Me.rbtDrive.Enabled = True
                        Me.chkEnableStats.Enabled = True
                        Me.DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = True
                    End If
                    Me.chkEnableStats.Enabled = True
                    ' Enable the exit menu item
                    Me.ExitToolStripMenuItem.Enabled = True
                    ' There are results to clear now
                    Me.ClearToolStripMenuItem.Enabled = True
                    ' Flushes the control changes above before returning to the caller.
                    Application.DoEvents()
                ' The bar fills as mintFBValue / mintFBMax. For example, 120 of 500 shows 24
                ' percent.
                Case "Progress"
                    ' Set the progress bar total value
                    Me.prgFolders.Maximum = mintFBMax
                    ' Check whether the current progress total is exceeded
                    If mintFBValue > mintFBMax Or mintFBValue < 0 _
                    Then
                        Me.prgFolders.Value = mintFBMax
                    Else
                        ' mintFBValue lies between 0 and mintFBMax here, so the Value setter
                        ' accepts it.
                        Me.prgFolders.Value = mintFBValue
                    End If
                Case "Current Path"
                    ' Display the current path at the path text box if displaying path option is 
                    ' enabled
                    If mblnDisplayPath Then
                        txtPath.Text = mstrCurrentPath
                    End If
            End Select
            ' This option verifies whether the length of the current path is greater than
            ' 255 characters
            If mstrCurrentPath.Length > 255 Then
                ' Send the following error message
                ReportError("Path", 255, mstrCurrentPath, mstrCurrentPath)
                ' Display a message if the current drive or folder path length exceeds the
                ' allowed length
                msgStopScan = MessageBox.Show("Path: " & """" & mstrCurrentPath & ControlChars.CrLf & _
                    ControlChars.CrLf & mstrCurrentPath & ControlChars.CrLf & ControlChars.CrLf & _
                    "Exceeds the Windows allowed path length of 255", Info.AppTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                ' If the cancel button is selected, stop the scan
                If msgStopScan = DialogResult.Cancel Then StopScan() : Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""FormActions" & """" _
                & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
                & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
                & ControlChars.CrLf & "Description: " & ex.Message, _
                Info.AppTitle, MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the Cancel button, this always returns the controls to drive mode, whatever mode the
    ''' scan used. The cancel flag is set last, so an exception in ClearForm leaves mblnCancel
    ''' unchanged.
    ''' </summary>
    Private Sub StopScan()
        Try
            ' Disable the cancel button
            Me.btnCancel.Enabled = False
            ' Disable the cancel menu item
            Me.CancelToolStripMenuItem.Enabled = False
            ' Enable the find button
            Me.btnScan.Enabled = True
            ' Enable the find menu item
            Me.ScanToolStripMenuItem.Enabled = True
            ' Enable the drive combo box
            Me.cboDrive.Enabled = True
            Me.cboMenuDrive.Enabled = True
            Me.DriveToolStripMenuItem.Checked = True
            Me.FolderToolStripMenuItem.Checked = False
            Me.DriveToolStripMenuItem.Enabled = True
            Me.FolderToolStripMenuItem.Enabled = True
            Me.rbtDrive.Checked = True
            Me.rbtFolder.Enabled = True
            Me.rbtDrive.Enabled = True
            ' Enable the exit button
            Me.btnExit.Enabled = True
            ' Enable the exit menu item
            Me.ExitToolStripMenuItem.Enabled = True
            ' The statistics option is cleared and the panel is collapsed to its 36-pixel height.
            ' The Cancel and Clear handlers do the same.
            Me.chkEnableStats.Checked = False
            Me.chkEnableStats.Enabled = True
            Me.DisplayDriveFolderStatisticsToolStripMenuItem.Checked = False
            Me.DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = True
            mblnEnableStats = False
            ' Minimize drive properties
            pnlDrvStats.Height = 36
            ' Release static text from results
            ClearForm()
            ' Change Cancel flag
            mblnCancel = True
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""StopScan" & """" _
                & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
                & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
                & ControlChars.CrLf & "Description: " & ex.Message, _
                Info.AppTitle, MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The two drive combos mirror each other. Setting cboMenuDrive's index raises its handler,
    ''' which sets this combo back to the same index. An unchanged index raises no further event, so
    ''' the exchange stops there. ChangeDrive and GetDriveInfo therefore run twice per selection:
    ''' first in the other handler, then here.
    ''' </summary>
    Private Sub cboDrive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDrive.SelectedIndexChanged

        Try
            ' Quit if there aren't any items in the combo box.
            If Me.cboDrive.Items.Count = 0 Then
                Return
            End If
            ' Verify that an item is selected.
            If mintIndex < 0 Or mintIndex > Me.cboDrive.Items.Count Then
                ' This tests the index stored by the previous change, before it is updated below.
                Exit Sub
            End If
            mintIndex = Me.cboDrive.SelectedIndex
            Me.cboMenuDrive.SelectedIndex = mintIndex
            ' Display the selected drive properties
            ChangeDrive()

            ' When the selection is cleared to -1, SelectedItem is Nothing and ToString throws
            ' into the Catch.
            GetDriveInfo(Me.cboDrive.SelectedItem.ToString())
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""cboDrive_SelectedIndexChanged" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of cboDrive_SelectedIndexChanged with the two combos swapped. Any change to one
    ''' handler needs the same change in the other.
    ''' </summary>
    Private Sub cboMenuDrive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMenuDrive.SelectedIndexChanged
        Try
            ' Quit if there aren't any items in the combo box.
            If Me.cboMenuDrive.Items.Count = 0 Then
                Return
            End If
            ' Verify that an item is selected.
            If mintIndex < 0 Or mintIndex > Me.cboMenuDrive.Items.Count Then
                Exit Sub
            End If
            mintIndex = Me.cboMenuDrive.SelectedIndex
            Me.cboDrive.SelectedIndex = mintIndex
            ' Display the selected drive properties
            ChangeDrive()

            GetDriveInfo(Me.cboMenuDrive.SelectedItem.ToString())


        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ToolStripComboBox1_SelectedIndexChanged" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The button and the Scan menu item share ScanDriveOrFolder, so both start the same scan.
    ''' </summary>
    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Try
            ' Scan the selected drive or folder
            ScanDriveOrFolder()
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""btnScan_Click" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub ScanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanToolStripMenuItem.Click
        Try
            ' Scan the selected drive or folder
            ScanDriveOrFolder()
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ScanToolStripMenuItem_Click" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' This handler only restores controls and sets mblnCancel. Stopping the work depends on code
    ''' that reads that flag. Unlike StopScan, it keeps folder mode when a folder was being scanned.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel the scan
            ' Disable the cancel button
            Me.btnCancel.Enabled = False
            ' Disable the cancel menu item
            Me.CancelToolStripMenuItem.Enabled = False
            ' Enable the find button
            Me.btnScan.Enabled = True
            ' Enable the find menu item
            Me.ScanToolStripMenuItem.Enabled = True
            If mblnScanDrive Then
                Me.BrowseToolStripMenuItem.Enabled = False
                Me.btnBrowse.Enabled = False
                Me.btnExit.Enabled = True
                Me.cboDrive.Enabled = True
                Me.cboMenuDrive.Enabled = True
                Me.DriveToolStripMenuItem.Checked = True
                Me.DriveToolStripMenuItem.Enabled = True
                Me.ExitToolStripMenuItem.Enabled = True
                Me.FolderToolStripMenuItem.Checked = False
                Me.FolderToolStripMenuItem.Enabled = True
                Me.rbtDrive.Checked = True
                Me.rbtDrive.Enabled = True
                Me.rbtFolder.Enabled = True
            ElseIf mblnScanFolder Then
                Me.BrowseToolStripMenuItem.Enabled = True
                Me.btnBrowse.Enabled = True
                Me.btnExit.Enabled = True
                ' In folder mode the drive comes from the chosen folder, so the drive combos stay
                ' disabled.
                Me.cboDrive.Enabled = False
                Me.cboMenuDrive.Enabled = False
                Me.DriveToolStripMenuItem.Checked = False
                Me.DriveToolStripMenuItem.Enabled = False
                Me.ExitToolStripMenuItem.Enabled = True
                Me.FolderToolStripMenuItem.Checked = True
                Me.FolderToolStripMenuItem.Enabled = True
                Me.rbtDrive.Checked = False
                Me.rbtDrive.Enabled = True
                Me.rbtFolder.Enabled = True
            End If

            ' The same statistics reset as in StopScan and the Clear menu item.
            Me.chkEnableStats.Checked = False
            Me.chkEnableStats.Enabled = True
            Me.DisplayDriveFolderStatisticsToolStripMenuItem.Checked = False
            Me.DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = True
            mblnEnableStats = False
            pnlDrvStats.Height = 36
            ' Release static text from results
            ClearForm()
            ' Change Cancel flag
            mblnCancel = True
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""btnCancel_Click" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
              MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' Exit the application
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""btnExit_Click" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Call the browse procedure
        Browse()
    End Sub
    Private Sub BrowseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseToolStripMenuItem.Click
        ' Call the browse procedure
        Browse()
    End Sub
    ''' <summary>
    ''' Shared by the Browse button and menu item. Scan is re-enabled only when a folder on a ready
    ''' drive is chosen. An empty pick or a bare drive root leaves Scan disabled.
    ''' </summary>
    Private Sub Browse()
        Try
            ' Browse for a folder to scan
            If mstrBrowsedFolder = "" Then

                ' You can specify the initial folder (in this case, the
                ' Win32 desktop special folder) by setting the RootFolder
                ' parameter like this:
                FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop

            Else

                ' You can also set the RootFolder explicitly to one of the
                ' My Computer, My Documents, or Favorites virtual folders.
                FolderBrowserDialog1.RootFolder = mstrBrowsedFolder

            End If

            ' Set the Dialog's descriptive text
            FolderBrowserDialog1.Description = "Browse for Folder to Scan"

            ' Show the dialog and get result.
            FolderBrowserDialog1.ShowDialog()

            ' The dialog result is not checked. If the dialog is cancelled, SelectedPath keeps its
            ' previous value, so an earlier folder is reused.
            mstrSelectedFolder = FolderBrowserDialog1.SelectedPath

            If mstrSelectedFolder = "" Then
                MessageBox.Show("No folder was selected. Please select a folder.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Scan stays disabled until a valid folder is picked.
                Me.btnScan.Enabled = False
                Me.ScanToolStripMenuItem.Enabled = False
                Exit Sub
            End If

            'If the user selected a drive but wanted to select a folder within the drive
            If mstrSelectedFolder.Length = 3 Then
                ' A length of 3 is a bare root such as "C:\".
                MessageBox.Show("No folder was selected. Please select a folder. Select ""Drive"" to scan a drive.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.btnScan.Enabled = False
                Me.ScanToolStripMenuItem.Enabled = False
                Exit Sub
            End If


            ' Takes the first three characters, so "D:\Data\Logs" gives "D:\". This relies on a
            ' drive-letter path.
            mstrDrive = mstrSelectedFolder.Substring(0, 3)
            ' Verify if drive is ready 
            GetDriveInfo(mstrDrive)
            ' GetDriveInfo sets mblnDriveReady. If the drive is not ready, Scan and the base
            ' folder label keep their earlier state.
            If mblnDriveReady = True Then
                ' Find the type of drive
                ObtainDriveType(mstrDrive)
                ' Display the folder to be scanned
                Me.btnScan.Text = "Scan"
                Me.ScanToolStripMenuItem.Text = "Scan"
                Me.btnScan.Enabled = True
                Me.ScanToolStripMenuItem.Enabled = True
                lblRootFolder.Text = "Current Base Folder: " & mstrSelectedFolder
            End If

            ' Dispose of the dialog
            FolderBrowserDialog1.Dispose()

        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""Browse" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
            ' Disposes the dialog on the error path as well, since the Dispose call in the Try is
            ' skipped when an exception occurs.
            If Not (FolderBrowserDialog1 Is Nothing) Then
                FolderBrowserDialog1.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Resets the display and the statistics option but leaves mblnCancel and the scan mode
    ''' untouched.
    ''' </summary>
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        Try
            ' Clears the static text from the form
            ClearForm()
            ' Clear the Display Drive/Folder Statistics option
            Me.chkEnableStats.Checked = False
            Me.chkEnableStats.Enabled = True
            mblnEnableStats = False
            pnlDrvStats.Height = 36
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ClearToolStripMenuItem_Click" & """" _
               & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following in" _
               & "formation:" & ControlChars.CrLf & "Source: " & ex.Source _
               & ControlChars.CrLf & "Description: " & ex.Message, _
               Info.AppTitle, MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
End Class
