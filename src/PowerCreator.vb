Imports System.IO

Public Class PowerCreator

    Private Sub timer_CheckHTML_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_CheckHTML.Tick
        'Rebuild the power from the controls on each tick
        Dim template As String = ""
        template = My.Resources.power_css
        template = template & My.Resources.powertemplate_html

        For Each pc As PowerControl In flp_PowerControls.Controls
            template = pc.ToHTML(template)
        Next

        ' Setting DocumentText reloads the browser, so assign it only when the HTML has changed.
        If template <> wb_PowerHTML.DocumentText Then
            wb_PowerHTML.DocumentText = template
        End If
    End Sub

    Public Sub DoNew()
        'Run any time we want to start a new power
        'Add blank power controls
        timer_CheckHTML.Stop()
        ' Mono lays out a scrolled list wrongly while it is rebuilt, so it goes to the top first.
        flp_PowerControls.AutoScrollPosition = New Point(0, 0)
        flp_PowerControls.Hide()
        wb_PowerHTML.DocumentText = ""

        While flp_PowerControls.Controls.Count > 0
            flp_PowerControls.Controls(0).Dispose()
        End While

        ' Size and configure each control to the panel width, then fill the panel from
        ' PowerControls: Mono raises a control's Load as soon as it is added, even to the hidden
        ' panel, and the secondary and tertiary attacks' Load needs their title bars.
        RegisterPowerControls()
        For Each pc As Object In PowerControls
            pc.Width = flp_PowerControls.Width - 28
            pc.Configure()
        Next

        For Each pc As PowerControl In PowerControls
            flp_PowerControls.Controls.Add(pc)
        Next
        flp_PowerControls.Show()
        timer_CheckHTML.Start()
    End Sub

    Private Sub NewPowerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPowerToolStripMenuItem.Click
        DoNew()
    End Sub

    Private Sub SavePowerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePowerToolStripMenuItem.Click
        'Save an XML file of what we've got so far
        Dim powername As String = GetGlobalStringOfPowerControl("General")

        ' With no name, nothing is saved; an empty name gets a default file name instead.
        If powername IsNot Nothing Then
            Dim sfd As System.Windows.Forms.SaveFileDialog = New SaveFileDialog
            If powername.Length = 0 Then powername = "New4ePower"
            sfd.FileName = CreateValidFileName(powername).ToLower & ".4ep"
            sfd.Filter = "4th Edition Power (*.4ep)|*.4ep|All Files (*.*)|*.*"
            Dim result As DialogResult = sfd.ShowDialog()

            If result = DialogResult.OK AndAlso sfd.FileName.Length > 0 Then
                'Export the power to XML
                Dim power As ClassXMLHandler = New ClassXMLHandler
                power.Initialise(False, True)

                'Get each power control and...
                For Each pc As PowerControl In flp_PowerControls.Controls
                    ' Each control adds its values and hands the handler on to the next.
                    power = pc.ToXML(power)
                Next

                'Save and close
                power.Commit(sfd.FileName)
            End If
        End If
    End Sub

    Private Sub LoadPowerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadPowerToolStripMenuItem.Click
        Dim ofd As System.Windows.Forms.OpenFileDialog = New OpenFileDialog
        ofd.Filter = "4th Edition Power (*.4ep)|*.4ep|All Files (*.*)|*.*"
        If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub

        If ofd.FileName.Length > 0 And My.Computer.FileSystem.FileExists(ofd.FileName) Then
            'Start a blank new power
            DoNew()

            'Load the XML
            Dim power As ClassXMLHandler = New ClassXMLHandler
            power.Load(ofd.FileName)
            If power.LoadError Then
                MsgBox("An error occurred while trying to load the power.", MsgBoxStyle.Critical, Core.Application.Name)
                Exit Sub
            End If

            For Each pc As PowerControl In flp_PowerControls.Controls
                pc.FromXML(power)
            Next

            power.Close()
        Else
            MsgBox("An error occurred while trying to load the power.", MsgBoxStyle.Critical, Core.Application.Name)
        End If
    End Sub

    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        'Save the current HTML to ahem, a file
        Dim sfd As SaveFileDialog = New SaveFileDialog
        sfd.Filter = "HTML (*.html)|*.html|All files (*.*)|*.*"
        Dim n As String = CreateValidFileName(GetGlobalStringOfPowerControl("General")).ToLower()
        sfd.FileName = n & ".html"
        Dim result As DialogResult = sfd.ShowDialog()
        Dim h As String

        If result = DialogResult.OK AndAlso sfd.FileName.Length > 0 Then
            Try
                If My.Computer.FileSystem.FileExists(sfd.FileName) Then
                    ' The writer below appends, so an existing file is removed first to avoid
                    ' mixing old and new HTML.
                    My.Computer.FileSystem.DeleteFile(sfd.FileName)
                End If

                Using stream As StreamWriter = New StreamWriter(sfd.FileName, True)
                    ' The saved copy renames quoted values starting with InternalPowerContainer to
                    ' PowerContainer; the preview keeps the internal names.
                    h = wb_PowerHTML.DocumentText.Replace("""InternalPowerContainer", """PowerContainer")
                    stream.Write(h)
                End Using
            Catch
                MsgBox("An error occurred and the file could not be saved. Make sure you have read permissions and the drive is not full.", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        ' Stop ticks so the preview is not rebuilt while the form closes.
        timer_CheckHTML.Stop()
        Me.Close()
    End Sub
End Class
