''' <summary>
''' Asks the version server at My.Settings.VersionCheckURL for the newest version's text. When it
''' can't be reached the running version comes back, so no notice shows.
''' </summary>
Module VersionCheck

    Public Function CheckForNewVersion() As String
        Try
            Using client As New Net.WebClient
                Return client.DownloadString(My.Settings.VersionCheckURL).Trim()
            End Using
        Catch
            Return Core.Application.Version
        End Try
    End Function

End Module
