Public Class InstallerTests
    Implements IDisposable

    Private Form As InstallerForm

    ''' <summary>Copies of the Windows installer stand-in are the packages, as in stubs/run; under
    ''' Mono, Process.Start finds them in the current folder.</summary>
    Public Sub New()
        Reset()
        For Each package As String In {"AlfaOneApp.msi", "AlfaOneDesign.msi"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsInstaller.exe"), Path.Combine(InstallerFolder, package))
        Next
        ' Restored in Dispose, so tests in other classes resolve files from the base directory
        ' again.
        Environment.CurrentDirectory = InstallerFolder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form?.Close()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
    End Sub

    <Fact>
    Public Sub RunningAPackageInstallsIt()
        Form = Open()

        Click(Form.LabelAlfaOneDownload)

        ' The label and tick are expected to reflect the registry values written by the package
        ' run.
        Assert.Equal("(Ver. 2.4.0)", Form.LabelAlfaOneDownload.Text)
        Assert.True(Form.LabelAlfaOneTick.Visible And Form.ButtonAlfaOneUninstall.Visible)
    End Sub

    <Fact>
    Public Sub FailingPackageShowsTheErrorAndLeavesTheRow()
        Form = Open()
        ' Choosing the Design edition points the row at AlfaOneDesign.msi, the package this test
        ' expects to fail.
        Form.ButtonDesign.RaiseClick()
        Dim box As New MessageBoxAnswer(DialogResult.OK)

        Click(Form.LabelAlfaOneDownload)

        Assert.Equal("Error", box.Caption)
        ' After the failure the row still offers the package file, not a version.
        Assert.Equal("AlfaOneDesign.msi", Form.LabelAlfaOneDownload.Text)
        Assert.False(Form.LabelAlfaOneTick.Visible)
    End Sub

    <Fact>
    Public Sub UninstallRemovesTheProduct()
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000004}", "DisplayName", "AlfaOne Application")
        Form = Open()
        Assert.True(Form.ButtonAlfaOneUninstall.Visible)

        Form.ButtonAlfaOneUninstall.PerformClick()

        Assert.Equal("AlfaOneApp.msi", Form.LabelAlfaOneDownload.Text)
        Assert.False(Form.LabelAlfaOneTick.Visible Or Form.ButtonAlfaOneUninstall.Visible)
    End Sub

    <Fact>
    Public Sub UninstallThatCannotStartShowsTheErrorAndLeavesTheRow()
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000004}", "DisplayName", "AlfaOne Application")
        Form = Open()
        Dim box As New MessageBoxAnswer(DialogResult.OK)
        ' msiexec can't be started, as when the elevation prompt is declined.
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' With an empty PATH, msiexec (stubs/bin/msiexec.exe) cannot be found; Finally restores
        ' PATH so that later tests still find it.
        Environment.SetEnvironmentVariable("PATH", "")
        Try
            Form.ButtonAlfaOneUninstall.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try

        Assert.Equal("Error", box.Caption)
        ' The form must also put the cursor back after a failed start, not only after a successful
        ' one.
        Assert.Equal(Cursors.Default, Form.Cursor)
        Assert.True(Form.ButtonAlfaOneUninstall.Visible)
    End Sub
End Class
