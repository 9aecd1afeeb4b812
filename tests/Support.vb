<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared steps: powers filled and saved the way the Power Creator saves them, private event
''' handlers run as the forms run them, and the message loop pumped for the forms' timers.
''' </summary>
Module Support

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "4eTests-" & Guid.NewGuid().ToString("N"))

    Sub New()
        Directory.CreateDirectory(Folder)
        Core.Initialise()
    End Sub

    ''' <summary>
    ''' Fills every panel of a fresh set of registered power controls, with the secondary attack in
    ''' use unless told otherwise, and saves them through ToXML and Commit as Save Power does.
    ''' </summary>
    Function SavePower(ByVal name As String, Optional ByVal frequency As String = "At-Will", Optional ByVal secondary As Boolean = True) As String
        Core.RegisterPowerControls()
        FillPower(Core.PowerControls, name, frequency)
        Dim second As pcAttackSecondary = Core.PowerControls.OfType(Of pcAttackSecondary).Single
        second.isDisabled = Not secondary
        Return SavePowerControls(Core.PowerControls, Core.CreateValidFileName(name).ToLower & ".4ep")
    End Function

    ''' <summary>
    ''' Saves the controls' values to a file of that name in Folder, as Save Power does.
    ''' </summary>
    Function SavePowerControls(ByVal controls As IEnumerable, ByVal name As String) As String
        Dim file As String = Path.Combine(Folder, name)
        Dim power As New ClassXMLHandler
        power.Initialise(False, True)
        For Each pc As PowerControl In controls
            power = pc.ToXML(power)
        Next
        power.Commit(file)
        Return file
    End Function

    Sub FillPower(ByVal controls As IEnumerable, ByVal name As String, ByVal frequency As String)
        For Each pc As PowerControl In controls
            If TypeOf pc Is pcGeneral Then
                With DirectCast(pc, pcGeneral)
                    .txt_Name.Text = name
                    .txt_Class.Text = "Wizard"
                    .cb_PowerType.Text = "Attack"
                    .cb_Level.Text = "3"
                    .txt_FlavourText.Text = "A mote of flame."
                End With
            ElseIf TypeOf pc Is pcAction Then
                DirectCast(pc, pcAction).cb_Action.Text = "Minor Action"
            ElseIf TypeOf pc Is pcKeywords Then
                With DirectCast(pc, pcKeywords)
                    .cb_Frequency.Text = frequency
                    .cb_PowerSource.Text = "Arcane"
                    .clb_DamageTypes.SetItemChecked(.clb_DamageTypes.Items.IndexOf("Fire"), True)
                    .clb_Accessories.SetItemChecked(.clb_Accessories.Items.IndexOf("Implement"), True)
                End With
            ElseIf TypeOf pc Is pcPreReqSpec Then
                With DirectCast(pc, pcPreReqSpec)
                    .txt_Prerequisite.Text = "Trained in Arcana"
                    .txt_Requirement.Text = "Wield a staff"
                    .txt_Special.Text = "Counts as a ranged basic attack"
                End With
            ElseIf TypeOf pc Is pcAttackTertiary Then
                pc.isDisabled = True
            ElseIf TypeOf pc Is pcAttackSecondary Then
                With DirectCast(pc, pcAttackSecondary)
                    .txt_Target.Text = "Each creature adjacent to the target"
                    .cb_Attack.Text = "Intelligence"
                    .cb_Defense.Text = "Fortitude"
                    .txt_HitDetails.Text = "1d6 fire damage"
                End With
            ElseIf TypeOf pc Is pcAttackPrimary Then
                With DirectCast(pc, pcAttackPrimary)
                    .cb_AttackType.Text = "Ranged"
                    .cb_AttackSubtype.Text = "10"
                    .txt_Target.Text = "One creature"
                    .cb_Attack.Text = "Intelligence"
                    .cb_AttackModifier.Text = "2"
                    .cb_Defense.Text = "Reflex"
                    .txt_HitDetails.Text = "2d6 + Intelligence modifier fire damage"
                    .txt_Miss.Text = "Half damage"
                    .txt_Effect.Text = "The target is dazed"
                    .cb_SustainAction.Text = "Sustain Minor"
                    .txt_SustainEffect.Text = "The flame burns on"
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs a form's or control's private event handler, as a click or a timer tick would.
    ''' </summary>
    Sub Handle(ByVal target As Object, ByVal handler As String, Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {sender, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Scrolls a panel list back to the top, as a user would, and checks that its panels stand
    ''' one below another from there.
    ''' </summary>
    Sub AssertInOrderFromTheTop(ByVal list As ScrollableControl)
        list.AutoScrollPosition = New Point(0, 0)
        Dim above As Integer = 0
        For Each panel As Control In list.Controls
            Assert.True(panel.Top >= above, panel.Name & " stands at " & panel.Top & ", above " & above)
            above = panel.Bottom
        Next
    End Sub

    Sub Pump(Optional ByVal milliseconds As Integer = 300)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

End Module
