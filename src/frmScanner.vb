' Window for a folder and drive scanner. It holds the controls wired to events, error message
' prefixes, scan state flags and per-attribute file and folder counters. Main starts the message
' loop on this form, the constructor builds the controls, and Dispose releases the designer's
' component container. Counters, flags and path strings are plain form fields. Each handler of
' this form therefore reads and changes the same state, so one scan's values remain until
' something resets them.
Partial Public Class frmScanner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before the constructor body, so this object already exists when
    ''' InitializeComponent runs.
    ''' </summary>
    Private Info As clsInformation = New clsInformation()

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles on these controls attach automatically when
    ''' each field is assigned.
    ''' </summary>
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents prgFolders As System.Windows.Forms.ProgressBar
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents lblRootFolder As System.Windows.Forms.Label
    Friend WithEvents txtDriveInfo As System.Windows.Forms.TextBox
    Friend WithEvents lblVolumeInfo As System.Windows.Forms.Label
    Friend WithEvents lblTotalFiles As System.Windows.Forms.Label
    Friend WithEvents lblSystemFiles As System.Windows.Forms.Label
    Friend WithEvents lblHiddenFiles As System.Windows.Forms.Label
    Friend WithEvents lblCompressedFiles As System.Windows.Forms.Label
    Friend WithEvents lblNormalFiles As System.Windows.Forms.Label
    Friend WithEvents lblTotalFolders As System.Windows.Forms.Label
    Friend WithEvents lblCompressedFolders As System.Windows.Forms.Label
    Friend WithEvents lblNormalFolders As System.Windows.Forms.Label
    Friend WithEvents lblSystemFolders As System.Windows.Forms.Label
    Friend WithEvents lblHiddenFolders As System.Windows.Forms.Label
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriorityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IdleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BelowNormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboveNormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RealTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckPathsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    '
    '   System defined messages
    '
    Private Const SYSTEM_RETURNED As String = "The system returned the following information:"
    ''' <summary>
    ''' These prefixes are concatenated with an exception's source and description text when
    ''' building error messages, so any change to their wording shows up in every error report.
    ''' </summary>
    Private Const SOURCE As String = "Source: "
    Private Const DESCRIPTION As String = "Description: "
    Private Const ERROR_OCCURRED As String = "An error has occurred in procedure "
    '
    '   Used as variables
    '
    Dim mstrDriveArray() As String
    ''' <summary>
    ''' Two dimensional array declared without bounds, so it is Nothing until a ReDim or an
    ''' assignment gives it a size.
    ''' </summary>
    Dim mstrDriveInfo(,) As String
    Dim mintAllowedLength As Integer
    Dim mintCount As Integer
    ''' <summary>
    ''' Integer fields start at zero, so these counts and indexes begin at zero for each new form
    ''' instance.
    ''' </summary>
    Dim mintErrors As Integer
    Dim mintFolderCount As Integer
    Dim mintIndex As Integer
    Dim mintNumberFolders As Integer
    Dim mstrBrowsedFolder As String
    Dim mstrCurrentPath As String
    Dim mstrRootFolder As String
    Dim mstrSelectedFolder As String
    Dim mstrVolumeName As String
    '
    '   Used as booleans
    '
    Dim mblnAllDone As Boolean = False
    Dim mblnCancel As Boolean = False
    Dim mblnCheckPath As Boolean = False
    Dim mblnDisplayPath As Boolean = True
    Dim mblnDisplayPathViolations As Boolean = False
    Dim mblnDriveReady As Boolean = False
    Dim mblnEnableStats As Boolean = False
    Dim mblnJoliet As Boolean = False
    Dim mblnLogPathViolations As Boolean = False
    Dim mblnScanDrive As Boolean = False
    Dim mblnScanFolder As Boolean = False
    Dim mblnUDFJoliet As Boolean = False
    '
    '   Used as an event handler
    '
    Public Event Scan As ScanEventHandler
    '
    '   Used as a timer
    '
    Dim aTimer As New System.Timers.Timer()
    '
    '   Used as information variables
    '
    Dim mintCompressedFiles As Integer
    Dim mintCompressedFolders As Integer
    Dim mintHiddenFiles As Integer
    Dim mintHiddenFolders As Integer
    Dim mintNormalFiles As Integer
    Dim mintNormalFolders As Integer
    Dim mintSystemFiles As Integer
    Dim mintSystemFolders As Integer
    Dim mintTotalFiles As Integer
    Dim mintTotalFolders As Integer
    ''' <summary>
    ''' These two integers start at zero along with the counters above.
    ''' </summary>
    Dim mintFBMax As Integer
    Dim mintFBValue As Integer
    Dim mstrDrive As String
    Dim mstrDriveType As String

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for COM-based features such
    ''' as common dialogs and the clipboard.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' My.Forms returns the project's default instance of this form, creating it on first use,
        ' and the message loop ends when that form closes.
        Application.Run(My.Forms.frmScanner)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first, because it creates and sets up every control field
    ''' declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Application.EnableVisualStyles()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no component needing disposal, so the
        ' check prevents a null reference during cleanup.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form call releases the window handle and its child controls. It runs whether
        ' disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

End Class
