''' <summary>
''' Builds one attack section of a power as a panel, covering attack type, subtype and range, the
''' attack roll against a defense, the number of attacks, targets, hit, miss and effect text, and
''' sustain. ToHTML fills placeholders in a template string and calls ProcessAttackText for the
''' attack block. ToText only sets the TextOutput flag, so the same path uses the plain text
''' templates instead of the HTML ones. ProcessAttackText leaves the attack line in AttackStore,
''' which ToPowerCardHTML reads after its first ToHTML pass. ToXML and FromXML save and restore the
''' control values, and pcName decides whether the type, range and sustain fields or an enabled flag
''' go with them.
''' </summary>
Public Class pcAttackPrimary

    Sub New()
        MyBase.New()

        ' Add any initialization after the InitializeComponent() call.
        Me.pcName = "Primary attack and target"
        Me.AlwaysShow = True
        ' Both modifier lists hold the integers -10 through 10, 21 entries, and start at 0 so that
        ' no modifier appears in the attack line.
        For i = -10 To 10
            cb_AttackModifier.Items.Add(i)
            cb_DefenseModifier.Items.Add(i)
        Next
        cb_AttackModifier.Text = 0
        cb_DefenseModifier.Text = 0

        cb_Attack.Items.Add("Strength")
        cb_Attack.Items.Add("Constitution")
        cb_Attack.Items.Add("Dexterity")
        cb_Attack.Items.Add("Intelligence")
        cb_Attack.Items.Add("Wisdom")
        cb_Attack.Items.Add("Charisma")
        ' Index 0 makes Strength the default attack ability.
        cb_Attack.SelectedIndex = 0

        cb_Defense.Items.Add("AC")
        cb_Defense.Items.Add("Fortitude")
        cb_Defense.Items.Add("Reflex")
        cb_Defense.Items.Add("Will")
        cb_Defense.SelectedIndex = 0

        cb_AttackType.Items.Add("Personal")
        cb_AttackType.Items.Add("Melee")
        cb_AttackType.Items.Add("Ranged")
        cb_AttackType.Items.Add("Melee or Ranged")
        cb_AttackType.Items.Add("Close")
        cb_AttackType.Items.Add("Area")
        ' Moving the index from -1 to 0 raises SelectedIndexChanged, so the subtype list is built
        ' for Personal at once and both subtype and range start disabled.
        cb_AttackType.SelectedIndex = 0

        ' Ranges 1 to 20 are used only by Close and Area in the subtype text built in ToHTML.
        For i = 1 To 20
            cb_AttackRange.Items.Add(i)
        Next
        cb_AttackRange.SelectedIndex = 0

        cb_SustainAction.Items.Add("No sustain")
        cb_SustainAction.Items.Add("Sustain Minor")
        cb_SustainAction.Items.Add("Sustain Move")
        cb_SustainAction.Items.Add("Sustain Standard")
        cb_SustainAction.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Used as the box style of the sustain box in ToHTML.
    ''' </summary>
    Dim Alternate As String = "" ' used by the ToHTML function to set the current alternate style
    ''' <summary>
    ''' Set by ProcessAttackText for attacks that are not Personal primaries, then read and cleared
    ''' by ToPowerCardHTML.
    ''' </summary>
    Dim AttackStore As String = "" ' used to hold the attack for the powercard
    ''' <summary>
    ''' Set only by ToText and cleared at the end of ToHTML, so it lasts for a single render;
    ''' ProcessAttackText reads it during that render to pick the text templates.
    ''' </summary>
    Dim TextOutput As Boolean = False ' if setting is text

    ''' <summary>
    ''' Rebuilt on every call of ToHTML and ProcessAttackText, so its previous value never carries
    ''' into a later render.
    ''' </summary>
    Dim DefaultDivider As String = ""

    ''' <summary>
    ''' The label mirrors the slider value, because FromXML sets the value directly and then has to
    ''' update the label itself. Per target only means something with more than one attack, so it is
    ''' disabled at exactly one.
    ''' </summary>
    Private Sub tb_Attacks_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Attacks.Scroll
        lbl_Attacks.Text = tb_Attacks.Value
        If tb_Attacks.Value = 1 Then
            cb_PerTarget.Enabled = False
        Else
            cb_PerTarget.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' An empty result from the dialog leaves the target text the user already had.
    ''' </summary>
    Private Sub btn_TargetHelper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_TargetHelper.Click
        Dim TH As New TargetHelper
        TH.ShowDialog()
        If TH.TargetText.Length > 0 Then
            txt_Target.Text = TH.TargetText
        End If
    End Sub
    ''' <summary>
    ''' Shared by the checkbox handler and FromXML, so the enabled state of the controls always
    ''' follows the checkbox after a load as well. The roll, defense, hit and miss inputs are
    ''' switched off because ProcessAttackText drops them when the box is checked.
    ''' </summary>
    Private Sub DoCheck_NotAnAttack()
        Dim NaA = cb_NotAnAttack.Checked
        lbl_AttackRoll.Enabled = Not NaA
        cb_Attack.Enabled = Not NaA
        lbl_AttackModifier.Enabled = Not NaA
        cb_AttackModifier.Enabled = Not NaA
        lbl_Defense.Enabled = Not NaA
        cb_Defense.Enabled = Not NaA
        lbl_DefenseModifier.Enabled = Not NaA
        cb_DefenseModifier.Enabled = Not NaA
        ' At one attack per target stays off whatever the checkbox says, the same rule the slider
        ' handler keeps.
        If tb_Attacks.Value = 1 Then
            cb_PerTarget.Enabled = False
        Else
            cb_PerTarget.Enabled = Not NaA
        End If
        lbl_HitDetails.Enabled = Not NaA
        txt_HitDetails.Enabled = Not NaA
        btn_HitHelper.Enabled = Not NaA
        lbl_Miss.Enabled = Not NaA
        txt_Miss.Enabled = Not NaA
    End Sub
    Private Sub cb_NotAnAttack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_NotAnAttack.CheckedChanged
        DoCheck_NotAnAttack()
    End Sub

    ''' <summary>
    ''' As with the target helper, only a non-empty result replaces the hit text.
    ''' </summary>
    Private Sub btn_HitHelper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_HitHelper.Click
        Dim HH As New HitHelper
        HH.ShowDialog()
        If HH.HitText.Length > 0 Then
            txt_HitDetails.Text = HH.HitText
        End If
    End Sub

    ''' <summary>
    ''' Every change clears the subtype list and rebuilds it for the new type. Range is disabled by
    ''' default and enabled only for Close and Area, the two cases whose subtype text in ToHTML
    ''' includes the range.
    ''' </summary>
    Private Sub cb_AttackType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_AttackType.SelectedIndexChanged
        While cb_AttackSubtype.Items.Count > 0
            cb_AttackSubtype.Items.RemoveAt(0)
        End While
        cb_AttackSubtype.Enabled = True

        cb_AttackRange.Enabled = False

        Select Case cb_AttackType.Text
            Case "Personal"
                cb_AttackSubtype.Enabled = False
                cb_AttackRange.Enabled = False

            ' The "1" entry is kept as a plain string next to the word options.
            Case "Melee"
                cb_AttackSubtype.Items.Add("Touch")
                cb_AttackSubtype.Items.Add("Weapon")
                cb_AttackSubtype.Items.Add("1")

            Case "Ranged"
                cb_AttackSubtype.Items.Add("Weapon")
                cb_AttackSubtype.Items.Add("Sight")
                ' For Ranged the numbers 1 to 20 are added as integers after the Weapon and Sight
                ' entries.
                For i = 1 To 20
                    cb_AttackSubtype.Items.Add(i)
                Next

            Case "Melee or Ranged"
                cb_AttackSubtype.Items.Add("Weapon")

            Case "Close"
                cb_AttackRange.Enabled = True
                cb_AttackSubtype.Items.Add("Burst")
                cb_AttackSubtype.Items.Add("Blast")

            Case "Area"
                cb_AttackRange.Enabled = True
                ' Area lists 40 entries, "Burst 1" to "Burst 20" and then "Wall 1" to "Wall 20".
                ' The word Wall is what later hides the target line and the auto-target text.
                For i = 1 To 20
                    cb_AttackSubtype.Items.Add("Burst " & i)
                Next
                For i = 1 To 20
                    cb_AttackSubtype.Items.Add("Wall " & i)
                Next

        End Select

        ' Personal leaves the subtype disabled with no items and no selection; every other type
        ' selects its first entry.
        If cb_AttackSubtype.Enabled Then
            cb_AttackSubtype.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills the attack type, subtype, divider, primary attack and sustain placeholders in tHTML
    ''' and returns the result with leading whitespace trimmed. When ToText makes the call, the
    ''' TextOutput flag switches every template to its text form and the divider to a newline.
    ''' </summary>
    Overrides Function ToHTML(ByVal tHTML As String) As String
        tHTML = tHTML.Replace("%%PowerAttackType%%", cb_AttackType.Text)

        '%%PowerAttackSubType%%
        Dim pAST As String = ""
        ' Examples: Close with Blast and range 3 gives "blast 3"; Area with "Burst 2" and range 10
        ' gives "burst 2 within 10 squares"; Melee with Weapon gives "weapon"; Personal gives an
        ' empty string.
        Select Case cb_AttackType.Text
            Case "Personal"
                pAST = ""
            Case "Melee", "Ranged", "Melee or Ranged"
                pAST = cb_AttackSubtype.Text.ToLower
            Case "Close"
                pAST = cb_AttackSubtype.Text.ToLower & " " & cb_AttackRange.Text
            Case "Area"
                pAST = cb_AttackSubtype.Text.ToLower & " within " & cb_AttackRange.Text & " squares"
        End Select
        tHTML = tHTML.Replace("%%PowerAttackSubType%%", pAST)

        ' needs to become a seperate control
        DefaultDivider = "<br/>"
        If TextOutput Then
            DefaultDivider = vbNewLine
        End If
        tHTML = tHTML.Replace("%%DividerAttackType%%", DefaultDivider)

        ' ProcessAttackText with no prefix builds the primary block. It must run here, before
        ' TextOutput is cleared below, or a text render would get HTML templates.
        tHTML = tHTML.Replace("%%PowerPrimaryAttack%%", ProcessAttackText("").Trim) ' a primary attack and target
        '   %%PowerSustain%%

        Dim pSus As String
        Dim pSusL As String
        Dim pSusE As String = txt_SustainEffect.Text
        ' The label is the chosen action followed by a colon, for example "Sustain Minor:".
        pSusL = cb_SustainAction.Text & ":"
        Select Case cb_SustainAction.Text
            Case "No sustain"
                ' An empty replacement removes the sustain placeholder completely when the power
                ' has no sustain.
                pSus = "" ' RemoveThisLine
            Case Else
                pSus = My.Resources.boxtemplate_html
                If TextOutput Then
                    pSus = My.Resources.textboxtemplate
                End If
                pSus = pSus.Replace("%%BoxStyle%%", Alternate)
                pSus = pSus.Replace("%%BoxLabel%%", pSusL)
                pSus = pSus.Replace("%%BoxText%%", pSusE)
        End Select
        tHTML = tHTML.Replace("%%PowerSustain%%", pSus)
        ' The flag is cleared here so a plain ToHTML call made later gets HTML again.
        TextOutput = False

        Return tHTML.TrimStart()
    End Function

    ''' <summary>
    ''' Renders the attack block from the attack template. An empty WhichAttack marks the primary
    ''' attack; any other value is followed by a space and put in front of the Target and Attack
    ''' labels, and the NonPrimary style suffix is added to the boxes.
    ''' </summary>
    Function ProcessAttackText(Optional ByVal WhichAttack As String = "") As String
        Dim ReturnHTML As String
        ReturnHTML = My.Resources.attacktemplate_html
        If TextOutput Then
            ReturnHTML = My.Resources.textattacktemplate
        End If

        ' needs to become a seperate control
        DefaultDivider = "<br/>"
        If TextOutput Then
            DefaultDivider = vbNewLine
        End If

        ' clean up the WhichAttack line
        If WhichAttack.Length > 0 Then
            WhichAttack &= " "
            ReturnHTML = ReturnHTML.Replace("%%NonPrimaryStyle%%", " NonPrimary")
        Else
            ReturnHTML = ReturnHTML.Replace("%%NonPrimaryStyle%%", "")
        End If

        Dim pTarget As String = ""
        Dim pTargetL As String = WhichAttack & "Target:"
        Dim pTargetD As String = ""
        ' For the primary attack the target line is dropped when the type is Personal or the
        ' subtype contains Wall; a prefixed attack always shows its target.
        If (cb_AttackType.Text = "Personal" Or cb_AttackSubtype.Text.Contains("Wall")) And WhichAttack.Length = 0 Then
            pTargetL = ""
        Else
            pTarget = txt_Target.Text ' %%PowerTarget%%
            pTargetD = DefaultDivider ' %%DividerTarget%%
        End If
        ReturnHTML = ReturnHTML.Replace("%%PowerTargetLabel%%", pTargetL)
        ReturnHTML = ReturnHTML.Replace("%%PowerTarget%%", pTarget)
        ReturnHTML = ReturnHTML.Replace("%%DividerTarget%%", pTargetD)

        Dim pAttack As String = ""
        Dim pAttack_AM As String = ""
        Dim pAttack_DM As String = ""
        Dim pAttackA As String = ""
        Dim pAttackL As String = WhichAttack & "Attack:"
        ' A Personal primary leaves the attack line and AttackStore untouched, so AttackStore
        ' keeps whatever an earlier render put there.
        If cb_AttackType.Text = "Personal" And WhichAttack.Length = 0 Then
            pAttackL = ""
        Else
            ' The modifier text is compared first with the string "0", then as a number. For "-3"
            ' Substring(1) drops the sign, giving " - 3"; "2" gives " + 2"; "0" adds nothing.
            Select Case cb_AttackModifier.Text
                Case "0"
                Case Is < 0
                    pAttack_AM = " - " & cb_AttackModifier.Text.Substring(1)
                Case Is > 0
                    pAttack_AM = " + " & cb_AttackModifier.Text
            End Select
            Select Case cb_DefenseModifier.Text
                Case "0"
                Case Is < 0
                    pAttack_DM = " - " & cb_DefenseModifier.Text.Substring(1)
                Case Is > 0
                    pAttack_DM = " + " & cb_DefenseModifier.Text
            End Select
            ' Counts from 2 to 10 become words after a comma, so with per target checked four
            ' attacks give ", four attacks per target".
            Select Case tb_Attacks.Value
                Case 1
                    pAttackA = ""
                Case 2
                    pAttackA = ", two attacks"
                Case 3
                    pAttackA = ", three attacks"
                Case 4
                    pAttackA = ", four attacks"
                Case 5
                    pAttackA = ", five attacks"
                Case 6
                    pAttackA = ", six attacks"
                Case 7
                    pAttackA = ", seven attacks"
                Case 8
                    pAttackA = ", eight attacks"
                Case 9
                    pAttackA = ", nine attacks"
                Case 10
                    pAttackA = ", ten attacks"
            End Select
            If tb_Attacks.Value > 1 And cb_PerTarget.Checked Then
                pAttackA &= " per target"
            End If
            ' Example: Strength with +2 against AC with -1 and two attacks per target gives
            ' "Strength + 2 vs. AC - 1, two attacks per target".
            pAttack = cb_Attack.Text & pAttack_AM & " vs. " & cb_Defense.Text & pAttack_DM & pAttackA

            ' save for power card
            If cb_NotAnAttack.Checked = True Then
                ' The power card shows "N/A" in place of the roll when the power is not an attack.
                AttackStore = "N/A"
            Else
                AttackStore = pAttack
            End If
        End If

        ' Not an attack blanks the label and the text even for prefixed attacks, but the template
        ' placeholders are still replaced so none are left in the output.
        If cb_NotAnAttack.Checked = True Then
            pAttackL = ""
            pAttack = ""
        End If

        ReturnHTML = ReturnHTML.Replace("%%PowerAttackLabel%%", pAttackL)
        ReturnHTML = ReturnHTML.Replace("%%PowerAttack%%", pAttack)

        '   %%PowerHitStyle%%
        Dim pBoxStyle As String = " Alternate"
        If WhichAttack.Length > 0 Then
            pBoxStyle &= "NonPrimary"
        End If

        '   %%PowerHitDetail%%
        Dim pHitDetail As String
        Dim pHitDetailT As String = Core.CRtoBR(txt_HitDetails.Text)
        Dim pHitDetailL As String = "Hit:"
        pHitDetail = My.Resources.boxtemplate_html
        If TextOutput Then
            pHitDetail = My.Resources.textboxtemplate
        End If
        ' An empty hit text or not an attack removes the hit box completely.
        If pHitDetailT.Length = 0 Or cb_NotAnAttack.Checked Then
            pHitDetail = "" ' RemoveThisLine
        Else
            pHitDetail = pHitDetail.Replace("%%BoxStyle%%", pBoxStyle)
            pHitDetail = pHitDetail.Replace("%%BoxLabel%%", pHitDetailL)
            pHitDetail = pHitDetail.Replace("%%BoxText%%", pHitDetailT)
        End If
        ReturnHTML = ReturnHTML.Replace("%%PowerHitBox%%", pHitDetail)

        '   %%PowerMissD%%
        Dim pMissD As String
        ' The miss box uses the plain style, so it contrasts with the Alternate hit box above it.
        pBoxStyle = " "
        If WhichAttack.Length > 0 Then
            pBoxStyle &= "NonPrimary"
        End If
        Dim pMissDT As String = Core.CRtoBR(txt_Miss.Text)
        Dim pMissDL As String = "Miss:"
        pMissD = My.Resources.boxtemplate_html
        If TextOutput Then
            pMissD = My.Resources.textboxtemplate
        End If
        If pMissDT.Length = 0 Or cb_NotAnAttack.Checked Then
            pMissD = "" ' RemoveThisLine
        Else
            pMissD = pMissD.Replace("%%BoxStyle%%", pBoxStyle)
            pMissD = pMissD.Replace("%%BoxLabel%%", pMissDL)
            pMissD = pMissD.Replace("%%BoxText%%", pMissDT)
        End If
        ReturnHTML = ReturnHTML.Replace("%%PowerMissBox%%", pMissD)

        ' %%PowerEffect%%
        Dim pEffect As String
        Dim pEffectT As String = Core.CRtoBR(txt_Effect.Text)
        Dim pEffectL As String = "Effect:"
        pEffect = My.Resources.boxtemplate_html
        If TextOutput Then
            pEffect = My.Resources.textboxtemplate
        End If
        ' The effect style alternates with the box shown just before it. When there is no miss box
        ' on a real attack, the hit box comes directly before it and the effect gets the plain
        ' style; otherwise it gets Alternate.
        If pMissD.Length = 0 And Not cb_NotAnAttack.Checked Then
            pBoxStyle = " "
        Else
            pBoxStyle = " Alternate"
        End If
        If WhichAttack.Length > 0 Then
            pBoxStyle &= "NonPrimary"
        End If
        ' Unlike hit and miss, the effect box is still shown when the power is not an attack, as
        ' long as it has text.
        If pEffectT.Length = 0 Then
            pEffect = "" ' RemoveThisLine
        Else
            pEffect = pEffect.Replace("%%BoxStyle%%", pBoxStyle)
            pEffect = pEffect.Replace("%%BoxLabel%%", pEffectL)
            pEffect = pEffect.Replace("%%BoxText%%", pEffectT)
        End If
        ReturnHTML = ReturnHTML.Replace("%%PowerEffectBox%%", pEffect)

        Return ReturnHTML.TrimStart()
    End Function

    ''' <summary>
    ''' The flag makes ToHTML and ProcessAttackText use the text templates and newline dividers;
    ''' ToHTML clears it again before returning.
    ''' </summary>
    Overrides Function ToText(ByVal tString As String) As String
        TextOutput = True
        Return ToHTML(tString)
    End Function

    ''' <summary>
    ''' Configures the control for use in a non-primary form, removes the Type, Subtype, and Range entries
    ''' </summary>
    ''' <remarks>
    ''' This should jump only as high up as the attack type, attack subtype, and attack range. This means moving the target and effect controls
    ''' up in place of the other items and restricting the width of the target field to the effect field's width
    ''' </remarks>
    Sub ConfigureNonPrimary()
        lbl_AttackType.Hide()
        cb_AttackType.Hide()
        lbl_AttackSubType.Hide()
        cb_AttackSubtype.Hide()
        lbl_AttackRange.Hide()
        cb_AttackRange.Hide()
        btn_AutoTarget.Hide()
        txt_Target.Width = txt_Effect.Width
        lbl_SustainAction.Hide()
        cb_SustainAction.Hide()
        lbl_SustainEffect.Hide()
        txt_SustainEffect.Hide()
        ' The order matters: the effect controls take the target's old position before the target
        ' controls move up into the attack type's place. Swapping the steps would put both on the
        ' same spot.
        lbl_Effect.Location = lbl_Target.Location
        txt_Effect.Location = txt_Target.Location
        lbl_Target.Location = lbl_AttackType.Location
        txt_Target.Location = cb_AttackType.Location
        ' The panel shrinks to 12 pixels below the moved effect box.
        Me.Height = txt_Effect.Bottom + 12
    End Sub

    ''' <summary>
    ''' Builds a default target phrase from the type, subtype, number of attacks and the
    ''' not-an-attack box, then overwrites the target text. Personal and Wall subtypes give an empty
    ''' target.
    ''' </summary>
    Private Sub btn_AutoTarget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_AutoTarget.Click
        Dim NewTarget As String = ""
        If cb_AttackType.Text = "Personal" Or cb_AttackSubtype.Text.Contains("Wall") Then
            NewTarget = ""
        Else
            If cb_NotAnAttack.Checked Then
                ' Bursts and blasts use the singular because the phrase becomes "Each ... in
                ' burst", and so does a single attack.
                If tb_Attacks.Value = 1 Or cb_AttackSubtype.Text.Contains("Burst") Or cb_AttackSubtype.Text.Contains("Blast") Then
                    NewTarget &= "ally"
                Else
                    NewTarget &= "allies"
                End If
            Else
                If tb_Attacks.Value = 1 Or cb_AttackSubtype.Text.Contains("Burst") Or cb_AttackSubtype.Text.Contains("Blast") Then
                    NewTarget &= "creature"
                Else
                    NewTarget &= "creatures"
                End If
            End If

            ' Example: an attack with subtype "Burst 3" gives "Each creature in burst"; three
            ' ranged attacks give "Three creatures".
            If cb_AttackSubtype.Text.Contains("Burst") Then
                NewTarget = "Each " & NewTarget & " in burst"
            ElseIf cb_AttackSubtype.Text.Contains("Blast") Then
                NewTarget = "Each " & NewTarget & " in blast"
            Else
                ' convert tb_Attacks to a text version of its number here and use the english name
                If cb_NotAnAttack.Checked Then
                    NewTarget = ConvertToTextNumber(tb_Attacks.Value) & " " & NewTarget
                Else
                    NewTarget = ConvertToTextNumber(tb_Attacks.Value) & " " & NewTarget
                End If
            End If

            ' A power that is not an attack may include the user. With one Melee or Ranged target
            ' the result is "You or one ally"; otherwise it is "You and" plus the phrase in lower
            ' case, for example "You and each ally in burst".
            If cb_NotAnAttack.Checked Then
                If tb_Attacks.Value = 1 And (cb_AttackType.Text.Contains("Melee") Or cb_AttackType.Text.Contains("Ranged") Or cb_AttackType.Text.Contains("Melee or Ranged")) Then
                    NewTarget = "You or " & NewTarget.ToLower
                Else
                    NewTarget = "You and " & NewTarget.ToLower
                End If
            End If

        End If
        txt_Target.Text = NewTarget
    End Sub

    ''' <summary>
    ''' Returns the capitalised English word for 0 through 10 and an empty string for any other
    ''' number.
    ''' </summary>
    Private Function ConvertToTextNumber(ByVal num As Integer) As String
        Select Case num
            Case 0
                Return "Zero"
            Case 1
                Return "One"
            Case 2
                Return "Two"
            Case 3
                Return "Three"
            Case 4
                Return "Four"
            Case 5
                Return "Five"
            Case 6
                Return "Six"
            Case 7
                Return "Seven"
            Case 8
                Return "Eight"
            Case 9
                Return "Nine"
            Case 10
                Return "Ten"
            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Saves the common values under pcName. The primary also saves type, subtype, range and
    ''' sustain and then commits the entry; any other pcName saves isDisabled instead and does not
    ''' commit here.
    ''' </summary>
    Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler

        XMLBuilder.AddPowerControl(Me.pcName)

        XMLBuilder.AddControlDataChecked(cb_NotAnAttack)

        XMLBuilder.AddControlDataString(cb_Attack)
        XMLBuilder.AddControlDataString(cb_AttackModifier)
        XMLBuilder.AddControlDataString(cb_Defense)
        XMLBuilder.AddControlDataString(cb_DefenseModifier)

        XMLBuilder.AddControlDataString(txt_HitDetails)
        XMLBuilder.AddControlDataString(txt_Miss)

        XMLBuilder.AddControlDataValue(tb_Attacks)
        XMLBuilder.AddControlDataChecked(cb_PerTarget)

        XMLBuilder.AddControlDataString(txt_Target)
        XMLBuilder.AddControlDataString(txt_Effect)

        If Me.pcName = "Primary attack and target" Then

            XMLBuilder.AddControlDataString(cb_AttackType)
            XMLBuilder.AddControlDataString(cb_AttackSubtype)
            XMLBuilder.AddControlDataString(cb_AttackRange)

            XMLBuilder.AddControlDataString(cb_SustainAction)
            XMLBuilder.AddControlDataString(txt_SustainEffect)

            XMLBuilder.CommitPowerControl()

        Else

            ' A throwaway Button named "Enabled" carries isDisabled as its Text, so the handler's
            ' string writer can store it like any other control value; FromXML reads it back
            ' through a Button with the same name.
            Dim tButton As New Button
            tButton.Name = "Enabled"
            tButton.Text = Me.isDisabled
            XMLBuilder.AddControlDataString(tButton)

        End If

        Return XMLBuilder

    End Function


    ''' <summary>
    ''' The first ToHTML pass runs ProcessAttackText, which fills AttackStore, so the card damage
    ''' placeholder can be replaced only after it. AttackStore is cleared afterwards and the result
    ''' goes through ToHTML once more before it is returned.
    ''' </summary>
    Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        tHTML = ToHTML(tHTML)
        tHTML = tHTML.Replace("%%PowerCardDamage%%", AttackStore)
        AttackStore = ""
        Return ToHTML(tHTML)

    End Function

    ''' <summary>
    ''' Restores values in an order that matters: strings are converted implicitly into the slider
    ''' value and the check states, the type is set before its subtype, and the enabled states are
    ''' synced last.
    ''' </summary>
    Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)

        '<control type="cb_Attack" value="Constitution">Use Constitution as attack modifier</control>
        'cb_Attack
        cb_Attack.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_Attack)

        '<control type="cb_AttackModifier" value="0">Idc</control>
        'cb_AttackModifier
        cb_AttackModifier.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_AttackModifier)

        '<control type="cb_Defense" value="Reflex">cb_Defense</control>
        'cb_Defense
        cb_Defense.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_Defense)

        '<control type="cb_DefenseModifier" value="0">cb_DefenseModifier</control>
        'cb_DefenseModifier
        cb_DefenseModifier.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_DefenseModifier)

        '<control type="txt_HitDetails">txt_HitDetails</control>
        'txt_HitDetails
        txt_HitDetails.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_HitDetails)

        '<control type="txt_Miss">txt_Miss</control>
        'txt_Miss
        txt_Miss.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_Miss)

        '<control type="tb_Attacks" value="1">tb_Attacks</control>
        'tb_Attacks
        tb_Attacks.Value = XMLBuilder.GetDataStringForControl(Me.pcName, tb_Attacks)
        'lbl_Attacks
        lbl_Attacks.Text = tb_Attacks.Value

        '<control type="cb_PerTarget" value="False">cb_PerTarget</control>
        'cb_PerTarget
        cb_PerTarget.Checked = XMLBuilder.GetDataStringForControl(Me.pcName, cb_PerTarget)

        '<control type="txt_Target">txt_Target</control>
        'txt_Target
        txt_Target.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_Target)

        '<control type="txt_Effect">txt_Effect</control>
        'txt_Effect
        txt_Effect.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_Effect)

        '<control type="cb_NotAnAttack" value="False">cb_NotAnAttack</control>
        'cb_NotAnAttack
        cb_NotAnAttack.Checked = XMLBuilder.GetDataStringForControl(Me.pcName, cb_NotAnAttack)

        ' The attack type is set first because a matching type raises SelectedIndexChanged, which
        ' rebuilds the subtype list; setting the subtype first would have its selection wiped.
        If Me.pcName = "Primary attack and target" Then

            'GetDataStringForControl

            '<control type="cb_AttackType" value="Ranged">cb_AttackType</control>
            'cb_AttackType
            cb_AttackType.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_AttackType)

            '<control type="cb_AttackSubtype" value="1">cb_AttackSubtype</control>
            'cb_AttackSubtype
            cb_AttackSubtype.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_AttackSubtype)

            '<control type="cb_AttackRange" value="8">cb_AttackRange</control>
            'cb_AttackRange
            cb_AttackRange.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_AttackRange)

            '<control type="cb_SustainAction" value="No sustain">cb_SustainAction</control>
            'cb_SustainAction
            cb_SustainAction.Text = XMLBuilder.GetDataStringForControl(Me.pcName, cb_SustainAction)

            '<control type="txt_SustainEffect">txt_SustainEffect</control>
            'txt_SustainEffect
            txt_SustainEffect.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_SustainEffect)

        Else

            Dim tButton As New Button
            tButton.Name = "Enabled"
            ' The string read back is "True", "False" or empty; any other value, or an empty one,
            ' leaves DoNotUse as it was.
            Dim dString As String = XMLBuilder.GetDataStringForControl(Me.pcName, tButton)

            If dString.Length > 0 Then
                If dString = "False" Then
                    ' A stored "False" clears DoNotUse on the registered control and, when the
                    ' panel already sits on a form, toggles its active and enabled state.
                    Core.GetRegisteredPowerControl(Me.pcName).DoNotUse = False
                    If Not Me.ParentForm Is Nothing Then
                        If dString = "False" Then
                            ToggleActive()
                            ToggleEnable()
                        End If
                    End If
                ElseIf dString = "True" Then
                    Core.GetRegisteredPowerControl(Me.pcName).DoNotUse = True
                End If
            End If

        End If

        ' This runs after all values are in place so the enabled state of the controls follows the
        ' restored checkbox and attack count.
        DoCheck_NotAnAttack()
    End Sub

End Class
