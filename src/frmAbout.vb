' An About dialog that fills its labels from a clsInformation object when it loads, then refreshes
' the clock and OS up-time labels on each timer tick. Link labels and a button start external
' processes: Notepad for the EULA text beside the executable, the shell for the support address,
' and the System Information tool. Escape, the OK button and the window's own close all lead to
' Closing, which disposes the timer and the form. The load, tick and launch handlers share the one
' Info object for label text and message box captions.
Option Explicit On

Imports System.Diagnostics.Process
Imports System.Diagnostics.ProcessStartInfo
Imports System.ComponentModel
Imports System.IO

Public Class frmAbout

    ''' <summary>
    ''' Created with the form and kept for its lifetime, so the load, tick and launch handlers all
    ''' read the same object.
    ''' </summary>
    Dim Info As New clsInformation

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Application.EnableVisualStyles()
    End Sub

#End Region

#Region " Constants "

    Private Const mstrVersion As String = "Version"
    Private Const mstrPortionsCopyright As String = "Portions Copyright"
    Private Const mstrMicrosoftCorp As String = "Microsoft Corporation"
    Private Const mstrCopyright As String = "Copyright"
    Private Const mstrFramework As String = "NET Framework"
    Private Const mstrServicePack As String = "Service Pack"
    Private Const mstrBuild As String = "Build"
    Private Const mstrMachineName As String = "Machine Name:"
    Private Const mstrUserName As String = "User Name:"
    Private Const mstrAbout As String = "About"
    Private Const mstrUpTime As String = "Up Time:"
    Private Const mstrDescription As String = "Description:"

#End Region

#Region " Form Events "

    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Marking the key handled stops further processing of Escape before the form closes.
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The timer starts before any label is filled, so the clock still runs if a later line
            ' throws; the date and up-time labels stay unchanged until the first tick.
            tmrTickCount.Enabled = True

            lblVersion.Text = Info.AppTitle & " Version " & Info.AppShortVersion & " "
            Me.Text = Info.AppTitle
            lblTitle.Text = Info.AppTitle
            lblCopyright.Text = Info.AppCopyright
            lblDescription.Text = Info.AppDescription
            lblUser.Text = Info.UserCustomerName
            lblOrganization.Text = Info.UserCustomerOrganization

            lblCompany.Text = Info.AppTitle & " is a product of " & Info.AppCompanyName
            llbSupport.Text = "Support is available at www.dradario.com"
            lblOSDescription.Text = Info.OSFullName
            lblProductVersion.Text = "Version " & Info.OSShortVersion & " Build " & Info.OSBuild

            ' The OS service pack is appended only when non-empty, giving text such as "Version
            ' 6.1 Build 7601 Service Pack 1".
            If Info.OSServicePack <> "" Then
                lblProductVersion.Text &= " Service Pack " & Info.OSServicePack
            End If

            lblFramework.Text = "NET Framework Version " & Info.FrameworkShortVersion
            ' The framework service pack is left out when it is empty or "0".
            If Not (Info.FrameworkServicePack = "" Or Info.FrameworkServicePack = "0") Then
                lblFramework.Text &= " Service Pack " & Info.FrameworkServicePack
            End If

        Catch ex As Exception
            ' A failure here leaves the remaining labels unfilled, but the form still opens after
            ' the message.
            MessageBox.Show(ex.Message, Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub About_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The timer is disposed first so that it stops raising Tick while the form is being torn
        ' down.
        tmrTickCount.Dispose()
        Me.Dispose()
    End Sub

    Private Sub llbEULA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbEULA.LinkClicked
        ' The check and the launch both point at EULA.txt in the executable's folder. A missing
        ' file and a failed Notepad start show the same warning.
        If File.Exists(My.Application.Info.DirectoryPath & "\EULA.txt") = True Then

            Try
                Dim si As New ProcessStartInfo("notepad.exe", Path.Combine(My.Application.Info.DirectoryPath, "EULA.txt"))
                si.WindowStyle = ProcessWindowStyle.Normal
                ' Start resolves to Process.Start through the Imports of the Process type.
                Start(si)
            Catch
                MessageBox.Show("The EULA.txt file cannot be found.", Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        Else
            MessageBox.Show("The EULA.txt file cannot be found.", Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub llbSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbSupport.LinkClicked
        ' The address is handed to the shell, which opens it with the system's default handler.
        System.Diagnostics.Process.Start("http://www.dradario.com")
    End Sub

    Private Sub tmrTickCount_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTickCount.Tick
        ' Each tick shows the long date and long time separated by a space.
        lblDateTime.Text = FormatDateTime(Now, DateFormat.LongDate) & " " & FormatDateTime(Now, DateFormat.LongTime)
        ' Up time is read again from Info on every tick, so the label follows the running system.
        lblUpTime.Text = "Up Time: " & Info.OSUpTime

    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Close raises Closing, which does the timer and form disposal.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button's DialogResult is None, so the dialog stays open while System Information runs.
    ''' </summary>
    Private Sub btnSysInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSysInfo.Click
        Try
            Dim si As New ProcessStartInfo("msinfo32.exe")
            si.WindowStyle = ProcessWindowStyle.Normal
            Start(si)

        Catch
            ' Any failure to start the tool ends here, including a missing executable.
            MessageBox.Show("Microsoft System Informtion cannot be found.", Info.AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region

End Class
