''' <summary>
''' Renders a power's optional prerequisite, requirement and special text into a template, and saves
''' them. Requirement and prerequisite each fill a label, a value and a divider placeholder, and all
''' three are left blank when the text box is empty, so an unused field leaves no label or break.
''' Special text is poured into a box template from the resources, and the whole box is dropped when
''' the text is empty. ToText repeats ToHTML with line breaks and the plain-text box template, while
''' the power card reuses ToHTML.
''' </summary>
Public Class pcPreReqSpec : Inherits PowerControl

    Public Sub New()
        MyBase.new()
        pcName = "Prerequisite, requirement and special"
        AlwaysShow = True
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String

        'Requirement
        Dim reqStr As String = "Requirement:"
        Dim req As String = ""
        Dim reqD As String = ""
        ' Only a non-empty requirement keeps its label and gets a "<br/>" divider. Otherwise the
        ' label, value and divider all become empty strings.
        If txt_Requirement.Text.Length > 0 Then
            req = txt_Requirement.Text
            reqD = "<br/>"
        Else : reqStr = ""
        End If
        tHTML = tHTML.Replace("%%PowerRequirementLabel%%", reqStr)
        tHTML = tHTML.Replace("%%PowerRequirement%%", req)
        tHTML = tHTML.Replace("%%DividerRequirement%%", reqD)

        'Prereq
        Dim preReqStr As String = "Prerequisite:"
        Dim preReq As String = ""
        Dim preReqD As String = ""
        ' Same rule as the requirement, so the two fields vanish independently.
        If txt_Prerequisite.Text.Length > 0 Then
            preReq = txt_Prerequisite.Text
            preReqD = "<br/>"
        Else : preReqStr = ""
        End If
        tHTML = tHTML.Replace("%%PowerPrerequisiteLabel%%", preReqStr)
        tHTML = tHTML.Replace("%%PowerPrerequisite%%", preReq)
        tHTML = tHTML.Replace("%%DividerPrerequisite%%", preReqD)

        'Special
        Dim bxLabel = "Special:"
        Dim bxText As String = txt_Special.Text
        Dim bxTemplate As String = My.Resources.boxtemplate_html
        ' Tested before filling, so an empty special replaces %%PowerSpecial%% with nothing rather
        ' than a box holding only the label.
        If txt_Special.Text.Length = 0 Then
            bxTemplate = ""
        Else
            ' The box style is always cleared, and only the label and text vary.
            bxTemplate = bxTemplate.Replace("%%BoxStyle%%", "")
            bxTemplate = bxTemplate.Replace("%%BoxLabel%%", bxLabel)
            bxTemplate = bxTemplate.Replace("%%BoxText%%", bxText)
        End If
        tHTML = tHTML.Replace("%%PowerSpecial%%", bxTemplate)

        ' Unlike ToText, the HTML result is returned without trimming leading whitespace.
        Return tHTML
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddPowerControl(pcName)
        XMLBuilder.AddControlDataString(txt_Prerequisite)
        XMLBuilder.AddControlDataString(txt_Requirement)
        XMLBuilder.AddControlDataString(txt_Special)
        XMLBuilder.CommitPowerControl()
        Return XMLBuilder
    End Function

    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        Return ToHTML(tHTML)
    End Function

    Public Overrides Function ToText(ByVal tString As String) As String

        'Requirement
        Dim reqStr As String = "Requirement:"
        Dim req As String = ""
        Dim reqD As String = ""
        If txt_Requirement.Text.Length > 0 Then
            req = txt_Requirement.Text
            ' Same rules as ToHTML, except the dividers are vbCrLf line breaks instead of "<br/>".
            reqD = vbCrLf
        Else : reqStr = ""
        End If
        tString = tString.Replace("%%PowerRequirementLabel%%", reqStr)
        tString = tString.Replace("%%PowerRequirement%%", req)
        tString = tString.Replace("%%DividerRequirement%%", reqD)

        'Prereq
        Dim preReqStr As String = "Prerequisite:"
        Dim preReq As String = ""
        Dim preReqD As String = ""
        If txt_Prerequisite.Text.Length > 0 Then
            preReq = txt_Prerequisite.Text
            preReqD = vbCrLf
        Else : preReqStr = ""
        End If
        tString = tString.Replace("%%PowerPrerequisiteLabel%%", preReqStr)
        tString = tString.Replace("%%PowerPrerequisite%%", preReq)
        tString = tString.Replace("%%DividerPrerequisite%%", preReqD)

        'Special
        Dim bxLabel = "Special:"
        Dim bxText As String = txt_Special.Text
        ' The plain-text box template from the resources takes the place of the HTML one, filled
        ' with the same three values.
        Dim bxTemplate As String = My.Resources.textboxtemplate
        If txt_Special.Text.Length = 0 Then
            bxTemplate = ""
        Else
            bxTemplate = bxTemplate.Replace("%%BoxStyle%%", "")
            bxTemplate = bxTemplate.Replace("%%BoxLabel%%", bxLabel)
            bxTemplate = bxTemplate.Replace("%%BoxText%%", bxText)
        End If
        tString = tString.Replace("%%PowerSpecial%%", bxTemplate)

        ' Leading whitespace is trimmed here, which ToHTML does not do.
        Return tString.TrimStart()
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        ' Each text box is read back with pcName and the same control that ToXML wrote it with.
        txt_Prerequisite.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Prerequisite)
        txt_Special.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Special)
        txt_Requirement.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Requirement)
    End Sub
End Class
