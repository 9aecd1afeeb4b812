''' <summary>
''' Section for the class name and flavour text. GlobalString follows the name, which Save Class
''' uses for the file name and ccPowers writes into each power's class.
''' </summary>
Public Class ccGeneral
    Inherits ClassControl

    Public Sub New()
        ccName = "General"
        AlwaysShow = True
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        tHTML = tHTML.Replace("%%ClassName%%", txt_Name.Text)
        tHTML = tHTML.Replace("%%ClassFlavourText%%", txt_FlavourText.Text)
        Return tHTML
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataString(txt_Name)
        XMLBuilder.AddControlDataString(txt_FlavourText)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        txt_Name.Text = XMLBuilder.GetDataStringForControl(Me.ccName, txt_Name)
        txt_FlavourText.Text = XMLBuilder.GetDataStringForControl(Me.ccName, txt_FlavourText)
    End Sub

    Private Sub txt_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Name.TextChanged
        GlobalString = txt_Name.Text
    End Sub

End Class
