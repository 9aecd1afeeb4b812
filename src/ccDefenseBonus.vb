''' <summary>
''' Section for the class's bonuses to Fortitude, Reflex and Will.
''' </summary>
Public Class ccDefenseBonus
    Inherits ClassControl

    ''' <summary>
    ''' ccName is the key that both ToXML and FromXML use for this section.
    ''' </summary>
    Public Sub New()
        ccName = "Defense bonuses"
        AlwaysShow = True
    End Sub

    ''' <summary>
    ''' Only the defenses with a bonus are listed, e.g. "+1 Fortitude, +1 Will".
    ''' </summary>
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        ' Only values other than zero are added. With all three at zero the list is empty,
        ' String.Join gives "", and the placeholder disappears from the page.
        Dim bonuses As New List(Of String)
        If nup_Fortitude.Value <> 0 Then bonuses.Add("+" & nup_Fortitude.Value & " Fortitude")
        If nup_Reflex.Value <> 0 Then bonuses.Add("+" & nup_Reflex.Value & " Reflex")
        If nup_Will.Value <> 0 Then bonuses.Add("+" & nup_Will.Value & " Will")
        Return tHTML.Replace("%%ClassDefenseBonuses%%", String.Join(", ", bonuses))
    End Function

    ''' <summary>
    ''' The values are written in the order Fortitude, Reflex, Will, each as its own entry.
    ''' </summary>
    Public Overrides Function ToXML(ByVal XMLBuilder As ClassXMLHandler) As ClassXMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataValue(nup_Fortitude)
        XMLBuilder.AddControlDataValue(nup_Reflex)
        XMLBuilder.AddControlDataValue(nup_Will)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    ''' <summary>
    ''' The stored text is converted to Decimal implicitly when it is assigned to Value. Text that
    ''' is not a number, or a number outside the box's Minimum to Maximum range, throws.
    ''' </summary>
    Public Overrides Sub FromXML(ByVal XMLBuilder As ClassXMLHandler)
        Me.nup_Fortitude.Value = XMLBuilder.GetDataStringForControl(Me.ccName, nup_Fortitude)
        Me.nup_Reflex.Value = XMLBuilder.GetDataStringForControl(Me.ccName, nup_Reflex)
        Me.nup_Will.Value = XMLBuilder.GetDataStringForControl(Me.ccName, nup_Will)
    End Sub

End Class
