''' <summary>
''' Acts as the launcher menu. On load it runs Initialise, sets the title to the application name
''' and version, and compares VersionCheck's result with the running version. Each creator button
''' calls DoNew on its window, hides this menu and shows that window modally. The menu reappears
''' once that window closes.
''' </summary>
Public Class Main

#Region "Main Menu Events"

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Initialise()

        Me.Text = Core.Application.NameAndVersion()

        ' Check for new version, and prompt if available
        NewVersion = VersionCheck.CheckForNewVersion()
        ' Any returned value that differs from the running version triggers the message, not only
        ' a higher one.
        If NewVersion <> Core.Application.Version Then
            MsgBox(Core.Application.Name & " v" & NewVersion & " is available. Visit www.author-blog.example for more information or go directly to www.author-site.example/apps to download it.")
        End If

    End Sub

    Private Sub btn_PowerCreator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PowerCreator.Click
        PowerCreatorWindow.DoNew()
        Me.Hide()
        ' ShowDialog blocks until the creator window closes, so Me.Show runs only after the user
        ' leaves it.
        PowerCreatorWindow.ShowDialog()
        Me.Show()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' Exit closes every open form and ends the message loop.
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub btn_ClassCreator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClassCreator.Click
        ClassCreatorWindow.DoNew()
        Me.Hide()
        ClassCreatorWindow.ShowDialog()
        Me.Show()
    End Sub

    Private Sub btn_CardCreator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CardCreator.Click
        PowerCardCreatorWindow.DoNew()
        Me.Hide()
        PowerCardCreatorWindow.ShowDialog()
        Me.Show()
    End Sub

    Private Sub btn_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_About.Click
        ' A new About instance is created on each click.
        Dim dlgAbout As About = New About
        dlgAbout.ShowDialog()
    End Sub

#End Region

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Dim objHelpDialog As Help = New Help
        objHelpDialog.ShowDialog()
    End Sub
End Class
