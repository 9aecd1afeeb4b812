''' <summary>
''' Edits a power's frequency, power source and three checked lists of minor keywords, and writes
''' them into templates and saved data. The constructor fills each list with fixed entries, then
''' passes it to Core along with a list read from a file, and keeps the control Core returns. ToHTML
''' fills the frequency and keyword placeholders from the current selections, and
''' GatherMinorKeywords joins the checked items for it. The power card and text outputs call ToHTML
''' unchanged. ToXML writes both drop-down values and all three checked lists under pcName, and
''' FromXML reads them back with the same name and controls.
''' </summary>
Public Class pcKeywords : Inherits PowerControl

    Public Sub New()
        MyBase.new()
        pcName = "Keywords"
        AlwaysShow = True
        cb_Frequency.Items.Add("At-Will")
        cb_Frequency.Items.Add("Encounter")
        cb_Frequency.Items.Add("Daily")
        ' Frequency is a drop-down list, so selecting index 0 means it never renders blank. Power
        ' source, a drop-down list too, gets its first entry from ListToComboBox below.
        cb_Frequency.SelectedIndex = 0

        cb_PowerSource.Items.Add("Martial")
        cb_PowerSource.Items.Add("Arcane")
        cb_PowerSource.Items.Add("Divine")
        cb_PowerSource.Items.Add("Shadow")
        cb_PowerSource.Items.Add("Primal")
        cb_PowerSource.Items.Add("Psionic")
        cb_PowerSource.Items.Add("Ki")
        cb_PowerSource.Items.Add("Elemental")
        cb_PowerSource.Items.Add("No power source")
        ' The fixed entries are added before this call, so Core receives a control that already
        ' holds them, and the control it returns is assigned back to the field.
        cb_PowerSource = Core.ListToComboBox(cb_PowerSource, Core.GetListFromTextFile(Core.PowerSourcesFile))

        clb_Accessories.Items.Add("Implement")
        clb_Accessories.Items.Add("Weapon")
        clb_Accessories = Core.ListToCheckedListBox(clb_Accessories, Core.GetListFromTextFile(Core.AccessoriesFile))

        clb_DamageTypes.Items.Add("Acid")
        clb_DamageTypes.Items.Add("Cold")
        clb_DamageTypes.Items.Add("Fire")
        clb_DamageTypes.Items.Add("Force")
        clb_DamageTypes.Items.Add("Lightning")
        clb_DamageTypes.Items.Add("Necrotic")
        clb_DamageTypes.Items.Add("Poison")
        clb_DamageTypes.Items.Add("Psychic")
        clb_DamageTypes.Items.Add("Radiant")
        clb_DamageTypes.Items.Add("Thunder")
        clb_DamageTypes = Core.ListToCheckedListBox(clb_DamageTypes, Core.GetListFromTextFile(Core.DamageTypesFile))

        clb_EffectTypes.Items.Add("Charm")
        clb_EffectTypes.Items.Add("Conjuration")
        clb_EffectTypes.Items.Add("Fear")
        clb_EffectTypes.Items.Add("Healing")
        clb_EffectTypes.Items.Add("Illusion")
        clb_EffectTypes.Items.Add("Polymorph")
        clb_EffectTypes.Items.Add("Reliable")
        clb_EffectTypes.Items.Add("Sleep")
        clb_EffectTypes.Items.Add("Stance")
        clb_EffectTypes.Items.Add("Teleportation")
        clb_EffectTypes.Items.Add("Zone")
        clb_EffectTypes = Core.ListToCheckedListBox(clb_EffectTypes, Core.GetListFromTextFile(Core.EffectTypesFile))

    End Sub

    ''' <summary>
    ''' Gather all the minor keywords into a string and return it.
    ''' </summary>
    ''' <remarks>Minor keywords in 4e are: damage types, effects, and accessories</remarks>
    Private Function GatherMinorKeywords() As String
        ' Damage types come first, then effect types, then accessories, each in list order. Every
        ' item gets a trailing comma and space: checking Fire and Zone builds "Fire, Zone, ", and
        ' the final step cuts it to "Fire, Zone".
        Dim val As String = ""

        For Each tstr As String In clb_DamageTypes.CheckedItems
            val &= tstr & ", "
        Next

        For Each tstr As String In clb_EffectTypes.CheckedItems
            val &= tstr & ", "
        Next

        For Each tstr As String In clb_Accessories.CheckedItems
            val &= tstr & ", "
        Next

        ' With nothing checked, val is empty and Substring(0, -2) would throw, so the empty case
        ' returns an empty string instead.
        If val.Length > 0 Then
            Return val.Substring(0, val.Length - 2)
        Else
            Return ""
        End If

    End Function


    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        ' Gathered once because both the branch test and the minor keyword placeholder need it.
        Dim minorKeywords As String = GatherMinorKeywords()

        ' The CSS placeholder gets the bare frequency in every branch and never the asterisk.
        tHTML = tHTML.Replace("%%PowerFrequencyCSS%%", cb_Frequency.Text)

        ' A line of keywords exists when a real power source is chosen or any minor keyword is
        ' checked, and only then does the frequency get " *" after it.
        If cb_PowerSource.Text <> "No power source" Or minorKeywords.Length > 0 Then
            tHTML = tHTML.Replace("%%PowerFrequency%%", cb_Frequency.Text & " *")
            ' The separator follows the source only when minor keywords come after it. Arcane with
            ' Fire gives "Arcane, " plus "Fire", which reads "Arcane, Fire". Arcane alone gives
            ' "Arcane". No power source with Fire gives "" plus "Fire".
            If cb_PowerSource.Text = "No power source" Then
                tHTML = tHTML.Replace("%%PowerKeywordsMajor%%", "")
            ElseIf minorKeywords.Length = 0 Then
                tHTML = tHTML.Replace("%%PowerKeywordsMajor%%", cb_PowerSource.Text)
            Else
                tHTML = tHTML.Replace("%%PowerKeywordsMajor%%", cb_PowerSource.Text & ", ")
            End If

            If minorKeywords.Length = 0 Then
                tHTML = tHTML.Replace("%%PowerKeywordsMinor%%", "")
            Else
                tHTML = tHTML.Replace("%%PowerKeywordsMinor%%", minorKeywords)
            End If
        Else
            ' With no source and no minor keywords, both keyword placeholders are emptied and the
            ' frequency is written plain.
            tHTML = tHTML.Replace("%%PowerFrequency%%", cb_Frequency.Text)
            tHTML = tHTML.Replace("%%PowerKeywordsMajor%%", "")
            tHTML = tHTML.Replace("%%PowerKeywordsMinor%%", "")
        End If

        ' Leading whitespace of the whole filled template is removed before returning.
        Return tHTML.TrimStart()
    End Function

    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        ' Power card and plain text output use the same substitution, so they get the same " *"
        ' marker and comma separators as the HTML.
        Return ToHTML(tHTML)
    End Function

    Public Overrides Function ToText(ByVal tString As String) As String
        Return ToHTML(tString)
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        ' Every value is added between AddPowerControl and CommitPowerControl under pcName.
        ' FromXML passes that same pcName and each control to read the values back.
        XMLBuilder.AddPowerControl(pcName)
        XMLBuilder.AddControlDataString(cb_Frequency)
        XMLBuilder.AddControlDataString(cb_PowerSource)
        XMLBuilder.AddControlDataArray(clb_Accessories)
        XMLBuilder.AddControlDataArray(clb_DamageTypes)
        XMLBuilder.AddControlDataArray(clb_EffectTypes)
        XMLBuilder.CommitPowerControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        cb_Frequency.Text = XMLBuilder.GetDataStringForControl(pcName, cb_Frequency)
        cb_PowerSource.Text = XMLBuilder.GetDataStringForControl(pcName, cb_PowerSource)
        ' The checked lists are not set directly: the saved string list for each is handed, with
        ' its control, to Core.StuffCheckedListBox.
        Dim ckList As List(Of String) = XMLBuilder.GetDataStringArrayForControl(pcName, clb_Accessories)
        Core.StuffCheckedListBox(clb_Accessories, ckList)
        ckList = XMLBuilder.GetDataStringArrayForControl(pcName, clb_DamageTypes)
        Core.StuffCheckedListBox(clb_DamageTypes, ckList)
        ckList = XMLBuilder.GetDataStringArrayForControl(pcName, clb_EffectTypes)
        Core.StuffCheckedListBox(clb_EffectTypes, ckList)
    End Sub

End Class
