''' <summary>
''' Fills the tertiary attack placeholder of a power's HTML template, reusing the attack editing
''' inherited from pcAttackPrimary. The placeholder is blanked when the control is disabled or
''' marked not to use; otherwise the inherited text builder runs with the "Tertiary" label.
''' </summary>
Public Class pcAttackTertiary
    Inherits pcAttackPrimary


#Region " Polymorphic override of export functions for completion "
    Public Overrides Function ToHTML(tHTML As String) As String
        If isDisabled Or DoNotUse = True Then
            tHTML = tHTML.Replace("%%PowerTertiaryAttack%%", "")
        Else
            tHTML = tHTML.Replace("%%PowerTertiaryAttack%%", ProcessAttackText("Tertiary"))
        End If

        ' Trimming the whole template removes leading whitespace, which a blanked placeholder can
        ' leave behind.
        Return tHTML.TrimStart
    End Function
#End Region

    ' Define the custom constructor for this power control.
#Region " Custom Constructor for Tertiary power control "
    Sub New()
        pcName = "Tertiary attack and target"
        AlwaysShow = False

        ' Must equal pcAttackSecondary's pcName exactly, so this control depends on the secondary
        ' one, which depends on the primary.
        RequiresControl = "Secondary attack and target"
        ConfigureNonPrimary()
    End Sub
#End Region

#Region " Initializing custom the very basic code to make the VS 2008 designable again "
    Private Sub pcAttackTertiary_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ToggleActive()
        ToggleEnable()
    End Sub
#End Region
End Class
