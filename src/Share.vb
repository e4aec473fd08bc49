''' <summary>
''' Holds shared constants and one shared installer path string for other code to use; it has no
''' logic of its own.
''' </summary>
Class Share
    ''' <summary>
    ''' Values start at 1, so a default AppIndex of 0 matches no named member.
    ''' </summary>
    Friend Enum AppIndex As Integer
        DotNet = 1
        SqlServer = 2
        CrystalRuntime = 3
        AlfaOne = 4
    End Enum
    ''' <summary>
    ''' Stopped is 0, so an unassigned DownloadStatus variable reads as Stopped.
    ''' </summary>
    Friend Enum DownloadStatus As Integer
        Stopped = 0
        Downloading = 1
        Downloaded = 2
    End Enum

    ''' <summary>
    ''' Because it is Shared, all code sees one value, which stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Friend Shared InstallerPath As String
End Class
