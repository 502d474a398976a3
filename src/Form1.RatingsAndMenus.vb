' Keeps the form's character sheet, comparison boxes and gem-socket buttons in step with stored
' gear and user input, and runs the background work behind the Armory import and the ten-point
' boxes. When ArmoryWorker completes with no error or cancel, the Armory parse steps run in order
' and then updateRatings and updateGemBoxes refresh the sheet; loading saved data ends with the
' same refresh. TenBoxWorker raises one stored stat at a time by 20, reruns the model through
' Other and records the gain over the DPS in DPSforCycle before restoring the stat. Input controls
' recompute ratings through one shared handler unless LoadDisable is set, while the Go checkboxes
' only set stored values.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Armory Processing"
    ''' <summary>
    ''' Checks for cancellation once, after whatever work its caller has already done. Setting
    ''' e.Cancel is what makes the worker report Cancelled to Armory_RunWorkerCompleted, so the
    ''' returned text only describes the outcome and does not decide it.
    ''' </summary>
    Private Function ArmoryUpdate(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As String

        Dim Result As String = ""

        If worker.CancellationPending Then
            e.Cancel = True
            Result = "Import canceled."
        Else
            Result = "Import finished."
        End If

        Return Result
    End Function
    Private Sub Armory_Progress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ArmoryWorker.ProgressChanged

        Dim State As String = ""

        ' A progress report with no UserState blanks the status label instead of throwing on
        ' ToString.
        If e.UserState IsNot Nothing Then
            State = e.UserState.ToString
        End If

        Me.SSLabel.Text = State

    End Sub
    ''' <summary>
    ''' Runs on the UI thread after the import. An error shows a short message box and appends the
    ''' full exception text to TextBox1, and a cancel only shows a message box; in both cases the
    ''' parse steps below are skipped.
    ''' </summary>
    Private Sub Armory_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ArmoryWorker.RunWorkerCompleted

        Try
            If e.Error IsNot Nothing Then
                MessageBox.Show("There was an error importing Armory data.")
                TextBox1.AppendText(e.Error.ToString & vbCrLf)
            ElseIf e.Cancelled Then
                MessageBox.Show("Armory import canceled.")
            Else
                ' Setting RaceSelect.Text raises TextChanged, which can run updateRatings through
                ' TextboxTalentChanges before the gear below is parsed; the explicit updateRatings
                ' call further down recomputes the ratings from the finished data.
                RaceSelect.Text = StoredRace

                'Update talent history
                Me.SSLabel.Text = "Parsing talents..."
                Armory.parseTalents()

                'Update gear history for the day
                Me.SSLabel.Text = "Parsing gear..."
                ' Talents and gear are parsed and processed before the sheet is refreshed, because
                ' updateGemBoxes reads CurrentGear.
                Armory.parseGear()

                'Set CurrentGear info
                Me.SSLabel.Text = "Processing gear..."
                Armory.processGearInfo()

                'Update character sheet
                Me.SSLabel.Text = "Updating ratings..."
                updateRatings()
                updateGemBoxes()

                Me.SSLabel.Text = "Finished import."

                MessageBox.Show("Import complete.")
            End If
        Catch ex As Exception
            ' An exception in any parse step skips the rest of them, and the status label keeps
            ' the text of the step that failed.
            MessageBox.Show("Armory import error: " & ex.Message)
        End Try

    End Sub
