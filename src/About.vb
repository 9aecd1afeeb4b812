''' <summary>
''' Shows the About dialog with the application's name and version, and reveals a download link when
''' a different version is known.
''' </summary>
Public Class About
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_NameVersion.Text = Core.Application.NameAndVersion

        ' Any difference between the two version strings shows the link, not only a newer one.
        If Not Core.NewVersion = Core.Application.Version Then
            lbl_NewVersion.Show()
            lbl_NewVersion.Text = "v" & Core.NewVersion & " is available! Click here to download."
        End If
    End Sub

    Private Sub lbl_NewVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_NewVersion.Click
        Shell("explorer http://www.author-site.example/apps", AppWinStyle.MaximizedFocus)
    End Sub
End Class
