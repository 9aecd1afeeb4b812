''' <summary>
''' A dialog that builds a damage description into HitText, which is read after the form closes. OK
''' composes HitText from either the weapon slider or a dice count and die, optionally adds an
''' ability modifier clause, and optionally adds a sentence with the base amount doubled at 21st
''' level. Cancel empties HitText.
''' </summary>
Public Class HitHelper
    Public HitText As String = ""

    Private Sub tb_WeaponDamage_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_WeaponDamage.Scroll
        ' The label text, such as "3[W]", is copied unchanged into HitText by btn_OK_Click.
        lbl_WeaponValue.Text = tb_WeaponDamage.Value & "[W]"
    End Sub

    Private Sub HitHelper_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        cb_Die.Items.Add("d4")
        cb_Die.Items.Add("d6")
        cb_Die.Items.Add("d8")
        cb_Die.Items.Add("d10")
        cb_Die.Items.Add("d12")
        cb_Die.Items.Add("d20")
        cb_Die.SelectedIndex = 0

        cb_DamageModifier.Items.Add("Strength")
        cb_DamageModifier.Items.Add("Constitution")
        cb_DamageModifier.Items.Add("Dexterity")
        cb_DamageModifier.Items.Add("Intelligence")
        cb_DamageModifier.Items.Add("Wisdom")
        cb_DamageModifier.Items.Add("Charisma")
        cb_DamageModifier.Items.Add("No modifier")
        cb_DamageModifier.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so each change enables only the inputs for the
    ''' selected damage mode.
    ''' </summary>
    Private Sub rb_WeaponDice_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_WeaponDamage.CheckedChanged, rb_Dice.CheckedChanged
        lbl_WeaponValue.Enabled = rb_WeaponDamage.Checked
        tb_WeaponDamage.Enabled = rb_WeaponDamage.Checked
        nupNumberOfDice.Enabled = rb_Dice.Checked
        cb_Die.Enabled = rb_Dice.Checked
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancel.Click
        HitText = ""
        Me.Close()
    End Sub

    Private Sub btn_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_OK.Click
        Dim scale As String = ""

        If rb_Dice.Checked = True Then
            HitText = nupNumberOfDice.Value & cb_Die.Text
            ' The 21st-level text doubles the base count: 2 and "d6" give HitText "2d6" and scale
            ' "4d6".
            scale = nupNumberOfDice.Value * 2 & cb_Die.Text
        Else
            HitText = lbl_WeaponValue.Text
            scale = tb_WeaponDamage.Value * 2 & "[W]"
        End If

        ' The empty Then branch means "No modifier" adds nothing to either string.
        If cb_DamageModifier.Text = "No modifier" Then
        Else
            HitText &= " + " & cb_DamageModifier.Text & " modifier damage"
            scale &= " + " & cb_DamageModifier.Text & " modifier"
        End If

        ' Without this check the scale string is built but discarded. With it, 2d6 plus Strength
        ' gives "2d6 + Strength modifier damage. Increase damage to 4d6 + Strength modifier at
        ' 21st level."
        If cb_DamageScales.Checked = True Then
            HitText &= ". Increase damage to " & scale & " at 21st level."
        End If

        Me.Close()
    End Sub

End Class
