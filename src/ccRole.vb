''' <summary>
''' Section for the class's primary role. GlobalString follows the choice, which ccHealth's
''' "Fill automatically by primary role" reads.
''' </summary>
Public Class ccRole
    Inherits ClassControl

    ''' <summary>
    ''' "Role" is the key for save and load. ClassTests also passes it to
    ''' Core.GetGlobalStringOfClassControl to read the chosen role.
    ''' </summary>
    Public Sub New()
        ccName = "Role"
        AlwaysShow = True
        cb_Role.Items.Add("Controller")
        cb_Role.Items.Add("Defender")
        cb_Role.Items.Add("Leader")
        cb_Role.Items.Add("Striker")
        ' Setting index 0 raises SelectedIndexChanged, so GlobalString already holds "Controller"
        ' before the user picks anything.
        cb_Role.SelectedIndex = 0
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Return tHTML.Replace("%%ClassRole%%", cb_Role.Text)
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataString(cb_Role)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        ' Setting Text to one of the four entries changes the selection. The handler below then
        ' updates GlobalString, so a loaded "Striker" is seen by ccHealth as well.
        cb_Role.Text = XMLBuilder.GetDataStringForControl(Me.ccName, cb_Role)
    End Sub

    Private Sub cb_Role_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Role.SelectedIndexChanged
        GlobalString = cb_Role.Text
    End Sub

End Class
