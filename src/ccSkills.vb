''' <summary>
''' Section for the class skills, the built-in skills then those of the optional skills file, and
''' the number of trained skills at 1st level.
''' </summary>
Public Class ccSkills
    Inherits ClassControl

    Public Sub New()
        ccName = "Skills"
        AlwaysShow = True
        ' The built-in skills are added in this fixed order, ahead of any skills from the file.
        For Each skill As String In {"Acrobatics", "Arcana", "Athletics", "Bluff", "Diplomacy", "Dungeoneering", "Endurance", "Heal", "History", "Insight", "Intimidate", "Nature", "Perception", "Religion", "Stealth", "Streetwise", "Thievery"}
            clb_Skills.Items.Add(skill)
        Next
        ' The result is assigned back to clb_Skills, so extra skills from SkillsFile follow the
        ' seventeen built-ins.
        clb_Skills = ListToCheckedListBox(clb_Skills, GetListFromTextFile(SkillsFile))
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        tHTML = tHTML.Replace("%%ClassSkills%%", GatherWordsFromCheckedListBox(clb_Skills))
        ' The Decimal Value is converted to text implicitly, so 3 becomes "3". The class page then
        ' shows ">3 from".
        tHTML = tHTML.Replace("%%ClassTrainedSkills%%", nup_TrainedSkills.Value)
        Return tHTML
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        ' The skill list is written first and the count second, both under "Skills".
        XMLBuilder.AddControlDataArray(clb_Skills)
        XMLBuilder.AddControlDataValue(nup_TrainedSkills)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        StuffCheckedListBox(clb_Skills, XMLBuilder.GetDataStringArrayForControl(Me.ccName, clb_Skills))
        ' The saved text is converted back to Decimal. Non-numeric or out-of-range text throws, as
        ' in the defense section.
        Me.nup_TrainedSkills.Value = XMLBuilder.GetDataStringForControl(Me.ccName, nup_TrainedSkills)
    End Sub

End Class
