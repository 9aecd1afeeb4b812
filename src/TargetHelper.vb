''' <summary>
''' A dialog for composing a text that describes who a power targets. Load builds a 21 by 21 board
''' of square panels and fills the two combo boxes. A click on a square sets DoBlast and records
''' that square's centre, and while it is set, moving over squares repaints the board to preview a
''' square area around that centre. The tb_Range slider writes lbl_AttackType and lbl_Range, and
''' btn_OK reads those label texts together with the combos and cb_CasterAlso to build TargetText
''' before closing. The caller reads TargetText after the form closes; Cancel sets it to an empty
''' string.
''' </summary>
Public Class TargetHelper
    ''' <summary>
    ''' Centre of the square clicked to start the preview, in pn_Board coordinates, so it matches
    ''' the square Left/Top values used in SquareMove.
    ''' </summary>
    Dim StartMousePosition As Point
    Dim StartSquare As Panel
    ''' <summary>
    ''' True between one square click and the next; while it is true, SquareMove and SizeTimer_Tick
    ''' repaint the board.
    ''' </summary>
    Dim DoBlast As Boolean
    ''' <summary>
    ''' Result for the caller. It starts empty and btn_OK appends to it with &amp;=, so it is built
    ''' from whatever it holds at that point.
    ''' </summary>
    Public TargetText As String = ""

#Region "Helper Functions"
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Layout is suspended while the 441 panels are added, so the board lays out once at
    ''' ResumeLayout rather than once per added control.
    ''' </summary>
    Private Sub TargetHelper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim X, Y As Integer
        Dim newsquare As Panel
        'Add some squares

        pn_Board.SuspendLayout()

        ' Squares are 24 pixels with a 2 pixel gap, so the pitch is 26; for example, column 10
        ' starts at Left 260.
        For X = 0 To 20 'Column
            For Y = 0 To 20 'Row
                newsquare = New Panel
                'set the appearance
                If X = 10 And Y = 10 Then
                    ' The centre cell is the only one named "Player", and SquareMove uses that
                    ' name to colour it yellow or green instead of red or white.
                    newsquare.Name = "Player"
                    newsquare.BackColor = Color.Green
                Else
                    newsquare.Name = X & ":" & Y
                    newsquare.BackColor = Color.White
                End If
                newsquare.BorderStyle = BorderStyle.FixedSingle
                newsquare.Margin = New Padding(0)
                newsquare.Size = New System.Drawing.Size(24, 24)
                newsquare.Tag = False
                newsquare.Left = (X * 24) + (X * 2)
                newsquare.Top = (Y * 24) + (Y * 2)

                'add it
                AddHandler newsquare.Click, AddressOf SquareClicked
                AddHandler newsquare.MouseMove, AddressOf SquareMove
                pn_Board.Controls.Add(newsquare)

            Next
        Next

        pn_Board.ResumeLayout()

        cb_AffectedTargets.Items.Add("Allies")
        cb_AffectedTargets.Items.Add("Enemies")
        cb_AffectedTargets.Items.Add("Creatures")
        ' Selecting the first entry of each combo means btn_OK always sees one of the listed
        ' strings; those strings must match the Case labels there exactly.
        cb_AffectedTargets.SelectedIndex = 0

        cb_NumTargets.Items.Add("One")
        cb_NumTargets.Items.Add("Two")
        cb_NumTargets.Items.Add("Three")
        cb_NumTargets.Items.Add("Each")
        cb_NumTargets.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Builds a square centred on the start point whose half-width is the larger of the X and Y
    ''' distances to the hovered square's centre, rounded down to a whole 24. Every square whose
    ''' bounds touch it turns red. Example: start 272,272 and hover square 13,10 with centre 350,272
    ''' gives radius 78, half-width 72, and a rectangle from 200 to 344, which touches columns 7 to
    ''' 13, three columns each side of the start.
    ''' </summary>
    Private Sub SquareMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim radius As Integer
        Dim squareCenter As Point
        Dim size As Point
        Dim mousePt As Point
        Dim blastSquare As Rectangle

        If DoBlast Then
            mousePt = StartMousePosition
            ' sender is late bound as Object; a width of 24 halves exactly to 12.
            squareCenter = New Point(sender.Left + (sender.width / 2), sender.Top + (sender.height / 2))
            'adjust our square
            size = New Point
            size.X = Math.Abs(mousePt.X - squareCenter.X)
            size.Y = Math.Abs(mousePt.Y - squareCenter.Y)

            If size.X >= size.Y Then radius = size.X Else radius = size.Y
            size.X = ((radius \ 24) * 24)
            size.Y = ((radius \ 24) * 24)
            blastSquare = New Rectangle(mousePt.X - size.X, mousePt.Y - size.Y, size.X * 2, size.Y * 2)

            ' Squares are only recoloured when their colour must change: inside squares that are
            ' not already red, outside squares that are not already white. The Player square
            ' therefore switches between yellow and green.
            For Each square As Control In pn_Board.Controls
                If blastSquare.IntersectsWith(square.Bounds) And square.BackColor <> Color.Red Then
                    If square.Name = "Player" Then
                        square.BackColor = Color.Yellow
                    Else
                        square.BackColor = Color.Red
                    End If
                ElseIf (blastSquare.IntersectsWith(square.Bounds) = False And square.BackColor <> Color.White) Then
                    If square.Name = "Player" Then
                        square.BackColor = Color.Green
                    Else
                        square.BackColor = Color.White
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' A click starts the blast preview from the clicked square's centre, in pn_Board
    ''' coordinates as SquareMove uses them; the next click ends it.
    ''' </summary>
    Private Sub SquareClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If DoBlast Then
            DoBlast = False
        Else
            StartSquare = sender
            StartMousePosition = New Point(StartSquare.Left + (StartSquare.Width / 2), StartSquare.Top + (StartSquare.Height / 2))
            DoBlast = True
        End If
    End Sub

    ''' <summary>
    ''' Works like SquareMove, but it measures from the screen mouse position, shifted by the form
    ''' and board locations and fixed offsets of 2 and 22. It uses the raw distance with no rounding
    ''' to 24, and it gives the Player square no special colour.
    ''' </summary>
    Private Sub SizeTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim radius As Point
        Dim size As Point
        Dim mousePt As Point
        Dim blastSquare As Rectangle

        If DoBlast Then
            mousePt = StartMousePosition
            size = MousePosition
            size -= Location
            size -= pn_Board.Location
            size.X -= 2
            size.Y -= 22

            'adjust our square
            radius = New Point
            radius.X = Math.Abs(mousePt.X - size.X)
            radius.Y = Math.Abs(mousePt.Y - size.Y)
            ' The origin is moved back by half of each distance while the size is twice the
            ' distance, so this rectangle extends further to the right and down than to the left
            ' and up.
            blastSquare = New Rectangle(mousePt.X - (radius.X / 2), mousePt.Y - (radius.Y / 2), radius.X * 2, radius.Y * 2)

            For Each square As Control In pn_Board.Controls
                If blastSquare.IntersectsWith(square.Bounds) And square.BackColor <> Color.Red Then
                    square.BackColor = Color.Red
                ElseIf (blastSquare.IntersectsWith(square.Bounds) = False And square.BackColor <> Color.White) Then
                    square.BackColor = Color.White
                End If
            Next
        End If
    End Sub


    Private Sub tb_Range_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Range.Scroll
        ' Values from -6 to 0 are fixed kinds. The top three slider positions are Sight, Burst and
        ' Wall, counted from tb_Range.Maximum. Any value between them is shown as a numeric ranged
        ' distance.
        Select Case tb_Range.Value
            Case -6 'PERSONAL
                lbl_AttackType.Text = "Personal"
                lbl_Range.Text = "N/A"
            Case -5 'Burst
                lbl_AttackType.Text = "Close"
                lbl_Range.Text = "Burst"
            Case -4 'Blast
                lbl_AttackType.Text = "Close"
                lbl_Range.Text = "Blast"
            Case -3  'Touch
                lbl_AttackType.Text = "Melee"
                lbl_Range.Text = "Touch"
            Case -2 'MeleeWeapon
                lbl_AttackType.Text = "Melee"
                lbl_Range.Text = "Weapon"
            Case -1 '1
                lbl_AttackType.Text = "Melee"
                lbl_Range.Text = "1"
            Case 0 'Ranged Weapon
                lbl_AttackType.Text = "Ranged"
                lbl_Range.Text = "Weapon"
            ' Case values are checked in order, so a low Maximum that makes these values overlap
            ' the fixed cases above resolves to the earlier case.
            Case tb_Range.Maximum - 2 'Sight
                lbl_AttackType.Text = "Ranged"
                lbl_Range.Text = "Sight"
            Case tb_Range.Maximum - 1 'Burst
                lbl_AttackType.Text = "Area"
                lbl_Range.Text = "Burst"
            Case tb_Range.Maximum 'Wall
                lbl_AttackType.Text = "Area"
                lbl_Range.Text = "Wall"
            Case Else
                lbl_AttackType.Text = "Ranged"
                lbl_Range.Text = tb_Range.Value
        End Select

    End Sub
#End Region

#Region "Form Buttons"
    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Dim caster As String = ""
        If cb_CasterAlso.Checked Then
            caster = "You"
        End If

        ' Example: Two, caster checked, Enemies, Close Burst gives "One or two", then "You and one
        ' or two", then "You and one or two enemies in burst".
        Select Case cb_NumTargets.Text
            Case "One"
                TargetText &= "One"
            Case "Two"
                TargetText &= "One or two"
            Case "Three"
                TargetText &= "One, two or three"
            Case "Each"
                TargetText &= "Each"
        End Select

        If caster.Length > 0 Then
            ' TargetText is only still empty here if the combo text matched none of the cases
            ' above.
            If TargetText.Length = 0 Then
                TargetText = caster
            Else
                ' Single-target kinds join the caster with "or" and area kinds join with "and".
                ' Any other label text leaves TargetText without the caster.
                Select Case lbl_AttackType.Text
                    Case "Personal", "Melee", "Ranged"
                        TargetText = caster & " or " & TargetText.ToLower
                    Case "Close", "Area"
                        TargetText = caster & " and " & TargetText.ToLower
                End Select
            End If
        End If

        Select Case cb_AffectedTargets.Text
            Case "Allies"
                ' One and Each take the singular noun; Two and Three take the plural.
                If cb_NumTargets.Text = "One" Or cb_NumTargets.Text = "Each" Then
                    TargetText &= " ally"
                Else
                    TargetText &= " allies"
                End If
            Case "Enemies"
                If cb_NumTargets.Text = "One" Or cb_NumTargets.Text = "Each" Then
                    TargetText &= " enemy"
                Else
                    TargetText &= " enemies"
                End If
            Case "Creatures"
                If cb_NumTargets.Text = "One" Or cb_NumTargets.Text = "Each" Then
                    TargetText &= " creature"
                Else
                    TargetText &= " creatures"
                End If
        End Select

        Select Case lbl_AttackType.Text
            Case "Personal", "Melee", "Ranged"
            Case "Close"
                Select Case lbl_Range.Text
                    Case "Burst"
                        TargetText &= " in burst"
                    Case "Blast"
                        TargetText &= " in blast"
                End Select
            Case "Area"
                Select Case lbl_Range.Text
                    Case "Burst"
                        TargetText &= " in burst"
                    Case "Wall"
                        ' Area Wall discards everything built above, so the caller receives an
                        ' empty string just as it does after Cancel.
                        TargetText = ""
                End Select
        End Select

        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Clearing TargetText lets the caller tell a cancel from a result.
        TargetText = ""
        Me.Close()
    End Sub
#End Region
End Class
