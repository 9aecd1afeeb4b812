''' <summary>
''' Collects power files as coloured labels in a flow panel and exports them as PDF or text. Each
''' label's Tag holds a two-element array: the card HTML built from the current template at index 0,
''' and the power's XML at index 1. Clicking a label shows its HTML in the browser control. PDF
''' export renders each label's HTML to an image, and text export passes on the XML. A template
''' chosen later only affects powers loaded after that point.
''' </summary>
Public Class PowerCardCreator

  ''' <summary>
  ''' This value is passed to Core as-is until a card template is chosen.
  ''' </summary>
  Private cardtemplate As String = ""

  Public Sub New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Always disposes index 0, which removes it, because the collection shrinks with each removal.
  ''' </summary>
  Public Sub DoNew()
    Do While flp_Powers.Controls.Count > 0
      flp_Powers.Controls(0).Dispose()
    Loop
    ' Resets the export format along with the emptied panel.
    cb_ExportFormat.Text = "HTML"
  End Sub

  Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btn_Close.Click
    Me.Close()
  End Sub

  Private Sub btn_LoadSinglePower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btn_LoadSinglePower.Click
    Dim ofd As New OpenFileDialog
    ofd.Filter = "4th Edition Power (*.4ep)|*.4ep|All Files (*.*)|*.*"
    ofd.ShowDialog()
    ' A cancelled dialog leaves FileName empty, so nothing is loaded.
    If ofd.FileName.Length > 0 And My.Computer.FileSystem.FileExists(ofd.FileName) Then
      Dim cControl As Label = CreateFetchedPowerControl(ofd.FileName)
      If cControl IsNot Nothing Then
        flp_Powers.Controls.Add(cControl)
      Else
        MsgBox("An error occurred while trying to load the power.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Application.Name)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Returns Nothing when the file fails to load or its card can't be made from the template, so
  ''' callers must check the result before adding it.
  ''' </summary>
  Function CreateFetchedPowerControl(ByVal filename As String) As Label
    Dim tpp As New ClassXMLHandler
    tpp.Load(filename)
    If tpp.LoadError = False Then
      ' One label is reused as a lookup key: its Name is switched before each
      ' GetDataStringForControl call to select which field is read from the given section.
      Dim fControl As New Label
      fControl.Name = "txt_Name"
      Dim fTitle As String = tpp.GetDataStringForControl("General", fControl)
      fControl.Name = "txt_Class"
      Dim fClass As String = tpp.GetDataStringForControl("General", fControl)
      fControl.Name = "cb_Frequency"
      Dim fFreq As String = tpp.GetDataStringForControl("Keywords", fControl)
      ' The label shows the class followed by the power name, for example "Wizard Magic Missile".
      fControl.Text = fClass & " " & fTitle
      fControl.AutoSize = False
      fControl.TextAlign = ContentAlignment.MiddleCenter
      fControl.Height = 40
      fControl.Width = 200
      ' Index 0 is read by the click handler and by PDF export, and index 1 is read by text
      ' export.
      fControl.Tag = New String() {Core.PowerXMLToPowerCardHTML(filename, cardtemplate), Core.GetPowerXML(filename)}
      If fControl.Tag(0) Is Nothing Then Return Nothing
      fControl.ForeColor = Color.White
      fControl.BorderStyle = BorderStyle.FixedSingle
      fControl.Margin = New Padding(4, 0, 0, 4)
      AddHandler fControl.Click, AddressOf fControlClick
      ' A frequency outside these three cases keeps the label's default back colour.
      Select Case fFreq
        Case "At-Will"
          fControl.BackColor = ColorTranslator.FromHtml("#669966")
        Case "Encounter"
          fControl.BackColor = ColorTranslator.FromHtml("#993333")
        Case "Daily"
          fControl.BackColor = ColorTranslator.FromHtml("#404040")
      End Select
      Return fControl
    End If
    Return Nothing
  End Function

  Private Sub fControlClick(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Tag is reached through late binding on the sender, which is the clicked label.
    wb_PowerCard.DocumentText = sender.tag(0)
  End Sub

  Private Sub btn_LoadPowers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btn_LoadPowers.Click
    Dim fbd As New FolderBrowserDialog
    Dim invalidpowers As String = ""
    fbd.ShowDialog()
    If fbd.SelectedPath.Length > 0 Then
      Dim di As New IO.DirectoryInfo(fbd.SelectedPath)
      ' Only .4ep files directly in the chosen folder are loaded, not those in subfolders.
      Dim afile As IO.FileInfo() = di.GetFiles("*.4ep")
      ' Layout is suspended so that the panel doesn't re-flow after every added label.
      flp_Powers.SuspendLayout()
      For Each sfile As IO.FileInfo In afile
        Dim filename As String = sfile.FullName
        Dim cControl As Label = CreateFetchedPowerControl(filename)
        If cControl IsNot Nothing Then
          flp_Powers.Controls.Add(cControl)
        Else
          ' Each failed name is followed by ", ", which is trimmed when the message is built.
          invalidpowers &= sfile.Name & ", "
        End If
      Next
      flp_Powers.ResumeLayout()
      If invalidpowers.Length > 0 Then
        ' Dropping the last two characters turns "a.4ep, b.4ep, " into "a.4ep, b.4ep".
        MsgBox("The following powers could not be opened: " & invalidpowers.Substring(0, invalidpowers.Length - 2) & ".", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, Application.Name)
      End If
    End If
  End Sub

  Private Sub btn_LoadCardTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btn_LoadCardTemplate.Click
    Dim ofd As New OpenFileDialog
    ofd.Filter = "HTML (*.html)|*.html;*.htm|All Files (*.*)|*.*"
    If My.Computer.FileSystem.DirectoryExists(Application.Path & "\Templates\Power cards") Then
      ofd.InitialDirectory = Application.Path & "\Templates\Power cards"
    End If
    ofd.ShowDialog()
    If ofd.FileName.Length > 0 And My.Computer.FileSystem.FileExists(ofd.FileName) Then
      ' A template is accepted only if its companion CSS file, as named by Core.GetCSSFileName,
      ' exists.
      If My.Computer.FileSystem.FileExists(Core.GetCSSFileName(ofd.FileName)) Then
        cardtemplate = ofd.FileName
        MsgBox("Card template loaded. It will be used for all powers loaded from now on.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)
      Else
        MsgBox("The selected card template is corrupted or does not have a matching Cascading Style Sheet." & vbCrLf & vbCrLf & "Make sure both a HTM or HTML and CSS file with the same name exist.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Application.Name)
      End If
    End If
  End Sub

  Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btn_Export.Click
    ' Nothing happens when there are no loaded powers.
    If flp_Powers.Controls.Count > 0 Then
      Dim ext As String = ""
      Dim filt As String = ""
      Dim sfd As New SaveFileDialog
      sfd.Filter = "All Files (*.*)|*.*"
      Select Case cb_ExportFormat.Text
        Case "HTML"
          ext = "html"
          filt = "HTML (*.html)|*.html;*.htm"
        Case "PDF"
          ext = "pdf"
          filt = "PDF (*.pdf)|*.pdf"
        Case "Text"
          ext = "txt"
          filt = "Text (*.txt)|*.txt"
      End Select
      ' Putting the format's filter first makes it the dialog's default choice.
      sfd.Filter = filt & "|" & sfd.Filter
      sfd.ShowDialog()
      If sfd.FileName.Length > 0 Then
        'Export
        Select Case cb_ExportFormat.Text
          Case "HTML"
            MsgBox("HTML export for power cards has yet to be implemented.")
          Case "PDF"
            Dim pdfout As New PDFHandler
            pdfout.NewPDF()
            ' Cards reach the PDF in the panel's control order, which is the order they were
            ' loaded in.
            For Each cControl As Control In flp_Powers.Controls
              pdfout.AddElement(Core.ImageFromHTML(cControl.Tag(0)))
            Next
            pdfout.BuildPDF()
            pdfout.SavePDF(sfd.FileName)
          Case "Text"
            Dim txtout As New TextHandler
            txtout.NewText()
            For Each cControl As Control In flp_Powers.Controls
              txtout.AddElement(cControl.Tag(1))
            Next
            txtout.BuildText()
            txtout.SaveText(sfd.FileName)
        End Select
      End If
    End If
  End Sub

End Class
