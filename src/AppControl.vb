Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports DevComponents.DotNetBar.Controls
Imports System.Net
Imports System.IO
Imports DevComponents.DotNetBar

''' <summary>
''' Manages one prerequisite row of the installer form: it detects whether the item is installed,
''' downloads its installer into the shared installer folder, and runs it, keeping a tick label, a
''' download label, a circular progress bar and an optional uninstall button in step with that
''' state.
''' </summary>
Class AppControl

    ''' <summary>
    ''' Shared name pieces, used to build both the display name looked up in the uninstall registry
    ''' and the installer file name for the AppIndex.AlfaOne case.
    ''' </summary>
    Friend Shared AppFileName As String = "AppServer"
    Friend Shared AppDisplayName As String = "App Server"

    ''' <summary>
    ''' Picks the installer architecture in SetApplicationInstallStatus: "2014" gives
    ''' SQLEXPR_x86_ENU-2014.exe, and any other value such as "2019" gives SQLEXPR_x64_ENU-2019.exe.
    ''' </summary>
    Friend Shared SqlVersion As String = "2014"

    ''' <summary>
    ''' A single client, created once in the constructor and reused, so each row can run only one
    ''' download at a time.
    ''' </summary>
    Private wc As WebClient
    Private ReadOnly AppIdx As Share.AppIndex
    ''' <summary>
    ''' Filled only by SearchInstalledApplications, with the GUID-shaped part of the matching
    ''' uninstall key's name.
    ''' </summary>
    Friend AppGuid As String
    ''' <summary>
    ''' Set as a side effect of whichever detection routine runs, and shown as "(Ver. …)" once the
    ''' item is detected as installed.
    ''' </summary>
    Private AppVersion As String
    Private IsAppInstalled As Boolean
    Private ReadOnly TickCtrl As LabelX
    Friend ReadOnly DownloadCtrl As LabelX
    Private ReadOnly ProgressCtrl As CircularProgress
    Private ReadOnly ButtonUninstall As ButtonX
    Friend FileName As String
    Private DownloadLink As String
    ''' <summary>
    ''' Drives the three-way branch in StartStopDownload: Stopped starts a download, Downloading
    ''' offers to cancel, and Downloaded runs the installer.
    ''' </summary>
    Friend Status As Share.DownloadStatus


    Friend Sub New(AppIdx As Share.AppIndex, TickCtrl As LabelX, DownloadCtrl As LabelX, ProgressCtrl As CircularProgress, ButtonUninstall As ButtonX)
        Me.AppIdx = AppIdx
        Me.TickCtrl = TickCtrl
        Me.DownloadCtrl = DownloadCtrl
        Me.ProgressCtrl = ProgressCtrl
        Me.ButtonUninstall = ButtonUninstall

        ' Lets pending UI messages run before the registry scans below, which can take a moment.
        Application.DoEvents()

        ' Wires up the handlers before the first status check, so the row can respond to clicks as
        ' soon as its controls are set.
        InitialiseDownloader()
        Me.Status = Share.DownloadStatus.Stopped

        SetApplicationInstallStatus()
    End Sub


    ''' <summary>
    ''' Re-runs detection and resets the file name and link for this row's AppIndex, then redraws
    ''' the controls. StartStopDownload calls it again after a successful install, so the row
    ''' reflects the new state.
    ''' </summary>
    Friend Sub SetApplicationInstallStatus()
        Const BaseUrl As String = "https://software-downloads.example/Ixnemex.Net/DotNet/"

        Select Case Me.AppIdx
            Case Share.AppIndex.DotNet
                IsAppInstalled = IsDotNetVersion48()
                FileName = "NDP48-X86-X64-ENU.exe"
                DownloadLink = $"{BaseUrl}Installers/{FileName}"
            Case Share.AppIndex.SqlServer
                IsAppInstalled = IsSqlServerVersion14()
                ' For example, when SqlVersion is "2014" this yields SQLEXPR_x86_ENU-2014.exe
                ' under the Installers folder.
                FileName = $"SQLEXPR_x{If(SqlVersion = "2014", "86", "64")}_ENU-{SqlVersion}.exe"
                DownloadLink = $"{BaseUrl}Installers/{FileName}"
            Case Share.AppIndex.CrystalRuntime
                IsAppInstalled = IsApplicationInstalled("SAP Crystal Reports runtime engine for .NET Framework (32-bit)")
                FileName = "CRRuntime_32bit_13_0_32.msi"
                DownloadLink = $"{BaseUrl}Installers/{FileName}"
            Case Share.AppIndex.AlfaOne
                IsAppInstalled = IsApplicationInstalled($"AlfaOne {AppDisplayName}")
                FileName = $"AlfaOne{AppFileName}.msi"
                DownloadLink = $"{BaseUrl}Apps/{FileName}"
        End Select

        SetApplicationControls()
    End Sub

    ''' <summary>
    ''' Maps IsAppInstalled and the presence of the installer file onto the controls and Status. The
    ''' Default cursor it sets for installed items is what StartStopDownload later uses to ignore
    ''' clicks.
    ''' </summary>
    Private Sub SetApplicationControls()
        Application.DoEvents()

        DownloadCtrl.Visible = True
        TickCtrl.Visible = IsAppInstalled
        ProgressCtrl.Visible = Not IsAppInstalled
        DownloadCtrl.Cursor = If(IsAppInstalled, Cursors.Default, Cursors.Hand)
        ' The uninstall button may be Nothing for rows that do not offer one.
        If Not ButtonUninstall Is Nothing Then ButtonUninstall.Visible = IsAppInstalled

        If IsAppInstalled Then

            DownloadCtrl.Image = Nothing
            DownloadCtrl.Text = $"(Ver. {AppVersion})"

        Else

            ' An installer already in the folder, even from an earlier session, counts as
            ' downloaded: the next click runs it instead of fetching it again.
            If File.Exists(Path.Combine(Share.InstallerPath, FileName)) Then
                Application.DoEvents()
                DownloadCtrl.Image = My.Resources.Tick_Green_16
                DownloadCtrl.Text = FileName
                Me.Status = Share.DownloadStatus.Downloaded
                ProgressCtrl.Value = 100
            Else
                DownloadCtrl.Image = Nothing
                DownloadCtrl.Text = "Download"
                Me.Status = Share.DownloadStatus.Stopped
                ProgressCtrl.Value = 0
            End If

        End If

    End Sub

    Private Sub InitialiseDownloader()
        ' Every download this row makes goes through this client and the network credentials
        ' attached to it here.
        wc = New WebClient() With {.Credentials = New NetworkCredential("<DOWNLOAD_USER>", "<DOWNLOAD_PASSWORD>")}
        AddHandler wc.DownloadProgressChanged, AddressOf DownloadProgressChanged
        AddHandler wc.DownloadFileCompleted, AddressOf DownloadFileCompleted
        ' The download label itself serves as the start, cancel and install button.
        AddHandler DownloadCtrl.Click, AddressOf StartStopDownload
    End Sub

    Private Sub DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        ' Shows progress as received/total, for example "1.50 KB/3.00 KB".
        DownloadCtrl.Text = GetFormattedSize(e.BytesReceived) + "/" + GetFormattedSize(e.TotalBytesToReceive)
        ' The percentage is rounded before CInt. For example, 512000 of 2048000 bytes gives 25.
        ProgressCtrl.Value = CInt(Math.Round(e.BytesReceived * 100 / e.TotalBytesToReceive, 2))
    End Sub

    ''' <summary>
    ''' Runs at the end of every download, including a cancelled one, so this is where a row leaves
    ''' the Downloading state.
    ''' </summary>
    Private Sub DownloadFileCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        If (Not e.Error Is Nothing) Then

            Me.Status = Share.DownloadStatus.Stopped
            DownloadCtrl.Image = My.Resources.Cancel_Red_16


            ' Shown modally over the installer form. The partial file is then removed so the next
            ' status check does not treat it as a finished download.
            MessageBox.Show(My.Forms.InstallerForm, $"Error while downloading '{FileName}'{vbCrLf}{e.Error.Message}", "Downloading error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Failures to delete are ignored. The row is already Stopped, so the user can retry.
            Try
                File.Delete(Path.Combine(Share.InstallerPath, FileName))
            Catch ex As Exception

            End Try

        Else

            DownloadCtrl.Text = FileName
            Me.Status = Share.DownloadStatus.Downloaded
            DownloadCtrl.Image = My.Resources.Tick_Green_16

        End If

    End Sub

    ''' <summary>
    ''' Picks the largest binary unit (1024-based) the value reaches and formats it to two decimals.
    ''' For example, 500 gives "500.00 B", 1536 gives "1.50 KB", and 1048576 gives "1.00 MB".
    ''' </summary>
    Private Shared Function GetFormattedSize(ByVal TotalBytes As Long) As String
        Dim SizeInUnit As Decimal
        Dim Unit As String = "B"
        If (TotalBytes < 1024) Then
            SizeInUnit = TotalBytes
        ElseIf TotalBytes >= 1024 AndAlso TotalBytes < 1048576 Then
            SizeInUnit = Math.Round(TotalBytes / 1024, 2)
            Unit = "KB"
        ElseIf TotalBytes >= 1048576 AndAlso TotalBytes < 1073741824 Then
            SizeInUnit = Math.Round(TotalBytes / 1048576, 2)
            Unit = "MB"
        ElseIf TotalBytes >= 1073741824 AndAlso TotalBytes < 1099511627776 Then
            SizeInUnit = Math.Round(TotalBytes / 1073741824, 2)
            Unit = "GB"
        ElseIf TotalBytes >= 1099511627776 Then
            SizeInUnit = Math.Round(TotalBytes / 1099511627776, 2)
            Unit = "TB"
        End If
        Return SizeInUnit.ToString("0.00") + " " + Unit
    End Function

    Private Sub StartStopDownload(sender As Object, e As EventArgs)

        ' Installed items have the Default cursor (set in SetApplicationControls), so clicks on
        ' them do nothing.
        If DownloadCtrl.Cursor = Cursors.Default Then Exit Sub

        If Me.Status = Share.DownloadStatus.Stopped Then
            Dim Url As New Uri(DownloadLink)
            ' Downloads asynchronously to InstallerPath\FileName. Progress and completion come
            ' back through the handlers wired in InitialiseDownloader.
            wc.DownloadFileAsync(Url, Path.Combine(Share.InstallerPath, FileName))
            DownloadCtrl.Image = My.Resources.Play_Blue_16
            Me.Status = Share.DownloadStatus.Downloading

        ElseIf Me.Status = Share.DownloadStatus.Downloading Then
            If MessageBox.Show(My.Forms.InstallerForm, "Cancel downloading ?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            ' Only asks for cancellation. Status stays Downloading until DownloadFileCompleted
            ' runs.
            wc.CancelAsync()

        ElseIf Me.Status = Share.DownloadStatus.Downloaded Then

            Dim FilePath As String = Path.Combine(Share.InstallerPath, FileName)

            ' The file may have been removed since the status was set, so its existence is checked
            ' again before running it.
            If Not File.Exists(FilePath) Then
                MessageBox.Show(My.Forms.InstallerForm, "File does not exists !!!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            My.Forms.InstallerForm.Cursor = Cursors.AppStarting

            Dim MsiVersion As String = ReadMsiVersion(FilePath)

            Using currentProcess = New Process()
                ' FileName is a bare name, launched from the installer folder set as the working
                ' directory below.
                currentProcess.StartInfo.FileName = FileName
                currentProcess.StartInfo.WorkingDirectory = Share.InstallerPath
                currentProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal

                currentProcess.Start()
                ' Blocks the UI thread until the installer exits, so the form does not respond
                ' during installation.
                currentProcess.WaitForExit()

                ' Only a positive exit code counts as failure. Zero and negative codes continue to
                ' the re-detection below.
                If currentProcess.ExitCode > 0 Then
                    Dim ErrorMsg As String
                    ' If the error stream cannot be read, a generic abort message is shown
                    ' instead.
                    Try
                        ErrorMsg = currentProcess.StandardError.ReadToEnd()
                    Catch ex As Exception
                        ErrorMsg = $"Application '{FileName}' aborted !!!"
                    End Try

                    My.Forms.InstallerForm.Cursor = Cursors.Default
                    MessageBox.Show(My.Forms.InstallerForm, ErrorMsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If


                ' Shows the installed look right away. SetApplicationInstallStatus then re-reads
                ' the registry and re-applies the controls, including making the download label
                ' visible again.
                TickCtrl.Visible = True
                ProgressCtrl.Visible = False
                DownloadCtrl.Visible = False

                SetApplicationInstallStatus()

            End Using

            My.Forms.InstallerForm.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Reads ProductVersion from an MSI through the Windows Installer COM object, using late
    ''' binding. Open mode 0 is read-only. Any failure, including a missing row, returns an empty
    ''' string.
    ''' </summary>
    Private Function ReadMsiVersion(ByVal MsiFile As String) As String
        Dim installer, database, view As Object

        Try
            ' create the WindowsInstaller object
            installer = CreateObject("WindowsInstaller.Installer")

            ' open the MSI database
            database = installer.OpenDataBase(MsiFile, 0)

            ' read the ProductVersion property from the Property table
            view = database.OpenView("SELECT `Value` FROM `Property` WHERE `Property` = 'ProductVersion'")

            ' Fetch returns the first record, and StringData(1) is its single selected column,
            ' Value.
            view.Execute()

            Return view.Fetch().StringData(1)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the Release DWORD under the .NET Framework 4 Full setup key. Only a value of 528040 or
    ''' higher returns True; lower values only record the matching version name. A missing key or
    ''' value leaves AppVersion unchanged and returns False.
    ''' </summary>
    Private Function IsDotNetVersion48() As Boolean
        Dim Out As Boolean = False

        Const RegSubKey As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full\"

        Try
            Using ndpKey = Registry.LocalMachine.OpenSubKey(RegSubKey, False)
                ' Both the key and the Release value may be absent on machines without .NET
                ' Framework 4.x.
                If ndpKey IsNot Nothing AndAlso ndpKey.GetValue("Release") IsNot Nothing Then
                    Dim Release = ndpKey.GetValue("Release")

                    ' The comparisons run from highest to lowest, so the first threshold reached
                    ' decides. For example, 461808 gives "4.7.2" and False.
                    If Release >= 528040 Then
                        Out = True
                        AppVersion = "4.8 or later"
                    ElseIf Release >= 461808 Then
                        Out = False
                        AppVersion = "4.7.2"
                    ElseIf Release >= 461308 Then
                        Out = False
                        AppVersion = "4.7.1"
                    ElseIf Release >= 460798 Then
                        Out = False
                        AppVersion = "4.7"
                    ElseIf Release >= 394802 Then
                        Out = False
                        AppVersion = "4.6.2"
                    ElseIf Release >= 394254 Then
                        Out = False
                        AppVersion = "4.6.1"
                    ElseIf Release >= 393295 Then
                        Out = False
                        AppVersion = "4.6"
                    ElseIf Release >= 379893 Then
                        Out = False
                        AppVersion = "4.5.2"
                    ElseIf Release >= 378675 Then
                        Out = False
                        AppVersion = "4.5.1"
                    ElseIf Release >= 378389 Then
                        Out = False
                        AppVersion = "4.5"
                    Else
                        Out = False
                    End If

                End If
            End Using

        Catch ex As Exception

        End Try

        Return Out
    End Function


    ''' <summary>
    ''' Walks the SQL Server instance list and returns True for the first instance whose major
    ''' version is 12 through 15. AppVersion ends up holding either that instance's year or, when no
    ''' instance qualifies, the year of the last instance examined.
    ''' </summary>
    Private Function IsSqlServerVersion14() As Boolean
        Dim Out As Boolean = False

        Const RegSubKey As String = "SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL"
        Const RegSubKey32 As String = "SOFTWARE\Wow6432Node\Microsoft\Microsoft SQL Server\Instance Names\SQL"

        Try
            Using NativeKey = Registry.LocalMachine.OpenSubKey(RegSubKey, False)

                ' If the native key is missing, NativeKey is Nothing. The GetValueNames call then
                ' throws, and the catch switches to the Wow6432Node copy of the key.
                Dim InstancesKey As RegistryKey = NativeKey

                Try
                    InstancesKey.GetValueNames()
                Catch
                    InstancesKey = Registry.LocalMachine.OpenSubKey(RegSubKey32, False)
                End Try

                If Not InstancesKey Is Nothing Then

                    For Each valueName As String In InstancesKey.GetValueNames()

                        If Not String.IsNullOrEmpty(valueName) Then
                            Dim InstanceId = CStr(InstancesKey.GetValue(valueName))

                            ' Instance IDs start with "MSSQL" and a two-digit major version. For
                            ' example, "MSSQL12.SQLEXPRESS" gives "MSSQL12", then 12, then True
                            ' and "2014".
                            Dim VersionPrefix = Strings.Left(InstanceId, 7)

                            ' A prefix that is not numeric makes CInt throw. The outer Catch then
                            ' ends the scan and returns False.
                            Select Case CInt(VersionPrefix.Replace("MSSQL", ""))
                                Case 15
                                    Out = True
                                    AppVersion = "2019"
                                Case 14
                                    Out = True
                                    AppVersion = "2017"
                                Case 13
                                    Out = True
                                    AppVersion = "2016"
                                Case 12
                                    Out = True
                                    AppVersion = "2014"
                                Case 11
                                    Out = False
                                    AppVersion = "2012"
                                Case 10
                                    Out = False
                                    AppVersion = "2008"
                                Case 9
                                    Out = False
                                    AppVersion = "2005"
                                Case 8
                                    Out = False
                                    AppVersion = "2000"
                                Case Else
                                    Out = False
                            End Select

                        End If

                        ' Stopping here keeps the qualifying instance's year in AppVersion.
                        ' Otherwise, later instances would overwrite it.
                        If Out Then Exit For
                    Next
                End If
                ' The fallback key was opened outside the Using, so it is closed here.
                If InstancesKey IsNot NativeKey Then InstancesKey?.Dispose()

            End Using

        Catch

        End Try

        Return Out
    End Function

    ''' <summary>
    ''' Looks in the native uninstall key first, and checks the Wow6432Node key only when the first
    ''' search finds nothing.
    ''' </summary>
    Private Function IsApplicationInstalled(ByVal AppName As String) As Boolean
        Dim Out As Boolean = SearchInstalledApplications("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall", AppName)

        If Not Out Then Out = SearchInstalledApplications("SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall", AppName)

        Return Out
    End Function

    ''' <summary>
    ''' Returns True for the first uninstall entry whose DisplayName contains AppName and whose key
    ''' name holds a GUID, and records that GUID and DisplayVersion. The match is a case-sensitive
    ''' substring test.
    ''' </summary>
    Private Function SearchInstalledApplications(ByVal RegKey As String, ByVal AppName As String) As Boolean
        Dim Out As Boolean = False

        Try
            ' A missing key leaves UninstallKey as Nothing. GetSubKeyNames then throws, and the
            ' Catch returns False.
            Using UninstallKey = Registry.LocalMachine.OpenSubKey(RegKey)
                Dim SubKeyNames As String() = UninstallKey.GetSubKeyNames()

                For Each SubKeyName As String In SubKeyNames

                    Using ProductKey = UninstallKey.OpenSubKey(SubKeyName)
                        Dim DisplayName As String = ProductKey.GetValue("DisplayName")

                        If Not String.IsNullOrEmpty(DisplayName) AndAlso DisplayName.Contains(AppName) Then
                            ' The pattern matches uppercase hex GUIDs, with or without braces or
                            ' parentheses. A name match whose key has no GUID is skipped, and the
                            ' search continues.
                            Dim match As Match = Regex.Match(ProductKey.Name, "[{(]?[0-9A-F]{8}[-]?([0-9A-F]{4}[-]?){3}[0-9A-F]{12}[)}]?")
                            If (match.Success) Then
                                AppGuid = match.Value
                                AppVersion = ProductKey.GetValue("DisplayVersion")
                                Out = True
                                Exit For
                            End If
                        End If
                    End Using
                Next
            End Using
        Catch
            ' Clears AppVersion, so a failed search does not leave a version from an earlier
            ' check.
            Out = False
            AppVersion = ""
        End Try

        Return Out
    End Function

End Class
