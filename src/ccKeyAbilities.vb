''' <summary>
''' Lets the user rank up to three distinct key abilities in three combo boxes, where "None" means
''' no pick. One shared change handler clears a pick that repeats another box and keeps the ranking
''' filled from the top, so secondary is usable only after primary and tertiary only after
''' secondary. ToHTML joins the picks with commas, and ToXML and FromXML save and restore the three
''' texts under ccName.
''' </summary>
Public Class ccKeyAbilities
    Inherits ClassControl
    ''' <summary>
    ''' "None" sits at index 0 so the constructor's SelectedIndex 0 starts every box with no pick.
    ''' </summary>
    Private Abilities() As String = {"None", "Strength", "Constitution", "Dexterity", "Intelligence", "Wisdom", "Charisma"}
    ''' <summary>
    ''' Names of the three combo boxes, looked up with Controls.Find so the handler can compare each
    ''' box with the sender.
    ''' </summary>
    Private Combos As New List(Of String)
    ''' <summary>
    ''' Set while the handler resets the sender to "None", so the change event this raises skips the
    ''' duplicate check.
    ''' </summary>
    Private PreventUpdate As Boolean = False

#Region "HTML export"
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim tVal As String
        If cb_PrimaryAbility.Text = "None" Then
            tVal = "None"
        Else
            tVal = cb_PrimaryAbility.Text
        End If
        ' Tertiary is appended only when secondary is set, so Strength, Dexterity, None gives
        ' "Strength, Dexterity".
        If cb_SecondaryAbility.Text <> "None" Then
            If cb_TertiaryAbility.Text <> "None" Then
                tVal = tVal & ", " & cb_SecondaryAbility.Text & ", " & cb_TertiaryAbility.Text 'We have three abilities
            Else
                tVal = tVal & ", " & cb_SecondaryAbility.Text 'We have two abilities
            End If
        End If

        tHTML = tHTML.Replace("%%ClassKeyAbilities%%", tVal)

        Return tHTML
    End Function
#End Region

#Region "XML export"
    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataString(cb_PrimaryAbility)
        XMLBuilder.AddControlDataString(cb_SecondaryAbility)
        XMLBuilder.AddControlDataString(cb_TertiaryAbility)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        ' Primary must be restored first: setting a lower box while the one above is "None" fires
        ' the handler, which resets it to "None".
        cb_PrimaryAbility.Text = XMLBuilder.GetDataStringForControl(Me.ccName, cb_PrimaryAbility)
        cb_SecondaryAbility.Text = XMLBuilder.GetDataStringForControl(Me.ccName, cb_SecondaryAbility)
        cb_TertiaryAbility.Text = XMLBuilder.GetDataStringForControl(Me.ccName, cb_TertiaryAbility)
    End Sub
#End Region

#Region "Control creation"
    Sub New()
        ccName = "Key abilities"
        AlwaysShow = True
        For Index As Integer = 0 To Abilities.Length - 1
            cb_PrimaryAbility.Items.Add(Abilities(Index))
            cb_SecondaryAbility.Items.Add(Abilities(Index))
            cb_TertiaryAbility.Items.Add(Abilities(Index))
        Next

        cb_PrimaryAbility.SelectedIndex = 0
        cb_SecondaryAbility.SelectedIndex = 0
        cb_TertiaryAbility.SelectedIndex = 0

        ' Find is called without searching children, so these boxes must be direct children of
        ' this control.
        Combos.Add(cb_PrimaryAbility.Name)
        Combos.Add(cb_SecondaryAbility.Name)
        Combos.Add(cb_TertiaryAbility.Name)
    End Sub

    Private Sub cb_PrimaryAbility_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_TertiaryAbility.SelectedIndexChanged, cb_PrimaryAbility.SelectedIndexChanged, cb_SecondaryAbility.SelectedIndexChanged
        If Not PreventUpdate And sender.text <> "None" Then
            For Each x As String In Combos
                Dim tmpCB As ComboBox = Me.Controls.Find(x, False)(0)

                ' With primary on Strength, choosing Strength in secondary resets secondary to
                ' "None", keeping the first box's pick.
                If tmpCB IsNot sender And tmpCB.Text = sender.text Then
                    PreventUpdate = True
                    sender.text = "None"
                    PreventUpdate = False
                End If
            Next
        End If

        ' Runs on every change, after the duplicate check, so clearing secondary also clears and
        ' disables tertiary.
        If cb_SecondaryAbility.Text <> "None" Then
            cb_TertiaryAbility.Enabled = True
        Else
            cb_TertiaryAbility.Enabled = False
            cb_TertiaryAbility.Text = "None"
        End If

        ' Clearing primary cascades down and resets both lower boxes.
        If cb_PrimaryAbility.Text <> "None" Then
            cb_SecondaryAbility.Enabled = True
        Else
            cb_SecondaryAbility.Enabled = False
            cb_SecondaryAbility.Text = "None"

            cb_TertiaryAbility.Enabled = False
            cb_TertiaryAbility.Text = "None"
        End If
    End Sub
#End Region
End Class
