''' <summary>
''' A base panel with a title bar that collapses and expands the section when clicked. A button on
''' the title bar disables the panel's controls and later restores them, asking Core about required
''' and dependent controls by name. Configure reads pcName and AlwaysShow and pushes every child
''' already added below the new title bar, so those must be set up before it runs. The export and
''' import methods pass their input through unchanged for derived classes to override.
''' </summary>
Public Class PowerControl : Inherits UserControl
    Public pcName As String
    Public pn_TitleBar As Panel
    Public txt_Title As Label
    Public btn_Active As Button
    ''' <summary>
    ''' Zero means expanded; any other value is the saved expanded height to restore.
    ''' </summary>
    Public isActive As Integer
    Public isDisabled As Boolean
    Public AlwaysShow As Boolean
    Public RequiresControl As String
    Public GlobalString As String
    Public DoNotUse As Boolean

    Public Sub New()
        InitializeComponent()
        Me.BackColor = Color.Gainsboro
    End Sub

    Public Sub ToggleActive()
        ' Mono lays out a scrolled list wrongly when a panel's height changes, so the list goes to
        ' the top for the change and is then scrolled back.
        Dim flp As ScrollableControl = Me.Parent
        ' AutoScrollPosition reads back negative offsets but is set with positive ones, hence the
        ' negation when restoring below.
        Dim at As Point = flp.AutoScrollPosition
        flp.AutoScrollPosition = New Point(0, 0)
        If Me.isActive = 0 Then
            Me.isActive = Me.Height
            ' Collapses to the title bar plus 4 pixels, for example 32 + 4 = 36.
            Me.Height = Me.pn_TitleBar.Height + 4
        Else
            Me.Height = Me.isActive
            Me.isActive = 0
        End If
        flp.AutoScrollPosition = New Point(-at.X, -at.Y)
    End Sub

    Public Sub ToggleEnable()
        Dim ctrl As Control

        If Me.isDisabled = True Then
            ' If Core reports the required control as not enabled, the panel stays disabled and
            ' nothing changes.
            If Core.RequiredControlIsEnabled(Me.RequiresControl) Then
                Me.DoNotUse = False
                Me.isDisabled = False
                Me.btn_Active.Text = "Disable"

                For Each ctrl In Me.Controls
                    ' Restores the state saved in Tag at disable time. The title bar keeps the Tag
                    ' of True set in Configure, so it comes back enabled.
                    ctrl.Enabled = CType(ctrl.Tag, Boolean)
                    Me.pn_TitleBar.BackColor = Color.White
                    Me.txt_Title.ForeColor = Color.Black
                Next
            End If
        Else
            Me.isDisabled = True
            Me.DoNotUse = True
            Me.btn_Active.Text = "Enable"
            For Each ctrl In Me.Controls
                ' The title bar is skipped so the Enable button on it stays clickable.
                If ctrl.Name <> "pn_TitleBar" Then
                    ctrl.Tag = ctrl.Enabled
                    ctrl.Enabled = False
                    Me.pn_TitleBar.BackColor = Color.LightGray
                    Me.txt_Title.ForeColor = Color.White
                End If
            Next

            ' Dependents are found by this panel's name, so pcName must match what Core expects.
            Core.DisableDependentControls(Me.pcName)
        End If
    End Sub

    Public Sub Configure()
        ' Styling the user control
        Me.BorderStyle = Windows.Forms.BorderStyle.FixedSingle

        ' Create the title bar control
        Me.pn_TitleBar = New Panel
        Me.txt_Title = New Label
        Me.btn_Active = New Button

        Me.pn_TitleBar.Name = "pn_TitleBar"
        Me.pn_TitleBar.BackColor = Color.White
        Me.pn_TitleBar.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        ' With the title bar's width, the button at width - 66 and 60 wide leaves a 6-pixel gap on
        ' the right.
        Me.pn_TitleBar.Width = Me.Width - 4
        Me.pn_TitleBar.Height = 32
        Me.pn_TitleBar.Left = 1
        Me.pn_TitleBar.Top = 1
        Me.pn_TitleBar.Tag = True

        Me.txt_Title.Font = New Font("Tahoma", 10, FontStyle.Bold)
        Me.txt_Title.Text = Me.pcName
        Me.txt_Title.Top = 6
        Me.txt_Title.Left = 2
        Me.txt_Title.AutoSize = True

        Me.btn_Active.Name = "Enabler"
        Me.btn_Active.Width = 60
        Me.btn_Active.Height = 24
        Me.btn_Active.Left = Me.pn_TitleBar.Width - 66
        Me.btn_Active.Top = 2
        Me.btn_Active.Text = "Disable"
        Me.btn_Active.TextAlign = ContentAlignment.MiddleCenter
        Me.btn_Active.BackColor = Color.White
        Me.btn_Active.Font = New Font("Tahoma", 7, FontStyle.Regular)
        Me.pn_TitleBar.Controls.Add(Me.txt_Title)
        ' Clicking either the bar or its label collapses or expands the panel.
        AddHandler Me.pn_TitleBar.Click, AddressOf Me.ToggleActive
        AddHandler txt_Title.Click, AddressOf Me.ToggleActive

        ' Panels with AlwaysShow set get no Enable/Disable button and so can't be disabled from
        ' the title bar.
        If Me.AlwaysShow = False Then
            Me.pn_TitleBar.Controls.Add(Me.btn_Active)
            AddHandler Me.btn_Active.Click, AddressOf Me.ToggleEnable
        End If

        Me.Controls.Add(Me.pn_TitleBar)
        ' The control grows by the bar's 32 pixels, and each existing child moves down by the same
        ' amount so it sits below the bar.
        Me.Height += Me.pn_TitleBar.Height

        For Each ctrl As Control In Me.Controls
            If ctrl IsNot Me.pn_TitleBar Then ctrl.Top += Me.pn_TitleBar.Height
        Next
    End Sub

    Public Overridable Function ToHTML(ByVal tHTML As String) As String
        Return tHTML
    End Function
    Public Overridable Function ToPowerCardHTML(ByVal tHTML As String) As String
        Return tHTML
    End Function
    Public Overridable Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        Return XMLBuilder
    End Function
    Public Overridable Function ToText(ByVal tString As String) As String
        Return tString
    End Function
    Public Overridable Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
    End Sub


    Public Overridable Sub InitializeComponent()

    End Sub
End Class
