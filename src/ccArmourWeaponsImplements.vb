''' <summary>
''' Section for the armour, weapon and implement proficiencies. Each list holds the built-in
''' items, then those of its optional list file.
''' </summary>
Public Class ccArmourWeaponsImplements
    Inherits ClassControl

    ''' <summary>
    ''' ccName is both the heading ToXML writes this section under and the key FromXML looks its
    ''' data up by, so the two stay paired only while this string is unchanged.
    ''' </summary>
    Public Sub New()
        ccName = "Armour and weapon proficiencies and implements"
        AlwaysShow = True

        ' Items are added in this order, so the armour list starts with Cloth at index 0 and Heavy
        ' shield at index 7.
        clb_Armour.Items.Add("Cloth")
        clb_Armour.Items.Add("Leather")
        clb_Armour.Items.Add("Hide")
        clb_Armour.Items.Add("Chainmail")
        clb_Armour.Items.Add("Scale")
        clb_Armour.Items.Add("Plate")
        clb_Armour.Items.Add("Light shield")
        clb_Armour.Items.Add("Heavy shield")
        ' The box holding the built-ins goes in and the result of ListToCheckedListBox is assigned
        ' back, so the entries from ArmoursFile follow the eight above. Weapons and implements
        ' below are built the same way.
        clb_Armour = ListToCheckedListBox(clb_Armour, GetListFromTextFile(ArmoursFile))

        clb_Weapons.Items.Add("Simple melee")
        clb_Weapons.Items.Add("Military melee")
        clb_Weapons.Items.Add("Superior melee")
        clb_Weapons.Items.Add("Simple ranged")
        clb_Weapons.Items.Add("Military ranged")
        clb_Weapons.Items.Add("Superior ranged")
        clb_Weapons = ListToCheckedListBox(clb_Weapons, GetListFromTextFile(WeaponsFile))

        clb_Implements.Items.Add("Holy symbol")
        clb_Implements.Items.Add("Ki focus")
        clb_Implements.Items.Add("Orb")
        clb_Implements.Items.Add("Rod")
        clb_Implements.Items.Add("Staff")
        clb_Implements.Items.Add("Tome")
        clb_Implements.Items.Add("Totem")
        clb_Implements.Items.Add("Wand")
        clb_Implements = ListToCheckedListBox(clb_Implements, GetListFromTextFile(ImplementsFile))
    End Sub

    ''' <summary>
    ''' Each placeholder is replaced by the checked words of one box, e.g. checking Simple melee and
    ''' Simple ranged gives "Simple melee, Simple ranged". String.Replace changes every occurrence,
    ''' and a template without a placeholder passes through unchanged.
    ''' </summary>
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        tHTML = tHTML.Replace("%%ClassArmourProficiencies%%", GatherWordsFromCheckedListBox(clb_Armour))
        tHTML = tHTML.Replace("%%ClassWeaponProficiencies%%", GatherWordsFromCheckedListBox(clb_Weapons))
        tHTML = tHTML.Replace("%%ClassImplements%%", GatherWordsFromCheckedListBox(clb_Implements))
        Return tHTML
    End Function

    ''' <summary>
    ''' The three lists are added in a fixed order between AddClassControl and CommitClassControl.
    ''' The same builder is returned so a caller can pass it through every section in turn.
    ''' </summary>
    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataArray(clb_Armour)
        XMLBuilder.AddControlDataArray(clb_Weapons)
        XMLBuilder.AddControlDataArray(clb_Implements)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    ''' <summary>
    ''' Each box's saved checks are fetched by section name and control, then applied with
    ''' StuffCheckedListBox.
    ''' </summary>
    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        StuffCheckedListBox(clb_Armour, XMLBuilder.GetDataStringArrayForControl(Me.ccName, clb_Armour))
        StuffCheckedListBox(clb_Weapons, XMLBuilder.GetDataStringArrayForControl(Me.ccName, clb_Weapons))
        StuffCheckedListBox(clb_Implements, XMLBuilder.GetDataStringArrayForControl(Me.ccName, clb_Implements))
    End Sub

End Class