#End Region
#Region "Ten Point Boxes"
    ''' <summary>
    ''' Runs on the worker thread. Each block adds 20 to one stored stat, runs the model, and stores
    ''' parseTenResults minus the current DPSforCycle value. For example, a baseline of 10000 and a
    ''' rerun of 10150 store 150. The stat is then put back so the next block starts from the
    ''' original values.
    ''' </summary>
    Private Sub TenBoxWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles TenBoxWorker.DoWork

        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim rawValue As Integer = 0
        Dim percValue As Decimal = 0
        Dim tempRatings() As String

        'Spell Power
        StoredSpellDmg += 20
        Other.doModelRun(Nothing)
        rawValue = Other.parseTenResults()
        ' rawDamage is cleared after every parse so that one run's results do not carry over into
        ' the next run.
        rawDamage.Clear()
        StoredTenSPBox = rawValue - CInt(DPSforCycle.Text)
        StoredSpellDmg -= 20

        'Hit
        StoredHitRate += 20
        Other.doModelRun(Nothing)
        rawValue = Other.parseTenResults()
        rawDamage.Clear()
        StoredTenHitBox = rawValue - CInt(DPSforCycle.Text)
        StoredHitRate -= 20

        'Haste
        StoredHasteRate += 20
        Other.doModelRun(Nothing)
        rawValue = Other.parseTenResults()
        rawDamage.Clear()
        StoredTenHasteBox = rawValue - CInt(DPSforCycle.Text)
        StoredHasteRate -= 20

        'Crit
        tempRatings = Split(Ratings("Crit85"), ",")
        ' Crit is stored as a percent, so the 20 rating is first converted with the first comma
        ' field of Ratings("Crit85"). If that field were 200, 0.1 percent would be added and later
        ' removed.
        percValue = 20 / CDec(tempRatings(0))
        StoredCritPerc += percValue
        Other.doModelRun(Nothing)
        rawValue = Other.parseTenResults()
        rawDamage.Clear()
        StoredTenCritBox = rawValue - CInt(DPSforCycle.Text)
        StoredCritPerc -= percValue

        'Mastery
        StoredEleOverChance = 16 + ((StoredMastRate + 20) / CDec(Ratings("Mastery85"))) * 2
        Other.doModelRun(Nothing)
        rawValue = Other.parseTenResults()
        rawDamage.Clear()
        StoredTenMasteryBox = rawValue - CInt(DPSforCycle.Text)
        ' Restores the value by recomputing it from StoredMastRate rather than subtracting, so
        ' afterwards the field holds whatever this formula gives for the unmodified rating.
        StoredEleOverChance = 16 + (StoredMastRate / CDec(Ratings("Mastery85"))) * 2

        e.Result = updateReceived(worker, e)

    End Sub
    ''' <summary>
    ''' Copies the five stored differences into their text boxes on the UI thread; the worker itself
    ''' writes only to the Stored fields.
    ''' </summary>
    Private Sub TenBox_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles TenBoxWorker.RunWorkerCompleted

        'Spell Power
        TenSPBox.Text = StoredTenSPBox.ToString
        'Hit and Expertise
        TenHitBox.Text = StoredTenHitBox.ToString
        'Crit
        TenCritBox.Text = StoredTenCritBox.ToString
        'Haste
        TenHasteBox.Text = StoredTenHasteBox.ToString
        'Mastery
        TenMasteryBox.Text = StoredTenMasteryBox.ToString

        ' TenBoxUpdate is enabled again only here, once the run has completed.
        TenBoxUpdate.Enabled = True

    End Sub
