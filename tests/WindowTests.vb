''' <summary>
''' Checks how the window fills its four rows (.NET, SQL Server, Crystal and AlfaOne) from HKLM and
''' the installer folder. Each test starts from Reset's empty registry and folder, seeds registry
''' values or package files, opens the form, and reads each row's download label, tick and uninstall
''' button. As the assertions expect, an installed row reads "(Ver. …)", a row whose package is
''' already in the folder shows that file name, and any other row shows "Download". Choosing an
''' edition and pressing Refresh must check the rows again against the registry and folder as they
''' are at that moment.
''' </summary>
Public Class WindowTests
    Implements IDisposable

    Private Form As InstallerForm

    Public Sub New()
        Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form?.Close()
    End Sub

    <Fact>
    Public Sub StartBuildsTheFourRows()
        ' Reset left the folder empty, so a non-recursive delete works; opening the form must
        ' create the folder again.
        Directory.Delete(InstallerFolder)
        Form = Open()

        Assert.StartsWith("AlfaOne Installer (", Form.Text)
        Assert.True(Directory.Exists(InstallerFolder))
        Assert.Equal("AlfaOne Application", Form.LabelAlfaOne.Text)
        For Each row As Control In {Form.LabelDotNetDownload, Form.LabelSqlServerDownload, Form.LabelCrystalDownload, Form.LabelAlfaOneDownload}
            Assert.Equal("Download", row.Text)
        Next
    End Sub

    <Fact>
    Public Sub InstalledRowsShowTheirVersions()
        ' A Release value the test expects to count as 4.8 or later; 461808 below is the case
        ' expected to be too old.
        SetValue("SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full", "Release", 528040)
        ' The instance value's MSSQL12 prefix is expected to show as 2014; MSSQL11 below counts as
        ' too old, and MSSQL15 in the refresh test shows as 2019.
        SetValue("SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL", "SQLEXPRESS", "MSSQL12.SQLEXPRESS")
        ' The DisplayName identifies the product under its GUID subkey, and the DisplayVersion
        ' becomes the row's "(Ver. …)" text.
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000003}", "DisplayName", "SAP Crystal Reports runtime engine for .NET Framework (32-bit)")
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000003}", "DisplayVersion", "13.0.32")
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000004}", "DisplayName", "AlfaOne Application")
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000004}", "DisplayVersion", "2.4.0")
        Form = Open()

        Assert.Equal("(Ver. 4.8 or later)", Form.LabelDotNetDownload.Text)
        Assert.Equal("(Ver. 2014)", Form.LabelSqlServerDownload.Text)
        Assert.Equal("(Ver. 13.0.32)", Form.LabelCrystalDownload.Text)
        Assert.Equal("(Ver. 2.4.0)", Form.LabelAlfaOneDownload.Text)
        Assert.True(Form.LabelDotNetTick.Visible And Form.LabelSqlServerTick.Visible And Form.LabelCrystalTick.Visible And Form.LabelAlfaOneTick.Visible)
        Assert.True(Form.ButtonCrystalUninstall.Visible And Form.ButtonAlfaOneUninstall.Visible)
    End Sub

    <Fact>
    Public Sub InstallStatusRules()
        ' .NET 4.7.2 and SQL Server 2012 are too old; a key whose name holds no GUID is passed over.
        SetValue("SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full", "Release", 461808)
        ' Too old, so the row falls back to the package file that is placed in the folder below.
        SetValue("SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL", "SQLEXPRESS", "MSSQL11.SQLEXPRESS")
        ' The right DisplayName under a key named without a GUID, so the Crystal row is still
        ' expected to read Download.
        SetValue(Uninstall & "CrystalRuntime", "DisplayName", "SAP Crystal Reports runtime engine for .NET Framework (32-bit)")
        ' The Wow6432Node Uninstall view must be searched as well, since AlfaOne is registered
        ' only there.
        SetValue("SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall\{10000000-0000-0000-0000-000000000004}", "DisplayName", "AlfaOne Application")
        SetValue("SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall\{10000000-0000-0000-0000-000000000004}", "DisplayVersion", "2.4.0")
        ' An empty file is enough: only its name counts, and the row shows it in place of
        ' Download.
        File.WriteAllText(Path.Combine(InstallerFolder, "SQLEXPR_x86_ENU-2014.exe"), "")
        Form = Open()

        Assert.Equal("Download", Form.LabelDotNetDownload.Text)
        Assert.Equal("SQLEXPR_x86_ENU-2014.exe", Form.LabelSqlServerDownload.Text)
        Assert.Equal("Download", Form.LabelCrystalDownload.Text)
        Assert.Equal("(Ver. 2.4.0)", Form.LabelAlfaOneDownload.Text)
        Assert.False(Form.LabelDotNetTick.Visible Or Form.LabelSqlServerTick.Visible Or Form.LabelCrystalTick.Visible)
    End Sub

    <Fact>
    Public Sub ChoosingAnEditionChecksItsPackage()
        ' The Fuel package exists, but the default edition is AlfaOne Application, so the row
        ' first reads Download.
        File.WriteAllText(Path.Combine(InstallerFolder, "AlfaOneFuel.msi"), "")
        Form = Open()
        Assert.Equal("Download", Form.LabelAlfaOneDownload.Text)

        Form.ButtonFuel.RaiseClick()

        Assert.Equal("AlfaOne Fuel Station", Form.LabelAlfaOne.Text)
        Assert.Equal("AlfaOneFuel.msi", Form.LabelAlfaOneDownload.Text)
        Assert.True(Form.ButtonFuel.Checked And Not Form.ButtonApp.Checked)
        ' Registered after the first click, so the second click must look up the product again,
        ' this time finding GUID …0005.
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000005}", "DisplayName", "AlfaOne Fuel Station")
        Form.ButtonFuel.RaiseClick()
        Assert.True(Form.ButtonAlfaOneUninstall.Visible)
    End Sub

    <Fact>
    Public Sub RefreshDeletesOldPackagesAndChecksRowsAgain()
        For Each name As String In {"AlfaOneOld.msi", "AlfaOneNew.msi", "Other.exe"}
            File.WriteAllText(Path.Combine(InstallerFolder, name), "")
            ' AlfaOneOld.msi and Other.exe are nine hours old and AlfaOneNew.msi one hour; after
            ' Refresh only the older AlfaOne package is expected to be gone.
            File.SetLastWriteTime(Path.Combine(InstallerFolder, name), Now.AddHours(If(name = "AlfaOneNew.msi", -1, -9)))
        Next
        Form = Open()
        ' Both values are set after the form opened, so they can show up only through the Refresh.
        SetValue("SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL", "SQLEXPRESS", "MSSQL15.SQLEXPRESS")
        SetValue(Uninstall & "{10000000-0000-0000-0000-000000000004}", "DisplayName", "AlfaOne Application")

        Form.ButtonRefresh.PerformClick()

        ' Sorted, because GetFiles guarantees no order.
        Assert.Equal({"AlfaOneNew.msi", "Other.exe"}, Directory.GetFiles(InstallerFolder).Select(AddressOf Path.GetFileName).OrderBy(Function(name) name))
        Assert.Equal("(Ver. 2019)", Form.LabelSqlServerDownload.Text)
        Assert.True(Form.ButtonAlfaOneUninstall.Visible)
    End Sub
End Class
