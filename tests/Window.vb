' The installer's window as the program opens it, on an empty registry (MONO_REGISTRY_PATH) and an
' empty installer folder, with what the tests need to drive it.
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Window

    Friend Const Uninstall As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\"

    Friend ReadOnly InstallerFolder As String =
        Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Melsano", "AlfaOne", "Installer")

    ''' <summary>Empties HKLM\SOFTWARE and the installer folder.</summary>
    Friend Sub Reset()
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE", False)
        If Directory.Exists(InstallerFolder) Then Directory.Delete(InstallerFolder, True)
        Directory.CreateDirectory(InstallerFolder)
    End Sub

    Friend Sub SetValue(key As String, name As String, value As Object)
        Using created As RegistryKey = Registry.LocalMachine.CreateSubKey(key)
            created.SetValue(name, value)
        End Using
    End Sub

    ''' <summary>Shows My.Forms.InstallerForm, the window that My.Application shows, and waits for
    ''' its timer to have built the rows.</summary>
    Friend Function Open() As InstallerForm
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim form As InstallerForm = Global.Ixnemex.AlfaOneInstaller.My.MyProject.Forms.InstallerForm
        form.Show()
        PumpUntil(Function() form.LabelAlfaOneDownload.Visible)
        Return form
    End Function

    Friend Sub PumpUntil(condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(30)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Clicks a label as the mouse does.</summary>
    Friend Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Answers the next message box that opens, and keeps its caption.</summary>
    Friend Class MessageBoxAnswer
        Private ReadOnly Timer As New Windows.Forms.Timer() With {.Interval = 50}
        Friend Caption As String

        Friend Sub New(answer As DialogResult)
            AddHandler Timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        If TypeOf box Is InstallerForm Then Continue For
                        Caption = box.Text
                        box.DialogResult = answer
                        Timer.Stop()
                        Exit For
                    Next
                End Sub
            Timer.Start()
        End Sub
    End Class

End Module
