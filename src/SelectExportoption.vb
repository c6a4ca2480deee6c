''' <summary>
''' Checks on load whether any of a fixed set of products is installed, then lets the user start the
''' export from this form. The load handler reads install locations and display versions from the
''' machine-wide uninstall entries in the registry. If every read comes back empty or missing, it
''' shows a message and closes the form. Otherwise the form stays open for the user to set choices,
''' and the button opens the Init form, which takes its settings from this form.
''' </summary>
Public Class SelectExportoption

    ''' <summary>
    ''' This handler runs no check on the current selection; whatever is set on this form is passed
    ''' on as it stands when Init opens.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Show does not block and this form stays open. Init reads the checkbox states from this
        ' form's default instance.
        Init.Show()
    End Sub

    ''' <summary>
    ''' Runs before the form is first displayed, so closing here keeps the export choices from being
    ''' offered on a machine that has none of the products.
    ''' </summary>
    Private Sub SelectExportoption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declared As Object because Registry.GetValue returns Object; these values are only
        ' compared with an empty string below, through late binding.
        Dim TAInstallRegString1 As Object
        Dim TAInstallRegString2 As Object
        Dim TAInstallRegString3 As Object
        Dim TAInstallRegString4 As Object
        Dim TSInstallRegString1 As Object
        Dim TSInstallRegString2 As Object
        Dim TSInstallRegString3 As Object
        Dim TSInstallRegString4 As Object
        Dim TSInstallRegString5 As Object
        Dim TaNuxSuite As Object
        Dim TaNuxSuiteVersion As Object
        Dim TaNuxRawParser As Object
        Dim TaNuxRawParserVersion As Object
        Dim TaNuxProteomics As Object
        Dim TaNuxProteomicsVersion As Object
        Dim TaNuxTox As Object
        Dim TaNuxToxVersion As Object
        Dim TaNuxWSPlanner As Object
        Dim TaNuxWSPlannerVersion As Object
        Dim TaNuxReportBuilder As Object
        Dim TaNuxReportBuilderVersion As Object
        Dim TaNuxRawParserVersion2 As Object
        ' Each read looks up one product code under the machine-wide uninstall key and takes
        ' either InstallLocation or DisplayVersion. GetValue gives Nothing when the key is absent
        ' and the supplied default, also Nothing, when the value name is absent, so a missing
        ' product never throws here.
        TAInstallRegString1 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{BEA5596C-9B00-4A22-90C1-335B12F2AEA1}", "InstallLocation", Nothing)
        TAInstallRegString2 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{40F8A3C4-E9BF-4858-992E-146302E62DDC}", "DisplayVersion", Nothing)
        TAInstallRegString3 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{83F69C1F-25B5-4EB2-9C39-15E9F15BAFFC}", "InstallLocation", Nothing)
        TAInstallRegString4 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{9ACF519F-2883-4C06-BDB5-7259A182C915}", "DisplayVersion", Nothing)
        TSInstallRegString1 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{FC229F71-E0E0-4E8C-9F60-0D1C8D2B7186}", "InstallLocation", Nothing)
        TSInstallRegString2 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{69B992F4-DBA8-4967-BCAC-33373A531021}", "DisplayVersion", Nothing)
        TSInstallRegString3 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{E3E0C8CE-B530-44FC-BB3E-8DB9316C6D54}", "InstallLocation", Nothing)
        TSInstallRegString4 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{EAAAEAC4-A046-4DAE-9D1C-5888D5A01652}", "DisplayVersion", Nothing)
        TSInstallRegString5 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{31DFBDD4-2B84-4D5D-9331-87336F841DCC}", "InstallLocation", Nothing)
        ' These reads can run in any order; each result is used only in the combined test below.
        TaNuxSuiteVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{35EB67ED-A3C1-44A1-AAFA-5D2F830A4645}", "DisplayVersion", Nothing)
        TaNuxSuite = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{42D8AF35-AA1B-4D9C-AB01-688BCD352F09}", "InstallLocation", Nothing)
        TaNuxRawParserVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{E75E0FEA-C060-47C9-BE17-64B704CBC4C4}", "DisplayVersion", Nothing)
        TaNuxRawParser = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{4E18A856-ED0A-4EF1-9DFA-042D446468D2}", "InstallLocation", Nothing)
        TaNuxProteomicsVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{9ACF519F-2883-4C06-BDB5-7259A182C915}", "DisplayVersion", Nothing)
        TaNuxProteomics = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{CA8DBC66-9E05-4016-A21D-DA2F1978032D}", "InstallLocation", Nothing)
        TaNuxToxVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{69B992F4-DBA8-4967-BCAC-33373A531021}", "DisplayVersion", Nothing)
        TaNuxTox = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{1B4D8462-C8BE-469F-98F6-A6629B6EC62C}", "InstallLocation", Nothing)
        TaNuxWSPlannerVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{EAAAEAC4-A046-4DAE-9D1C-5888D5A01652}", "DisplayVersion", Nothing)
        TaNuxWSPlanner = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{120A5DA6-2D95-46CF-A78F-B9549324E21E}", "InstallLocation", Nothing)
        TaNuxReportBuilderVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{EAAAEAC4-A046-4DAE-9D1C-5888D5A01652}", "DisplayVersion", Nothing)
        TaNuxReportBuilder = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{52D8AF35-AA1B-4D9C-AB01-688BCD352F09}", "InstallLocation", Nothing)
        TaNuxRawParserVersion2 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{A75E0FEA-C060-47C9-BE17-64B704CBC4C4}", "DisplayVersion", Nothing)
        ' In VB, comparing Nothing with an empty string counts as equal, so a missing key or value
        ' is treated as empty. The message appears only when every one of the 22 values is empty
        ' or missing; one non-empty value anywhere keeps the form open. And does not
        ' short-circuit, so all comparisons are evaluated.
        If (TAInstallRegString1 = "" And TAInstallRegString2 = "") And (TAInstallRegString3 = "" And TAInstallRegString4 = "") And (TaNuxRawParser = "" And TaNuxProteomicsVersion = "") And (TSInstallRegString1 = "" And TSInstallRegString2 = "") And (TaNuxProteomics = "" And TaNuxToxVersion = "") And (TSInstallRegString3 = "" And TSInstallRegString4 = "") And (TaNuxTox = "" And TaNuxWSPlannerVersion = "") And (TSInstallRegString5 = "" And TaNuxSuiteVersion = "") And (TaNuxWSPlanner = "" And TaNuxReportBuilderVersion = "") And (TaNuxSuite = "" And TaNuxRawParserVersion = "") And (TaNuxReportBuilder = "" And TaNuxRawParserVersion2 = "") Then
            ' Example: on a machine where none of the product codes exists, all 22 reads return
            ' Nothing, every comparison is True, and this message shows before the form is seen.
            MessageBox.Show("Total Agility and Transformation Server are not installed on this computer. Please run KTALogCollector where one or both are installed")
            ' Closing from Load ends this form before it appears, so Button1 and Init cannot be
            ' reached from it on that machine.
            Me.Close()
        End If
    End Sub
End Class
