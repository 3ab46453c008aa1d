Option Explicit On

Imports System.IO
Imports System.Security.Principal

''' <summary>
''' The program's facts about itself, the current user and the machine it runs on. Every value is
''' read when it is asked for.
''' </summary>
Public Class clsInformation

    Private Const CURRENT_VERSION_KEY As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion"

    Public ReadOnly Property AppTitle() As String
        Get
            Return My.Application.Info.Title
        End Get
    End Property

    Public ReadOnly Property AppMajorVersion() As Integer
        Get
            Return My.Application.Info.Version.Major
        End Get
    End Property

    Public ReadOnly Property AppMinorVersion() As Integer
        Get
            Return My.Application.Info.Version.Minor
        End Get
    End Property

    Public ReadOnly Property AppShortVersion() As String
        Get
            Return AppMajorVersion & "." & AppMinorVersion
        End Get
    End Property

    Public ReadOnly Property AppCopyright() As String
        Get
            Return My.Application.Info.Copyright
        End Get
    End Property

    Public ReadOnly Property AppDescription() As String
        Get
            Return My.Application.Info.Description
        End Get
    End Property

    Public ReadOnly Property AppCompanyName() As String
        Get
            Return My.Application.Info.CompanyName
        End Get
    End Property

    Public ReadOnly Property UserIsAdministrator() As Boolean
        Get
            Return New WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator)
        End Get
    End Property

    ''' <summary>
    ''' The registered owner of the installation; "" where the registry holds none.
    ''' </summary>
    Public ReadOnly Property UserCustomerName() As String
        Get
            Return CStr(My.Computer.Registry.GetValue(CURRENT_VERSION_KEY, "RegisteredOwner", ""))
        End Get
    End Property

    Public ReadOnly Property UserCustomerOrganization() As String
        Get
            Return CStr(My.Computer.Registry.GetValue(CURRENT_VERSION_KEY, "RegisteredOrganization", ""))
        End Get
    End Property

    ''' <summary>
    ''' The logical drives, each in the form DriveInfo.Name has ("C:\"), which frmScanner matches.
    ''' </summary>
    Public ReadOnly Property DrivesLetter() As String()
        Get
            Return Array.ConvertAll(DriveInfo.GetDrives(), Function(d As DriveInfo) d.Name)
        End Get
    End Property

    Public ReadOnly Property OSFullName() As String
        Get
            Return My.Computer.Info.OSFullName
        End Get
    End Property

    Public ReadOnly Property OSMajorVersion() As Integer
        Get
            Return Environment.OSVersion.Version.Major
        End Get
    End Property

    Public ReadOnly Property OSShortVersion() As String
        Get
            Return OSMajorVersion & "." & Environment.OSVersion.Version.Minor
        End Get
    End Property

    Public ReadOnly Property OSBuild() As String
        Get
            Return Environment.OSVersion.Version.Build.ToString
        End Get
    End Property

    ''' <summary>
    ''' The service pack number alone ("2" for "Service Pack 2"), or "" where there is none.
    ''' </summary>
    Public ReadOnly Property OSServicePack() As String
        Get
            Return Environment.OSVersion.ServicePack.Replace("Service Pack", "").Trim()
        End Get
    End Property

    ''' <summary>
    ''' The PlatformID name, such as "Win32NT".
    ''' </summary>
    Public ReadOnly Property OSPlatform() As String
        Get
            Return Environment.OSVersion.Platform.ToString
        End Get
    End Property

    Public ReadOnly Property FrameworkShortVersion() As String
        Get
            Return Environment.Version.Major & "." & Environment.Version.Minor
        End Get
    End Property

    ''' <summary>
    ''' The service pack of the running framework from its setup key; "" where there is none.
    ''' </summary>
    Public ReadOnly Property FrameworkServicePack() As String
        Get
            Return CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\NET Framework Setup\NDP\v" & _
                Environment.Version.Major & "\Full", "SP", ""))
        End Get
    End Property

    ''' <summary>
    ''' How long the system has been up, as days:hours:minutes:seconds, e.g. "1:12:45:36".
    ''' </summary>
    Public ReadOnly Property OSUpTime() As String
        Get
            Dim tsUp As TimeSpan = TimeSpan.FromMilliseconds(Environment.TickCount And Integer.MaxValue)
            Return String.Format("{0}:{1:00}:{2:00}:{3:00}", tsUp.Days, tsUp.Hours, tsUp.Minutes, tsUp.Seconds)
        End Get
    End Property

    ''' <summary>
    ''' The serial number of the volume that holds strDrive, as 8 hex digits, e.g. "1A2B3C4D".
    ''' </summary>
    Public Function GetVolumeSerialNumber(ByVal strDrive As String) As String
        Dim fso As Object = CreateObject("Scripting.FileSystemObject")
        Return Hex(fso.GetDrive(strDrive).SerialNumber).PadLeft(8, "0"c)
    End Function

End Class
