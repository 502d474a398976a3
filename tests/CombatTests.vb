''' <summary>The Combat and Results tabs: Fire with the simulation and the model, the +20 stat weights, Clear.</summary>
Public Class CombatTests

    ''' <summary>
    ''' Builds a fresh form with an Orc and three spells ticked; the flag sets doModel, so callers
    ''' choose which of the two Fire paths runs.
    ''' </summary>
    Private Shared Function Ready(ByVal model As Boolean) As Form1
        Dim main As Form1 = Ui.Start()
        main.RaceSelect.Text = "Orc"
        main.Spells_LB.Checked = True
        main.Spells_LvB.Checked = True
        main.Spells_FS.Checked = True
        main.doModel.Checked = model
        Return main
    End Function

    ''' <summary>
    ''' Clicks Fire and blocks until FireButton is enabled again, so the assertions that follow read
    ''' the output only once the button is back.
    ''' </summary>
    Private Shared Sub Fire(ByVal main As Form1)
        main.FireButton.PerformClick()
        Ui.WaitFor(Function() main.FireButton.Enabled)
    End Sub

    <Fact>
    Public Sub FireSimulationShowsDamageAndTheSpellLines()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready(False)
                   Fire(main)
                   Assert.Contains("Shaman begins to cast Lightning Bolt", main.TextBox1.Text)
                   Assert.Contains("Lightning Bolt Damage: ", main.TextBox1.Text)
                   Assert.Contains("Lava Burst Crit Damage: ", main.TextBox1.Text)
                   Assert.True(CDec(main.DPSforCycle.Text) > 0)
                   Assert.Equal("Done.", main.SSLabel.Text)
                   ' With no latency every cast still lands: about one a 1.5 to 2 seconds of five minutes.
                   Dim casts As Integer = CInt(main.TextBox1.Lines.First(Function(l) l.StartsWith("Total Spells: ")).Substring(14))
                   Assert.InRange(casts, 150, 200)

                   ' A Lava Burst overload (4) that misses is logged as one, not as a Lava Burst (1).
                   Dim cc As Integer, ccState As Integer, ccStart As Integer, unleash As Integer
                   ' The newest rawDamage entry is read, so the check sees the record this call
                   ' added, whose code must be 4.
                   Spells.doLavaBurst(101, 4, 1, cc, ccState, ccStart, 0, 0, unleash, 1000, 1100)
                   Assert.StartsWith("4,0,0,", CStr(rawDamage(rawDamage.Count - 1)))
                   ' Overload copies, missed, hit or crit, leave clearcasting as it was.
                   cc = 2
                   ccState = 1
                   Spells.doLavaBurst(101, 4, 1, cc, ccState, ccStart, 0, 0, unleash, 1000, 1100)
                   Spells.doLavaBurst(0, 4, 1, cc, ccState, ccStart, 1, 1, unleash, 1000, 1100)
                   ' Setting StoredCritPerc to 200 covers the crit case; it is not reset
                   ' afterwards in this test.
                   StoredCritPerc = 200
                   Spells.doChainLightning(0, 4, 1, cc, ccState, ccStart, 1, 1000, 1100, 0)
                   Assert.Equal({2, 1, 0}, {cc, ccState, ccStart})

                   ' Heroism lasts 40 seconds and comes back after ten minutes.
                   main.Heroism.Checked = True
                   main.FightLength.Text = "11"
                   ' Clear first, so the Heroism lines counted below come only from this
                   ' eleven-minute run: one cast at the start and one after ten minutes, each
                   ' fading once.
                   main.ClearButton.PerformClick()
                   Fire(main)
                   Assert.Equal(2, main.TextBox1.Lines.Count(Function(l) l.Contains("Heroism!")))
                   Assert.Equal(2, main.TextBox1.Lines.Count(Function(l) l.Contains("Heroism Faded")))
               End Sub)
    End Sub

    <Fact>
    Public Sub FireModelShowsDamageAndACompareBoxUpdatesOnTheNextRun()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready(True)
                   Fire(main)
                   Assert.Contains("Total damage done: ", main.TextBox1.Text)
                   Assert.Contains("Lava Burst Damage: ", main.TextBox1.Text)
                   Dim first As Integer = CInt(main.DPSforCycle.Text)
                   Assert.True(first > 0)
                   ' After the first run there is nothing to compare with, so the difference box
                   ' stays empty.
                   Assert.Equal("", main.DiffDPSText.Text)
                   main.AddSpellDmg.Text = "500"
                   Fire(main)
                   ' The difference is the new DPS minus the previous run's: with 500 extra spell
                   ' damage the second run must beat the first.
                   Assert.Equal(CInt(main.DPSforCycle.Text) - first, CInt(main.DiffDPSText.Text))
                   Assert.True(CInt(main.DiffDPSText.Text) > 0)
                   ' Rank 1 of Call of Flame adds to Lava Burst what rank 0 does not.
                   main.Talent_CallofFlame.Text = "1"
                   ' The extra 500 spell damage is still set, so this difference compares against
                   ' the second run and isolates the talent rank.
                   Fire(main)
                   Assert.True(CInt(main.DiffDPSText.Text) > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModelCreditsEveryCastWithNoLatency()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready(True)
                   ' Only Lightning Bolt stays ticked, so the bolt count below is not shared with
                   ' other casts.
                   main.Spells_LvB.Checked = False
                   main.Spells_FS.Checked = False
                   Fire(main)
                   ' Five minutes of two-second bolts, none lost to the next cast starting on the tick
                   ' that the last one lands.
                   Assert.Contains("Lightning Bolt damage done: ", main.TextBox1.Text)
                   Assert.Contains(" - 149 bolts fired", main.TextBox1.Text)

                   ' Heroism comes back after ten minutes for 40 seconds only, so a twelfth minute
                   ' adds thirty unhasted bolts.
                   main.Heroism.Checked = True
                   main.FightLength.Text = "11"
                   ' Splitting a line ending " - 149 bolts fired" on " - " and then on a space
                   ' leaves "149", the count for this run.
                   Dim bolts As Integer = CInt(Split(Split(Result(main, "Lightning Bolt"), " - ")(1), " ")(0))
                   main.FightLength.Text = "12"
                   ' Result clears and fires again, so this is the twelve-minute count, which must
                   ' be exactly thirty above the eleven-minute one.
                   Assert.Contains(" - " & bolts + 30 & " bolts fired", Result(main, "Lightning Bolt"))
               End Sub)
    End Sub

    ''' <summary>Fires and returns this spell's line of the model's results.</summary>
    Private Shared Function Result(ByVal main As Form1, ByVal spell As String) As String
        ' Clearing first keeps lines of an earlier run from matching; First throws when the spell
        ' has no line.
        main.ClearButton.PerformClick()
        Fire(main)
        Return main.TextBox1.Lines.First(Function(l) l.StartsWith(spell & " damage done: "))
    End Function

    <Fact>
    Public Sub ModelFulminationCountsTheChargesAboveThree()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready(True)
                   main.Spells_ES.Checked = True
                   Dim average As New List(Of Decimal)
                   ' Four charges are one above three and seven are four above, so the second
                   ' average should be four times the first, within four either way.
                   For Each charges As Integer In {4, 7}
                       main.FulmCharge.Text = CStr(charges)
                       ' From a line holding "<n> casts (<avg> ...", the split on " casts (" and
                       ' then on a space keeps the number after the bracket.
                       average.Add(CDec(Split(Split(Result(main, "Fulmination"), " casts (")(1), " ")(0)))
                   Next
                   Assert.InRange(average(1), average(0) * 4 - 4, average(0) * 4 + 4)
               End Sub)
    End Sub

    <Fact>
    Public Sub FireWithAMissingValueRunsNothing()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready(True)
                   main.FightLength.Text = ""
                   Fire(main)
                   ' Fight length is restored, so the second click is missing only the spell power
                   ' value.
                   main.FightLength.Text = "5"
                   main.SpellPower.Text = ""
                   Fire(main)
                   Assert.Equal("", main.TextBox1.Text)
                   ' Both clicks together leave exactly one message and no output.
                   Assert.Equal({"Enter some stats."}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub StatWeightsFillEachStatsDpsGain()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready(True)
                   Assert.False(main.TenBoxUpdate.Enabled)
                   Fire(main)
                   Dim spellPower As String = main.SpellPower.Text
                   ' The weights run is waited on through its own button, as Fire waits on
                   ' FireButton.
                   main.TenBoxUpdate.PerformClick()
                   Ui.WaitFor(Function() main.TenBoxUpdate.Enabled)
                   Assert.True(CInt(main.TenSPBox.Text) > 0)
                   For Each box As TextBox In {main.TenHitBox, main.TenCritBox, main.TenHasteBox, main.TenMasteryBox}
                       Assert.True(CInt(box.Text) >= 0)
                   Next
                   ' Once the weights are done, StoredSpellDmg must equal the sheet's spell power
                   ' again, so no stat raise used for the weights is left behind.
                   Assert.Equal(CInt(spellPower), StoredSpellDmg)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheResults()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready(True)
                   Fire(main)
                   Assert.NotEqual("", main.TextBox1.Text)
                   main.ClearButton.PerformClick()
                   Assert.Equal("", main.TextBox1.Text)
               End Sub)
    End Sub

End Class
