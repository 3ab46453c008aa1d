Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would. Dialogs are modal, so a timer on the test's own
''' thread answers each one that opens while an action runs.
''' </summary>
Friend Module Ui

    ''' <summary>The folder beside the program, where it keeps Path.log and EULA.txt.</summary>
    Friend ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(frmScanner).Assembly.Location)
    Friend ReadOnly LogFile As String = Path.Combine(ProgramFolder, "Path.log")

    Friend Function Open() As frmScanner
        Dim frm As New frmScanner()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Runs act and returns the text of every dialog that opened meanwhile. Each dialog gets the
    ''' result that answer gives for it (OK where answer is Nothing); tick runs on every tick.
    ''' </summary>
    Friend Function Run(ByVal act As Action, Optional ByVal answer As Func(Of Form, String, DialogResult) = Nothing,
                        Optional ByVal tick As Action = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dlg As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If dlg.Modal AndAlso handled.Add(dlg) Then
                        Dim text As String = TextOf(dlg)
                        texts.Add(text)
                        dlg.DialogResult = If(answer Is Nothing, DialogResult.OK, answer(dlg, text))
                    End If
                Next
                If tick IsNot Nothing Then tick()
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>A message box's message, or any other form's caption.</summary>
    Private Function TextOf(ByVal dlg As Form) As String
        Dim message As FieldInfo = dlg.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(message Is Nothing, dlg.Text, CStr(message.GetValue(dlg)))
    End Function

    ''' <summary>Clicks a check box as the mouse does: OnClick toggles it, then raises Click.</summary>
    Friend Sub Click(ByVal box As CheckBox)
        GetType(CheckBox).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
    End Sub

    Friend Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    Private ReadOnly StubLog As String = Environment.GetEnvironmentVariable("STUB_LOG")

    Friend Sub ClearStubLog()
        File.Delete(StubLog)
    End Sub

    ''' <summary>Waits up to five seconds for a stand-in to record the line what.</summary>
    Friend Function StubRecorded(ByVal what As String) As Boolean
        For i As Integer = 1 To 50
            If File.Exists(StubLog) AndAlso File.ReadAllLines(StubLog).Contains(what) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    ''' <summary>A new folder on the second drive, which the tests fill with files and folders.</summary>
    Friend Function NewFolder(ByVal ParamArray entries() As String) As String
        Dim folder As String = Path.Combine("/d2", "t" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        For Each entry As String In entries
            If entry.EndsWith("/") Then
                Directory.CreateDirectory(Path.Combine(folder, entry))
            Else
                File.WriteAllText(Path.Combine(folder, entry), "x")
            End If
        Next
        Return folder
    End Function

End Module
