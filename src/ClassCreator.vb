''' <summary>
''' Builds a class definition from a panel of ClassControl sections and a scrap panel of loaded
''' power controls, and moves it to and from .4ec files and HTML. DoNew resets the form: it disposes
''' the section and scrap controls, refills the section panel from ClassControls after
''' RegisterClassControls, and creates a fresh drag panel and timer. Load, save and export walk the
''' section controls in panel order, passing one ClassXMLHandler or HTML string through every
''' section. Dragging a power is a cycle: DragActivate shows the panel and starts the timer,
''' DragTick follows the cursor, and a mouse-down on the scrap panel ends it through DragDeactivate.
''' </summary>
Public Class ClassCreator
    Public Sub DragDeactivate()
        ' Ends a drag: the floating panel leaves the form and the dragged control is taken off its
        ' parent, so SourcePower must still have a parent here; stopping the timer makes
        ' DragTimer.Enabled false, which flp_PowerScraps_MouseDown tests.
        Me.Controls.Remove(DragPanel)
        SourcePower.Parent.Controls.Remove(SourcePower)
        DragTimer.Stop()
    End Sub

    Public Sub DragActivate(ByVal dPanel As PictureBox, ByVal dSourcePower As Control)
        DragPanel = dPanel
        SourcePower = dSourcePower
        ' The panel is placed at the cursor at once, so it is already in place before the first
        ' tick.
        DragPanel.Location = Me.PointToClient(Cursor.Position)
        Me.Controls.Add(DragPanel)
        DragPanel.BringToFront()
        DragTimer.Interval = 1
        DragTimer.Start()
    End Sub
    Private Sub DragTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DragTimer.Tick
        If DragTimer.Enabled Then
            Dim pnt As Point = Cursor.Position
            ' The panel trails the cursor by 8 pixels right and down; for a screen cursor at (300,
            ' 200) the panel goes to the client point of (308, 208).
            pnt.X += 8
            pnt.Y += 8
            DragPanel.Location = Me.PointToClient(pnt)
        End If
    End Sub

    Public DragPanel As PictureBox
    Private SourcePower As Control
    Public WithEvents DragTimer As Timer
    Public Sub DoNew()
        ' Each reset replaces the drag panel and timer; because DragTimer is WithEvents, assigning
        ' a new Timer moves the DragTick handler onto it.
        DragPanel = New PictureBox
        DragTimer = New Timer
        ' The panel is hidden while its controls are rebuilt. Mono lays out a scrolled list wrongly
        ' while it is rebuilt, so it goes to the top first.
        flp_ClassControls.AutoScrollPosition = New Point(0, 0)
        flp_ClassControls.Hide()
        ' Disposing a control removes it from its parent's collection, so index 0 is disposed
        ' until the panel is empty.
        While flp_ClassControls.Controls.Count > 0
            flp_ClassControls.Controls(0).Dispose()
        End While
        RegisterClassControls()
        Dim newCC As ClassControl
        For Each newCC In ClassControls
            flp_ClassControls.Controls.Add(newCC)
        Next
        ' Declared as Object, so Width, Configure, ccName and ToggleActive are bound late at run
        ' time.
        Dim c As Object
        For Each c In flp_ClassControls.Controls
            ' Each section is made 28 pixels narrower than the panel before Configure runs.
            c.Width = flp_ClassControls.Width - 28
            c.Configure()
            ' The eight named sections are left as Configure set them; every other section has
            ' ToggleActive called once.
            If c.ccName <> "General" And _
               c.ccName <> "Role" And _
               c.ccName <> "Power source" And _
               c.ccName <> "Key abilities" And _
               c.ccName <> "Armour and weapon proficiencies and implements" And _
               c.ccName <> "Skills" And _
               c.ccName <> "Defense bonuses" And _
               c.ccName <> "Hit points and healing surges" Then
                c.ToggleActive()
            End If
        Next
        ' Powers loaded for the previous class are discarded too.
        While flp_PowerScraps.Controls.Count > 0
            flp_PowerScraps.Controls(0).Dispose()
        End While
        flp_ClassControls.Show()
    End Sub

    Private Sub btn_SinglePower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SinglePower.Click
        Dim FilePicker As New OpenFileDialog
        FilePicker.Filter = "4th Edition Power (*.4ep)|*.4ep|All Files (*.*)|*.*"
        FilePicker.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so nothing is loaded then.
        If FilePicker.FileName.Length > 0 And My.Computer.FileSystem.FileExists(FilePicker.FileName) Then
            Dim newPowerHTML As String = PowerXMLToPowerHTML(FilePicker.FileName)
            Dim newPowerXML As String = GetPowerXML(FilePicker.FileName)
            ' PowerXMLToPowerHTML yielding Nothing counts as a failed load; the XML read just
            ' above is then dropped.
            If newPowerHTML Is Nothing = False Then
                Dim powerControl As ccPowers_PowerControl
                powerControl = New ccPowers_PowerControl(newPowerHTML, newPowerXML)
                flp_PowerScraps.Controls.Add(powerControl)
            Else
                MsgBox("An error occurred while trying to load the power.", MsgBoxStyle.Critical, Application.Name)
            End If
        End If
    End Sub

    Private Sub flp_PowerScraps_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flp_PowerScraps.MouseDown
        If ClassCreatorWindow.DragTimer.Enabled Then
            Dim powerControl As ccPowers_PowerControl
            ' Tag(0) and Tag(1) are passed as the HTML and XML, the same order the file loaders
            ' use, so the dropped power becomes a new scrap control before the drag ends and its
            ' source control is removed.
            powerControl = New ccPowers_PowerControl(ClassCreatorWindow.DragPanel.Tag(0), ClassCreatorWindow.DragPanel.Tag(1))
            flp_PowerScraps.Controls.Add(powerControl)
            ClassCreatorWindow.DragDeactivate()
        End If
    End Sub

    Private Sub btn_DirectoryPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DirectoryPower.Click
        Dim errorString As String = ""
        Dim DirPicker As New FolderBrowserDialog
        DirPicker.ShowDialog()
        If DirPicker.SelectedPath.Length = 0 Then Exit Sub
        Dim d As New IO.DirectoryInfo(DirPicker.SelectedPath)
        ' Only .4ep files directly inside the chosen folder are read, not those in subfolders.
        Dim files As IO.FileInfo() = d.GetFiles("*.4ep")
        ' Layout is suspended so the panel arranges itself once after all additions rather than
        ' once per power.
        flp_PowerScraps.SuspendLayout()
        For Each thisfile As IO.FileInfo In files
            Dim filepath As String = thisfile.FullName
            Dim newPowerHTML As String = PowerXMLToPowerHTML(filepath)
            Dim newPowerXML As String = GetPowerXML(filepath)
            If newPowerHTML Is Nothing = False Then
                Dim powerControl As ccPowers_PowerControl
                powerControl = New ccPowers_PowerControl(newPowerHTML, newPowerXML)
                flp_PowerScraps.Controls.Add(powerControl)
            Else
                errorString += thisfile.Name + ", "
            End If
        Next
        flp_PowerScraps.ResumeLayout()
        If errorString.Length > 0 Then
            ' Substring drops the trailing comma and space; with a.4ep and b.4ep failing,
            ' errorString is "a.4ep, b.4ep, " and the message lists "a.4ep, b.4ep.".
            MsgBox("The following powers could not be opened: " + errorString.Substring(0, errorString.Length - 2) + ".", MsgBoxStyle.Critical, Application.Name)
        End If
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub


    Private Sub NewClassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewClassToolStripMenuItem.Click
        DoNew()
    End Sub

    Private Sub LoadClassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadClassToolStripMenuItem.Click
        Dim FilePicker As New OpenFileDialog
        FilePicker.Filter = "4th Edition Class (*.4ec)|*.4ec|All Files (*.*)|*.*"
        If FilePicker.ShowDialog() <> DialogResult.OK Then Exit Sub
        If FilePicker.FileName.Length > 0 And My.Computer.FileSystem.FileExists(FilePicker.FileName) Then
            ' The form is reset before reading, so each section starts from its default state and
            ' then takes its saved values from the same handler.
            DoNew()
            Dim xh As New ClassXMLHandler
            xh.Load(FilePicker.FileName)
            ' On a load error the sections keep the defaults DoNew gave them.
            If xh.LoadError Then
                MsgBox("An error occurred while trying to load the class.", MsgBoxStyle.Critical, Application.Name)
                Exit Sub
            End If
            Dim c As ClassControl
            For Each c In flp_ClassControls.Controls
                Call c.FromXML(xh)
            Next
            xh.Close()
        Else
            MsgBox("An error occurred while trying to load the class.", MsgBoxStyle.Critical, Application.Name)
        End If
    End Sub

    Private Sub SaveClassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveClassToolStripMenuItem.Click
        Dim GeneralString As String = GetGlobalStringOfClassControl("General")
        ' With no General string nothing is saved and no dialog shows.
        If GeneralString Is Nothing Then

        Else
            Dim SaveFileDialog As New SaveFileDialog
            ' The suggested name is the General string made into a valid lowercase file name, with
            ' .4ec appended.
            SaveFileDialog.FileName = CreateValidFileName(GeneralString).ToLower + ".4ec"
            SaveFileDialog.Filter = "4th Edition Class (*.4ec)|*.4ec|All Files (*.*)|*.*"
            If SaveFileDialog.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog.FileName.Length > 0 Then
                Dim xh As New ClassXMLHandler
                Call xh.Initialise(True, False)
                Dim C As ClassControl
                For Each C In flp_ClassControls.Controls
                    ' ToXML returns the handler, which is reassigned, so each section writes into
                    ' what the earlier ones produced before Commit writes the file.
                    xh = C.ToXML(xh)
                Next
                xh.Commit(SaveFileDialog.FileName)
            End If
        End If
    End Sub

    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        Dim exportExt As String = ""
        Dim exportFilter As String = ""
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.Filter = "All Files (*.*)|*.*"
        ' The selector is the literal "HTML", so only this case runs and the filter becomes "HTML
        ' (*.html)|*.html;*.htm|All Files (*.*)|*.*", with HTML listed first.
        Select Case "HTML"
            Case "HTML"
                exportExt = "html"
                exportFilter = "HTML (*.html)|*.html;*.htm"
            Case "PDF"
                exportExt = "pdf"
                exportFilter = "PDF (*.pdf)|*.pdf"
            Case "Text"
                exportExt = "txt"
                exportFilter = "Text (*.txt)|*.txt"
        End Select
        SaveFileDialog.Filter = exportFilter + "|" + SaveFileDialog.Filter
        SaveFileDialog.ShowDialog()
        If SaveFileDialog.FileName.Length > 0 Then
            Try
                Select Case "HTML"
                    Case "HTML"
                        ' The writer below opens in append mode, so an existing file is deleted
                        ' first; otherwise the export would follow the file's old contents.
                        If My.Computer.FileSystem.FileExists(SaveFileDialog.FileName) Then My.Computer.FileSystem.DeleteFile(SaveFileDialog.FileName)

                        ' The text starts as the class stylesheet followed by the page template,
                        ' and each section receives the text so far and returns it with its own
                        ' part applied.
                        Dim exporttext As String = My.Resources.class_css + My.Resources.classtemplate_html
                        Dim c As ClassControl
                        For Each c In flp_ClassControls.Controls
                            exporttext = c.ToHTML(exporttext)
                        Next
                        Using s As New IO.StreamWriter(SaveFileDialog.FileName, True)
                            s.Write(exporttext)
                        End Using
                    Case "PDF"
                    Case "Text"
                End Select
            Catch
                ' Any failure while deleting, building or writing ends here; the message box is
                ' shown without a title.
                MsgBox("There was an error while exporting this class.", MsgBoxStyle.Critical, Nothing)
            End Try
        End If
    End Sub

End Class
