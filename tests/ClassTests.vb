''' <summary>
''' The Class Creator: its sections, powers dragged into levels, save and load, HTML export and
''' the rules they rest on.
''' </summary>
Public Class ClassTests

    Private ReadOnly Window As ClassCreator = Core.ClassCreatorWindow
    ''' <summary>
    ''' One left-button press at (4, 4) is used for both halves of a drag: the press on the power
    ''' and the press on the level.
    ''' </summary>
    Private Shared ReadOnly Grab As New MouseEventArgs(MouseButtons.Left, 1, 4, 4, 0)

    Private Function Section(Of T As ClassControl)(Optional ByVal name As String = Nothing) As T
        ' Several ccPowers sections exist, so a name such as "Level 1" or "Features" picks one.
        ' First throws if no section matches.
        Return Window.flp_ClassControls.Controls.OfType(Of T).First(Function(c) name Is Nothing OrElse c.ccName = name)
    End Function

    Private Function PowersIn(ByVal level As String) As List(Of ccPowers_PowerControl)
        Return Section(Of ccPowers)(level).flp_Powers.Controls.OfType(Of ccPowers_PowerControl).ToList
    End Function

    ''' <summary>
    ''' Imports a saved power into the scraps as Import single power does, then drags it by its
    ''' black strip into the level.
    ''' </summary>
    Private Function DragIntoLevel(ByVal file As String, ByVal level As String) As ccPowers_PowerControl
        Dim scrap As New ccPowers_PowerControl(Core.PowerXMLToPowerHTML(file), Core.GetPowerXML(file))
        Window.flp_PowerScraps.Controls.Add(scrap)
        Pump(100)
        Handle(scrap, "pn_SideGrab_MouseDown", Nothing, Grab)
        Handle(Section(Of ccPowers)(level), "flp_Powers_MouseDown", Nothing, Grab)
        Return scrap
    End Function

    Private Sub FillSections()
        ' These values are chosen so the load and export tests can find them. For example, 12 hit
        ' points at 1st level shows up as ">12 + Constitution".
        Section(Of ccGeneral).txt_Name.Text = "Pyromancer"
        Section(Of ccGeneral).txt_FlavourText.Text = "Masters of flame."
        Section(Of ccRole).cb_Role.Text = "Striker"
        Section(Of ccPowerSource).cb_PowerSource.Text = "Arcane"
        Section(Of ccKeyAbilities).cb_PrimaryAbility.Text = "Intelligence"
        Section(Of ccKeyAbilities).cb_SecondaryAbility.Text = "Wisdom"
        With Section(Of ccArmourWeaponsImplements)()
            .clb_Armour.SetItemChecked(.clb_Armour.Items.IndexOf("Cloth"), True)
            .clb_Weapons.SetItemChecked(.clb_Weapons.Items.IndexOf("Simple melee"), True)
            .clb_Weapons.SetItemChecked(.clb_Weapons.Items.IndexOf("Simple ranged"), True)
            .clb_Implements.SetItemChecked(.clb_Implements.Items.IndexOf("Wand"), True)
        End With
        Section(Of ccDefenseBonus).nup_Will.Value = 2
        Section(Of ccHealth).nup_HPFirstLevel.Value = 12
        Section(Of ccHealth).nup_HPPerLevel.Value = 5
        Section(Of ccHealth).nup_HealingSurges.Value = 6
        With Section(Of ccSkills)()
            .clb_Skills.SetItemChecked(.clb_Skills.Items.IndexOf("Arcana"), True)
            .clb_Skills.SetItemChecked(.clb_Skills.Items.IndexOf("History"), True)
            .nup_TrainedSkills.Value = 3
        End With
    End Sub

    Private Function ExportHTML() As String
        ' The stylesheet resource is joined with the template. Each section's ToHTML then fills
        ' its own placeholders in the panel's order.
        Dim exporttext As String = _4eClassCreator.My.Resources.class_css + _4eClassCreator.My.Resources.classtemplate_html
        For Each c As ClassControl In Window.flp_ClassControls.Controls
            exporttext = c.ToHTML(exporttext)
        Next
        Return exporttext
    End Function

    <Fact>
    Sub ImportedPowersGrowAndSortByFrequencyInTheirLevel()
        ' DoNew clears what earlier tests left, and Show gives the controls a real layout before
        ' anything is dragged.
        Window.DoNew()
        Window.Show()
        Dim daily As ccPowers_PowerControl = DragIntoLevel(SavePower("Fire Storm", "Daily"), "Level 1")
        ' A power dropped into a level no longer has width 400, which is the "grow" this test
        ' names.
        Assert.NotEqual(400, daily.Width)
        Assert.Empty(Window.flp_PowerScraps.Controls)
        DragIntoLevel(SavePower("Fire Bolt", "At-Will"), "Level 1")
        DragIntoLevel(SavePower("Flame Burst", "Encounter"), "Level 1")
        ' The powers were dropped as Daily, At-Will, Encounter. The level lists them At-Will,
        ' Encounter, Daily.
        Assert.Equal({"Fire Bolt", "Flame Burst", "Fire Storm"}, PowersIn("Level 1").Select(Function(p) PowerName(p.XML)))
        Window.Hide()
    End Sub

    Private Shared Function PowerName(ByVal xml As String) As String
        Dim power As New ClassXMLHandler
        power.LoadXML(xml)
        ' A new TextBox named txt_Name stands in for the power's name box in the lookup under the
        ' "General" section.
        Return power.GetDataStringForControl("General", New TextBox With {.Name = "txt_Name"})
    End Function

    <Fact>
    Sub ALevelOpenedWhileScrolledKeepsTheSectionsInOrder()
        Window.DoNew()
        Window.Show()
        ' A scroll position far past the end leaves the panel scrolled to the bottom when Level 20
        ' is opened.
        Window.flp_ClassControls.AutoScrollPosition = New Point(0, 100000)
        Section(Of ccPowers)("Level 20").ToggleActive()
        AssertInOrderFromTheTop(Window.flp_ClassControls)
        Window.Hide()
    End Sub

    <Fact>
    Sub SavedClassLoadsEverySectionAndPowerBack()
        Window.DoNew()
        Window.Show()
        FillSections()
        DragIntoLevel(SavePower("Fire Bolt", "At-Will"), "Features")
        DragIntoLevel(SavePower("Fire Storm", "Daily"), "Level 5")
        ' A power file that starts with an XML declaration, as a text editor may write it.
        Dim ray As String = SavePower("Flame Ray", "At-Will")
        IO.File.WriteAllText(ray, "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & IO.File.ReadAllText(ray))
        DragIntoLevel(ray, "Level 5")
        Dim file As String = Path.Combine(Folder, "pyromancer.4ec")
        Dim xh As New ClassXMLHandler
        xh.Initialise(True, False)
        For Each c As ClassControl In Window.flp_ClassControls.Controls
            xh = c.ToXML(xh)
        Next
        ' Commit returns the text it wrote, which must match the file byte for byte.
        Dim saved As String = xh.Commit(file)
        Assert.Equal(IO.File.ReadAllText(file), saved)

        ' Resetting before loading means every value checked below must come from the file.
        Window.DoNew()
        Dim loaded As New ClassXMLHandler
        loaded.Load(file)
        For Each c As ClassControl In Window.flp_ClassControls.Controls
            c.FromXML(loaded)
        Next
        ' The name and role are read through GlobalString. During load it is set by the
        ' TextChanged and SelectedIndexChanged handlers, not copied from the file.
        Assert.Equal("Pyromancer", Core.GetGlobalStringOfClassControl("General"))
        Assert.Equal("Masters of flame.", Section(Of ccGeneral).txt_FlavourText.Text)
        Assert.Equal("Striker", Core.GetGlobalStringOfClassControl("Role"))
        Assert.Equal("Arcane", Section(Of ccPowerSource).cb_PowerSource.Text)
        Assert.Equal("Wisdom", Section(Of ccKeyAbilities).cb_SecondaryAbility.Text)
        Assert.Equal({"Simple melee", "Simple ranged"}, Section(Of ccArmourWeaponsImplements).clb_Weapons.CheckedItems.Cast(Of String))
        Assert.Equal({"Wand"}, Section(Of ccArmourWeaponsImplements).clb_Implements.CheckedItems.Cast(Of String))
        Assert.Equal(2D, Section(Of ccDefenseBonus).nup_Will.Value)
        Assert.Equal(6D, Section(Of ccHealth).nup_HealingSurges.Value)
        Assert.Equal({"Arcana", "History"}, Section(Of ccSkills).clb_Skills.CheckedItems.Cast(Of String))
        Assert.Equal(3D, Section(Of ccSkills).nup_TrainedSkills.Value)
        Assert.Equal({"Fire Bolt"}, PowersIn("Features").Select(Function(p) PowerName(p.XML)))
        ' Fire Storm was dropped before Flame Ray, yet the reloaded level lists the At-Will power
        ' first. Frequency order survives saving, and levels with nothing dropped stay empty.
        Assert.Equal({"Flame Ray", "Fire Storm"}, PowersIn("Level 5").Select(Function(p) PowerName(p.XML)))
        Assert.Empty(PowersIn("Level 1"))
        Window.Hide()
    End Sub

    <Fact>
    Sub HTMLExportPutsEachLevelsPowersInFrequencyBoxes()
        Window.DoNew()
        Window.Show()
        FillSections()
        DragIntoLevel(SavePower("Fire Bolt", "At-Will"), "Level 1")
        DragIntoLevel(SavePower("Flame Burst", "Encounter"), "Level 1")
        DragIntoLevel(SavePower("Fire Storm", "Daily"), "Level 5")
        DragIntoLevel(SavePower("Fire Shield", "At-Will"), "Features")
        Dim html As String = ExportHTML()
        For Each field In {"<h1>Pyromancer</h1>", "Masters of flame.", "Striker", "Arcane", "Intelligence, Wisdom", "Cloth",
                           "Simple melee, Simple ranged", "Wand", "+2 Will", ">12 + Constitution", ">5<", ">6 + Constitution",
                           ">3 from", "Arcana, History"}
            Assert.Contains(field, html)
        Next
        Assert.DoesNotContain("%%", html)
        ' Class export leaves out the InternalPowerContainer wrapper that the power preview keeps.
        Assert.DoesNotContain("class=""InternalPowerContainer", html)
        ' Splitting on the header marker and skipping the text before the first box leaves one
        ' piece per box. Each header's title runs up to the next "<".
        Dim boxes As String() = html.Split({"PowerBoxHeader"">"}, StringSplitOptions.None).Skip(1).ToArray
        ' Features come first, then one box per level and frequency that has powers. Level 5 gets
        ' only a Daily box because only Fire Storm was dropped there.
        Assert.Equal({"Class Features", "Level 1 At-Will Powers", "Level 1 Encounter Powers", "Level 5 Daily Powers"},
                     boxes.Select(Function(b) b.Substring(0, b.IndexOf("<"))))
        Assert.Contains("Fire Shield", boxes(0))
        ' A feature is labelled "Pyromancer Feature" and a Level 1 power "Pyromancer Attack 1".
        ' The class name is taken from the General section.
        Assert.Contains("Pyromancer Feature", boxes(0))
        Assert.Contains("Fire Bolt", boxes(1))
        Assert.Contains("Pyromancer Attack 1", boxes(1))
        Assert.Contains("Flame Burst", boxes(2))
        Assert.Contains("Pyromancer Attack 5", boxes(3))
        Window.Hide()
    End Sub

    <Fact>
    Sub AutoFillTakesHitPointsFromTheChosenRole()
        Window.DoNew()
        Window.Show()
        Section(Of ccRole).cb_Role.Text = "Defender"
        Section(Of ccHealth).btn_AutoFill.PerformClick()
        ' For Defender the button fills 15 hit points at 1st level, 6 per level and 9 healing
        ' surges.
        Assert.Equal({15D, 6D, 9D}, {Section(Of ccHealth).nup_HPFirstLevel.Value, Section(Of ccHealth).nup_HPPerLevel.Value, Section(Of ccHealth).nup_HealingSurges.Value})
        Window.Hide()
    End Sub

    <Fact>
    Sub DefenseBonusesListOnlyTheDefensesWithABonus()
        Dim bonus As New ccDefenseBonus
        ' With all three bonuses at zero the placeholder is replaced by an empty string.
        Assert.Equal("", bonus.ToHTML("%%ClassDefenseBonuses%%"))
        bonus.nup_Fortitude.Value = 1
        bonus.nup_Will.Value = 1
        Assert.Equal("+1 Fortitude, +1 Will", bonus.ToHTML("%%ClassDefenseBonuses%%"))
    End Sub

    <Fact>
    Sub KeyAbilitiesFillInOrderWithoutRepeats()
        Dim abilities As New ccKeyAbilities
        abilities.cb_PrimaryAbility.Text = "Strength"
        abilities.cb_SecondaryAbility.Text = "Strength"
        ' Picking the primary ability again as secondary resets the secondary to None.
        Assert.Equal("None", abilities.cb_SecondaryAbility.Text)
        abilities.cb_SecondaryAbility.Text = "Dexterity"
        abilities.cb_TertiaryAbility.Text = "Wisdom"
        Assert.Equal("Strength, Dexterity, Wisdom", abilities.ToHTML("%%ClassKeyAbilities%%"))
        abilities.cb_PrimaryAbility.Text = "None"
        ' Setting the primary to None resets both later abilities and disables the secondary box.
        Assert.Equal({"None", "None"}, {abilities.cb_SecondaryAbility.Text, abilities.cb_TertiaryAbility.Text})
        Assert.False(abilities.cb_SecondaryAbility.Enabled)
    End Sub

End Class
