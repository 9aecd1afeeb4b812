''' <summary>
''' Fills the secondary attack placeholder of a power's HTML template, reusing the attack editing
''' inherited from pcAttackPrimary. The placeholder is blanked when the control is disabled or
''' marked not to use; otherwise the inherited text builder runs with the "Secondary" label.
''' </summary>
Public Class pcAttackSecondary
    Inherits pcAttackPrimary


#Region " Polymorphic override of export functions for completion "
    Public Overrides Function ToHTML(tHTML As String) As String
        If isDisabled Or DoNotUse = True Then
            tHTML = tHTML.Replace("%%PowerSecondaryAttack%%", "")
        Else
            tHTML = tHTML.Replace("%%PowerSecondaryAttack%%", ProcessAttackText("Secondary"))
        End If

        ' The trim covers the whole template, so leading whitespace left by the blanked
        ' placeholder is dropped.
        Return tHTML.TrimStart
    End Function
#End Region

    ' Define the custom constructor for this power control.
#Region " Custom Constructor for Secondary power control "
    Sub New()
        pcName = "Secondary attack and target"
        AlwaysShow = False

        ' This must match the primary control's pcName string exactly; pcAttackTertiary in turn
        ' requires this control's pcName, so renaming either breaks the chain.
        RequiresControl = "Primary attack and target"
        ConfigureNonPrimary()
    End Sub
#End Region

#Region " Initializing custom the very basic code to make the VS 2008 designable again "
    Private Sub pcAttackSecondary_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ToggleActive()
        ToggleEnable()
    End Sub
#End Region
End Class
