' Stand-in for the Microsoft Scripting Runtime's FileSystemObject (ProgId
' "Scripting.FileSystemObject"), which has no COM server off Windows. It holds only what LanraLia
' calls: GetDrive(path).SerialNumber, computed from the volume that holds the path.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Mono.Unix.Native

<ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject

    ''' <summary>
    ''' The drive that holds DriveSpec, found as DriveInfo finds it (the mount that holds the path).
    ''' </summary>
    Public Function GetDrive(ByVal DriveSpec As String) As Drive
        Return New Drive(New DriveInfo(DriveSpec).RootDirectory.FullName)
    End Function

End Class

Public Class Drive

    Private ReadOnly mstrRoot As String

    Friend Sub New(ByVal strRoot As String)
        mstrRoot = strRoot
    End Sub

    ''' <summary>
    ''' The low 32 bits of the file system id that statvfs reports for the volume.
    ''' </summary>
    Public ReadOnly Property SerialNumber() As Integer
        Get
            Dim vfs As Statvfs
            If Syscall.statvfs(mstrRoot, vfs) <> 0 Then
                Throw New IOException("statvfs failed for " & mstrRoot & ": " & Stdlib.GetLastError().ToString())
            End If
            Return BitConverter.ToInt32(BitConverter.GetBytes(vfs.f_fsid), 0)
        End Get
    End Property

End Class
