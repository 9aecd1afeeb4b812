''' <summary>
''' Holds a class's starting hit points, hit points gained per level and healing surges in three
''' numeric boxes and moves them between the form, an HTML template and the XML handler. ToHTML
''' fills fixed placeholders, while ToXML writes one block under ccName and FromXML reads it back by
''' that same name, so the name set in the constructor ties saving to loading. The auto-fill button
''' copies preset numbers chosen by the role text held in another class control.
''' </summary>
Public Class ccHealth
    Inherits ClassControl

#Region "HTML export"
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        ' Each Decimal value is turned into text for the placeholder, so a value of 12 puts "12"
        ' into the page.
        tHTML = tHTML.Replace("%%ClassHPFirstLevel%%", nup_HPFirstLevel.Value)
        tHTML = tHTML.Replace("%%ClassHPPerLevel%%", nup_HPPerLevel.Value)
        tHTML = tHTML.Replace("%%ClassHealingSurges%%", nup_HealingSurges.Value)
        Return tHTML
    End Function
#End Region

#Region "Control creation"
    Public Sub New()
        ccName = "Hit points and healing surges"
        AlwaysShow = True
    End Sub
#End Region

#Region "XML export"
    Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        ' The stored text is converted back to a Decimal, so it must be numeric and lie within the
        ' box's Minimum and Maximum.
        Me.nup_HPFirstLevel.Value = XMLBuilder.GetDataStringForControl(Me.ccName, nup_HPFirstLevel)
        Me.nup_HPPerLevel.Value = XMLBuilder.GetDataStringForControl(Me.ccName, nup_HPPerLevel)
        Me.nup_HealingSurges.Value = XMLBuilder.GetDataStringForControl(Me.ccName, nup_HealingSurges)
    End Sub

    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        ' AddClassControl opens the block that CommitClassControl closes, so the data values must
        ' be added between these two calls.
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataValue(nup_HPFirstLevel)
        XMLBuilder.AddControlDataValue(nup_HPPerLevel)
        XMLBuilder.AddControlDataValue(nup_HealingSurges)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function
#End Region

#Region "Control events"
    Private Sub btn_AutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoFill.Click
        ' A role matching no case below, including an empty one, leaves all three boxes unchanged.
        Dim tRole As String = Core.GetGlobalStringOfClassControl("Role")

        Select Case tRole
            Case "Leader"
                Me.nup_HPFirstLevel.Value = 12
                Me.nup_HPPerLevel.Value = 5
                Me.nup_HealingSurges.Value = 7

            Case "Striker"
                Me.nup_HPFirstLevel.Value = 12
                Me.nup_HPPerLevel.Value = 5
                Me.nup_HealingSurges.Value = 6

            Case "Defender"
                Me.nup_HPFirstLevel.Value = 15
                Me.nup_HPPerLevel.Value = 6
                Me.nup_HealingSurges.Value = 9

            Case "Controller"
                Me.nup_HPFirstLevel.Value = 10
                Me.nup_HPPerLevel.Value = 4
                Me.nup_HealingSurges.Value = 6

        End Select
    End Sub
#End Region

End Class
