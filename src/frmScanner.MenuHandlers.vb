' Handles the scanner form's menu and option-control events, keeping each menu item in step with
' its matching checkbox or radio button and recording the choice in form-level fields such as
' mblnJoliet, mblnUDFJoliet, mblnLogPathViolations, mblnDisplayPathViolations and
' mintAllowedLength. Path checking has three states set from several places: off with a length of
' 260, Joliet with 64, or UDF Joliet with 128, and the log and display options are enabled only
' while a mode is on. Menu handlers react to Click while the checkbox and radio handlers (except
' chkEnable) react to CheckedChanged. So a menu handler that sets a control's Checked also runs
' that control's handler, and the lines after such an assignment must restate anything that
' handler changed. Every handler catches its own exceptions and reports them in a message box.
#Region "Option Statements"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports Statements"

Imports System.Diagnostics
Imports System.IO

#End Region

Partial Public Class frmScanner
    Inherits System.Windows.Forms.Form

#Region "Process Menu Item Event Handlers"

    ''' <summary>
    ''' Returns the form to its idle layout after a scan is cancelled, using mblnScanDrive and
    ''' mblnScanFolder to decide which input controls are usable again.
    ''' </summary>
    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles CancelToolStripMenuItem.Click
        Try
            ' Cancel is switched off and Scan switched on in both the button and the menu, so a
            ' new scan can be started right away.
            btnCancel.Enabled = False
            CancelToolStripMenuItem.Enabled = False
            btnScan.Enabled = True
            ScanToolStripMenuItem.Enabled = True

            ' Drive mode is tested first, so if both flags were set the drive layout wins; if
            ' neither is set, neither block runs and the mode controls keep their current state.
            If mblnScanDrive Then
                ' In drive mode the drive is picked from the combo boxes, so browsing for a folder
                ' is disabled and the Drive item is checked.
                BrowseToolStripMenuItem.Enabled = False
                btnBrowse.Enabled = False
                btnExit.Enabled = True
                cboDrive.Enabled = True
                cboMenuDrive.Enabled = True
                DriveToolStripMenuItem.Checked = True
                DriveToolStripMenuItem.Enabled = True
                ExitToolStripMenuItem.Enabled = True
                FolderToolStripMenuItem.Checked = False
                FolderToolStripMenuItem.Enabled = True
                rbtDrive.Checked = True
                rbtDrive.Enabled = True
                rbtFolder.Enabled = True
            ElseIf mblnScanFolder Then
                ' Folder mode is the reverse: browsing is enabled and both drive combo boxes and
                ' the Drive menu item are disabled.
                BrowseToolStripMenuItem.Enabled = True
                btnBrowse.Enabled = True
                btnExit.Enabled = True
                cboDrive.Enabled = False
                cboMenuDrive.Enabled = False
                DriveToolStripMenuItem.Checked = False
                DriveToolStripMenuItem.Enabled = False
                ExitToolStripMenuItem.Enabled = True
                FolderToolStripMenuItem.Checked = True
                FolderToolStripMenuItem.Enabled = True
                rbtDrive.Checked = False
                rbtDrive.Enabled = True
                rbtFolder.Enabled = True
            End If

            ' Statistics are turned off in the checkbox, the menu item and mblnEnableStats
            ' together, and the stats panel goes back to a fixed height of 36 before ClearForm
            ' runs.
            chkEnableStats.Checked = False
            chkEnableStats.Enabled = True
            DisplayDriveFolderStatisticsToolStripMenuItem.Checked = False
            DisplayDriveFolderStatisticsToolStripMenuItem.Enabled = True
            mblnEnableStats = False
            pnlDrvStats.Height = 36
            ClearForm()

            ' mblnCancel is set last, so an exception in any step above skips it and the catch
            ' block reports the error instead.
            mblnCancel = True
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""CancelToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Close raises the form's closing events, so an exception thrown while closing arrives in the
    ''' catch block below.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ExitToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The five priority handlers share one pattern: SetPriority gets a fixed label first, then all
    ''' five menu items are checked or unchecked by hand so exactly one shows the current level.
    ''' Because SetPriority runs before the checkmarks change, a failure there leaves the previous
    ''' item checked.
    ''' </summary>
    Private Sub IdleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles IdleToolStripMenuItem.Click
        Try
            SetPriority("Idle")
            IdleToolStripMenuItem.Checked = True
            BelowNormalToolStripMenuItem.Checked = False
            NormalToolStripMenuItem.Checked = False
            AboveNormalToolStripMenuItem.Checked = False
            RealTimeToolStripMenuItem.Checked = False
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""IdleToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as Idle; the label passed is "Below Normal", with its space.
    ''' </summary>
    Private Sub BelowNormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BelowNormalToolStripMenuItem.Click
        Try
            SetPriority("Below Normal")
            IdleToolStripMenuItem.Checked = False
            BelowNormalToolStripMenuItem.Checked = True
            NormalToolStripMenuItem.Checked = False
            AboveNormalToolStripMenuItem.Checked = False
            RealTimeToolStripMenuItem.Checked = False
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""BelowNormalToolStripItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, passing "Normal" and checking only the Normal item.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles NormalToolStripMenuItem.Click
        Try
            SetPriority("Normal")
            IdleToolStripMenuItem.Checked = False
            BelowNormalToolStripMenuItem.Checked = False
            NormalToolStripMenuItem.Checked = True
            AboveNormalToolStripMenuItem.Checked = False
            RealTimeToolStripMenuItem.Checked = False
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""NormalToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, passing "Above Normal" with its space.
    ''' </summary>
    Private Sub AboveNormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles AboveNormalToolStripMenuItem.Click
        Try
            SetPriority("Above Normal")
            IdleToolStripMenuItem.Checked = False
            BelowNormalToolStripMenuItem.Checked = False
            NormalToolStripMenuItem.Checked = False
            AboveNormalToolStripMenuItem.Checked = True
            RealTimeToolStripMenuItem.Checked = False
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""AboveNormalToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, passing "Real Time" with its space and checking only this item.
    ''' </summary>
    Private Sub RealTimeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RealTimeToolStripMenuItem.Click
        Try
            SetPriority("Real Time")
            IdleToolStripMenuItem.Checked = False
            BelowNormalToolStripMenuItem.Checked = False
            NormalToolStripMenuItem.Checked = False
            AboveNormalToolStripMenuItem.Checked = False
            RealTimeToolStripMenuItem.Checked = True
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""RealTimeToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' frmAbout is the form's default instance; ShowDialog(Me) shows it modally with this form as
    ''' owner, so the handler returns only after the About box closes.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        Try
            frmAbout.ShowDialog(Me)
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""AboutToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles path checking from the menu. The branch depends on Checked still holding the state
    ''' from before the click, because the handler flips the item itself and then sets chkEnable to
    ''' match.
    ''' </summary>
    Private Sub EnableCheckingPathsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles EnableCheckingPathsToolStripMenuItem.Click
        Try
            If Not EnableCheckingPathsToolStripMenuItem.Checked Then
                EnableCheckingPathsToolStripMenuItem.Checked = True
                ' chkEnable reacts only to Click, so setting Checked here does not run
                ' chkEnable_Click.
                chkEnable.Checked = True
                ' Turning checking on always starts in UDF Joliet mode with logging off and
                ' messages on. Setting rbtJoliet.Checked or rbtUdfJoliet.Checked runs their
                ' CheckedChanged handlers when the value changes, and the explicit assignments
                ' that follow restate the UDF state so the result does not depend on which of
                ' those handlers fired.
                JolietToolStripMenuItem.Enabled = True
                JolietToolStripMenuItem.Checked = False
                rbtJoliet.Enabled = True
                rbtJoliet.Checked = False
                mblnJoliet = False
                UDFJolietToolStripMenuItem.Enabled = True
                UDFJolietToolStripMenuItem.Checked = True
                rbtUdfJoliet.Enabled = True
                rbtUdfJoliet.Checked = True
                mblnUDFJoliet = True
                mintAllowedLength = 128
                ' Log and display options are offered only while a mode flag is set; here
                ' mblnUDFJoliet is True. The chkLog.Checked and chkDisplay.Checked assignments
                ' also run their CheckedChanged handlers, which write the same flags and menu
                ' checkmarks.
                If mblnJoliet Or mblnUDFJoliet Then
                    LogPathViolationsToolStripMenuItem.Enabled = True
                    LogPathViolationsToolStripMenuItem.Checked = False
                    chkLog.Enabled = True
                    chkLog.Checked = False
                    mblnLogPathViolations = False
                    DisplayMessageForPathViolationsToolStripMenuItem.Enabled = True
                    DisplayMessageForPathViolationsToolStripMenuItem.Checked = True
                    chkDisplay.Enabled = True
                    chkDisplay.Checked = True
                    mblnDisplayPathViolations = True
                Else
                    LogPathViolationsToolStripMenuItem.Enabled = False
                    LogPathViolationsToolStripMenuItem.Checked = False
                    chkLog.Enabled = False
                    chkLog.Checked = False
                    mblnLogPathViolations = False
                    DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                    DisplayMessageForPathViolationsToolStripMenuItem.Checked = False
                    chkDisplay.Enabled = False
                    chkDisplay.Checked = False
                    mblnDisplayPathViolations = False
                End If
            ElseIf EnableCheckingPathsToolStripMenuItem.Checked Then
                ' Turning checking off clears both modes, disables and unchecks every dependent
                ' option, and sets the limit back to 260.
                EnableCheckingPathsToolStripMenuItem.Checked = False
                ' Unchecking rbtJoliet or rbtUdfJoliet below runs its handler, which already
                ' disables the log and display controls and sets 260. The explicit lines also
                ' clear the checked state and flags that those handlers leave alone.
                chkEnable.Checked = False
                JolietToolStripMenuItem.Enabled = False
                JolietToolStripMenuItem.Checked = False
                rbtJoliet.Enabled = False
                rbtJoliet.Checked = False
                mblnJoliet = False
                UDFJolietToolStripMenuItem.Enabled = False
                UDFJolietToolStripMenuItem.Checked = False
                rbtUdfJoliet.Enabled = False
                rbtUdfJoliet.Checked = False
                mblnUDFJoliet = False
                LogPathViolationsToolStripMenuItem.Enabled = False
                LogPathViolationsToolStripMenuItem.Checked = False
                chkLog.Enabled = False
                chkLog.Checked = False
                mblnLogPathViolations = False
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                DisplayMessageForPathViolationsToolStripMenuItem.Checked = False
                chkDisplay.Enabled = False
                chkDisplay.Checked = False
                mblnDisplayPathViolations = False
                mintAllowedLength = 260
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""EnableCheckingPathsToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles Joliet mode from the menu. Unchecking turns off both modes, giving the 260 limit,
    ''' but it changes only Enabled on the log and display controls. Their checked state and the
    ''' mblnLogPathViolations and mblnDisplayPathViolations flags keep their values.
    ''' </summary>
    Private Sub JolietToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles JolietToolStripMenuItem.Click
        Try
            If Not JolietToolStripMenuItem.Checked Then
                JolietToolStripMenuItem.Checked = True
                ' Order matters when switching from UDF. rbtJoliet.Checked = True runs
                ' rbtJoliet_CheckedChanged (mblnJoliet True, 64), then rbtUdfJoliet.Checked =
                ' False runs the unchecked branch of rbtUdfJoliet_CheckedChanged, which sets
                ' mblnJoliet False, disables the log and display controls and sets 260.
                rbtJoliet.Checked = True
                UDFJolietToolStripMenuItem.Checked = False
                rbtUdfJoliet.Checked = False
                ' These lines run after both radio handlers and put back Enabled, mblnJoliet True
                ' and 64, so they must stay after the radio assignments.
                LogPathViolationsToolStripMenuItem.Enabled = True
                chkLog.Enabled = True
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = True
                chkDisplay.Enabled = True
                mblnJoliet = True
                mblnUDFJoliet = False
                mintAllowedLength = 64
            ElseIf JolietToolStripMenuItem.Checked Then
                ' Setting rbtJoliet.Checked to False runs its unchecked branch, which sets the
                ' same flags and the 260 limit; the UDF controls are cleared too, so no mode
                ' remains selected.
                JolietToolStripMenuItem.Checked = False
                rbtJoliet.Checked = False
                UDFJolietToolStripMenuItem.Checked = False
                rbtUdfJoliet.Checked = False
                LogPathViolationsToolStripMenuItem.Enabled = False
                chkLog.Enabled = False
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                chkDisplay.Enabled = False
                mblnJoliet = False
                mblnUDFJoliet = False
                mintAllowedLength = 260
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""JolietToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the Joliet handler for UDF Joliet, which sets a limit of 128 when selected and 260
    ''' when cleared.
    ''' </summary>
    Private Sub UDFJolietToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UDFJolietToolStripMenuItem.Click
        Try
            If Not UDFJolietToolStripMenuItem.Checked Then
                UDFJolietToolStripMenuItem.Checked = True
                ' Switching from Joliet: rbtUdfJoliet.Checked = True runs its handler (128), then
                ' rbtJoliet.Checked = False runs rbtJoliet's unchecked branch, which clears
                ' mblnUDFJoliet, disables logging and display and sets 260. The lines below
                ' restore mblnUDFJoliet True, the Enabled states and 128.
                rbtUdfJoliet.Checked = True
                JolietToolStripMenuItem.Checked = False
                rbtJoliet.Checked = False
                LogPathViolationsToolStripMenuItem.Enabled = True
                chkLog.Enabled = True
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = True
                chkDisplay.Enabled = True
                mblnJoliet = False
                mblnUDFJoliet = True
                mintAllowedLength = 128
            ElseIf UDFJolietToolStripMenuItem.Checked Then
                UDFJolietToolStripMenuItem.Checked = False
                rbtUdfJoliet.Checked = False
                JolietToolStripMenuItem.Checked = False
                rbtJoliet.Checked = False
                LogPathViolationsToolStripMenuItem.Enabled = False
                chkLog.Enabled = False
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                chkDisplay.Enabled = False
                mblnJoliet = False
                mblnUDFJoliet = False
                mintAllowedLength = 260
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""UDFJolietToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles logging from the menu. Setting chkLog.Checked runs chkLog_CheckedChanged, which
    ''' writes the same flag and checkmark; this does not loop, because setting a menu item's
    ''' Checked does not raise its Click event.
    ''' </summary>
    Private Sub LogPathViolationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles LogPathViolationsToolStripMenuItem.Click
        Try
            If LogPathViolationsToolStripMenuItem.Checked Then
                mblnLogPathViolations = False
                LogPathViolationsToolStripMenuItem.Checked = False
                chkLog.Checked = False
            Else
                mblnLogPathViolations = True
                LogPathViolationsToolStripMenuItem.Checked = True
                chkLog.Checked = True
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""LogPathViolationsToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for path-violation messages; chkDisplay_CheckedChanged runs from the
    ''' chkDisplay.Checked assignment and writes the same values.
    ''' </summary>
    Private Sub DisplayMessageForPathViolationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles DisplayMessageForPathViolationsToolStripMenuItem.Click
        Try
            If DisplayMessageForPathViolationsToolStripMenuItem.Checked Then
                mblnDisplayPathViolations = False
                DisplayMessageForPathViolationsToolStripMenuItem.Checked = False
                chkDisplay.Checked = False
            Else
                mblnDisplayPathViolations = True
                DisplayMessageForPathViolationsToolStripMenuItem.Checked = True
                chkDisplay.Checked = True
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""DisplayMessageForPathViolationsToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens Path.log from the application folder in Notepad. The existence check and the launch
    ''' build the path in two ways, concatenation and Path.Combine, which name the same file when
    ''' DirectoryPath has no trailing separator.
    ''' </summary>
    Private Sub ViewLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ViewLogFileToolStripMenuItem.Click
        Try
            ' File.Exists returns False rather than throwing for a missing or unreadable path, so
            ' those cases show the "no log file" message.
            If File.Exists(My.Application.Info.DirectoryPath & "\Path.log") Then
                Try
                    ' The inner catch reports a failure to start Notepad with its own message, and
                    ' the outer catch covers any other error. Process.Start returns without
                    ' waiting for Notepad to close.
                    Dim pciProcess As New ProcessStartInfo("notepad.exe", Path.Combine(My.Application.Info.DirectoryPath, "Path.log"))
                    pciProcess.WindowStyle = ProcessWindowStyle.Normal
                    Process.Start(pciProcess)
                Catch ex As Exception
                    MessageBox.Show("Unable to open log file. The system returned the following information:" & vbCrLf & _
                                    "Source: " & ex.Source & vbCrLf & _
                                    "Description: " & ex.Message, My.Application.Info.Title, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                MessageBox.Show("There is currently no log file.", My.Application.Info.Title, _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""ViewLogToolStripMenuItem_Click""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' This handler is bound to Click, not CheckedChanged, so code that sets chkEnable.Checked
    ''' never runs it. With the default AutoCheck, Checked already holds the new state when Click is
    ''' raised.
    ''' </summary>
    Private Sub chkEnable_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles chkEnable.Click
        Try
            ' Mirrors the menu handler but reads the checkbox's new state and never sets chkEnable
            ' itself. Enabling selects UDF Joliet with 128, and the same radio-handler interplay
            ' applies, with the explicit lines restating the final state.
            If chkEnable.Checked Then
                EnableCheckingPathsToolStripMenuItem.Checked = True
                JolietToolStripMenuItem.Enabled = True
                JolietToolStripMenuItem.Checked = False
                rbtJoliet.Enabled = True
                rbtJoliet.Checked = False
                mblnJoliet = False
                UDFJolietToolStripMenuItem.Enabled = True
                UDFJolietToolStripMenuItem.Checked = True
                rbtUdfJoliet.Enabled = True
                rbtUdfJoliet.Checked = True
                mblnUDFJoliet = True
                mintAllowedLength = 128
                ' mblnUDFJoliet was just set, so the log and display options are enabled with
                ' logging off and messages on.
                If mblnJoliet Or mblnUDFJoliet Then
                    LogPathViolationsToolStripMenuItem.Enabled = True
                    LogPathViolationsToolStripMenuItem.Checked = False
                    chkLog.Enabled = True
                    chkLog.Checked = False
                    mblnLogPathViolations = False
                    DisplayMessageForPathViolationsToolStripMenuItem.Enabled = True
                    DisplayMessageForPathViolationsToolStripMenuItem.Checked = True
                    chkDisplay.Enabled = True
                    chkDisplay.Checked = True
                    mblnDisplayPathViolations = True
                Else
                    LogPathViolationsToolStripMenuItem.Enabled = False
                    LogPathViolationsToolStripMenuItem.Checked = False
                    chkLog.Enabled = False
                    chkLog.Checked = False
                    mblnLogPathViolations = False
                    DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                    DisplayMessageForPathViolationsToolStripMenuItem.Checked = False
                    chkDisplay.Enabled = False
                    chkDisplay.Checked = False
                    mblnDisplayPathViolations = False
                End If
            ElseIf Not chkEnable.Checked Then
                ' Disabling matches the menu's off branch: every dependent control and flag is
                ' cleared and the limit returns to 260.
                EnableCheckingPathsToolStripMenuItem.Checked = False
                JolietToolStripMenuItem.Enabled = False
                JolietToolStripMenuItem.Checked = False
                rbtJoliet.Enabled = False
                rbtJoliet.Checked = False
                mblnJoliet = False
                UDFJolietToolStripMenuItem.Enabled = False
                UDFJolietToolStripMenuItem.Checked = False
                rbtUdfJoliet.Enabled = False
                rbtUdfJoliet.Checked = False
                mblnUDFJoliet = False
                LogPathViolationsToolStripMenuItem.Enabled = False
                LogPathViolationsToolStripMenuItem.Checked = False
                chkLog.Enabled = False
                chkLog.Checked = False
                mblnLogPathViolations = False
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                DisplayMessageForPathViolationsToolStripMenuItem.Checked = False
                chkDisplay.Enabled = False
                chkDisplay.Checked = False
                mblnDisplayPathViolations = False
                mintAllowedLength = 260
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""chkEnable_CheckedChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on user clicks and also whenever code sets chkDisplay.Checked, including the
    ''' path-checking handlers above, keeping mblnDisplayPathViolations and the menu checkmark equal
    ''' to the checkbox.
    ''' </summary>
    Private Sub chkDisplay_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles chkDisplay.CheckedChanged
        Try
            If Not chkDisplay.Checked Then
                mblnDisplayPathViolations = False
                DisplayMessageForPathViolationsToolStripMenuItem.Checked = False
            ElseIf chkDisplay.Checked Then
                mblnDisplayPathViolations = True
                DisplayMessageForPathViolationsToolStripMenuItem.Checked = True
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""chkDisplay_CheckedChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as chkDisplay for logging; it runs on code assignments too, so every path that sets
    ''' chkLog.Checked also updates mblnLogPathViolations.
    ''' </summary>
    Private Sub chkLog_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles chkLog.CheckedChanged
        Try
            If Not chkLog.Checked Then
                mblnLogPathViolations = False
                LogPathViolationsToolStripMenuItem.Checked = False
            ElseIf chkLog.Checked Then
                mblnLogPathViolations = True
                LogPathViolationsToolStripMenuItem.Checked = True
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""chkLog_CheckedChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking. The checked branch selects Joliet with 64; the
    ''' unchecked branch clears both mode flags and both menu checkmarks and sets 260. When the
    ''' selection moves between the two radio buttons, the final state comes from whichever handler
    ''' runs last, so code that sets Checked directly restates the state afterward.
    ''' </summary>
    Private Sub rbtJoliet_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbtJoliet.CheckedChanged
        Try
            If rbtJoliet.Checked Then
                JolietToolStripMenuItem.Checked = True
                UDFJolietToolStripMenuItem.Checked = False
                LogPathViolationsToolStripMenuItem.Enabled = True
                chkLog.Enabled = True
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = True
                chkDisplay.Enabled = True
                mblnJoliet = True
                mblnUDFJoliet = False
                mintAllowedLength = 64
            ElseIf Not rbtJoliet.Checked Then
                JolietToolStripMenuItem.Checked = False
                UDFJolietToolStripMenuItem.Checked = False
                LogPathViolationsToolStripMenuItem.Enabled = False
                chkLog.Enabled = False
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                chkDisplay.Enabled = False
                mblnJoliet = False
                mblnUDFJoliet = False
                mintAllowedLength = 260
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""rbtJoliet_CheckedChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Counterpart of rbtJoliet_CheckedChanged for UDF Joliet, using 128 when checked; the
    ''' unchecked branch also clears the Joliet menu checkmark and mblnJoliet and sets 260.
    ''' </summary>
    Private Sub rbtUdfJoliet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtUdfJoliet.CheckedChanged
        Try
            If rbtUdfJoliet.Checked Then
                UDFJolietToolStripMenuItem.Checked = True
                JolietToolStripMenuItem.Checked = False
                LogPathViolationsToolStripMenuItem.Enabled = True
                chkLog.Enabled = True
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = True
                chkDisplay.Enabled = True
                mblnJoliet = False
                mblnUDFJoliet = True
                mintAllowedLength = 128
            ElseIf Not rbtUdfJoliet.Checked Then
                UDFJolietToolStripMenuItem.Checked = False
                JolietToolStripMenuItem.Checked = False
                LogPathViolationsToolStripMenuItem.Enabled = False
                chkLog.Enabled = False
                DisplayMessageForPathViolationsToolStripMenuItem.Enabled = False
                chkDisplay.Enabled = False
                mblnJoliet = False
                mblnUDFJoliet = False
                mintAllowedLength = 260
            End If
        Catch ex As Exception
            MessageBox.Show("An error has occurred in procedure ""rbtUdfJoliet_CheckedChanged""" & vbCrLf & vbCrLf & _
                            "The system returned the following information:" & vbCrLf & _
                            "Source: " & ex.Source & vbCrLf & _
                            "Description: " & ex.Message, Info.AppTitle, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
