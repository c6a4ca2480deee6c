<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The two screens as the program joins them, over Mono's file-kept registry and event log.
''' </summary>
Public Class Screens
    Private Const Uninstall As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\"
    Private Shared ReadOnly Root As String = FindRoot()
    Private ReadOnly Desktop As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Shared Sub New()
        ' The shared constructor runs before any Registry access, so Mono's file-kept registry
        ' lives in a fresh temporary folder and keeps no keys from earlier runs.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()))
        ' The "local:" type makes Mono read event logs from the files under stubs/eventlog, which
        ' is where the Application log line checked below comes from.
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & IO.Path.Combine(Root, "stubs", "eventlog"))
    End Sub

    Public Sub New()
        ' xUnit makes a new instance for each test, so each test's export folder lands in its own
        ' temporary folder, which Environment.GetFolderPath(Desktop) reports on Mono.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
        ' Passing False means no exception when the key is absent; each test starts with no
        ' product entries until it calls Install.
        Registry.LocalMachine.DeleteSubKeyTree(Uninstall, False)
    End Sub

    Private Shared Function FindRoot() As String
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(folder, "stubs"))
            folder = IO.Path.GetDirectoryName(folder.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Return folder
    End Function

    Private Shared Sub Install(ByVal key As String, ByVal folder As String)
        Registry.LocalMachine.CreateSubKey(Uninstall & key).SetValue("InstallLocation", IO.Path.Combine(Root, "stubs", "install", folder))
    End Sub

    <Fact>
    Public Sub WithAnEntryTheSelectionScreenStaysOpenWithAllBoxesTicked()
        Install("{BEA5596C-9B00-4A22-90C1-335B12F2AEA1}", "TotalAgility")
        Dim screen As SelectExportoption = MyProject.Forms.SelectExportoption
        screen.Show()
        Application.DoEvents()
        Assert.True(screen.Visible)
        ' Seven ticks match the seven options that Init reads from this screen.
        Assert.Equal(7, screen.Panel1.Controls.OfType(Of CheckBox)().Count(Function(box) box.Checked))
        screen.Close()
    End Sub

    <Fact>
    Public Sub WithNoEntryTheSelectionScreenShowsItsMessageAndCloses()
        Dim messages As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread even inside a modal message box's loop, so
        ' it can close the box and record its type name.
        Dim dismiss As New Timer With {.Interval = 300}
        AddHandler dismiss.Tick, Sub()
                                     For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                         If Not TypeOf open Is SelectExportoption Then messages.Add(open.GetType().Name) : open.Close()
                                     Next
                                 End Sub
        dismiss.Start()
        Dim screen As SelectExportoption = MyProject.Forms.SelectExportoption
        screen.Show()
        Application.DoEvents()
        dismiss.Stop()
        Assert.Contains(messages, Function(name) name.Contains("MessageBox"))
        Assert.False(screen.Visible)
    End Sub

    <Fact>
    Public Sub SubmitCollectsTheTickedLogsAndReportsAMissingEntry()
        Install("{BEA5596C-9B00-4A22-90C1-335B12F2AEA1}", "TotalAgility")
        Dim screen As SelectExportoption = MyProject.Forms.SelectExportoption
        screen.Show()
        screen.CheckBox_Systemevent.Checked = False
        screen.CheckBox_Reporting.Checked = False
        screen.Button1.PerformClick()
        Dim report As String() = MyProject.Forms.Init.TextBox_Result.Lines
        Dim export As String = report(0)
        Assert.StartsWith(Desktop, export)
        Assert.Contains("Core worker started", IO.File.ReadAllText(IO.Path.Combine(export, "ApplicationEventLog.txt")))
        Assert.True(IO.File.Exists(IO.Path.Combine(export, "TA Installation Log File", "TotalAgilityInstall.log")))
        Assert.True(IO.File.Exists(IO.Path.Combine(export, "KIC-ED MC Log Files", "MC.log")))
        Assert.True(IO.File.Exists(IO.Path.Combine(export, "License Server Log Files", "LicenseServer.log")))
        ' The event log is the only file at the top of the export folder, because System was
        ' unticked and the copied logs go to subfolders.
        Assert.Equal({"ApplicationEventLog.txt"}, IO.Directory.GetFiles(export).Select(AddressOf IO.Path.GetFileName))
        ' Three subfolders for TA install, KIC and License; Transformation found nothing and
        ' Reporting was unticked.
        Assert.Equal(3, IO.Directory.GetDirectories(export).Length)
        Assert.Contains("Transformation Server Log File: nothing found", report)
        ' Six lines are the folder, then Application, TA install, Transformation, KIC and License;
        ' Transformation reports nothing found because only the TA uninstall entry was created.
        Assert.Equal(6, report.Length)
        MyProject.Forms.Init.Close()
        screen.Close()
    End Sub
End Class
