Imports System.Net
Imports System.Net.Sockets

Public Class DownloadTests
    Implements IDisposable

    ''' <summary>
    ''' A new random temp folder for each test instance; the server resolves a URL's path under it,
    ''' so packages are placed under Ixnemex.Net/DotNet/Installers, the path the download URL is
    ''' expected to carry.
    ''' </summary>
    Private ReadOnly Served As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Server As TcpListener
    Private Form As InstallerForm

    ''' <summary>The download server stand-in serves a folder, reached as a proxy as in stubs/run. It
    ''' speaks https only, so a package fetched over plain http fails.</summary>
    Public Sub New()
        Reset()
        Directory.CreateDirectory(Path.Combine(Served, "Ixnemex.Net", "DotNet", "Installers"))
        ' Port 0 lets the system pick a free port, and a rate of 0 makes the server send each file
        ' in a single write with no pauses.
        Server = Stubs.DownloadServer.Start(Served, 0, 0)
        WebRequest.DefaultWebProxy = New WebProxy($"http://127.0.0.1:{CType(Server.LocalEndpoint, IPEndPoint).Port}")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form?.Close()
        ' Stopping the listener ends its accept loop before the served folder is deleted.
        Server.Stop()
        Directory.Delete(Served, True)
    End Sub

    <Fact>
    Public Sub DownloadFetchesThePackage()
        ' 5000 bytes cycling through 0 to 250, so a truncated, padded or reordered copy fails the
        ' byte-for-byte comparison below.
        Dim package As Byte() = Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 251)).ToArray()
        File.WriteAllBytes(Path.Combine(Served, "Ixnemex.Net", "DotNet", "Installers", "NDP48-X86-X64-ENU.exe"), package)
        Form = Open()

        Click(Form.LabelDotNetDownload)
        ' The label showing the file name is the sign that the download has finished; the progress
        ' circle must then read 100.
        PumpUntil(Function() Form.LabelDotNetDownload.Text = "NDP48-X86-X64-ENU.exe")

        Assert.Equal(package, File.ReadAllBytes(Path.Combine(InstallerFolder, "NDP48-X86-X64-ENU.exe")))
        Assert.Equal(100, Form.ProgressDotNet.Value)
    End Sub

    <Fact>
    Public Sub MissingPackageShowsTheErrorAndLeavesNoFile()
        Form = Open()
        Dim box As New MessageBoxAnswer(DialogResult.OK)

        Click(Form.LabelAlfaOneDownload)
        ' The caption is filled in only once the helper has found and answered the box.
        PumpUntil(Function() box.Caption IsNot Nothing)

        Assert.Equal("Downloading error", box.Caption)
        ' A 404 must leave no partial file behind in the installer folder.
        Assert.False(File.Exists(Path.Combine(InstallerFolder, "AlfaOneApp.msi")))
        ' Stopped again: a second click starts a new download.
        Dim again As New MessageBoxAnswer(DialogResult.OK)
        Click(Form.LabelAlfaOneDownload)
        PumpUntil(Function() again.Caption IsNot Nothing)
        Assert.Equal("Downloading error", again.Caption)
    End Sub
End Class
