' Holds a flow panel of power cards for one group of class powers, such as a level or the class
' features, and turns them into saved XML and exported HTML. Each card keeps a power's rendered
' HTML and its XML. Cards come from FromXML or from a drop onto the panel, which then calls
' SortPowers. ToXML saves each card's XML in panel order. ToHTML calls GeneratePowerList once per
' frequency to fill the at-will, encounter and daily boxes of a template, and drops any box that
' has no powers.
Partial Public Class ccPowers : Inherits ClassControl
    Public Sub New()
        Me.ccName = "Powers"
        Me.AlwaysShow = True
    End Sub
    ''' <summary>
    ''' Orders the cards as At-Will, Encounter, Daily in three passes, each moving one frequency's
    ''' cards to index 0. A later pass pushes its cards ahead of the earlier ones, so the group that
    ''' must appear first runs last. Cards matching none of the three end up behind all of them.
    ''' </summary>
    Private Sub SortPowers()
        Dim freq As String
        Dim xr_xml As ClassXMLHandler
        For Each c As ccPowers_PowerControl In flp_Powers.Controls
            xr_xml = New ClassXMLHandler
            xr_xml.LoadXML(c.XML)
            freq = xr_xml.GetPowerFrequency

            Select Case freq
                Case "Daily"
                    flp_Powers.Controls.SetChildIndex(c, 0)
            End Select
        Next


        Dim x As String
        Dim xr As ClassXMLHandler
        For Each c As ccPowers_PowerControl In flp_Powers.Controls
            xr = New ClassXMLHandler
            xr.LoadXML(c.XML)
            x = xr.GetPowerFrequency

            Select Case x
                Case "Encounter"
                    flp_Powers.Controls.SetChildIndex(c, 0)
            End Select
        Next

        Dim y As String
        Dim xrd As ClassXMLHandler
        For Each c As ccPowers_PowerControl In flp_Powers.Controls
            xrd = New ClassXMLHandler
            xrd.LoadXML(c.XML)
            y = xrd.GetPowerFrequency

            Select Case y
                Case "At-Will"
                    flp_Powers.Controls.SetChildIndex(c, 0)
            End Select
        Next

    End Sub
    Public Overrides Sub FromXML(ByVal XMLBuilder As _4eClassCreator.ClassXMLHandler)
        Dim xmld As List(Of String) = XMLBuilder.GetPowerControlArrayData(Me.ccName)
        For Each xmlS As String In xmld
            ' The XML is rendered to HTML here so the card can display it, while the XML itself is
            ' kept unchanged on the card for the next save.
            Dim H As String = PowerXMLToPowerHTML_NoFile(xmlS, False)
            Dim PC As New ccPowers_PowerControl(H, xmlS)
            flp_Powers.Controls.Add(PC)
        Next
        If flp_Powers.Controls.Count > 0 Then : ToggleActive() : End If
    End Sub

    ''' <summary>
    ''' Returns a two-column table of the cards whose frequency equals PowerFrequency, or an empty
    ''' string when none match, which ToHTML uses to drop that box. Level is the control's name:
    ''' "Features" becomes "Feature", and any other name must contain a space and yields its second
    ''' word, so "Level 5" gives "5".
    ''' </summary>
    Private Function GeneratePowerList(ByVal PowerFrequency As String, ByVal Level As String) As String
        If Level = "Features" Then : Level = "Feature"
        Else : Level = Split(Level, " ")(1)
        End If
        Dim H = "<table>"
        H += "<tr>"
        Dim pCount As Integer = 0
        Dim FreqFound As Boolean = False
        For Each c In flp_Powers.Controls
            Dim xr_xml As New ClassXMLHandler
            xr_xml.LoadXML(c.XML)
            Dim freq As String = xr_xml.GetPowerFrequency
            ' These setters change only this parsed copy, not the card's XML, so each export
            ' stamps the current general class name and this group's level.
            xr_xml.SetPowerClassName(GetGlobalStringOfClassControl("General"))
            xr_xml.SetPowerLevel(Level)

            Select Case freq
                Case PowerFrequency
                    H += "<td valign='top'>"
                    H &= PowerXMLToPowerHTML_NoFile(xr_xml.XML, True)
                    H += "</td>"
                    pCount += 1
                    FreqFound = True
                    ' With three matching powers, the first two fill a row and reset the counter,
                    ' and the third opens a new row that the check after the loop closes.
                    If pCount = 2 Then
                        pCount = 0
                        H += "</tr><tr>"
                    End If
            End Select
        Next
        If pCount <> 0 Then
            H += "</tr>"
        End If
        If FreqFound = False Then : Return ""
        Else : Return H + "</table>"
        End If
    End Function
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim wip As String = My.Resources.classpowerstemplate
        Dim wipAtWill As String = My.Resources.powerboxtemplate
        Dim wipEncounterPowers As String = My.Resources.powerboxtemplate
        Dim wipDailyPowers As String = My.Resources.powerboxtemplate
        Dim AtWillResult As String = ""
        Dim EncounterResult As String = ""
        Dim DailyResult As String = ""

        AtWillResult = GeneratePowerList("At-Will", Me.ccName)
        EncounterResult = GeneratePowerList("Encounter", Me.ccName)
        DailyResult = GeneratePowerList("Daily", Me.ccName)
        ' An empty list blanks the whole box template, and that empty template is the signal for
        ' leaving the section out below.
        If AtWillResult.Length = 0 Then : wipAtWill = ""
        End If
        wipAtWill = wipAtWill.Replace("%%Powers%%", AtWillResult)

        If EncounterResult.Length = 0 Then : wipEncounterPowers = ""
        End If
        wipEncounterPowers = wipEncounterPowers.Replace("%%Powers%%", EncounterResult)

        If DailyResult.Length = 0 Then : wipDailyPowers = ""
        End If
        wipDailyPowers = wipDailyPowers.Replace("%%Powers%%", DailyResult)
        Dim pltxt As String = ""
        ' Only the at-will box of the Features group gets a heading, "Class Features", while its
        ' other boxes get none. Other groups get "<name> <frequency> Powers", for example "Level 1
        ' Encounter Powers".
        If Me.ccName = "Features" Then : pltxt = "Class Features"
        Else : pltxt = Me.ccName + " At-Will Powers"
        End If


        If wipAtWill.Length = 0 Then 'remove 'X at-will powers' header
            wipAtWill = wipAtWill.Replace("%%PowersLevelFrequency%%", "")
            wip = wip.Replace("%%AtWillPowers%%", "")
        Else
            wipAtWill = wipAtWill.Replace("%%PowersLevelFrequency%%", pltxt)
            wip = wip.Replace("%%AtWillPowers%%", wipAtWill)
        End If

        If Me.ccName = "Features" Then : pltxt = ""
        Else : pltxt = Me.ccName + " Encounter Powers"
        End If
        If wipEncounterPowers.Length = 0 Then 'remove 'X encounter powers' header
            wipEncounterPowers = wipEncounterPowers.Replace("%%PowersLevelFrequency%%", "")
            wip = wip.Replace("%%EncounterPowers%%", "")
        Else
            wipEncounterPowers = wipEncounterPowers.Replace("%%PowersLevelFrequency%%", pltxt)
            wip = wip.Replace("%%EncounterPowers%%", wipEncounterPowers)
        End If

        If Me.ccName = "Features" Then : pltxt = ""
        Else : pltxt = Me.ccName + " Daily Powers"
        End If
        If wipDailyPowers.Length = 0 Then 'remove 'Daily powers' header
            wipDailyPowers = wipDailyPowers.Replace("%%PowersLevelFrequency%%", "")
            wip = wip.Replace("%%DailyPowers%%", "")
        Else
            wipDailyPowers = wipDailyPowers.Replace("%%PowersLevelFrequency%%", pltxt)
            wip = wip.Replace("%%DailyPowers%%", wipDailyPowers)
        End If
        wip = wip.Replace("InternalPowerContainer", "PowerContainer")
        ' The placeholder uses the name without spaces, so a group named "Level 1" fills
        ' %%ClassPowersLevel1%%.
        Dim outName As String = "%%ClassPowers"
        outName += Me.ccName.Replace(" ", "") + "%%"
        tHTML = tHTML.Replace(outName, wip)
        Return tHTML
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As _4eClassCreator.ClassXMLHandler) As _4eClassCreator.ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        For Each c As ccPowers_PowerControl In Me.flp_Powers.Controls
            XMLBuilder.AddPowerControlData(c.XML)
        Next
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function
    ''' <summary>
    ''' A mouse-down while the window's drag timer runs completes a drop. The dragged panel's Tag
    ''' holds the HTML in slot 0 and the XML in slot 1, as packed by a card's left-click handler. A
    ''' new card is built from them, the drag ends, and the cards are re-sorted.
    ''' </summary>
    Private Sub flp_Powers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flp_Powers.MouseDown
        If ClassCreatorWindow.DragTimer.Enabled Then
            Dim HTML As String = ClassCreatorWindow.DragPanel.Tag(0)
            Dim XML As String = ClassCreatorWindow.DragPanel.Tag(1)
            Dim newPower As ccPowers_PowerControl = New ccPowers_PowerControl(HTML, XML)
            flp_Powers.Controls.Add(newPower)
            ClassCreatorWindow.DragDeactivate()
            SortPowers()
        End If
    End Sub

