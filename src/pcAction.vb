''' <summary>
''' Panel for the action a power takes to use. pcName is the key FromXML reads back under, so
''' renaming it stops saved values from loading.
''' </summary>
Public Class pcAction : Inherits PowerControl

    ''' <summary>
    ''' The base constructor runs first, then pcName is set. pcName is the key that ToXML writes
    ''' under and FromXML reads from.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        pcName = "Action"
        AlwaysShow = True
        cb_Action.Items.Add("Standard Action")
        cb_Action.Items.Add("Move Action")
        cb_Action.Items.Add("Minor Action")
        cb_Action.Items.Add("Free Action")
        cb_Action.Items.Add("Immediate Interrupt")
        cb_Action.Items.Add("Immediate Reaction")
        cb_Action.Items.Add("Opportunity Action")
        cb_Action.Items.Add("No Action")
        ' Index 0 makes Standard Action the default for a new power.
        cb_Action.SelectedIndex = 0
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Return tHTML.Replace("%%PowerAction%%", cb_Action.Text)
    End Function

    ''' <summary>
    ''' Power cards reuse the plain replacement, so the action reads the same on the card as on the
    ''' page.
    ''' </summary>
    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        Return ToHTML(tHTML)
    End Function

    ''' <summary>
    ''' Text export uses the same replacement, so a line such as "Minor Action" appears unchanged in
    ''' the plain-text file.
    ''' </summary>
    Public Overrides Function ToText(ByVal tString As String) As String
        Return ToHTML(tString)
    End Function

    ''' <summary>
    ''' Power panels use AddPowerControl and CommitPowerControl, where class sections use
    ''' AddClassControl and CommitClassControl.
    ''' </summary>
    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddPowerControl(pcName)
        XMLBuilder.AddControlDataString(cb_Action)
        XMLBuilder.CommitPowerControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        ' The combo's Text is set directly from the saved string. This restores the stored action
        ' even if it is not one of the eight listed items.
        cb_Action.Text = XMLBuilder.GetDataStringForControl(pcName, cb_Action)
    End Sub

End Class
