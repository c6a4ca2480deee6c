''' <summary>
''' Second screen of the tool. Reads the ticks from SelectExportoption's default instance, collects
''' each ticked log into one new export folder and shows what it found.
''' </summary>
Public Class Init

    Private Const TAUninstallKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{BEA5596C-9B00-4A22-90C1-335B12F2AEA1}"
    Private Const TSUninstallKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{FC229F71-E0E0-4E8C-9F60-0D1C8D2B7186}"

    Private Sub Init_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim exportFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "KTALogCollector_" & Now.ToString("yyyyMMdd_HHmmss"))
        IO.Directory.CreateDirectory(exportFolder)
        Dim report As New List(Of String) From {exportFolder}
        With SelectExportoption
            If .checkbox_ApplicationEvent.Checked Then report.Add(ExportEventLog(.checkbox_ApplicationEvent.Text, "Application", exportFolder))
            If .CheckBox_Systemevent.Checked Then report.Add(ExportEventLog(.CheckBox_Systemevent.Text, "System", exportFolder))
            ' The folder under the product's InstallLocation and the file pattern of each log option.
            If .CheckBox_TAInstall.Checked Then report.Add(CopyLogFiles(.CheckBox_TAInstall.Text, TAUninstallKey, "Install", "*.log", exportFolder))
            If .CheckBox_Transformation.Checked Then report.Add(CopyLogFiles(.CheckBox_Transformation.Text, TSUninstallKey, "Logs", "*.log", exportFolder))
            If .CheckBox_KIC.Checked Then report.Add(CopyLogFiles(.CheckBox_KIC.Text, TAUninstallKey, "KIC-ED/MC/Logs", "*.log", exportFolder))
            If .CheckBox_License.Checked Then report.Add(CopyLogFiles(.CheckBox_License.Text, TAUninstallKey, "LicenseServer/Logs", "*.log", exportFolder))
            If .CheckBox_Reporting.Checked Then report.Add(CopyLogFiles(.CheckBox_Reporting.Text, TAUninstallKey, "Reporting/Logs", "*.log", exportFolder))
        End With
        TextBox_Result.Lines = report.ToArray()
    End Sub

    ''' <summary>
    ''' Writes the entries of one event log to a text file in the export folder, one line an entry.
    ''' </summary>
    Private Function ExportEventLog(ByVal title As String, ByVal logName As String, ByVal exportFolder As String) As String
        Dim lines As New List(Of String)
        For Each entry As EventLogEntry In New EventLog(logName).Entries
            lines.Add(entry.TimeGenerated & vbTab & entry.EntryType.ToString() & vbTab & entry.Source & vbTab & entry.Message.Replace(Environment.NewLine, " "))
        Next
        If lines.Count = 0 Then Return title & ": nothing found"
        IO.File.WriteAllLines(IO.Path.Combine(exportFolder, logName & "EventLog.txt"), lines)
        Return title & ": " & lines.Count & " entries written to " & logName & "EventLog.txt"
    End Function

    ''' <summary>
    ''' Copies the files matching pattern from folder under the InstallLocation of the uninstall
    ''' entry into a subfolder of the export folder named after the option.
    ''' </summary>
    Private Function CopyLogFiles(ByVal title As String, ByVal uninstallKey As String, ByVal folder As String, ByVal pattern As String, ByVal exportFolder As String) As String
        Dim installLocation As Object = My.Computer.Registry.GetValue(uninstallKey, "InstallLocation", Nothing)
        Dim logFolder As String = If(installLocation = "", "", IO.Path.Combine(installLocation, folder))
        Dim files As String() = If(IO.Directory.Exists(logFolder), IO.Directory.GetFiles(logFolder, pattern), {})
        If files.Length = 0 Then Return title & ": nothing found"
        IO.Directory.CreateDirectory(IO.Path.Combine(exportFolder, title))
        For Each file As String In files
            IO.File.Copy(file, IO.Path.Combine(exportFolder, title, IO.Path.GetFileName(file)))
        Next
        Return title & ": " & files.Length & " files copied to " & title
    End Function
End Class
