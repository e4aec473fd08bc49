' Runs the installer window for a set of prerequisite packages and the chosen AlfaOne edition.
' Load sets the title, icon and the package index each uninstall button carries in its Tag. Shown
' makes sure the installer folder exists under the user's roaming application data, then starts a
' timer so the slower setup runs after the window has painted. The first tick builds AppPackage,
' which ties each package index to its tick label, download label, progress bar and optional
' uninstall button. Refresh, edition, uninstall and folder actions all depend on that map and on
' Share.InstallerPath.
Imports System.IO

Public Class InstallerForm

    Private Sub InstallerForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        Application.UseWaitCursor = True
        ' Appends the product version in parentheses to the designer title.
        Me.Text = Me.Text & String.Format(" ({0})", Application.ProductVersion)
        Me.Icon = Icon.FromHandle(My.Resources.VM_Ware_32.GetHicon)
        LabelCrystalReport.Image = My.Resources.crw32_1.ToBitmap()
        ' The uninstall handler looks up AppPackage by this Tag.
        ButtonCrystalUninstall.Tag = Share.AppIndex.CrystalRuntime
        ButtonAlfaOneUninstall.Tag = Share.AppIndex.AlfaOne

    End Sub

    Private Sub InstallerForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Share.InstallerPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Melsano\AlfaOne\Installer")
        If Not IO.Directory.Exists(Share.InstallerPath) Then
            IO.Directory.CreateDirectory(Share.InstallerPath)
        End If

        ' Lets the form finish painting before the timer-driven setup takes over the UI thread.
        Application.DoEvents()
        Timer1.Start()

    End Sub

    Private AppPackage As Dictionary(Of Integer, AppControl)

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Stopping first makes the setup run once, even if it takes longer than the timer
        ' interval.
        Timer1.Stop()
        InitialiseMe()
        AlfaOneApplicationUpdatedVersion()
        Application.UseWaitCursor = False

    End Sub

    Private Sub InitialiseMe()

        ' Each progress bar is moved to its tick label's left edge so both use the same spot in
        ' the row.
        ProgressDotNet.Left = LabelDotNetTick.Left
        ProgressSqlServer.Left = LabelSqlServerTick.Left
        ProgressCrystal.Left = LabelCrystalTick.Left
        ProgressAlfaOne.Left = LabelAlfaOneTick.Left

        ' Only Crystal and AlfaOne get an uninstall button; the other two entries pass Nothing.
        AppPackage = New Dictionary(Of Integer, AppControl) From {
            {Share.AppIndex.DotNet, New AppControl(Share.AppIndex.DotNet, LabelDotNetTick, LabelDotNetDownload, ProgressDotNet, Nothing)},
            {Share.AppIndex.SqlServer, New AppControl(Share.AppIndex.SqlServer, LabelSqlServerTick, LabelSqlServerDownload, ProgressSqlServer, Nothing)},
            {Share.AppIndex.CrystalRuntime, New AppControl(Share.AppIndex.CrystalRuntime, LabelCrystalTick, LabelCrystalDownload, ProgressCrystal, ButtonCrystalUninstall)},
            {Share.AppIndex.AlfaOne, New AppControl(Share.AppIndex.AlfaOne, LabelAlfaOneTick, LabelAlfaOneDownload, ProgressAlfaOne, ButtonAlfaOneUninstall)}
        }

        ' Runs ButtonAppVariant_Click with ButtonApp as sender, which selects the default edition
        ' now that AppPackage is no longer Nothing.
        ButtonApp.RaiseClick()

    End Sub

    Private Sub AlfaOneApplicationUpdatedVersion()

        ' Version info is read only when the AlfaOne file is already downloaded into
        ' InstallerPath.
        Dim AlfaOneApp As AppControl = AppPackage(Share.AppIndex.AlfaOne)
        If AlfaOneApp.Status <> Share.DownloadStatus.Downloaded Then
            Exit Sub
        End If

        Dim fv As FileVersionInfo = FileVersionInfo.GetVersionInfo(Path.Combine(Share.InstallerPath, AlfaOneApp.FileName))
        Dim s As String = fv.FileVersion

    End Sub

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click

        ' Old setup files are cleared even if the timer has not built AppPackage yet.
        DeleteOldSetupFiles()
        If AppPackage Is Nothing Then Exit Sub

        ' The loop covers every index numerically from SqlServer to AlfaOne, so each must have an
        ' entry in AppPackage.
        For idx As Integer = Share.AppIndex.SqlServer To Share.AppIndex.AlfaOne
            AppPackage(idx).SetApplicationInstallStatus()
        Next

    End Sub

    Private Sub DeleteOldSetupFiles()

        If Not Me.Visible Then Exit Sub
        Dim dirInfo As New DirectoryInfo(Share.InstallerPath)
        Dim directoryFiles As Array = dirInfo.GetFiles
        For Each SetupFile As FileInfo In directoryFiles
            ' Only file names containing "AlfaOne" are eligible for removal.
            If Not SetupFile.Name.Contains("AlfaOne") Then
                Continue For 'Skip
            End If
            Try

                ' The hour difference counts whole hours, so a file written 9 hours ago is deleted
                ' and one written 8 hours 59 minutes ago stays; errors such as a locked file are
                ' swallowed and the loop moves on.
                If DateAndTime.DateDiff(DateInterval.Hour, SetupFile.LastWriteTime, Now) > 8 Then
                    File.Delete(SetupFile.FullName)
                End If

            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub ButtonSqlOnline_Click(sender As Object, e As EventArgs) Handles ButtonSql2019Online.Click, ButtonSql2017Online.Click

        Select Case sender.Name
            Case ButtonSql2017Online.Name
                Process.Start("https://download.microsoft.com/download/5/E/9/5E9B18CC-8FD5-467E-B5BF-BADE39C51F73/SQLServer2017-SSEI-Expr.exe")
            Case ButtonSql2019Online.Name
                Process.Start("https://download.microsoft.com/download/7/f/8/7f8a9c43-8c8a-4f7c-9f92-83c18d96b681/SQL2019-SSEI-Expr.exe")

        End Select

    End Sub

    Private Sub ButtonAppVariant_Click(sender As Object, e As EventArgs) Handles ButtonSignode.Click, ButtonDesign.Click, ButtonFuel.Click, ButtonHousing.Click, ButtonInnovation.Click, ButtonServer.Click, ButtonApp.Click, ButtonAppServer.Click, ButtonBAPL.Click, ButtonCourier.Click

        ' An edition can be picked before the first timer tick has built AppPackage.
        If AppPackage Is Nothing Then Exit Sub
        ' Every wired control is assumed to be a ButtonItem; its Text and Name drive the edition
        ' choice.
        Dim SubItem As DevComponents.DotNetBar.ButtonItem = sender
        ButtonAppVariant.Text = SubItem.Text
        LabelAlfaOne.Text = String.Format("AlfaOne {0}", SubItem.Text)
        ' Both values are set through the type, so every AppControl sees them; the file name drops
        ' "Button", so ButtonFuel gives "Fuel".
        AppControl.AppDisplayName = SubItem.Text
        AppControl.AppFileName = SubItem.Name.Replace("Button", "").Trim()
        AppPackage(Share.AppIndex.AlfaOne).SetApplicationInstallStatus()

    End Sub

    Private Sub LabelWeb48_Click(sender As Object, e As EventArgs) Handles LabelWeb48.Click
        Process.Start("https://dotnet.microsoft.com/en-us/download/dotnet-framework/thank-you/net48-web-installer")
    End Sub

    Private Sub LabelSql2017_Click(sender As Object, e As EventArgs) Handles LabelSql2017.Click
        Process.Start("https://download.microsoft.com/download/5/E/9/5E9B18CC-8FD5-467E-B5BF-BADE39C51F73/SQLServer2017-SSEI-Expr.exe")
    End Sub

    Private Sub LabelWebsite_Click(sender As Object, e As EventArgs) Handles LabelWebsite.Click
        Process.Start("https://ixnemexsoftware.example")
    End Sub

    Private Sub ButtonInstallerFolder_Click(sender As Object, e As EventArgs) Handles ButtonFolder.Click

        Process.Start(Share.InstallerPath)

    End Sub

    Private Sub ButtonUninstall_Click(sender As Object, e As EventArgs) Handles ButtonAlfaOneUninstall.Click, ButtonCrystalUninstall.Click

        Cursor = Cursors.AppStarting

        Using Setup As New Process
            ' The Tag set in Load selects which AppPackage entry is removed.
            Dim WorkingApp As AppControl = AppPackage(sender.Tag)

            Setup.StartInfo.FileName = "msiexec.exe"
            ' msiexec /x with the product code uninstalls that package; the runas verb requests
            ' elevation.
            Setup.StartInfo.Arguments = " /x " & WorkingApp.AppGuid
            Setup.StartInfo.Verb = "runas"
            ' Start throws when the elevation prompt is declined or msiexec can't be started.
            Try
                Setup.Start()
            Catch ex As ComponentModel.Win32Exception
                MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Cursor = Cursors.Default
                Exit Sub
            End Try
            ' Blocks the UI thread until msiexec finishes.
            Setup.WaitForExit()

            ' A positive exit code counts as failure; if the error stream cannot be read, a fixed
            ' message is shown instead.
            If Setup.ExitCode > 0 Then

                Dim ErrMsg As String
                Try
                    ErrMsg = Setup.StandardError.ReadToEnd()
                Catch ex As Exception
                    ErrMsg = "Failed to uninstall !!!"
                End Try
                MessageBox.Show(Me, ErrMsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Cursor = Cursors.Default
                Exit Sub

            End If

            ' Rechecks install status only after a successful uninstall.
            WorkingApp.SetApplicationInstallStatus()
            WorkingApp.DownloadCtrl.Cursor = Cursors.Hand

        End Using

        Cursor = Cursors.Default

    End Sub

End Class
