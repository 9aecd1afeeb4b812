' Edits a power's general header (name, class, type, level and flavour text) and writes it into
' HTML, plain text, power cards and XML. ToHTML does the placeholder substitution and ToText and
' ToPowerCardHTML simply delegate to it. ToXML and FromXML round-trip the same five controls under
' pcName. A type other than Attack or Utility both disables the level box and leaves the level out
' of the output.
Partial Public Class pcGeneral
    Inherits _4eClassCreator.PowerControl

    Public Overrides Function ToHTML(tHTML As String) As String
        tHTML = tHTML.Replace("%%PowerName%%", txt_Name.Text)
        tHTML = tHTML.Replace("%%Class%%", txt_Class.Text)
        tHTML = tHTML.Replace("%%PowerType%%", cb_PowerType.Text)

        ' For example, type "Racial" with level 5 selected still yields an empty %%PowerLevel%%,
        ' matching the disabled level box.
        Select Case cb_PowerType.Text
            Case "Attack", "Utility"
                tHTML = tHTML.Replace("%%PowerLevel%%", cb_Level.Text)
            Case Else
                tHTML = tHTML.Replace("%%PowerLevel%%", "")
        End Select

        tHTML = tHTML.Replace("%%FlavourText%%", txt_FlavourText.Text)

        Return tHTML
    End Function

    Public Overrides Function ToXML(XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        ' The five fields must be added between AddPowerControl and CommitPowerControl; FromXML
        ' reads the same controls back under the same pcName, so a new field needs changes in both
        ' methods.
        XMLBuilder.AddPowerControl(pcName)

        XMLBuilder.AddControlDataString(txt_Name)
        XMLBuilder.AddControlDataString(txt_Class)
        XMLBuilder.AddControlDataString(cb_Level)
        XMLBuilder.AddControlDataString(cb_PowerType)
        XMLBuilder.AddControlDataString(txt_FlavourText)

        XMLBuilder.CommitPowerControl()

        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(XMLBuilder As ClassXMLHandler)
        txt_Name.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Name)
        txt_Class.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Class)
        txt_FlavourText.Text = XMLBuilder.GetDataStringForControl(pcName, txt_FlavourText)
        cb_Level.Text = XMLBuilder.GetDataStringForControl(pcName, cb_Level)
        ' The type is loaded last, after the level, and a changed selection triggers the handler
        ' that re-enables or disables the level controls.
        cb_PowerType.Text = XMLBuilder.GetDataStringForControl(pcName, cb_PowerType)
    End Sub

    Public Overrides Function ToText(tString As String) As String
        'The general powercontrol doesn't need to do any special text processing.
        Return ToHTML(tString)
    End Function

    Public Overrides Function ToPowerCardHTML(tHTML As String) As String
        ' Power cards use exactly the same substitutions as the HTML export.
        Return ToHTML(tHTML)
    End Function

    Public Sub New()
        pcName = "General"
        AlwaysShow = True

        'Fill in the available levels.
        For i As Integer = 1 To 30
            ' Integer items 1 to 30, so index 0 selects level 1 and cb_Level.Text reads "1".
            cb_Level.Items.Add(i)
        Next
        cb_Level.SelectedIndex = 0

        'Fill in the available power types.
        cb_PowerType.Items.Add("Attack")
        cb_PowerType.Items.Add("Utility")
        cb_PowerType.Items.Add("Racial")
        cb_PowerType.Items.Add("Cantrip")
        cb_PowerType.Items.Add("Feature")
        ' Index 0 is "Attack", a type that carries a level, so the level box starts out enabled.
        cb_PowerType.SelectedIndex = 0
    End Sub

#Region " Code to fire custom handlers when control text changed "
    Private Sub cb_PowerType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb_PowerType.SelectedIndexChanged
        Select Case cb_PowerType.Text
            Case "Attack", "Utility"
                lbl_Level.Enabled = True
                cb_Level.Enabled = True
            Case Else
                lbl_Level.Enabled = False
                cb_Level.Enabled = False
        End Select
    End Sub

    Private Sub txt_Name_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_Name.TextChanged
        ' GlobalString is updated on every keystroke, so it always holds the current power name.
        GlobalString = txt_Name.Text
    End Sub
#End Region

End Class