End Class
''' <summary>
''' One power card: a WebBrowser showing the rendered HTML fills it, and a 24-pixel black strip on
''' the left is the handle for expanding and dragging.
''' </summary>
Public Class ccPowers_PowerControl : Inherits Panel
    Private WithEvents wb_Power As WebBrowser
    Private WithEvents pn_SideGrab As Panel
    Private WithEvents wb_Timer As Timer
    ''' <summary>
    ''' True while the card is expanded to its content height; otherwise it stays collapsed at 36
    ''' pixels.
    ''' </summary>
    Private IsActive As Boolean = False
    Public Property DocumentText() As String
        Get
            Return wb_Power.DocumentText
        End Get
        Set(ByVal value As String)
            Me.wb_Power.DocumentText = value
            wb_Timer.Start()
        End Set
    End Property
    Public Property XML() As String
    Public Sub New(ByVal HTML As String, ByVal XML As String)
        wb_Timer = New Timer
        ' The timer ticks repeatedly because the document body does not exist right after
        ' DocumentText is set; the tick handler stops the timer once the body appears.
        wb_Timer.Interval = 1
        wb_Timer.Start()

        pn_SideGrab = New Panel
        pn_SideGrab.Dock = DockStyle.Left
        pn_SideGrab.Width = 24
        pn_SideGrab.BackColor = Color.Black

        wb_Power = New WebBrowser
        wb_Power.ScrollBarsEnabled = False
        wb_Power.Dock = DockStyle.Fill
        wb_Power.DocumentText = HTML

        _XML = XML
        Me.Height = 36
        Me.Width = 400
        Me.BorderStyle = BorderStyle.FixedSingle
        ' The Fill browser is added before the Left strip, so the strip docks first and the
        ' browser takes the remaining space.
        Me.Controls.Add(Me.wb_Power)
        Me.Controls.Add(Me.pn_SideGrab)
        Me.AutoScroll = False
    End Sub
    Private Sub wbTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wb_Timer.Tick
        If Not wb_Power.Document.Body Is Nothing Then

            Dim X As Rectangle = wb_Power.Document.Body.ScrollRectangle

            ' Adds 26 pixels to leave room for the 24-pixel strip plus two, so 300-wide content
            ' gives a 326-wide card.
            Me.Width = X.Width + 26

            Me.Height = 36
            wb_Timer.Stop()
        End If
    End Sub
    Private Sub pn_SideGrab_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pn_SideGrab.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Me.IsActive Then
                Me.IsActive = False
                Me.Height = 36
            Else
                Me.IsActive = True
                Dim X As Rectangle = wb_Power.Document.Body.ScrollRectangle
                ' Expands to the content height less 8 pixels and refits the width; a second
                ' right-click collapses the card back to 36.
                Me.Height = X.Height - 8
                Me.Width = X.Width + 26
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And ClassCreatorWindow.DragTimer.Enabled = False Then
            Dim sourceControl As New PictureBox
            sourceControl.Width = Me.Width
            sourceControl.Padding = New Padding(0, 0, 0, 0)
            sourceControl.Height = 36
            sourceControl.BorderStyle = BorderStyle.FixedSingle
            Dim dragImage As New Bitmap(Me.Width, Me.Height)
            sourceControl.BackColor = Color.Green
            Dim X(1) As String
            X(0) = Me.wb_Power.DocumentText
            X(1) = _XML
            ' This HTML/XML pair is what the panel's mouse-down handler reads back to create the
            ' dropped card.
            sourceControl.Tag = X
            Dim gr As Graphics = Graphics.FromImage(dragImage)
            ' Copies the card's on-screen pixels as the drag image, so the card must have a parent
            ' and be visible.
            gr.CopyFromScreen(Me.Parent.PointToScreen(Me.Location), New Point(0, 0), Me.Size, CopyPixelOperation.SourceCopy)
            gr.Dispose()
            sourceControl.BackgroundImage = dragImage
            ClassCreatorWindow.DragActivate(sourceControl, Me)
        End If
    End Sub

End Class
