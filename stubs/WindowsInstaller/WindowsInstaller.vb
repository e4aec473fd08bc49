' Stand-in for the Windows installer host, which this machine lacks. Copies of this program stand
' for every downloaded package (under the package's file name); stubs/bin/msiexec.exe runs it too.
' - Run as a package, it writes into HKLM the values that the catalogue (the file that the
'   INSTALLER_CATALOGUE environment variable names) lists for that package name, and exits with the
'   exit code that the catalogue gives for it.
' - Run with /x {GUID} (as msiexec.exe), it deletes that product's Uninstall key, or exits 1605 (unknown
'   product) when there is none.
Imports System.IO
Imports Microsoft.Win32

Module WindowsInstaller

    Private ReadOnly UninstallKeys As String() = {
        "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall",
        "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"}

    Function Main(args As String()) As Integer
        If args.Length = 2 AndAlso args(0) = "/x" Then Return Uninstall(args(1))
        Return Install(Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location))
    End Function

    ''' <summary>Catalogue lines: package|exit code[|HKLM key|value name|value, a number is a DWORD].</summary>
    Private Function Install(package As String) As Integer
        Dim exitCode As Integer = 0
        For Each line As String In File.ReadAllLines(Environment.GetEnvironmentVariable("INSTALLER_CATALOGUE"))
            Dim fields As String() = line.Split("|"c)
            If Not fields(0).Equals(package, StringComparison.OrdinalIgnoreCase) Then Continue For
            exitCode = CInt(fields(1))
            If fields.Length < 5 Then Continue For
            Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(fields(2))
                Dim number As Integer
                key.SetValue(fields(3), If(Integer.TryParse(fields(4), number), CObj(number), fields(4)))
            End Using
        Next
        Return exitCode
    End Function

    Private Function Uninstall(productCode As String) As Integer
        For Each uninstallKey As String In UninstallKeys
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(uninstallKey, True)
                If key IsNot Nothing AndAlso key.GetSubKeyNames().Contains(productCode, StringComparer.OrdinalIgnoreCase) Then
                    key.DeleteSubKeyTree(productCode)
                    Return 0
                End If
            End Using
        Next
        Return 1605
    End Function

End Module
