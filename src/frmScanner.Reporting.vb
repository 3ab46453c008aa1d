' Checks and reports path-length violations during a scan. Shared flags control it: mblnCancel
' stops all reporting once a scan is cancelled, mblnJoliet and mblnUDFJoliet pick the file system
' name and limit quoted, and mblnLogPathViolations and mblnDisplayPathViolations turn logging and
' the dialog on or off. A violation is appended to Path.log in the application folder, shown in an
' OK/Cancel dialog, or both. Cancel in that dialog calls StopScan. The menu handlers open web
' pages in the default browser.
Partial Public Class frmScanner
    Inherits System.Windows.Forms.Form

    Public Delegate Sub ScanEventHandler(ByVal strAction As String) 'This code defines a delegate, ScanEventHandler, that can accept a String parameter

    'For displaying only
    Private Function ReturnFile(ByVal strPath As String) As String
        Try
            Return IO.Path.GetFileName(strPath)
        Catch ex As Exception
            ' Errors after a cancel are swallowed silently; otherwise the user sees the details.
            ' Either way the caller gets an empty string rather than an exception.
            If mblnCancel Then
                Return ""
            Else
                MessageBox.Show("An error has occurred in procedure " & Chr(34) & "ReturnFile" & Chr(34) & vbCrLf & vbCrLf & _
                    "The system returned the following information:" & vbCrLf & _
                    "Source: " & ex.Source & vbCrLf & _
                    "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ""
            End If
        End Try
    End Function

    ''' <summary>
    ''' strType labels the item, strName names it, intLength is its measured length and strPath is
    ''' its location; each appears in both the log entry and the dialog.
    ''' </summary>
    Public Sub ReportError(ByVal strType As String, ByVal intLength As Integer, ByVal strPath As String, ByVal strName As String)

        '1. Log every error
        '2. Optionally, report every error

        Dim strCheck, strMax As String
        Dim writer As System.IO.StreamWriter = Nothing
        Dim dlgResult As DialogResult

        ' Joliet with a 64-character limit is the default when neither file system flag is set.
        strCheck = "Joliet"
        strMax = "64"

        ' Once a scan is cancelled, violations are neither logged nor shown.
        If mblnCancel Then Return

        If mblnJoliet Then
            strCheck = "Joliet"
            strMax = "64"
        End If

        ' This test runs after the Joliet one, so when both flags are true the report says "UDF
        ' with Joliet bridge" and 128.
        If mblnUDFJoliet Then
            strCheck = "UDF with Joliet bridge"
            strMax = "128"
        End If

        If mblnLogPathViolations Then
            Try
                ' The True argument appends, so entries build up across scans in ASCII text.
                writer = My.Computer.FileSystem.OpenTextFileWriter(My.Application.Info.DirectoryPath & "\Path.log", True, System.Text.Encoding.ASCII)
                writer.WriteLine(strType & ": " & strName)
                writer.WriteLine("Has a length of " & intLength.ToString)
                writer.WriteLine("Which exceeds the allowed length of " & strMax & " characters.")
                writer.WriteLine("File System: " & strCheck)
                writer.WriteLine("Path: " & strPath)
                ' vbCrLf plus WriteLine's own line ending leaves two blank lines between entries.
                writer.WriteLine(vbCrLf)
                writer.Close()

                'Enable both the log menu item and the button since we know a log file is present at this point
                ViewLogFileToolStripMenuItem.Enabled = True
                ' These are enabled only after a successful write, so a failed first write leaves
                ' them unchanged.
                btnViewLog.Enabled = True
            Catch ex As Exception
                MessageBox.Show("An error has occurred in procedure " & Chr(34) & "ReportError" & Chr(34) & vbCrLf & vbCrLf & _
                                           "The system returned the following information:" & vbCrLf & _
                                           "Source: " & ex.Source & vbCrLf & _
                                           "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A writer left open by a failed write is closed, so Path.log is not held open.
                If writer IsNot Nothing Then writer.Close()
            End Try
        End If


        If mblnDisplayPathViolations Then
            Try
                dlgResult = MessageBox.Show(strType & ": " & strName & vbCrLf & vbCrLf & _
                                            "Has a length of " & intLength.ToString & _
                                            " which exceeds the allowed length of " & strMax & _
                                            " characters for the " & strCheck & " file system." & vbCrLf & _
                                            vbCrLf & "Path: " & strPath, _
                                             Info.AppTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

                ' OK lets the scan go on to the next violation, while Cancel stops the scan and
                ' skips the rest of this method.
                If dlgResult = Windows.Forms.DialogResult.Cancel Then
                    Call StopScan()
                    Exit Sub
                End If

            Catch ex As Exception
                MessageBox.Show("An error has occurred in procedure " & Chr(34) & "ReportError" & Chr(34) & vbCrLf & vbCrLf & _
                                           "The system returned the following information:" & vbCrLf & _
                                           "Source: " & ex.Source & vbCrLf & _
                                           "Description: " & ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub VisitUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitUsToolStripMenuItem.Click
        ' Process.Start passes the web address to the shell, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/product.html")
    End Sub

End Class
