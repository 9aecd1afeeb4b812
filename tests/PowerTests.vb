''' <summary>
''' The Power Creator: its panels, save and load, the preview and HTML export, and the rules of
''' the keyword line and the attack blocks.
''' </summary>
Public Class PowerTests

    ''' <summary>
    ''' Window is Core's shared Power Creator, reused by every test in this class.
    ''' </summary>
    Private ReadOnly Window As PowerCreator = Core.PowerCreatorWindow

    Private Function Panel(Of T As PowerControl)() As T
        ' Each panel type appears once, so First finds it, and throws if it is missing.
        Return Window.flp_PowerControls.Controls.OfType(Of T).First
    End Function

    <Fact>
    Sub NewPowerSavesAndLoadsEveryPanel()
        Window.DoNew()
        Window.Show()
        ' After DoNew the secondary attack starts disabled. One click on its active button enables
        ' it, while the tertiary attack stays disabled.
        Assert.True(Panel(Of pcAttackSecondary).isDisabled)
        Panel(Of pcAttackSecondary).btn_Active.PerformClick()
        Assert.False(Panel(Of pcAttackSecondary).isDisabled)
        Assert.True(Panel(Of pcAttackTertiary).isDisabled)
        FillPower(Window.flp_PowerControls.Controls, "Flame Bolt", "Daily")

        Dim file As String = SavePowerControls(Window.flp_PowerControls.Controls, "flamebolt.4ep")

        ' Resetting before loading proves that every value below comes from the saved file.
        Window.DoNew()
        Dim loaded As New ClassXMLHandler
        loaded.Load(file)
        For Each pc As PowerControl In Window.flp_PowerControls.Controls
            ' Every panel reads its own part of the file by pcName.
            pc.FromXML(loaded)
        Next
        Assert.Equal("Flame Bolt", Panel(Of pcGeneral).txt_Name.Text)
        Assert.Equal("3", Panel(Of pcGeneral).cb_Level.Text)
        Assert.Equal("A mote of flame.", Panel(Of pcGeneral).txt_FlavourText.Text)
        Assert.Equal("Minor Action", Panel(Of pcAction).cb_Action.Text)
        Assert.Equal("Daily", Panel(Of pcKeywords).cb_Frequency.Text)
        Assert.Equal({"Fire"}, Panel(Of pcKeywords).clb_DamageTypes.CheckedItems.Cast(Of String))
        Assert.Equal("Wield a staff", Panel(Of pcPreReqSpec).txt_Requirement.Text)
        With Panel(Of pcAttackPrimary)()
            Assert.Equal("Ranged", .cb_AttackType.Text)
            Assert.Equal("10", .cb_AttackSubtype.Text)
            Assert.Equal("2", .cb_AttackModifier.Text)
            Assert.Equal("Half damage", .txt_Miss.Text)
            Assert.Equal("Sustain Minor", .cb_SustainAction.Text)
        End With
        ' Whether each attack block is active is saved and loaded too, not only its text.
        Assert.False(Panel(Of pcAttackSecondary).isDisabled)
        Assert.Equal("1d6 fire damage", Panel(Of pcAttackSecondary).txt_HitDetails.Text)
        Assert.True(Panel(Of pcAttackTertiary).isDisabled)
        Window.Hide()
    End Sub

    <Fact>
    Sub NewPowerAndAFoldedPanelKeepThePanelsInOrderWhenScrolled()
        Window.DoNew()
        Window.Show()
        ' Both a fresh power and a folded primary attack are checked while the panel is scrolled
        ' to the bottom. The panels must still run in order from the top.
        Window.flp_PowerControls.AutoScrollPosition = New Point(0, 100000)
        Window.DoNew()
        AssertInOrderFromTheTop(Window.flp_PowerControls)
        Window.flp_PowerControls.AutoScrollPosition = New Point(0, 100000)
        Panel(Of pcAttackPrimary).ToggleActive()
        AssertInOrderFromTheTop(Window.flp_PowerControls)
        Window.Hide()
    End Sub

    <Fact>
    Sub PreviewAndHTMLExportHoldEveryFilledField()
        Window.DoNew()
        Window.Show()
        Panel(Of pcAttackSecondary).btn_Active.PerformClick()
        FillPower(Window.flp_PowerControls.Controls, "Flame Bolt", "Encounter")
        ' The preview timer's tick handler is called directly, so the preview is refreshed without
        ' waiting. The browser's DocumentText then holds the HTML it was given.
        Handle(Window, "timer_CheckHTML_Tick")
        Dim html As String = Window.wb_PowerHTML.DocumentText
        For Each field In {"Flame Bolt", "Wizard Attack 3", "A mote of flame.", "Encounter *", "Arcane, Fire, Implement", "Minor Action",
                           "Ranged</b> 10", "Requirement:", "Wield a staff", "Prerequisite:", "Trained in Arcana", "One creature",
                           "Intelligence + 2 vs. Reflex", "2d6 + Intelligence modifier fire damage", "Half damage", "The target is dazed",
                           "Sustain Minor:", "The flame burns on", "Secondary Target:", "Intelligence vs. Fortitude", "Special:"}
            Assert.Contains(field, html)
        Next
        ' The tertiary attack was never enabled, so nothing of it may appear in the preview.
        Assert.DoesNotContain("Tertiary", html)
        Assert.DoesNotContain("%%", html)
        ' The preview keeps the InternalPowerContainer wrapper that class export leaves out.
        Assert.Contains("class=""InternalPowerContainer", html)
        Window.Hide()
    End Sub

    <Fact>
    Sub SavedPowerBecomesHTMLWithoutItsDisabledSecondaryAttack()
        ' Saved with secondary:=False, the power's HTML has no secondary block and starts with its
        ' style element.
        Dim html As String = Core.PowerXMLToPowerHTML(SavePower("Scorching Ray", secondary:=False))
        Assert.Contains("Scorching Ray", html)
        Assert.Contains("Intelligence + 2 vs. Reflex", html)
        Assert.DoesNotContain("Secondary", html)
        Assert.DoesNotContain("%%", html)
        Assert.StartsWith("<style", html)
    End Sub

    <Fact>
    Sub ListFileIsReadWhileAnotherProgramHasItOpen()
        Dim list As String = Path.Combine(Folder, "PowerSources.txt")
        ' The "//" line is a comment and is skipped, as is the empty line after the trailing CRLF.
        ' Only "Far Realm" is read.
        File.WriteAllText(list, "// more sources" & vbCrLf & "Far Realm" & vbCrLf)
        ' The file stays open in another stream with FileShare.Read while it is read.
        ' GetListFromTextFile must therefore open it with read-only sharing.
        Using reader As New FileStream(list, FileMode.Open, FileAccess.Read, FileShare.Read)
            Assert.Equal({"Far Realm"}, Core.GetListFromTextFile(list))
        End Using
    End Sub

    <Fact>
    Sub KeywordLineMarksTheFrequencyOnlyWhenThereAreKeywords()
        Dim keywords As New pcKeywords
        ' The three placeholders are separated by "|" so each part can be seen on its own. The
        ' frequency defaults to At-Will.
        Const line As String = "%%PowerFrequency%%|%%PowerKeywordsMajor%%|%%PowerKeywordsMinor%%"
        keywords.cb_PowerSource.Text = "No power source"
        ' With no power source and no other keywords, the frequency has no asterisk.
        Assert.Equal("At-Will||", keywords.ToHTML(line))
        keywords.clb_EffectTypes.SetItemChecked(keywords.clb_EffectTypes.Items.IndexOf("Zone"), True)
        keywords.clb_DamageTypes.SetItemChecked(keywords.clb_DamageTypes.Items.IndexOf("Fire"), True)
        ' One damage type and one effect type add the asterisk. The minor keywords list the damage
        ' type before the effect type: "Fire, Zone".
        Assert.Equal("At-Will *||Fire, Zone", keywords.ToHTML(line))
        keywords.cb_PowerSource.Text = "Arcane"
        ' With a power source and minor keywords both present, the major part ends in ", ".
        Assert.Equal("At-Will *|Arcane, |Fire, Zone", keywords.ToHTML(line))
        keywords.clb_EffectTypes.SetItemChecked(keywords.clb_EffectTypes.Items.IndexOf("Zone"), False)
        keywords.clb_DamageTypes.SetItemChecked(keywords.clb_DamageTypes.Items.IndexOf("Fire"), False)
        ' With only the power source left, the major part is "Arcane" alone and the asterisk
        ' stays.
        Assert.Equal("At-Will *|Arcane|", keywords.ToHTML(line))
    End Sub

    <Fact>
    Sub AttackLineCarriesModifiersAndAttackCount()
        Dim attack As New pcAttackPrimary
        attack.cb_AttackType.Text = "Melee"
        attack.cb_Attack.Text = "Strength"
        attack.cb_AttackModifier.Text = "2"
        attack.cb_Defense.Text = "Reflex"
        attack.cb_DefenseModifier.Text = "-1"
        ' Both modifiers are written as separate signed terms: "+ 2" after the ability and "- 1"
        ' after the defense. The "<" marks the end of the line's text.
        Assert.Contains("Strength + 2 vs. Reflex - 1<", attack.ProcessAttackText())
        attack.tb_Attacks.Value = 3
        ' An attack count of 3 is spelled out as ", three attacks". Ticking per target then adds "
        ' per target".
        Assert.Contains("Reflex - 1, three attacks<", attack.ProcessAttackText())
        attack.cb_PerTarget.Checked = True
        Assert.Contains("Reflex - 1, three attacks per target<", attack.ProcessAttackText())
        ' The card damage line is the same text without markup.
        Assert.Equal("Strength + 2 vs. Reflex - 1, three attacks per target", attack.ToPowerCardHTML("%%PowerCardDamage%%"))
    End Sub

    <Fact>
    Sub BoxesAlternateAndANonAttackKeepsOnlyItsEffect()
        Dim attack As New pcAttackPrimary
        attack.cb_AttackType.Text = "Melee"
        attack.txt_HitDetails.Text = "1d8"
        attack.txt_Effect.Text = "Push 1"
        Dim html As String = attack.ProcessAttackText()
        ' Boxes alternate in order: Hit is "Alternate" and the following Effect is plain.
        Assert.Contains("PowerBox Alternate""><b>Hit:</b> 1d8", html)
        Assert.Contains("PowerBox ""><b>Effect:</b> Push 1", html)
        attack.txt_Miss.Text = "Half"
        html = attack.ProcessAttackText()
        ' Adding a Miss between them shifts the pattern, so Miss is plain and Effect becomes
        ' "Alternate".
        Assert.Contains("PowerBox ""><b>Miss:</b> Half", html)
        Assert.Contains("PowerBox Alternate""><b>Effect:</b> Push 1", html)
        ' Passing "Secondary" switches the alternate class to "AlternateNonPrimary".
        Assert.Contains("PowerBox AlternateNonPrimary""><b>Hit:</b>", attack.ProcessAttackText("Secondary"))

        ' Marking the attack as not an attack drops the Attack, Hit and Miss lines but keeps
        ' Effect. The card damage line shows "N/A".
        attack.cb_NotAnAttack.Checked = True
        html = attack.ProcessAttackText()
        Assert.DoesNotContain("Attack:", html)
        Assert.DoesNotContain("Hit:", html)
        Assert.DoesNotContain("Miss:", html)
        Assert.Contains("Effect:</b> Push 1", html)
        Assert.Equal("N/A", attack.ToPowerCardHTML("%%PowerCardDamage%%"))
    End Sub

    <Fact>
    Sub AutodetectTargetFollowsTypeCountAndAttack()
        Dim attack As New pcAttackPrimary
        attack.cb_AttackType.Text = "Ranged"
        attack.tb_Attacks.Value = 3
        ' Ranged with three attacks gives "Three creatures". Close Burst gives "Each creature in
        ' burst". Melee with one attack marked as not an attack gives "You or one ally".
        attack.btn_AutoTarget.PerformClick()
        Assert.Equal("Three creatures", attack.txt_Target.Text)
        attack.cb_AttackType.Text = "Close"
        attack.cb_AttackSubtype.Text = "Burst"
        attack.btn_AutoTarget.PerformClick()
        Assert.Equal("Each creature in burst", attack.txt_Target.Text)
        attack.cb_AttackType.Text = "Melee"
        attack.tb_Attacks.Value = 1
        attack.cb_NotAnAttack.Checked = True
        attack.btn_AutoTarget.PerformClick()
        Assert.Equal("You or one ally", attack.txt_Target.Text)
    End Sub

    <Fact>
    Sub HitHelperWritesDamageAndItsScaling()
        Using helper As New HitHelper
            ' The form is never shown, so its Load handler is called directly to set it up.
            Handle(helper, "HitHelper_Load")
            helper.rb_Dice.Checked = True
            helper.nupNumberOfDice.Value = 2
            helper.cb_Die.Text = "d6"
            helper.cb_DamageScales.Checked = True
            Handle(helper, "btn_OK_Click")
            ' With 2d6 and scaling ticked, the text adds the ability modifier and doubles the dice
            ' to 4d6 at 21st level.
            Assert.Equal("2d6 + Strength modifier damage. Increase damage to 4d6 + Strength modifier at 21st level.", helper.HitText)
        End Using
    End Sub

    <Fact>
    Sub TargetHelperBlastRunsFromTheClickedSquareUntilTheNextClick()
        Using helper As New TargetHelper
            Handle(helper, "TargetHelper_Load")
            Dim square As Func(Of String, Control) = Function(name) helper.pn_Board.Controls(name)
            Dim moved As New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0)
            ' Clicking "Player" starts a blast from that square. Moving over "12:10" marks
            ' "Player" yellow and "11:11" red, and leaves "13:10" white.
            Handle(helper, "SquareClicked", square("Player"))
            Handle(helper, "SquareMove", square("12:10"), moved)
            Assert.Equal(Color.Yellow, square("Player").BackColor)
            Assert.Equal(Color.Red, square("11:11").BackColor)
            Assert.Equal(Color.White, square("13:10").BackColor)
            ' Clicking "12:10" ends the blast, so a later move to "14:10" leaves "13:10" white.
            Handle(helper, "SquareClicked", square("12:10"))
            Handle(helper, "SquareMove", square("14:10"), moved)
            Assert.Equal(Color.White, square("13:10").BackColor)
        End Using
    End Sub

End Class