#End Region
#Region "Rating Updates"
    ''' <summary>
    ''' Fields 5 to 7 of a gear string are its socket fields, "0" for none, and a slot's button
    ''' shows if its item has a socket. An empty slot hides it. Any string that does contain ';'
    ''' must have at least eight fields, or the indexing throws.
    ''' </summary>
    Private Sub updateGemBoxes()

        Dim tempStr() As String

        tempStr = Split(CurrentGear("Head"), ";")
        ' UBound above zero means the string contains at least one ';', and AndAlso skips the
        ' indexing for an empty slot because Split returns a single element for it. The item
        ' counts as socketed when some socket field is not "0" and some socket field is not empty,
        ' so "0;0;0" in fields 5 to 7 hides the button and "2;0;0" shows it. Or and And do not
        ' short-circuit, so all three fields are always read.
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            HeadGemButt.Show()
        Else
            HeadGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Neck"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            NeckGemButt.Show()
        Else
            NeckGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Shoulder"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            ShoulderGemButt.Show()
        Else
            ShoulderGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Back"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            BackGemButt.Show()
        Else
            BackGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Chest"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            ChestGemButt.Show()
        Else
            ChestGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Wrist"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            WristGemButt.Show()
        Else
            WristGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("MainHand"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            MainHandGemButt.Show()
        Else
            MainHandGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("OffHand"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            OffhandGemButt.Show()
        Else
            OffhandGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Relic"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            RelicGemButt.Show()
        Else
            RelicGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Hands"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            HandsGemButt.Show()
        Else
            HandsGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Waist"), ";")
        ' The waist button also shows when CurrentEnchants("Waist") equals this literal, even with
        ' no socket fields, but an empty waist slot still hides it because the UBound test guards
        ' the whole condition.
        If UBound(tempStr) > 0 AndAlso (((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Or CurrentEnchants("Waist") = "1230012") Then
            WaistGemButt.Show()
        Else
            WaistGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Legs"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            LegsGemButt.Show()
        Else
            LegsGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Feet"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            FeetGemButt.Show()
        Else
            FeetGemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Finger1"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            Finger1GemButt.Show()
        Else
            Finger1GemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Finger2"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            Finger2GemButt.Show()
        Else
            Finger2GemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Trinket1"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            Trinket1GemButt.Show()
        Else
            Trinket1GemButt.Hide()
        End If

        tempStr = Split(CurrentGear("Trinket2"), ";")
        If UBound(tempStr) > 0 AndAlso ((tempStr(5) <> "0" Or tempStr(6) <> "0" Or tempStr(7) <> "0") And (tempStr(5) <> "" Or tempStr(6) <> "" Or tempStr(7) <> "")) Then
            Trinket2GemButt.Show()
        Else
            Trinket2GemButt.Hide()
        End If

    End Sub
    ''' <summary>
    ''' Builds the five sheet values from the gear totals, the Add text boxes, talent boxes and buff
    ''' checkboxes. No total is kept between calls, so each call starts from the gear values again.
    ''' </summary>
    Public Sub updateRatings()

        ' Elemental Specifics!

        If RaceSelect.Text = "" Then
            ' Intellect is looked up by race below, so nothing is computed until a race is chosen.
            Exit Sub
        End If

        Dim AddSPInput As Integer = 0
        Dim AddHitInput As Integer = 0
        Dim AddHasteInput As Integer = 0
        Dim AddCritInput As Decimal = 0
        Dim AddCritRateInput As Integer = 0
        Dim AddMastRateInput As Integer = 0

        If AddSpellDmg.Text <> "" Then
            ' Non-numeric input makes CDec throw.
            AddSPInput = Math.Round(CDec(AddSpellDmg.Text))
        End If
        If AddHitRate.Text <> "" Then
            AddHitInput = Math.Round(CDec(AddHitRate.Text))
        End If
        If AddHasteRate.Text <> "" Then
            AddHasteInput = Math.Round(CDec(AddHasteRate.Text))
        End If
        If AddCritPerc.Text <> "" Then
            AddCritInput = CDec(AddCritPerc.Text)
        End If
        ' 5 and Talent_Acuity are added whether or not AddCritPerc has text.
        AddCritInput += 5 + CInt(Talent_Acuity.Text)
        If AddCritRate.Text <> "" Then
            AddCritRateInput = Math.Round(CDec(AddCritRate.Text))
        End If
        If AddMastRate.Text <> "" Then
            AddMastRateInput = Math.Round(CDec(AddMastRate.Text))
        End If

        Dim FlameTongueModifier As Integer = 0
        Dim FlameTongueTemp As Integer = 0
        Dim TotemicWrathMult As Decimal

        If FlameTongueWeapon.Checked Then
            ' Talent_ElementalWeapons.Text is converted implicitly, so a rank of 2 scales the
            ' weapon's spell power by 1.4 before it is rounded to a whole number.
            FlameTongueTemp = Math.Round(Variables.Spells("FLT85") * (1 + Talent_ElementalWeapons.Text / 5), 0)
            ' The flat 2 crit percent applies only while FlameTongueWeapon is also checked.
            If GoFTWCheckBox.Checked Then FlameTongueModifier = 2
        End If

        TotemicWrathMult = 1
        If TotemicWrath.Checked Then
            ' The 1.1 factor scales the whole spell-power sum, including intellect and the weapon
            ' bonus.
            TotemicWrathMult = 1.1D
        End If

        'Precision Talent
        If Talent_ElementalPrecision.Text <> "0" Then
            ' Turns gear spirit into hit rating at 33, 66 or 100 percent by rank; with 300 spirit
            ' this adds 99, 198 or 300. Any other rank text adds nothing.
            If Talent_ElementalPrecision.Text = "1" Then
                AddHitInput += Math.Round(CDec(SpiFromGear) * 0.33)
            End If
            If Talent_ElementalPrecision.Text = "2" Then
                AddHitInput += Math.Round(CDec(SpiFromGear) * 0.66)
            End If
            If Talent_ElementalPrecision.Text = "3" Then
                AddHitInput = AddHitInput + CDec(SpiFromGear)
            End If
        End If

        ' Base intellect is the race value minus 10, added to gear intellect.
        Dim IntToUse As Integer = IntFromGear + (Intellect(RaceSelect.Text) - 10)

        If MailSpecialization.Checked Then
            ' Floor keeps the 5 percent bonus whole, so 1001 becomes 1051, not 1051.05 rounded.
            IntToUse = Math.Floor(IntToUse * 1.05)
        End If

        ' For example, 500 weapon, 0 added, 2000 gear spell power and 1050 intellect give 3550, or
        ' 3905 with the 1.1 factor.
        SpellPower.Text = Math.Round((FlameTongueTemp + AddSPInput + SPFromGear + IntToUse) * TotemicWrathMult)

        HitRating.Text = HitFromGear + AddHitInput

        HasteRating.Text = HasteFromGear + AddHasteInput

        MasteryRating.Text = MastFromGear + AddMastRateInput

        Dim tempRatings() As String

        Dim baseIntellect As Integer
        Dim intellectCrit As Decimal
        Dim baseCrit As Decimal

        tempRatings = Split(Ratings("Crit85"), ",")
        baseIntellect = Intellect(RaceSelect.Text) - 10
        ' Crit rating is turned into a percent with the first comma field of Ratings("Crit85"),
        ' and intellect is turned into a percent with the second field plus a flat 2.2. The
        ' intellect term uses gear plus race intellect without the MailSpecialization factor
        ' applied to spell power.
        baseCrit = (CritFromGear + AddCritRateInput) / CDbl(tempRatings(0))
        intellectCrit = (IntFromGear + baseIntellect) * CDbl(tempRatings(1)) + 2.2
        ' Only the rating and intellect parts are rounded to two places; the flame-tongue bonus
        ' and AddCritInput are added after rounding.
        CritPercent.Text = Math.Round(baseCrit + intellectCrit, 2) + FlameTongueModifier + AddCritInput

    End Sub
#End Region
    ''' <summary>
    ''' The first call, while PrevDPS is 0, only stores the current values; later calls show the
    ''' change since the previous call. Percent signs are stripped so the texts convert with CDec.
    ''' </summary>
    Private Sub updateCompareBoxes()

        If PrevDPS <> 0 Then
            DiffDPSText.Text = CInt(DPSforCycle.Text) - PrevDPS
            DiffCritText.Text = CDec(EffectiveCritRate.Text.Replace("%", "")) - PrevCrit
            DiffHitText.Text = CDec(EffectiveHitRate.Text.Replace("%", "")) - PrevHit
            DiffOverText.Text = CDec(EffectiveMasteryRate.Text.Replace("%", "")) - PrevMast
        End If

        PrevDPS = DPSforCycle.Text
        PrevCrit = EffectiveCritRate.Text.Replace("%", "")
        PrevHit = EffectiveHitRate.Text.Replace("%", "")
        PrevMast = EffectiveMasteryRate.Text.Replace("%", "")

    End Sub
    ''' <summary>
    ''' One handler serves every input that affects the sheet. While LoadDisable is True, these
    ''' changes leave the rating boxes untouched until updateRatings is next called.
    ''' </summary>
    Private Sub TextboxTalentChanges(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles AddSpellDmg.TextChanged, AddHitRate.TextChanged, AddHasteRate.TextChanged, AddCritRate.TextChanged, AddMastRate.TextChanged, AddCritPerc.TextChanged, MailSpecialization.CheckedChanged, GoFTWCheckBox.CheckedChanged, _
    FlameTongueWeapon.CheckedChanged, TotemicWrath.CheckedChanged, RaceSelect.TextChanged, Talent_Acuity.TextChanged, _
    Talent_ElementalPrecision.TextChanged, Talent_ElementalWeapons.TextChanged

        If Not LoadDisable Then
            updateRatings()
        End If

    End Sub
    ''' <summary>
    ''' These four checkbox handlers only store values in fields; none of them recomputes ratings or
    ''' DPS.
    ''' </summary>
    Private Sub GoLCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoLCheckBox.CheckedChanged
        If GoLCheckBox.Checked Then
            StoredGoLvBCheck = 0.1D
        Else
            StoredGoLvBCheck = 0
        End If
    End Sub
    Private Sub GoLBCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoLBCheckBox.CheckedChanged
        If GoLBCheckBox.Checked Then
            StoredGoLBCheck = 0.04D
        Else
            StoredGoLBCheck = 0
        End If
    End Sub
    Private Sub GoSCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoSCheckBox.CheckedChanged
        If GoSCheckBox.Checked Then
            StoredGoSCheck = 1
        Else
            StoredGoSCheck = 0
        End If
    End Sub
    Private Sub GoFSCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoFSCheckBox.CheckedChanged
        If GoFSCheckBox.Checked Then
            ' The checked and unchecked states store two fixed values, 27 and 18, and never a
            ' zero.
            StoredFSDoTTime = 27
        Else
            StoredFSDoTTime = 18
        End If
    End Sub
    ''' <summary>
    ''' Setting Sorted to True sorts the items already in each gear combo box and keeps any items
    ''' added later in alphabetical order.
    ''' </summary>
    Public Sub sortGearDropDown()
        HeadCombo.Sorted = True
        NeckCombo.Sorted = True
        ShouldersCombo.Sorted = True
        BackCombo.Sorted = True
        ChestCombo.Sorted = True
        WristCombo.Sorted = True
        MainHandCombo.Sorted = True
        OffHandCombo.Sorted = True
        RelicCombo.Sorted = True
        HandsCombo.Sorted = True
        WaistCombo.Sorted = True
        LegsCombo.Sorted = True
        FeetCombo.Sorted = True
        Finger1Combo.Sorted = True
        Finger2Combo.Sorted = True
        Trinket1Combo.Sorted = True
        Trinket2Combo.Sorted = True
    End Sub
#Region "Menu Events"
    Private Sub LoadSavedDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoadSavedDataToolStripMenuItem.Click
        ' Runs the same refresh as a successful import: gear is processed before ratings and gem
        ' buttons are updated.
        DataFiles.LoadCharacterData()
        Armory.processGearInfo()
        updateRatings()
        updateGemBoxes()
    End Sub
    Private Sub SaveCharacterDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveCharacterDataToolStripMenuItem.Click
        ' Saving needs both a character and a realm; And evaluates both tests.
        If CharSelect.Text <> "" And RealmSelect.Text <> "" Then
            DataFiles.SaveCharacterData()
            MessageBox.Show("Character Saved.")
        Else
            MessageBox.Show("No character selected.")
        End If
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close is followed by Application.Exit, so the application ends even if other forms are
        ' still open.
        Me.Close()
        Application.Exit()
    End Sub
    Private Sub GearToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GearToolStripMenuItem1.Click
        ' A form shown with ShowDialog is not disposed when it closes, so Using releases it after
        ' the dialog returns.
        Using ItemImporter = New ItemImporter_Gear
            ItemImporter.ShowDialog(Me)
        End Using
    End Sub
    Private Sub GemToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GemToolStripMenuItem1.Click
        Using GemImporter = New ItemImporter_Gem
            GemImporter.ShowDialog(Me)
        End Using
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is attached with AddHandler; it opens the gear
    ''' importer.
    ''' </summary>
    Private Sub EnchantToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ItemImporter = New ItemImporter_Gear
        ItemImporter.ShowDialog(Me)
    End Sub
    Private Sub GearToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GearToolStripMenuItem2.Click
        Using ItemEditor = New ItemEditor_Gear
            ItemEditor.ShowDialog(Me)
        End Using
    End Sub
    Private Sub GemsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GemsToolStripMenuItem.Click
        Using GemEditor = New ItemEditor_Gems
            GemEditor.ShowDialog(Me)
        End Using
    End Sub
#End Region

End Class
