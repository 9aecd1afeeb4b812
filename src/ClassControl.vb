''' <summary>
''' Provides a collapsible section panel with a clickable title bar and an optional Enable/Disable
''' button. Configure builds the title bar and moves the existing child controls below it. It
''' therefore runs once, after the section's name, width, AlwaysShow and child controls are set.
''' Clicking the title collapses or expands the section, and the button disables its children or
''' restores them. The export and import methods here pass their input through unchanged.
''' </summary>
Public Class ClassControl
    Public ccName As String
    Public pn_TitleBar As Panel
    Public txt_Title As Label
    Public btn_Active As Button
    ''' <summary>
    ''' Zero while the section is expanded; while collapsed, it holds the expanded height so
    ''' ToggleActive can restore it.
    ''' </summary>
    Public isActive As Integer
    Public isDisabled As Boolean
    Public AlwaysShow As Boolean
    Public RequiresControl As String
    Public GlobalString As String

    Public Sub New()
        Me.InitializeComponent()
        BackColor = Color.Gainsboro
    End Sub

    Public Sub ToggleActive()
        ' Mono lays out a scrolled list wrongly when a section's height changes, so the list goes
        ' to the top for the change and is then scrolled back.
        Dim flp As ScrollableControl = Parent
        Dim at As Point = flp.AutoScrollPosition
        flp.AutoScrollPosition = New Point(0, 0)
        If isActive = 0 Then
            isActive = Height
            ' Collapses to the 32-pixel title bar plus 4, giving 36 pixels, so only the title
            ' stays visible.
            Height = pn_TitleBar.Height + 4
        Else
            Height = isActive
            isActive = 0
        End If
        ' AutoScrollPosition reads back as negative offsets but is set with positive ones, hence
        ' the negation.
        flp.AutoScrollPosition = New Point(-at.X, -at.Y)
    End Sub

    Public Sub ToggleEnable()
        If isDisabled Then
            ' Re-enabling happens only when RequiredControlIsEnabled returns True for
            ' RequiresControl; otherwise the click changes nothing.
            If RequiredControlIsEnabled(RequiresControl) Then
                isDisabled = False
                btn_Active.Text = "Disable"
                For Each iControl As Control In Controls
                    ' Restores the state saved in Tag when the section was disabled; the title
                    ' bar's Tag was set True in Configure, so it stays enabled.
                    iControl.Enabled = iControl.Tag
                    pn_TitleBar.BackColor = Color.White
                    txt_Title.ForeColor = Color.Black
                Next
            End If
        Else
            isDisabled = True
            btn_Active.Text = "Enable"
            For Each iControl As Control In Controls
                ' The title bar is skipped so the section can still collapse, and the button,
                ' which lives inside the bar, stays clickable.
                If Not iControl.Name = "pn_TitleBar" Then
                    iControl.Tag = iControl.Enabled
                    iControl.Enabled = False
                    pn_TitleBar.BackColor = Color.LightGray
                    txt_Title.ForeColor = Color.White
                End If
            Next

            ' Passes this section's name on, so that sections depending on it can be disabled too.
            DisableDependentControls(ccName)
        End If
    End Sub
    Public Sub Configure()
        BorderStyle = BorderStyle.FixedSingle

        pn_TitleBar = New Panel
        txt_Title = New Label

        btn_Active = New Button

        pn_TitleBar.Name = "pn_TitleBar"
        pn_TitleBar.BackColor = Color.White
        pn_TitleBar.BorderStyle = BorderStyle.FixedSingle
        pn_TitleBar.Width = Width - 4
        pn_TitleBar.Height = 32
        pn_TitleBar.Left = 1
        pn_TitleBar.Top = 1
        pn_TitleBar.Tag = True

        txt_Title.Font = New Font("Tahoma", 10, FontStyle.Bold)
        txt_Title.Text = ccName
        txt_Title.Top = 6
        txt_Title.Left = 2
        txt_Title.AutoSize = True

        btn_Active.Name = "Enabler"
        btn_Active.Width = 60
        btn_Active.Height = 24
        ' Right-aligns the button: with Width 300 the bar is 296 wide, and the button spans 230 to
        ' 290.
        btn_Active.Left = pn_TitleBar.Width - 66
        btn_Active.Top = 2
        btn_Active.Text = "Disable"
        btn_Active.TextAlign = ContentAlignment.MiddleCenter
        btn_Active.BackColor = Color.White
        btn_Active.Font = New Font("Tahoma", 7, FontStyle.Regular)

        pn_TitleBar.Controls.Add(txt_Title)
        AddHandler pn_TitleBar.Click, AddressOf ToggleActive
        AddHandler txt_Title.Click, AddressOf ToggleActive

        ' Sections marked AlwaysShow get no button, so they cannot be disabled from their title
        ' bar.
        If AlwaysShow = False Then
            pn_TitleBar.Controls.Add(btn_Active)
            AddHandler btn_Active.Click, AddressOf ToggleEnable
        End If

        Controls.Add(pn_TitleBar)

        Height += pn_TitleBar.Height

        ' Each child added before Configure moves down by the bar's height, matching the Height
        ' increase above.
        For Each iControl As Control In Controls
            If Not iControl Is pn_TitleBar Then
                iControl.Top += pn_TitleBar.Height
            End If
        Next

    End Sub

    ''' <summary>
    ''' The base version returns its input unchanged, so a section that does not override it adds
    ''' nothing.
    ''' </summary>
    Public Overridable Function ToHTML(ByVal tHTML As String) As String
        Return tHTML
    End Function
    Public Overridable Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        Return XMLBuilder
    End Function

    Public Overridable Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)

    End Sub
End Class
