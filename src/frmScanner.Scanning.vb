' Walks a drive or folder tree, reports every file or folder name longer than mintAllowedLength
' through ReportError, and adds each item to shared counters of hidden, system, compressed, normal
' and total files and folders. ScanDrive reads the drive root's own files and its top-level
' folders, then passes each kept top-level folder to ScanFolder, which recurses depth first. Each
' folder's files are read by its parent's loop, so only a top-level or selected folder reads its
' own files. Progress is published by first setting fields such as mstrCurrentPath, mintFBValue
' and the counters and then raising Scan with a tag string. GetDriveInfo and FormatBytes write a
' drive summary into the form's text box and label, and ReturnFolder maps a path to a folder.
Imports System.IO

Partial Public Class frmScanner
    Inherits System.Windows.Forms.Form

#Region " Procedures "

    ''' <summary>
    ''' Enumerates the root once, checks the root's files only when strDrive is itself a root, sets
    ''' the progress maximum, then handles each top-level folder and hands it to ScanFolder. The
    ''' scan ends with mblnAllDone set and the "AllDone" event, on both the normal and the error
    ''' path.
    ''' </summary>
    Private Sub ScanDrive(ByVal strDrive As String)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Purpose: This procedure scans files and folders   '
        '         looking for long file and folder names.  '
        '                                                  '
        'Inputs: strDrive = drive to scan                  '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''

        Try

            Dim FolderInfo As DirectoryInfo
            Dim SubFolderInfo As DirectoryInfo
            Dim SubFolders() As DirectoryInfo
            Dim FilePath As String
            Dim FileNames() As String
            Dim FileNameLength As Integer
            Dim Folder As String
            ' Path.GetPathRoot reduces any path to its drive root, so "C:\" and "C:\Data" both
            ' give "C:\" and the top-level folders are always read from the root.
            Dim Root As String = Path.GetPathRoot(strDrive)

            FolderInfo = New DirectoryInfo(Root)
            ' Both enumerations run before the cancel check, so a drive that is not ready or a
            ' denied root fails here and goes to the outer catch, which still raises "AllDone".
            SubFolders = FolderInfo.GetDirectories("*.*")
            FileNames = Directory.GetFiles(Root)

            ' Leaving here raises no "AllDone" and leaves mblnAllDone as it was.
            If mblnCancel = True Then

                Exit Sub

            End If

            ' Only a bare root such as "C:\" passes this test. For "C:\Data" the root's own files
            ' are skipped and mstrDriveType is not refreshed.
            If Root = strDrive Then

                ' Sets mstrDriveType, which the progress maximum below and the DoEvents choice in
                ' ScanFolder both compare against.
                GetDriveType(Root)

                'Get length of root files with long file names
                'and report errors, if any.
                For Each FilePath In FileNames

                    Folder = Path.GetFileName(FilePath)
                    ' The check is strictly greater than, so with mintAllowedLength at 20 a
                    ' 21-character name is reported and a 20-character name is not.
                    FileNameLength = Folder.Length

                    If FileNameLength > mintAllowedLength Then

                        ReportError("File", FileNameLength, FilePath, Folder)

                    End If

                    ' Lets the form repaint and process queued messages, since the whole scan runs
                    ' in the same thread as the window.
                    Application.DoEvents()

                    'Update counter and display progress in calling form.
                    Try

                        If mblnEnableStats = True Then

                            ' The branches are tried in order and only the first match counts. A
                            ' file with all three flags adds to all three counters, but a Hidden
                            ' and Compressed file without System matches the Hidden branch and
                            ' adds only to hidden and total. Every branch adds exactly one to the
                            ' total, and each test reads the attributes from disk again.
                            If (File.GetAttributes(FilePath) And (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed)) = (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed) Then

                                mintCompressedFiles += 1
                                mintHiddenFiles += 1
                                mintSystemFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And (FileAttributes.Hidden Or FileAttributes.System)) = (FileAttributes.Hidden Or FileAttributes.System) Then

                                mintHiddenFiles += 1
                                mintSystemFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And FileAttributes.Hidden) = FileAttributes.Hidden Then

                                mintHiddenFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And FileAttributes.System) = FileAttributes.System Then

                                mintSystemFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And FileAttributes.Compressed) = FileAttributes.Compressed Then

                                mintCompressedFiles += 1
                                mintTotalFiles += 1

                            Else

                                mintNormalFiles += 1
                                mintTotalFiles += 1

                            End If

                        Else

                            ' With statistics off only the total is kept, so the per-kind counters
                            ' stay where they were.
                            mintTotalFiles += 1

                        End If

                    Catch exc As Exception
                        ' A failed attribute read shows the error and leaves every counter for
                        ' this file unchanged, including the total. The loop still raises "Count"
                        ' and moves on to the next file.
                        MessageBox.Show("An error has occurred in procedure """ & "ScanDrive" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Scan carries only a tag, so a listener takes the numbers from the fields
                    ' updated just above.
                    RaiseEvent Scan("Count")

                    Application.DoEvents()

                Next
            End If

            ' Reset for each scan because it drives the progress value, which is compared against
            ' mintFBMax below.
            mintFolderCount = 0

            If FolderInfo.GetDirectories("*.*").Length >= 0 Then

                ' mstrDriveType holds the value from the last call to GetDriveType, which only
                ' runs when strDrive is a root. For a fixed drive with 12 top-level folders the
                ' maximum becomes 10. Any other drive type uses all 12.
                If mstrDriveType <> "Fixed" Then

                    mintFBMax = SubFolders.Length
                    mintNumberFolders = SubFolders.Length
                Else

                    mintFBMax = SubFolders.Length - 2
                    mintNumberFolders = SubFolders.Length - 2

                End If

                'Get length of root folders with long folder names
                'and report errors, if any.
                For Each SubFolderInfo In SubFolders
                    Application.DoEvents()

                    Folder = SubFolderInfo.Name
                    FileNameLength = Folder.Length

                    ' The length check runs before the exclusion filter, so a long-named excluded
                    ' root folder is still reported here.
                    If FileNameLength > mintAllowedLength Then

                        ReportError("Folder", FileNameLength, SubFolderInfo.FullName, Folder)

                    End If

                    ' InStr returns 0 when the text is absent, and the test looks anywhere in the
                    ' full path. A folder whose path contains any of the three names is not
                    ' counted, gets no progress update and is not scanned.
                    If (InStr(SubFolderInfo.FullName, "System Volume Information") = 0) And (InStr(SubFolderInfo.FullName, "RECYCLER") = 0) And (InStr(SubFolderInfo.FullName, "AntiPhishing") = 0) Then

                        Try

                            'Update counter and display progress in calling form.
                            If mblnEnableStats = True Then

                                ' Uses the same first-match order as the file tally, applied to
                                ' the attributes of the DirectoryInfo returned by the enumeration.
                                If (SubFolderInfo.Attributes And (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed)) = (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed) Then

                                    mintCompressedFolders += 1
                                    mintHiddenFolders += 1
                                    mintSystemFolders += 1
                                    mintTotalFolders += 1

                                ElseIf (SubFolderInfo.Attributes And (FileAttributes.Hidden Or FileAttributes.System)) = (FileAttributes.Hidden Or FileAttributes.System) Then

                                    mintHiddenFolders += 1
                                    mintSystemFolders += 1
                                    mintTotalFolders += 1

                                ElseIf (SubFolderInfo.Attributes And FileAttributes.System) = FileAttributes.System Then

                                    mintSystemFolders += 1
                                    mintTotalFolders += 1

                                ElseIf (SubFolderInfo.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then

                                    mintHiddenFolders += 1
                                    mintTotalFolders += 1

                                ElseIf (SubFolderInfo.Attributes And FileAttributes.Compressed) = FileAttributes.Compressed Then

                                    mintCompressedFolders += 1
                                    mintTotalFolders += 1

                                Else

                                    mintNormalFolders += 1
                                    mintTotalFolders += 1

                                End If

                            Else

                                mintTotalFolders += 1

                            End If

                        Catch exc As Exception
                            MessageBox.Show("An error has occurred in procedure """ & "ScanFolder" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        ' Counts only kept folders, and this count becomes the progress value.
                        mintFolderCount += 1

                        RaiseEvent Scan("Count")

                        ' The bar stops at its maximum when fewer folders were left out than the
                        ' maximum allows for.
                        If mintFolderCount <= mintFBMax Then

                            ' Both fields are set before "Progress" is raised so the listener
                            ' reads the current folder and value.
                            mstrRootFolder = SubFolderInfo.FullName
                            mintFBValue = mintFolderCount

                            RaiseEvent Scan("Progress")

                            Application.DoEvents()

                        End If
                        If SubFolders.Length > 0 Then

                            mstrRootFolder = SubFolderInfo.FullName

                        Else

                            mstrRootFolder = Root

                        End If

                        ' Set before "Current Path" is raised. The recursion that follows then
                        ' keeps overwriting it with file paths.
                        mstrCurrentPath = SubFolderInfo.FullName

                        RaiseEvent Scan("Current Path")
                        ' A top-level folder like "C:\Data" has its last backslash at index 2, so
                        ' ScanFolder reads its own files. After a cancel the call returns at once,
                        ' but this loop still counts the remaining root folders.
                        ScanFolder(mstrRootFolder)

                    End If

                Next

                ' Reached after every top-level folder has been handled, including when a cancel
                ' stopped the recursion partway.
                mblnAllDone = True

                RaiseEvent Scan("AllDone")

            End If

        Catch exc As Exception
            MessageBox.Show("An error has occurred in procedure """ & "ScanDrive" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Raising "AllDone" on failure too means a listener waiting for the end always gets it
            ' once the scan has started.
            mblnAllDone = True
            RaiseEvent Scan("AllDone")
        End Try

    End Sub

    ''' <summary>
    ''' Depth first. For each kept child folder it checks the child's name, tallies it, reads the
    ''' child's files and then recurses into it. The recursive call therefore skips the child's
    ''' files, which were already read. Any exception abandons the rest of this folder, and the
    ''' caller's loop goes on with the next sibling.
    ''' </summary>
    Private Sub ScanFolder(ByVal strFolder As String)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Purpose: This procedure recursively scans files and       '
        '         folders looking for long file and folder names.  '
        '                                                          '
        'Inputs: strFolder = folder to scan                        '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim FolderInfo As DirectoryInfo
        Dim SubFolderInfo As DirectoryInfo
        Dim Folders() As DirectoryInfo
        Dim FileName As String
        Dim FileNameLength As Integer
        Dim Files() As String
        Dim FilePath As String
        Dim Folder As String

        ' Checked before any enumeration, so a cancelled scan unwinds without touching the disk.
        If mblnCancel = True Then

            Exit Sub

        End If

        Try
            Application.DoEvents()

            FolderInfo = New DirectoryInfo(strFolder)
            ' An access-denied folder throws here, which skips its whole subtree after showing a
            ' message.
            Folders = FolderInfo.GetDirectories("*.*")

            'Get length of files with long file names
            'and report errors, if any. Only a top-level folder's own files (drive mode), or the
            'selected folder's (folder mode), are read here; the loop below reads the files of
            'each subfolder.
            If (strFolder.LastIndexOf("\") = 2) And mblnScanDrive = True Or mblnScanFolder = True And strFolder = mstrSelectedFolder Then

                Files = Directory.GetFiles(strFolder)

                For Each FilePath In Files

                    FileName = ReturnFile(FilePath)

                    FileNameLength = FileName.Length

                    If FileNameLength > mintAllowedLength Then

                        ReportError("File", FileNameLength, FilePath, FileName)

                    End If

                    Application.DoEvents()

                    'Update counter and display progress in calling form.
                    If mblnEnableStats = True Then

                        Try

                            If (File.GetAttributes(FilePath) And (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed)) = (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed) Then

                                mintCompressedFiles += 1
                                mintHiddenFiles += 1
                                mintSystemFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And (FileAttributes.Hidden Or FileAttributes.System)) = (FileAttributes.Hidden Or FileAttributes.System) Then

                                mintHiddenFiles += 1
                                mintSystemFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And FileAttributes.Hidden) = FileAttributes.Hidden Then

                                mintHiddenFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And FileAttributes.System) = FileAttributes.System Then

                                mintSystemFiles += 1
                                mintTotalFiles += 1

                            ElseIf (File.GetAttributes(FilePath) And FileAttributes.Compressed) = FileAttributes.Compressed Then

                                mintCompressedFiles += 1
                                mintTotalFiles += 1

                            Else

                                mintNormalFiles += 1
                                mintTotalFiles += 1

                            End If

                        Catch exc As Exception
                            MessageBox.Show("An error has occurred in procedure """ & "ScanFolder" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    Else

                        mintTotalFiles += 1

                    End If

                    RaiseEvent Scan("Count")

                    ' The path is set before "Current Path" is raised, so the listener shows the
                    ' file just handled.
                    mstrCurrentPath = FilePath

                    Application.DoEvents()

                    RaiseEvent Scan("Current Path")

                Next

            End If

            'Get length of folders with long folder names
            'and report errors, if any.
            For Each SubFolderInfo In Folders

                ' DoEvents runs per folder only for removable drives. In folder mode mstrDriveType
                ' keeps whatever value an earlier drive scan left.
                If mstrDriveType = "Removable" Then
                    Application.DoEvents()
                End If

                ' Unlike ScanDrive, the filter here comes before the name check, so excluded
                ' folders below the top level are never reported.
                If (InStr(SubFolderInfo.FullName, "System Volume Information") = 0) And (InStr(SubFolderInfo.FullName, "RECYCLER") = 0) And (InStr(SubFolderInfo.FullName, "AntiPhishing") = 0) Then

                    Folder = SubFolderInfo.Name

                    FileNameLength = Folder.Length

                    If FileNameLength > mintAllowedLength Then

                        ReportError("Folder", FileNameLength, SubFolderInfo.FullName, Folder)

                    End If

                    'Update counter and display progress in calling form.
                    If mblnEnableStats = True Then

                        Try

                            ' Same first-match tally as for files. Only an item with all three
                            ' flags adds to the compressed counter together with the others.
                            If (SubFolderInfo.Attributes And (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed)) = (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed) Then

                                mintCompressedFolders += 1
                                mintHiddenFolders += 1
                                mintSystemFolders += 1
                                mintTotalFolders += 1

                            ElseIf (SubFolderInfo.Attributes And (FileAttributes.Hidden Or FileAttributes.System)) = (FileAttributes.Hidden Or FileAttributes.System) Then

                                mintHiddenFolders += 1
                                mintSystemFolders += 1
                                mintTotalFolders += 1

                            ElseIf (SubFolderInfo.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then

                                mintHiddenFolders += 1
                                mintTotalFolders += 1

                            ElseIf (SubFolderInfo.Attributes And FileAttributes.System) = FileAttributes.System Then

                                mintSystemFolders += 1
                                mintTotalFolders += 1

                            ElseIf (SubFolderInfo.Attributes And FileAttributes.Compressed) = FileAttributes.Compressed Then

                                mintCompressedFolders += 1
                                mintTotalFolders += 1

                            Else

                                mintNormalFolders += 1
                                mintTotalFolders += 1

                            End If

                        Catch exc As Exception
                            MessageBox.Show("An error has occurred in procedure """ & "ScanFolder" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    Else

                        mintTotalFolders += 1

                    End If

                    RaiseEvent Scan("Count")

                    'Get length of files with long file names
                    'and report errors, if any.
                    For Each FilePath In Directory.GetFiles(SubFolderInfo.FullName)

                        Application.DoEvents()

                        FileName = ReturnFile(FilePath)

                        FileNameLength = FileName.Length

                        If FileNameLength > mintAllowedLength Then

                            ReportError("File", FileNameLength, FilePath, FileName)

                        End If

                        'Update counter and display progress in calling form.
                        If mblnEnableStats = True Then

                            Try

                                If (File.GetAttributes(FilePath) And (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed)) = (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Compressed) Then

                                    mintCompressedFiles += 1
                                    mintHiddenFiles += 1
                                    mintSystemFiles += 1
                                    mintTotalFiles += 1

                                ElseIf (File.GetAttributes(FilePath) And (FileAttributes.Hidden Or FileAttributes.System)) = (FileAttributes.Hidden Or FileAttributes.System) Then

                                    mintHiddenFiles += 1
                                    mintSystemFiles += 1
                                    mintTotalFiles += 1

                                ElseIf (File.GetAttributes(FilePath) And FileAttributes.Hidden) = FileAttributes.Hidden Then

                                    mintHiddenFiles += 1
                                    mintTotalFiles += 1

                                ElseIf (File.GetAttributes(FilePath) And FileAttributes.System) = FileAttributes.System Then

                                    mintSystemFiles += 1
                                    mintTotalFiles += 1

                                ElseIf (File.GetAttributes(FilePath) And FileAttributes.Compressed) = FileAttributes.Compressed Then

                                    mintCompressedFiles += 1
                                    mintTotalFiles += 1

                                Else

                                    mintNormalFiles += 1
                                    mintTotalFiles += 1

                                End If

                            Catch exc As Exception
                                MessageBox.Show("An error has occurred in procedure """ & "ScanFolder" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                        Else

                            mintTotalFiles += 1

                        End If

                        RaiseEvent Scan("Count")

                        mstrCurrentPath = FilePath

                        RaiseEvent Scan("Current Path")

                        Application.DoEvents()

                    Next

                End If

                ' Repeats the exclusion test so only kept folders are entered. The cancel test
                ' ends this level before another recursion starts.
                If (InStr(SubFolderInfo.FullName, "System Volume Information") = 0) And (InStr(SubFolderInfo.FullName, "RECYCLER") = 0) And (InStr(SubFolderInfo.FullName, "AntiPhishing") = 0) Then

                    If mblnCancel = False Then

                        ScanFolder(SubFolderInfo.FullName)

                    Else

                        Exit Sub

                    End If

                End If

            Next

        Catch exc As Exception
            ' Reports the failure for this folder only. Counters already updated stay as they are.
            MessageBox.Show("An error has occurred in procedure """ & "ScanFolder" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Matches strRoot against each DriveInfo.Name, for example "C:\". An input without the
    ''' trailing backslash, or a drive that is not listed, leaves mstrDriveType unchanged.
    ''' </summary>
    Private Sub GetDriveType(ByVal strRoot As String)

        ''''''''''''''''''''''''''''''''''''''''''
        'Purpose: This procedure gets the drive  '
        '         type.                          '
        '                                        '
        'Inputs: strRoot = root of scanned drive '
        ''''''''''''''''''''''''''''''''''''''''''

        Dim driveList() As DriveInfo = DriveInfo.GetDrives()
        Dim driveItem As DriveInfo

        Try

            For Each driveItem In driveList

                If strRoot = driveItem.Name Then

                    ' DriveType.ToString yields enum names such as "Fixed", "Removable" and
                    ' "Network", which the scan code compares as plain strings.
                    mstrDriveType = driveItem.DriveType.ToString

                End If
            Next

        Catch exc As Exception
            MessageBox.Show("An error has occurred in procedure """ & "GetDriveType" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Picks the largest unit the value reaches and rounds to a whole number.
    ''' </summary>
    Private Function FormatBytes(ByVal dblBytes As Double) As String

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Purpose: This procedure converts bytes to a string  '
        '         in GB, MB, KB or bytes.                    '
        '                                                    '
        'Inputs: dblBytes = bytes to convert.                '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim lngResult As Long

        Try

            ' Ranges are tested top down: 1073741824 and up is GB, 1048576 to 1073741823 is MB,
            ' 1024 to 1048575 is KB, and 0 to 1023 is bytes.
            Select Case dblBytes

                Case Is >= 1073741824
                    ' Assigning the Double to a Long rounds half to even, so 1.5 GB shows as "2
                    ' GB", and 2.5 GB shows as "2 GB" too.
                    lngResult = dblBytes / 1073741824
                    Return FormatNumber(lngResult, 0) & " GB"
                Case 1048576 To 1024 * 1048576 - 1
                    lngResult = dblBytes / 1048576
                    Return FormatNumber(lngResult, 0) & " MB"
                Case 1024 To 1024 * 1024 - 1
                    lngResult = dblBytes / 1024
                    Return FormatNumber(lngResult, 0) & " KB"
                Case 0 To 1023
                    lngResult = dblBytes
                    Return FormatNumber(lngResult, 0) & " bytes"
                ' Negative values, and fractions lying between 1023 and 1024, fall here and return
                ' an empty string.
                Case Else
                    Return ""
            End Select

        Catch exc As Exception
            MessageBox.Show("An error has occurred in procedure """ & "FormatBytes" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Fills txtDriveInfo and lblVolumeInfo. When the drive is ready both show size, format and
    ''' label; otherwise they show readiness and type only.
    ''' </summary>
    Private Sub GetDriveInfo(ByVal strDrive As String)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Purpose: The procedure retrieves drive information like total   '
        '         size of the drive, free space, drive type and file     '
        '         system.                                                '
        '                                                                '
        'Inputs: strDrive = drive to gather information on.              '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim strPercentFree As String
        Dim di As DriveInfo

        Try

            ' An empty drive leaves both controls showing their earlier text.
            If strDrive = "" Then

                Exit Sub

            End If

            di = New DriveInfo(strDrive)

            ' Size, format and label properties of DriveInfo throw when the drive is not ready, so
            ' those properties are only read inside this branch.
            If di.IsReady Then

                ' Guards the division. For example, 25 GB free of 100 GB gives "25%".
                If di.TotalSize > 0 Then

                    strPercentFree = FormatNumber(di.TotalFreeSpace / di.TotalSize * 100, 0) & "%"

                Else

                    strPercentFree = "0%"

                End If

                ' Insert(4, "-") splits the serial after its fourth character. A serial string
                ' shorter than four characters makes Insert throw, the catch shows the error, and
                ' neither control is updated.
                txtDriveInfo.Text = "Ready: " & di.IsReady.ToString & "     Type: " & di.DriveType.ToString & "     File System: " & di.DriveFormat & "     Total Space: " & FormatBytes(di.TotalSize) & "     Free Space: " & FormatBytes(di.TotalFreeSpace) & "     % Free: " & strPercentFree & "     Serial # " & Info.GetVolumeSerialNumber(strDrive).Insert(4, "-")

                ' Network drives are labelled as a share with a volume name. Other drives are
                ' labelled as a volume with a volume label.
                If di.DriveType = DriveType.Network Then

                    lblVolumeInfo.Text = "Information for Current Share:  (Drive Letter: " & mstrDrive & "   Volume Name: " & di.VolumeLabel & ")"

                Else

                    lblVolumeInfo.Text = "Information for Current Volume:  (Drive Letter: " & mstrDrive & "   Volume Label: " & di.VolumeLabel & ")"

                End If

            Else

                txtDriveInfo.Text = "Ready: " & di.IsReady.ToString & "     Type: " & di.DriveType.ToString

                If di.DriveType = DriveType.Network Then

                    lblVolumeInfo.Text = "Information for Current Share:  (Drive Letter: " & mstrDrive & ")"

                Else

                    lblVolumeInfo.Text = "Information for Current Volume:  (Drive Letter: " & mstrDrive & ")"

                End If

            End If

        Catch exc As Exception
            MessageBox.Show("An error has occurred in procedure """ & "GetDriveInfo" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the parent folder of a deeper path, for example "C:\Data\a.txt" gives "C:\Data". For
    ''' a path directly under a root it returns the path itself only if it is an existing folder:
    ''' "C:\Data" gives "C:\Data", while "C:\a.txt" gives "".
    ''' </summary>
    Private Function ReturnFolder(ByVal strPath As String) As String

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Purpose: This function returns a folder.  If an error      '
        '         occurs, it will probably be because the file name'
        '         length has been exceeded.                        '
        '                                                          '
        'Inputs: strPath = path for which to return the folder.    '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim FolderInfo As DirectoryInfo
        Dim strParent As String

        Try

            ' For a bare root such as "C:\", GetDirectoryName returns Nothing. Reading its Length
            ' then throws, and the path ends in the catch with "".
            strParent = Path.GetDirectoryName(strPath)

            ' A length of 3 means the parent is a drive root such as "C:\".
            If strParent.Length = 3 Then

                FolderInfo = New DirectoryInfo(strPath)

                If FolderInfo.Exists() = True Then

                    Return strPath

                Else

                    Return ""

                End If

            Else

                Return Path.GetDirectoryName(strPath)

            End If

        Catch exc As Exception

            ' During a cancel, errors return "" without a message box.
            If mblnCancel = True Then

                Return ""

            Else

                MessageBox.Show("An error has occurred in procedure """ & "ReturnFolder" & """" & ControlChars.CrLf & ControlChars.CrLf & "The system returned the following information:" & ControlChars.CrLf & "Source: " & exc.Source & ControlChars.CrLf & "Description: " & exc.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ""

            End If

        End Try

    End Function

#End Region

End Class
