' Lets the user pick a class's power source from a combo box and carries that choice through save,
' load and HTML export. The constructor adds the fixed choices, merges in entries from the
' power-sources file and selects "No power source". ToXML and FromXML store and restore the combo
' text under this control's name, and ToHTML writes it into the page.
Partial Public Class ccPowerSource : Inherits ClassControl
    Public Sub New()
        Me.ccName = "Power source"
        Me.AlwaysShow = True
        Me.cb_PowerSource.Items.Add("Martial")
        Me.cb_PowerSource.Items.Add("Arcane")
        Me.cb_PowerSource.Items.Add("Divine")
        Me.cb_PowerSource.Items.Add("Shadow")
        Me.cb_PowerSource.Items.Add("Primal")
        Me.cb_PowerSource.Items.Add("Psionic")
        Me.cb_PowerSource.Items.Add("Ki")
        Me.cb_PowerSource.Items.Add("Elemental")
        Me.cb_PowerSource.Items.Add("No power source")
        cb_PowerSource = ListToComboBox(cb_PowerSource, GetListFromTextFile(PowerSourcesFile))

        Me.cb_PowerSource.Text = "No power source"
    End Sub

    Public Overrides Function ToXML(ByVal XMLBuilder As _4eClassCreator.ClassXMLHandler) As _4eClassCreator.ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataString(Me.cb_PowerSource)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim powerSourceData As String = ""
        If Me.cb_PowerSource.Text = "None" Then
            powerSourceData = "None"
        Else
            powerSourceData = Me.cb_PowerSource.Text
        End If
        ' Every occurrence of the placeholder is replaced, and the selected text is inserted
        ' as-is.
        tHTML = tHTML.Replace("%%ClassPowerSource%%", powerSourceData)
        Return tHTML
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As _4eClassCreator.ClassXMLHandler)
        Me.cb_PowerSource.Text = XMLBuilder.GetDataStringForControl(Me.ccName, Me.cb_PowerSource)
    End Sub

End Class
