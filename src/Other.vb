Public Module Other
    'will perform a pseudo check on current talents, only need certain ones
    Public Sub doTalentCheck()
        ' Converts the talent and buff controls into TalentsHash and Stored* values. Any rank text
        ' other than "0" is converted as a number, so these fields must hold numeric ranks. For
        ' Concussion, rank 3 gives 1 + 3/50 = 1.06.
        If Form1.Talent_Concussion.Text <> "0" Then
            TalentsHash("Concuss") = CDec(1.0 + (Form1.Talent_Concussion.Text / 50))
        Else
            TalentsHash("Concuss") = 1D
        End If

        If Form1.Talent_ElementalPrecision.Text <> "0" Then
            ' The rank becomes a fraction: rank 3 gives 0.03.
            TalentsHash("ElePrec") = CDec(Form1.Talent_ElementalPrecision.Text / 100)
        Else
            TalentsHash("ElePrec") = 0D
        End If

        If Form1.Talent_CallofFlame.Text <> "0" Then
            TalentsHash("CallFla") = Form1.Talent_CallofFlame.Text * 0.05
        Else
            TalentsHash("CallFla") = 0D
        End If

        If Form1.Talent_LavaSurge.Text <> "0" Then
            ' The percent chance per Flame Shock tick: rank 2 gives 20, rolled against 1 to 100.
            TalentsHash("LavaSurge") = Form1.Talent_LavaSurge.Text * 10
        Else
            TalentsHash("LavaSurge") = 0
        End If

        If Form1.Talent_Fulmination.Text <> "0" Then
            TalentsHash("Fulmination") = 1
        Else
            TalentsHash("Fulmination") = 0
        End If

        If Form1.Talent_RollingThunder.Text <> "0" Then
            ' Rank times 30: rank 2 gives 60.
            TalentsHash("RollingThunder") = Form1.Talent_RollingThunder.Text * 30
        Else
            TalentsHash("RollingThunder") = 0
        End If

        ' Only ranks 1 to 3 are mapped. Any other non-zero text leaves LavaFlo and LavaDoT as they
        ' were.
        If Form1.Talent_LavaFlows.Text <> "0" Then
            If Form1.Talent_LavaFlows.Text = "1" Then
                TalentsHash("LavaFlo") = 0.06D
                TalentsHash("LavaDoT") = 0.2D
            ElseIf Form1.Talent_LavaFlows.Text = "2" Then
                TalentsHash("LavaFlo") = 0.12D
                TalentsHash("LavaDoT") = 0.4D
            ElseIf Form1.Talent_LavaFlows.Text = "3" Then
                TalentsHash("LavaFlo") = 0.24D
                TalentsHash("LavaDoT") = 0.6D
            End If
        Else
            TalentsHash("LavaFlo") = 0D
            TalentsHash("LavaDoT") = 0D
        End If

        ' Overload chance in percent: 16 plus 2 per point of mastery, where a point is Mastery85
        ' rating, rounded to two places first. With 1000 rating: 1000 / 179.28 = 5.578, rounded to
        ' 5.58, doubled to 11.16, giving 27.16. This reads StoredMastRate, so moveToStorageStats
        ' must run before this method.
        Variables.StoredEleOverChance = 16 + (Math.Round(StoredMastRate / CDec(Variables.Ratings("Mastery85")), 2) * 2)

        If Form1.CurseofElements.Checked Then
            TalentsHash("CurseOE") = 1.08D
        Else
            TalentsHash("CurseOE") = 1
        End If

        If Form1.WintersChill.Checked Then
            ' Winter's Chill adds 5 to the crit percent in checkForCrit and in the model.
            TalentsHash("Winters") = 5
        Else
            TalentsHash("Winters") = 0
        End If

        If Form1.Heroism.Checked Then
            StoredHeroism = True
        Else
            StoredHeroism = False
        End If

        If Form1.WrathofAir.Checked Then
            ' getHastedCast reads this flag as a 1.05 cast speed factor.
            StoredWoACheck = 1
        Else
            StoredWoACheck = 0
        End If
    End Sub

    ''' <summary>
    ''' Cast-by-cast simulation. It clears rawDamage and refills it with event records that
    ''' parseSimulationResults decodes by their first field. It reads SpellsToCast, TalentsHash and
    ''' the Stored* values, so moveToStorageChar, moveToStorageStats and doTalentCheck must run
    ''' first; doTalentCheck is the only method shown that sets the LavaSurge and Fulmination
    ''' entries used here. The optional worker only receives progress reports.
    ''' </summary>
    Public Sub doSimulationRun(Optional ByVal worker As System.ComponentModel.BackgroundWorker = Nothing)
        rawDamage.Clear()
        Dim LBCheck As Byte = 0
        Dim CLCheck As Byte = 0
        Dim FSCheck As Byte = 0
        Dim LvBCheck As Byte = 0
        Dim UECheck As Byte = 0
        Dim ESCheck As Byte = 0

        If SpellsToCast("LB") = 1 Then LBCheck = 1
        If SpellsToCast("CL") = 1 Then CLCheck = 1
        If SpellsToCast("FS") = 1 Then FSCheck = 1
        If SpellsToCast("LvB") = 1 Then LvBCheck = 1
        If SpellsToCast("UE") = 1 Then UECheck = 1
        If SpellsToCast("ES") = 1 Then ESCheck = 1

        Dim clearcastingvalue As Integer
        Dim clearcastingstate As Byte
        Dim clearcastingstart As Decimal
        Dim nextActionTime As Decimal
        Dim castCompleteTime As Decimal
        Dim pendingSpell As Integer
        Dim CLLastCast As Decimal
        Dim CLcastTime As Decimal
        Dim CLCooldown As Integer
        Dim ESLastCast As Decimal
        Dim FlameShockActive As Byte
        Dim FSDoTTime As Decimal
        Dim FSAppliedTime As Decimal
        Dim FSClearcast As Integer
        Dim ShockCooldown As Integer
        Dim FSTickTime As Decimal
        Dim GCDcastTime As Decimal
        Dim eleOathBonus As Decimal
        Dim ShockLockoutEnd As Decimal
        Dim FulmCharge As Integer
        Dim FulmCooldownstart As Decimal
        Dim RollingThunderstart As Decimal
        Dim LvBCooldownstart As Decimal
        Dim LvBcastTime As Decimal
        Dim LavaSurgeProc As Byte
        Dim LBcastTime As Decimal
        Dim UECooldownstart As Decimal
        Dim UEcastTime As Decimal
        Dim UECooldown As Integer
        Dim HeroismStart As Decimal
        Dim heroismcheck As Byte
        Dim HeroismNotDone As Decimal
        Dim TimePassed As Decimal
        Dim loopCounter As Integer
        Dim extraHaste As Integer = 0
        Dim spellDmgBonus As Integer = 0
        Dim LBSpells As String()
        Dim CLSpells As String()
        Dim FSSpells As String()
        Dim ESSpells As String()
        Dim UESpells As String()
        Dim FulmSpells As String()
        Dim LvBSpells As String()

        'set spell hit, crit values - lazy loading here.
        Dim missChance As Decimal = getHitValue()

        LBSpells = Split(CStr(Variables.Spells.Item("LB85")), ",")
        LvBSpells = Split(CStr(Variables.Spells.Item("LvB85")), ",")
        FSSpells = Split(CStr(Variables.Spells.Item("FS85")), ",")
        CLSpells = Split(CStr(Variables.Spells.Item("CL85")), ",")
        UESpells = Split(CStr(Variables.Spells.Item("UE85")), ",")
        ESSpells = Split(CStr(Variables.Spells.Item("ES85")), ",")
        FulmSpells = Split(CStr(Variables.Spells.Item("Ful85")), ",")

        If Variables.CurrentGems.Item("Head").ToString.Contains("34220") Or Variables.CurrentGems.Item("Head").ToString.Contains("41285") Then
            Variables.StoredMetaCrit = 1
        Else
            Variables.StoredMetaCrit = 0
        End If

        'set initial values
        CLLastCast = 0
        FSAppliedTime = 0
        ESLastCast = 0
        LvBCooldownstart = 0
        UECooldownstart = 0
        HeroismNotDone = 0
        clearcastingvalue = 0
        clearcastingstate = 0
        clearcastingstart = 0
        eleOathBonus = 1.1
        Dim LBcast0 As Decimal = getHastedCast(StoredLBCast, 0, extraHaste)
        Dim FScast0 As Decimal = getHastedCast(StoredFSGCD, 0, extraHaste)
        Dim LvBcast0 As Decimal = getHastedCast(StoredLvBCast, 0, extraHaste)
        Dim CLcast0 As Decimal = getHastedCast(StoredCLCast, 0, extraHaste)
        Dim UEcast0 As Decimal = getHastedCast(StoredUEGCD, 0, extraHaste)
        Dim FSDoT0 As Decimal = getHastedCast(StoredFSDoTTime, 0, extraHaste)
        Dim ESCast0 As Decimal = getHastedCast(3, 0, extraHaste)

        ' Hasted casts and global cooldowns are floored at 1 second. The tick interval and the DoT
        ' duration are not floored.
        If LBcast0 < 1 Then LBcast0 = 1
        If FScast0 < 1 Then FScast0 = 1
        If LvBcast0 < 1 Then LvBcast0 = 1
        If CLcast0 < 1 Then CLcast0 = 1
        If UEcast0 < 1 Then UEcast0 = 1

        Dim LBcast1 As Decimal = getHastedCast(StoredLBCast, 1, extraHaste)
        Dim FScast1 As Decimal = getHastedCast(StoredFSGCD, 1, extraHaste)
        Dim LvBcast1 As Decimal = getHastedCast(StoredLvBCast, 1, extraHaste)
        Dim CLcast1 As Decimal = getHastedCast(StoredCLCast, 1, extraHaste)
        Dim UEcast1 As Decimal = getHastedCast(StoredUEGCD, 1, extraHaste)
        Dim FSDoT1 As Decimal = getHastedCast(StoredFSDoTTime, 1, extraHaste)
        Dim ESCast1 As Decimal = getHastedCast(3, 1, extraHaste)

        If LBcast1 < 1 Then LBcast1 = 1
        If FScast1 < 1 Then FScast1 = 1
        If LvBcast1 < 1 Then LvBcast1 = 1
        If CLcast1 < 1 Then CLcast1 = 1
        If UEcast1 < 1 Then UEcast1 = 1

        ' With StoredGoSCheck set, the shock global cooldown is exactly 1 second whether Heroism
        ' is up or not.
        If StoredGoSCheck = 1 Then
            FScast0 = 1
            FScast1 = 1
        End If

        LBcastTime = LBcast0
        GCDcastTime = FScast0
        LvBcastTime = LvBcast0
        CLcastTime = CLcast0
        UEcastTime = UEcast0
        FSTickTime = ESCast0
        CLCooldown = 3
        ShockCooldown = 6
        UECooldown = 15
        ShockLockoutEnd = 0
        FulmCharge = 3
        RollingThunderstart = 0
        FulmCooldownstart = 0
        FlameShockActive = 0
        FSDoTTime = 0
        FSClearcast = 0
        Dim UEBuff As Byte = 0
        LavaSurgeProc = 0
        heroismcheck = 0
        HeroismStart = 0
        castCompleteTime = 0
        nextActionTime = 0
        pendingSpell = 0
        TimePassed = 0
        loopCounter = 0

        '********************************************************************
        'Start cycle
        '********************************************************************

        While TimePassed <= StoredFightLength * 60
            If StoredHeroism And HeroismStart + 600 < TimePassed Then
                heroismcheck = 0
            End If
            ' Heroism states: 0 not applied, 1 active, 2 faded. When StoredHeroism is set, Heroism
            ' is applied on the first pass and fades 40 seconds after HeroismNotDone. Applying or
            ' fading swaps every cast-time variable between the *0 and *1 sets, and events 12 and
            ' 13 log the change.
            If StoredHeroism And HeroismNotDone + 40 < TimePassed And heroismcheck = 1 Then
                heroismcheck = 2
                LBcastTime = LBcast0
                GCDcastTime = FScast0
                LvBcastTime = LvBcast0
                CLcastTime = CLcast0
                UEcastTime = UEcast0
                FSTickTime = ESCast0
                rawDamage.Add("13")
            End If
            If StoredHeroism And heroismcheck = 0 Then
                heroismcheck = 1
                LBcastTime = LBcast1
                GCDcastTime = FScast1
                LvBcastTime = LvBcast1
                CLcastTime = CLcast1
                UEcastTime = UEcast1
                FSTickTime = ESCast1
                rawDamage.Add("12")
                HeroismNotDone = TimePassed
                HeroismStart = TimePassed
            End If
            ' Clearcasting lasts 15 seconds from clearcastingstart; event 7 logs its end.
            If clearcastingstate = 1 And clearcastingstart + 15 <= TimePassed Then
                rawDamage.Add("7")
                clearcastingstate = 0
            End If
            ' In this simulation the Unleash Elements buff lasts 8 seconds from the cast; the
            ' model uses 15.
            If UEBuff = 1 And UECooldownstart + 8 <= TimePassed Then
                UEBuff = 0
            End If
            ' Ticks fall due at the application time plus the tick time already elapsed plus one
            ' more interval: applied at 10.000 with a 3.00 s interval, ticks land at 13, 16, 19
            ' and so on. The record "5,damage,crit,clearcast,time" matches the fields
            ' parseSimulationResults reads for code 5.
            If FlameShockActive = 1 And FSDoTTime + FSAppliedTime + FSTickTime <= TimePassed Then
                Dim FSDoTDamage As String() = Spells.doFlameShockDoT(FSSpells(3), StoredSpellDmg + spellDmgBonus, FSClearcast, eleOathBonus)
                rawDamage.Add("5," & FSDoTDamage(0) & "," & FSDoTDamage(1) & "," & clearcastingstate & "," & FSAppliedTime + FSDoTTime + FSTickTime)
                FSDoTTime = FSDoTTime + FSTickTime
                If TalentsHash("LavaSurge") <> "0" And LvBCheck = 1 Then
                    ' Lava Surge is rolled on each Flame Shock tick at rank times 10 percent
                    ' against 1-100, and only when Lava Burst is in the rotation.
                    Dim surgeRoll As Integer = RandomNumber(1, 100)
                    If surgeRoll <= TalentsHash("LavaSurge") Then
                        Dim LvBRemaining As Decimal
                        Dim Surgecount As Integer = 0
                        ' And binds tighter than Or, and Not applies only to the comparison, so
                        ' this reads: Lava Burst has never been cast, or a Lava Burst cast is in
                        ' progress. Either way the proc trims nothing and is logged with
                        ' Surgecount 1, which the parser prints as "Wasted".
                        If LvBCooldownstart = 0 Or Not nextActionTime = 0 And pendingSpell = 3 Then 'LvB cast is pending
                            Surgecount = 1
                            LvBRemaining = 0
                        Else
                            ' Otherwise the saving is what is left of the 8-second cooldown,
                            ' floored at zero: a cast at 20.000 and a proc at 25.500 trims 2.5
                            ' seconds.
                            LvBRemaining = LvBCooldownstart + 8 - TimePassed
                            If LvBRemaining < 0 Then
                                LvBRemaining = 0
                            End If
                        End If
                        ' This flag lets the next Lava Burst ignore its cooldown; it is cleared
                        ' when that cast starts.
                        LavaSurgeProc = 1
                        rawDamage.Add("15," & LvBRemaining & "," & Surgecount)
                    End If
                End If
            End If
            ' The debuff ends StoredFSDoTTime after application, an unhasted duration, while the
            ' tick interval above is hasted, so more haste fits more ticks into the same window.
            If FlameShockActive = 1 And FSAppliedTime + StoredFSDoTTime <= TimePassed Then
                rawDamage.Add("11")
                FlameShockActive = 0
                FSDoTTime = 0
            End If
            ' Once the busy window has passed, zero marks the caster as idle and free to choose
            ' the next action.
            If nextActionTime <= TimePassed Then
                nextActionTime = 0
            End If

            ' A cast that completes on this tick, as it does with no latency, is credited before
            ' the next one starts.
            If nextActionTime = 0 And pendingSpell = 0 Then
                ' Priority order: Flame Shock, Earth Shock, Unleash Elements, Lava Burst, Chain
                ' Lightning, Lightning Bolt. Only the first branch whose conditions hold is taken,
                ' and only while idle, so at most one action starts per tick. Flame Shock and
                ' Earth Shock both set ShockLockoutEnd, the end of a shared 6-second shock lockout.
                If FSCheck = 1 And FlameShockActive = 0 And ShockLockoutEnd <= TimePassed And (FSAppliedTime = 0 Or FSAppliedTime + StoredFSDoTTime <= TimePassed Or FSAppliedTime + ShockCooldown <= TimePassed) Then
                    rawDamage.Add("99,Flame Shock," & TimePassed)
                    If clearcastingstate = 1 Then
                        FSClearcast = 1
                    Else
                        FSClearcast = 0
                    End If
                    Spells.doFlameShock(missChance, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, FlameShockActive, eleOathBonus, FSSpells(0), FSSpells(1))
                    FSAppliedTime = TimePassed
                    ShockLockoutEnd = TimePassed + ShockCooldown
                    ' Instants hold the caster for the global cooldown plus instant latency. Hard
                    ' casts below split this: damage lands at castCompleteTime, while the next
                    ' choice waits for the cast time plus normal latency.
                    nextActionTime = GCDcastTime + StoredInstantLatency + TimePassed
                ElseIf ESCheck = 1 And FulmCharge >= StoredFulmCharge And ShockLockoutEnd <= TimePassed And (ESLastCast = 0 Or ESLastCast + ShockCooldown <= TimePassed) And (FSCheck = 0 Or FlameShockActive = 1 And FSAppliedTime + StoredFSDoTTime - 6 >= TimePassed) Then
                    rawDamage.Add("99,Earth Shock," & TimePassed)
                    Spells.doEarthShock(missChance, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, eleOathBonus, ESSpells(0), ESSpells(1))
                    ESLastCast = TimePassed
                    ShockLockoutEnd = TimePassed + ShockCooldown
                    nextActionTime = GCDcastTime + StoredInstantLatency + TimePassed
                    If TalentsHash("Fulmination") = 1 Then
                        Spells.doFulmination(missChance, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, eleOathBonus, FulmSpells(0), FulmSpells(1), FulmCharge, RollingThunderstart)
                        ' Charges drop back to 3, the value they start from, and the Rolling
                        ' Thunder start time is cleared.
                        FulmCharge = 3
                        FulmCooldownstart = TimePassed
                        RollingThunderstart = 0
                    End If
                ElseIf UECheck = 1 And UEBuff = 0 And (FSCheck = 0 Or FlameShockActive = 1) And (LvBCooldownstart = 0 Or LvBCooldownstart + 8 <= TimePassed) And (UECooldownstart = 0 Or UECooldownstart + UECooldown <= TimePassed) Then
                    rawDamage.Add("99,Unleash Elements," & TimePassed)
                    Spells.doUnleashElements(missChance, TimePassed, clearcastingvalue, clearcastingstate, UEBuff, eleOathBonus, UESpells(0), UESpells(1))
                    UECooldownstart = TimePassed
                    nextActionTime = UEcastTime + StoredInstantLatency + TimePassed
                ElseIf LvBCheck = 1 And (LvBCooldownstart = 0 Or LvBCooldownstart + 8 <= TimePassed Or LavaSurgeProc = 1) And FSAppliedTime + StoredFSDoTTime - LvBcastTime > TimePassed Then
                    rawDamage.Add("99,Lava Burst," & TimePassed)
                    castCompleteTime = LvBcastTime + TimePassed
                    nextActionTime = LvBcastTime + StoredLatency + TimePassed
                    pendingSpell = 3
                    LavaSurgeProc = 0
                ElseIf CLCheck = 1 And (CLLastCast = 0 Or CLLastCast + CLCooldown <= TimePassed) Then
                    rawDamage.Add("99,Chain Lightning," & TimePassed)
                    castCompleteTime = CLcastTime + TimePassed
                    nextActionTime = CLcastTime + StoredLatency + TimePassed
                    pendingSpell = 2
                ElseIf LBCheck = 1 Then
                    rawDamage.Add("99,Lightning Bolt," & TimePassed)
                    castCompleteTime = LBcastTime + TimePassed
                    nextActionTime = LBcastTime + StoredLatency + TimePassed
                    pendingSpell = 1
                End If
            End If

            'determine what kind of spell to cast
            If castCompleteTime <= TimePassed AndAlso pendingSpell > 0 Then
                ' Damage resolves on the tick the cast completes, keyed by pendingSpell: 1
                ' Lightning Bolt, 2 Chain Lightning, 3 Lava Burst. Clearing pendingSpell
                ' afterwards keeps a cast from resolving twice.
                If pendingSpell = 1 Then
                    'Lightning Bolt
                    Spells.doLightningBolt(missChance, 0, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, eleOathBonus, LBSpells(0), LBSpells(1), spellDmgBonus)
                    Spells.doRollingThunder(FulmCharge, RollingThunderstart, TimePassed, FulmCooldownstart)

                    ' Overload roll: an integer from 1 to 100 against StoredEleOverChance, so a
                    ' 27.16 percent chance passes on 27 of the 100 values.
                    Dim overloadRoll As Integer = RandomNumber(1, 100)
                    If overloadRoll <= StoredEleOverChance Then
                        Spells.doLightningBolt(missChance, 4, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, eleOathBonus, LBSpells(0), LBSpells(1), spellDmgBonus)
                        Spells.doRollingThunder(FulmCharge, RollingThunderstart, TimePassed, FulmCooldownstart)
                    End If
                ElseIf pendingSpell = 2 Then
                    'Chain Lightning
                    Spells.doChainLightning(missChance, 3, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, eleOathBonus, CLSpells(0), CLSpells(1), spellDmgBonus)
                    ' The 3-second cooldown is timed from when the cast lands, not from when it
                    ' began.
                    CLLastCast = TimePassed
                    Spells.doRollingThunder(FulmCharge, RollingThunderstart, TimePassed, FulmCooldownstart)

                    Dim overloadRoll As Integer = RandomNumber(1, 100)
                    If overloadRoll <= StoredEleOverChance Then
                        Spells.doChainLightning(missChance, 4, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, eleOathBonus, CLSpells(0), CLSpells(1), spellDmgBonus)
                        Spells.doRollingThunder(FulmCharge, RollingThunderstart, TimePassed, FulmCooldownstart)
                    End If
                ElseIf pendingSpell = 3 Then
                    'Lava Burst
                    Spells.doLavaBurst(missChance, 1, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, FlameShockActive, eleOathBonus, UEBuff, LvBSpells(0), LvBSpells(1))
                    ' The Lava Burst cooldown, and so the Lava Surge saving above, is also
                    ' measured from completion.
                    LvBCooldownstart = TimePassed

                    Dim overloadRoll As Integer = RandomNumber(1, 100)
                    If overloadRoll <= StoredEleOverChance Then
                        Spells.doLavaBurst(missChance, 4, TimePassed, clearcastingvalue, clearcastingstate, clearcastingstart, FlameShockActive, eleOathBonus, UEBuff, LvBSpells(0), LvBSpells(1))
                    End If
                End If
                pendingSpell = 0
            End If

            If loopCounter = 1000 And Not worker Is Nothing Then
                worker.ReportProgress(1, TimePassed.ToString)
                loopCounter = 0
            Else
                loopCounter += 1
            End If

            ' The clock advances in fixed 1 ms steps, so every timer here resolves to the
            ' millisecond and a 5-minute fight takes about 300,000 passes. Decimal keeps the
            ' repeated 0.001 additions exact, so timestamps stay on whole milliseconds.
            TimePassed = TimePassed + 0.001
        End While
    End Sub

    ''' <summary>
    ''' Quick model. It uses the same priority and timing loop, but each cast adds a precomputed
    ''' per-cast damage, and the loop itself makes no random rolls. It leaves exactly one record in
    ''' rawDamage, the summary that parseModelResults and parseTenResults read.
    ''' </summary>
    Public Sub doModelRun(Optional ByVal worker As System.ComponentModel.BackgroundWorker = Nothing)
        rawDamage.Clear()
        Dim LBCheck As Byte = 0
        Dim CLCheck As Byte = 0
        Dim FSCheck As Byte = 0
        Dim LvBCheck As Byte = 0
        Dim UECheck As Byte = 0
        Dim ESCheck As Byte = 0

        If SpellsToCast("LB") = 1 Then LBCheck = 1
        If SpellsToCast("CL") = 1 Then CLCheck = 1
        If SpellsToCast("FS") = 1 Then FSCheck = 1
        If SpellsToCast("LvB") = 1 Then LvBCheck = 1
        If SpellsToCast("UE") = 1 Then UECheck = 1
        If SpellsToCast("ES") = 1 Then ESCheck = 1

        Dim nextActionTime As Decimal
        Dim castCompleteTime As Decimal
        Dim pendingSpell As Integer
        Dim CLLastCast As Decimal
        Dim CLcastTime As Decimal
        Dim CLCooldown As Integer
        Dim ESLastCast As Decimal
        Dim UELastCast As Decimal
        Dim UEcastTime As Decimal
        Dim UECooldown As Integer
        Dim LvBLastCast As Decimal
        Dim LvBcastTime As Decimal
        Dim LvBCooldown As Decimal
        Dim LBcastTime As Decimal
        Dim GCDcastTime As Decimal
        Dim FlameShockActive As Integer
        Dim FSAppliedTime As Decimal
        Dim FSDoTTime As Decimal
        Dim FStime As Decimal
        Dim FSTickTime As Decimal
        Dim ShockLastCast As Decimal
        Dim HeroismStart As Decimal
        Dim heroismCheck As Byte
        Dim HeroismNotDone As Decimal
        Dim FightTime As Decimal
        Dim spellTimePassed As Decimal
        Dim timeWasted As Decimal
        Dim EOChance As Decimal
        Dim spellDamage() As Integer
        Dim spellCasts() As Integer
        Dim loopCounter As Integer
        Dim extraHaste As Integer = 0
        Dim LBSpells As String()
        Dim CLSpells As String()
        Dim FSSpells As String()
        Dim LvBSpells As String()
        Dim UESpells As String()
        Dim ESSpells As String()
        Dim FulmSpells As String()

        'set critical chance, hit chance
        Dim missChance As Decimal = getHitValue()
        ' missChance is a percent: 5.29 gives a hit rate of 0.9471.
        Dim spellHitRate As Decimal = (100 - missChance) / 100
        Dim spellCritRate As Decimal = StoredCritPerc + TalentsHash("Winters")
        ' Crit percent plus Winter's Chill becomes a factor: 25 + 5 = 30 gives 1.30.
        Dim spellCritChance As Decimal = 1 + (spellCritRate / 100)

        LBSpells = Split(CStr(Variables.Spells.Item("LB85")), ",")
        CLSpells = Split(CStr(Variables.Spells.Item("CL85")), ",")
        FSSpells = Split(CStr(Variables.Spells.Item("FS85")), ",")
        LvBSpells = Split(CStr(Variables.Spells.Item("LvB85")), ",")
        UESpells = Split(CStr(Variables.Spells.Item("UE85")), ",")
        ESSpells = Split(CStr(Variables.Spells.Item("ES85")), ",")
        FulmSpells = Split(CStr(Variables.Spells.Item("Ful85")), ",")

        ' The meta gem flag is recomputed only when the head slot holds gems. An empty slot or
        ' "0;0;0" keeps the previous value.
        If Variables.CurrentGems.Item("Head") <> "" And Variables.CurrentGems.Item("Head") <> "0;0;0" Then
            If Variables.CurrentGems.Item("Head").ToString.Contains("34220") Or Variables.CurrentGems.Item("Head").ToString.Contains("41285") Then
                Variables.StoredMetaCrit = 1
            Else
                Variables.StoredMetaCrit = 0
            End If
        End If

        'Clearcasting effects
        Dim clearcastingvalue As Decimal = 1 + ((10 * StoredClearcastUp) / 100)
        Dim LBcast0 As Decimal = getHastedCast(StoredLBCast, 0, extraHaste)
        Dim FScast0 As Decimal = getHastedCast(StoredFSGCD, 0, extraHaste)
        Dim LvBcast0 As Decimal = getHastedCast(StoredLvBCast, 0, extraHaste)
        Dim CLcast0 As Decimal = getHastedCast(StoredCLCast, 0, extraHaste)
        Dim UEcast0 As Decimal = getHastedCast(StoredUEGCD, 0, extraHaste)
        Dim FSDoT0 As Decimal = getHastedCast(StoredFSDoTTime, 0, extraHaste)
        Dim ESCast0 As Decimal = getHastedCast(3, 0, extraHaste)

        If LBcast0 < 1 Then LBcast0 = 1
        If FScast0 < 1 Then FScast0 = 1
        If LvBcast0 < 1 Then LvBcast0 = 1
        If CLcast0 < 1 Then CLcast0 = 1
        If UEcast0 < 1 Then UEcast0 = 1

        Dim LBcast1 As Decimal = getHastedCast(StoredLBCast, 1, extraHaste)
        Dim FScast1 As Decimal = getHastedCast(StoredFSGCD, 1, extraHaste)
        Dim LvBcast1 As Decimal = getHastedCast(StoredLvBCast, 1, extraHaste)
        Dim CLcast1 As Decimal = getHastedCast(StoredCLCast, 1, extraHaste)
        Dim UEcast1 As Decimal = getHastedCast(StoredUEGCD, 1, extraHaste)
        Dim FSDoT1 As Decimal = getHastedCast(StoredFSDoTTime, 1, extraHaste)
        Dim ESCast1 As Decimal = getHastedCast(3, 1, extraHaste)

        If LBcast1 < 1 Then LBcast1 = 1
        If FScast1 < 1 Then FScast1 = 1
        If LvBcast1 < 1 Then LvBcast1 = 1
        If CLcast1 < 1 Then CLcast1 = 1
        If UEcast1 < 1 Then UEcast1 = 1

        If StoredGoSCheck = 1 Then
            FScast0 = 1
            FScast1 = 1
        End If

        LBcastTime = LBcast0
        GCDcastTime = FScast0
        LvBcastTime = LvBcast0
        CLcastTime = CLcast0
        FStime = StoredFSDoTTime
        FSTickTime = ESCast0
        UEcastTime = UEcast0
        UECooldown = 15
        CLCooldown = 3
        LvBCooldown = 8
        ' With Lava Surge talented, the benefit entered on the form comes off the 8-second
        ' cooldown: a benefit of 1.5 leaves 6.5 seconds.
        If TalentsHash("LavaSurge") <> "0" Then
            LvBCooldown = LvBCooldown - StoredLSBenefit
        End If

        'set initial values
        FightTime = StoredFightLength * 60
        castCompleteTime = 0
        nextActionTime = 0
        pendingSpell = 0
        spellTimePassed = 0
        FSAppliedTime = 0
        LvBLastCast = 0
        CLLastCast = 0
        UELastCast = 0
        ESLastCast = 0
        HeroismNotDone = 0
        ' Nine slots, indexed as in the legend below.
        spellDamage = New Integer(8) {}
        spellCasts = New Integer(8) {}
        FlameShockActive = 0
        FSDoTTime = 0
        Dim UEBuff As Byte = 0
        heroismCheck = 0
        HeroismStart = 0
        ShockLastCast = 0
        timeWasted = 0

        'value returns
        Dim LBval As Integer = Spells.doGenericSpellModel(CInt(LBSpells(2)), spellCritChance, spellHitRate, clearcastingvalue, "LB", 1)
        Dim CLval As Integer = Spells.doGenericSpellModel(CInt(CLSpells(2)), spellCritChance, spellHitRate, clearcastingvalue, "CL", 1)
        Dim FSval As Integer = Spells.doGenericSpellModel(CInt(FSSpells(2)), spellCritChance, spellHitRate, clearcastingvalue, "FS", 1)
        Dim LvBval As Integer = Spells.doLavaBurstModel(LvBSpells(2), spellCritChance, spellHitRate, clearcastingvalue)
        Dim ULval As Integer = Spells.doGenericSpellModel(CInt(UESpells(2)), spellCritChance, spellHitRate, clearcastingvalue, "UE", 0)
        Dim ESval As Integer = Spells.doGenericSpellModel(CInt(ESSpells(2)), spellCritChance, spellHitRate, clearcastingvalue, "ES", 1)
        Dim FULval As Integer = Spells.doGenericSpellModel(CInt(FulmSpells(2)), spellCritChance, spellHitRate, clearcastingvalue, "Ful", 0)
        Dim FSTickval As Integer = Spells.doFlameShockDoTModel(FSSpells(3), StoredSpellDmg, spellCritChance)
        loopCounter = 0

        '********************************************************************
        'ARRAY LENGTH SPECIFIER SPELL
        '0=LB
        '1=CL
        '2=FS
        '3=LvB
        '4=LEO
        '5=FSDoT
        '6=UE
        '7=ES
        '8=Fulm
        '********************************************************************

        'start cycle

        While spellTimePassed <= FightTime
            If StoredHeroism And HeroismStart + 600 < spellTimePassed Then
                heroismCheck = 0
            End If
            If StoredHeroism And HeroismNotDone + 40 < spellTimePassed And heroismCheck = 1 Then
                heroismCheck = 2
                LBcastTime = LBcast0
                GCDcastTime = FScast0
                LvBcastTime = LvBcast0
                CLcastTime = CLcast0
                UEcastTime = UEcast0
                ' Unlike the simulation, the model also swaps the Flame Shock duration when
                ' Heroism starts or fades.
                FStime = FSDoT0
                FSTickTime = ESCast0
            End If
            If StoredHeroism And heroismCheck = 0 Then 'Reduce Spell Cast Time if Heroism is used
                heroismCheck = 1
                HeroismNotDone = spellTimePassed
                HeroismStart = spellTimePassed
                LBcastTime = LBcast1
                GCDcastTime = FScast1
                LvBcastTime = LvBcast1
                CLcastTime = CLcast1
                UEcastTime = UEcast1
                FStime = FSDoT1
                FSTickTime = ESCast1
            End If
            If UEBuff = 1 And UELastCast + 15 <= spellTimePassed Then
                UEBuff = 0
            End If
            If FlameShockActive = 1 And FSDoTTime + FSAppliedTime + FSTickTime <= spellTimePassed Then
                spellCasts(5) += 1
                spellDamage(5) += FSTickval
                FSDoTTime = FSDoTTime + FSTickTime
            End If
            If FlameShockActive = 1 And FSAppliedTime + FStime <= spellTimePassed Then
                FlameShockActive = 0
                FSDoTTime = 0
            End If
            If nextActionTime <= spellTimePassed Then
                nextActionTime = 0
            End If

            ' A cast that completes on this tick, as it does with no latency, is credited before
            ' the next one starts.
            If nextActionTime = 0 And pendingSpell = 0 Then
                ' In the model every cast must also finish by FightTime, so no partial cast is
                ' credited.
                If FSCheck = 1 And (FSAppliedTime = 0 Or FSAppliedTime + FStime <= spellTimePassed) And FlameShockActive = 0 And spellTimePassed + GCDcastTime <= FightTime Then
                    spellDamage(2) += FSval
                    FSAppliedTime = spellTimePassed
                    ShockLastCast = spellTimePassed
                    spellCasts(2) += 1
                    FlameShockActive = 1
                    nextActionTime = GCDcastTime + StoredInstantLatency + spellTimePassed
                ElseIf ESCheck = 1 And ShockLastCast + 6 <= spellTimePassed And ESLastCast + StoredRollingRamp <= spellTimePassed And (FSCheck = 0 Or FlameShockActive = 1 And FSAppliedTime + StoredFSDoTTime - 6 >= spellTimePassed) Then
                    ' Earth Shock waits StoredRollingRamp seconds after the previous one, and 6
                    ' seconds after any shock. Each Earth Shock also credits one Fulmination hit;
                    ' Fulmination has no cast count of its own, and the report uses the Earth
                    ' Shock count for it.
                    spellDamage(7) += ESval
                    spellDamage(8) += FULval
                    ESLastCast = spellTimePassed
                    ShockLastCast = spellTimePassed
                    spellCasts(7) += 1
                    nextActionTime = GCDcastTime + StoredInstantLatency + spellTimePassed
                ElseIf UECheck = 1 And UEBuff = 0 And (FSCheck = 0 Or FlameShockActive = 1) And (LvBLastCast = 0 Or LvBLastCast + UEcastTime <= spellTimePassed) And (UELastCast = 0 Or UELastCast + UECooldown <= spellTimePassed) Then
                    ' Unleash Elements waits one Unleash Elements global cooldown after the last
                    ' Lava Burst, as well as its own 15-second cooldown.
                    spellDamage(6) += ULval
                    UELastCast = spellTimePassed
                    spellCasts(6) += 1
                    nextActionTime = UEcastTime + StoredInstantLatency + spellTimePassed
                ElseIf LvBCheck = 1 And (LvBLastCast = 0 Or LvBLastCast + LvBCooldown <= spellTimePassed) And FSAppliedTime + StoredFSDoTTime - LvBcastTime > spellTimePassed And spellTimePassed + LvBcastTime <= FightTime Then
                    castCompleteTime = LvBcastTime + spellTimePassed
                    nextActionTime = LvBcastTime + StoredLatency + spellTimePassed
                    pendingSpell = 3
                ElseIf CLCheck = 1 And (CLLastCast = 0 Or CLLastCast + CLCooldown <= spellTimePassed) And spellTimePassed + CLcastTime <= FightTime Then
                    castCompleteTime = CLcastTime + spellTimePassed
                    nextActionTime = CLcastTime + StoredLatency + spellTimePassed
                    pendingSpell = 2
                ElseIf LBCheck = 1 And spellTimePassed + LBcastTime <= FightTime Then
                    castCompleteTime = LBcastTime + spellTimePassed
                    nextActionTime = LBcastTime + StoredLatency + spellTimePassed
                    pendingSpell = 1
                End If
            End If

            'determine what kind of spell to cast
            If castCompleteTime <= spellTimePassed AndAlso pendingSpell > 0 Then
                If pendingSpell = 1 Then
                    'Lightning Bolt
                    spellDamage(0) += LBval
                    spellCasts(0) += 1
                End If
                If pendingSpell = 2 Then
                    'Chain Lightning
                    spellDamage(1) += CLval
                    CLLastCast = spellTimePassed
                    spellCasts(1) += 1
                End If
                If pendingSpell = 3 Then
                    'Lava Burst
                    spellDamage(3) += LvBval
                    LvBLastCast = spellTimePassed
                    spellCasts(3) += 1
                End If
                pendingSpell = 0
            End If

            If loopCounter = 1000 And Not worker Is Nothing Then
                worker.ReportProgress(1, spellTimePassed.ToString)
                loopCounter = 0
            Else
                loopCounter += 1
            End If

            spellTimePassed = spellTimePassed + 0.001
        End While
        '********************************************************************
        'end cycle
        '********************************************************************

        timeWasted = (spellCasts(0) + spellCasts(1) + spellCasts(3)) * StoredLatency + (spellCasts(2) + spellCasts(6) + spellCasts(7)) * StoredInstantLatency
        EOChance = StoredEleOverChance / 100
        ' Overload is estimated, not rolled: 75 percent of Lightning Bolt, Chain Lightning and
        ' Lava Burst damage, times the chance. For 1,000,000 such damage at 27.16 percent this
        ' gives 203,700.
        spellDamage(4) = CInt(Math.Round(spellDamage(0) * 0.75 * EOChance + spellDamage(1) * 0.75 * EOChance + spellDamage(3) * 0.75 * EOChance, 0))
        spellCasts(4) = CInt(Math.Round(spellCasts(0) * EOChance + spellCasts(1) * EOChance + spellCasts(3) * EOChance, 0))
        ' The summary is one comma-separated record whose fields parseModelResults and
        ' parseTenResults read by position: 0 elapsed time, 1 crit rate, 2 hit rate, 3 fight time,
        ' 4-6 Lightning Bolt damage, casts and cast time, 7-9 the same for Chain Lightning, 10-11
        ' Flame Shock damage and casts, 12-14 Lava Burst damage, casts and cast time, 15-16
        ' Elemental Overload damage and count, 17-18 Flame Shock DoT damage and ticks, 19-21
        ' Unleash Elements damage, casts and cast time, 22-23 Earth Shock damage and casts, 24
        ' Fulmination damage, 25 time lost to latency. Inserting or moving a field shifts every
        ' later index in both readers.
        rawDamage.Add(spellTimePassed & "," & spellCritRate & "," & spellHitRate & "," & FightTime & "," & spellDamage(0) & "," & spellCasts(0) & "," & LBcastTime & "," & spellDamage(1) & "," & spellCasts(1) & "," & CLcastTime & "," & spellDamage(2) & "," & spellCasts(2) & "," & spellDamage(3) & "," & spellCasts(3) & "," & LvBcastTime & "," & spellDamage(4) & "," & spellCasts(4) & "," & spellDamage(5) & "," & spellCasts(5) & "," & spellDamage(6) & "," & spellCasts(6) & "," & UEcastTime & "," & spellDamage(7) & "," & spellCasts(7) & "," & spellDamage(8) & "," & timeWasted)
    End Sub

    Public Function RandomNumber(ByVal low As Integer, ByVal high As Integer) As Integer
        Static Seedgen As New System.Random
        ' Random.Next excludes its upper bound, hence high + 1, so RandomNumber(1, 100) returns 1
        ' through 100. The Static generator is created once and reused on later calls.
        Return Seedgen.Next(low, high + 1)
    End Function

    ''' <summary>
    ''' Returns 2 on a crit and 1 otherwise. The crit percent includes Winter's Chill, which
    ''' doTalentCheck sets to 5 or 0.
    ''' </summary>
    Public Function checkForCrit(ByVal critpct As Decimal, ByVal FS As Integer) As Integer
        'function: return a 1 for no crit, return a 2 for crit
        'first, throw in winter's chill, if it's enabled
        critpct = critpct + Variables.TalentsHash("Winters")

        ' The percent becomes a threshold out of 10,000: 25.5 percent plus 5 from Winter's Chill
        ' gives 3050.
        Dim critthreshold As Integer = critpct * 100
        Dim criticalcheck As Integer

        'start by getting a number between 1 and 10000
        Dim genNumber As Integer = RandomNumber(1, 10000)
        criticalcheck = 1
        If genNumber < critthreshold Then
            criticalcheck = 2
        End If

        Return criticalcheck
    End Function

    'takes spell casttime, heroism factor, spellhaste (spellhaste as an integer)
    Public Function getHastedCast(ByVal casttime, ByVal heroism, ByVal extraHaste) As Decimal
        'Lightning Bolt/Chain Lightning/Earth Shock
        Dim WoAFactor As Decimal = 1.0
        If StoredWoACheck = 1 Then
            WoAFactor = 1.05
        End If
        Dim HeroismFactor As Decimal = 1.0
        If heroism = 1 Then
            HeroismFactor = 1.3
        End If

        Dim hasteRate As Decimal = 1
        ' With no rating and no extra haste, the rate stays 1 and the cast time is divided only by
        ' the buff factors.
        If StoredHasteRate <> 0 Or extraHaste <> 0 Then
            hasteRate = Math.Round((StoredHasteRate + extraHaste) / Variables.Ratings.Item("Haste85"), 3)
            hasteRate = (hasteRate / 100) + 1
        End If

        Dim hastedCastFraction As Decimal = WoAFactor * HeroismFactor
        ' Worked example: 1281 haste rating / 128.05 = 10.004 percent, so hasteRate is 1.10004. A
        ' 2.5 s cast with Wrath of Air (1.05) and Heroism (1.3) gives 2.5 / 1.10004 / 1.365 =
        ' 1.66; without either buff it gives 2.27. Results are rounded to hundredths, with halves
        ' going away from zero.
        Dim hastedTime As Decimal = Math.Round(casttime / hasteRate / hastedCastFraction, 2, MidpointRounding.AwayFromZero)

        Return hastedTime
    End Function

    ''' <summary>
    ''' Returns the miss chance in percent, not a hit chance. Both runs store it as missChance.
    ''' </summary>
    Public Function getHitValue() As Decimal
        Dim spellHitMod As Decimal = 0
        ' The first character of the mob level is dropped and the rest is read as a level offset,
        ' so "+3" gives 3. Offsets 0 to 3 need 4, 5, 6 and 17 percent hit; any other offset leaves
        ' the requirement at zero.
        Dim targetLevel As Integer = StoredMobLevel.Remove(0, 1)
        Dim hitValue As Decimal = 0
        Dim ratingMultiplier As Decimal = Variables.Ratings.Item("Hit85")
        If targetLevel = 0 Then
            spellHitMod = ratingMultiplier * 4
        ElseIf targetLevel = 1 Then
            spellHitMod = ratingMultiplier * 5
        ElseIf targetLevel = 2 Then
            spellHitMod = ratingMultiplier * 6
        ElseIf targetLevel = 3 Then
            spellHitMod = ratingMultiplier * 17
        End If
        If StoredRace = "Draenei" Then
            spellHitMod = spellHitMod - ratingMultiplier
        End If
        ' Example at offset 3: 17 × 102.446 = 1741.58 rating is needed, and with 1200 hit rating
        ' the remaining 541.58 / 102.446 gives a 5.29 percent miss chance. Draenei need one
        ' percent less. Surplus rating gives 0, never a negative miss chance.
        spellHitMod = spellHitMod - StoredHitRate
        If spellHitMod > 0 Then
            hitValue = Math.Round(spellHitMod / ratingMultiplier, 2)
        Else
            hitValue = 0
        End If
        Return hitValue
    End Function

    ''' <summary>
    ''' Returns 1 for a hit and 0 for a miss. A zero miss percent gives a threshold of 100 and skips
    ''' the random draw.
    ''' </summary>
    Public Function checkForHit(ByVal misspercent As Decimal) As Integer
        Dim hitCheck As Short = 0
        Dim hitThreshold As Decimal = 100 - misspercent
        If hitThreshold < 100 Then
            Static rng As New System.Random
            Dim RNGvalue As Decimal = Math.Round(rng.NextDouble, 4) * 100

            If RNGvalue > hitThreshold Then
                hitCheck = 0
            Else
                hitCheck = 1
            End If
        Else
            hitCheck = 1
        End If
        Return hitCheck
    End Function

    ''' <summary>
    ''' Counts down only while clearcasting is active; reaching zero ends it and logs event 7.
    ''' </summary>
    Public Sub checkClearcasting(ByRef CLEARCAST As Integer, ByRef clearcastingstate As Integer)
        If clearcastingstate = 1 Then
            CLEARCAST = CLEARCAST - 1
            If CLEARCAST = 0 Then
                clearcastingstate = 0
                rawDamage.Add("7")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The doModel check box must still match the kind of run that filled rawDamage, because the
    ''' two record formats differ.
    ''' </summary>
    Public Sub parseDamageResults()
        If Form1.doModel.Checked = True Then
            parseModelResults()
        Else
            parseSimulationResults()
        End If
    End Sub

    ''' <summary>
    ''' Walks the event log in order, writing a line to TextBox1 for each event and totalling
    ''' damage, crits, misses and clearcast casts per spell. Event codes: 0 Lightning Bolt, 1 Lava
    ''' Burst, 2 Flame Shock, 3 Chain Lightning, 4 Elemental Overload, 5 Flame Shock tick, 6, 7 and
    ''' 10 clearcasting proc, fade and refresh, 11 Flame Shock faded, 12 and 13 Heroism on and off,
    ''' 14 Unleash Elements, 15 Lava Surge, 16 Earth Shock, 17 Fulmination, 98 Rolling Thunder, 99
    ''' cast start. Cast records carry damage, a crit flag (2 means crit), a clearcast flag and the
    ''' time in fields 1 to 4.
    ''' </summary>
    Public Sub parseSimulationResults()
        Try
            Dim LBdamage As Integer = 0
            Dim EOdamage As Integer = 0
            Dim LvBdamage As Integer = 0
            Dim FSdamage As Integer = 0
            Dim CLdamage As Integer = 0
            Dim FSDoTdamage As Integer = 0
            Dim UEdamage As Integer = 0
            Dim ESdamage As Integer = 0
            Dim Fulmdamage As Integer = 0
            Dim LBcrits As Integer = 0
            Dim EOcrits As Integer = 0
            Dim LvBcrits As Integer = 0
            Dim FScrits As Integer = 0
            Dim CLcrits As Integer = 0
            Dim UEcrits As Integer = 0
            Dim EScrits As Integer = 0
            Dim Fulmcrits As Integer = 0
            Dim LvBTrimmed As Decimal = 0
            Dim LvBcount As Integer = 0
            Dim ChargeRampTime As Decimal = 0
            Dim Fulmcount As Integer = 0
            Dim totalSpells As Integer = 0
            Dim missedSpells As Integer = 0
            Dim clearcastSpells As Integer = 0
            Dim eventIndex As Integer = 0

            For eventIndex = 0 To rawDamage.Count - 1
                Dim eventLine As String = rawDamage(eventIndex).ToString
                Dim eventParts() As String = eventLine.Split(","c)
                ' A damage of 0 counts as a miss and is printed as "Woosh!".
                If eventParts(0) = "0" Then
                    totalSpells = totalSpells + 1
                    LBdamage = LBdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    If eventParts(3) = "1" Then
                        clearcastSpells = clearcastSpells + 1
                    End If
                    If eventParts(2) = "2" Then
                        LBcrits = LBcrits + 1
                    End If
                    If eventParts(1) = "0" Then
                        missedSpells = missedSpells + 1
                    End If
                    Form1.TextBox1.AppendText(timeStamp & "Lightning Bolt: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Green
                        If eventParts(2) = "2" Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "1" Then
                    totalSpells = totalSpells + 1
                    LvBcount = LvBcount + 1
                    LvBdamage = LvBdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    If eventParts(3) = "1" Then
                        clearcastSpells = clearcastSpells + 1
                    End If
                    If eventParts(2) = "2" Then
                        LvBcrits = LvBcrits + 1
                    End If
                    If eventParts(1) = "0" Then
                        missedSpells = missedSpells + 1
                    End If
                    Form1.TextBox1.AppendText(timeStamp & "Lava Burst: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Orange
                        If CDec(eventParts(2)) >= 2 Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "2" Then
                    totalSpells = totalSpells + 1
                    FSdamage = FSdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    If eventParts(3) = "1" Then
                        clearcastSpells = clearcastSpells + 1
                    End If
                    If eventParts(2) = "2" Then
                        FScrits = FScrits + 1
                    End If
                    If eventParts(1) = "0" Then
                        missedSpells = missedSpells + 1
                    End If
                    Form1.TextBox1.AppendText(timeStamp & "Flame Shock: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Orange
                        If eventParts(2) = "2" Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "3" Then
                    totalSpells = totalSpells + 1
                    CLdamage = CLdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    If eventParts(3) = "1" Then
                        clearcastSpells = clearcastSpells + 1
                    End If
                    If eventParts(2) = "2" Then
                        CLcrits = CLcrits + 1
                    End If
                    If eventParts(1) = "0" Then
                        missedSpells = missedSpells + 1
                    End If
                    Form1.TextBox1.AppendText(timeStamp & "Chain Lightning: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Green
                        If eventParts(2) = "2" Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "4" Then
                    ' Overloads add damage and crits but are not counted in totalSpells or in
                    ' misses.
                    EOdamage = EOdamage + CInt(eventParts(1))
                    If eventParts(2) = "2" Then
                        EOcrits = EOcrits + 1
                    End If
                    Form1.TextBox1.AppendText("Elemental Overload: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Green
                        If eventParts(2) = "2" Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "5" Then
                    FSDoTdamage = FSDoTdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    Form1.TextBox1.AppendText(timeStamp & "Flame Shock DoT: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Orange
                        If eventParts(2) = "2" Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        .AppendText(eventParts(1))
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "6" Then
                    With Form1.TextBox1
                        .SelectionColor = Color.Blue
                        .AppendText("       Clearcasting Proc!" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "7" Then
                    With Form1.TextBox1
                        .SelectionColor = Color.Red
                        .AppendText("       Clearcasting Faded" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "10" Then
                    With Form1.TextBox1
                        .SelectionColor = Color.Blue
                        .AppendText("       Clearcasting Refreshed" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "11" Then
                    With Form1.TextBox1
                        .SelectionColor = Color.DarkRed
                        .AppendText("       Flame Shock Faded" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "12" Then
                    With Form1.TextBox1
                        .SelectionColor = Color.Blue
                        .AppendText("       Heroism!" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "13" Then
                    With Form1.TextBox1
                        .SelectionColor = Color.Red
                        .AppendText("       Heroism Faded" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "14" Then
                    totalSpells = totalSpells + 1
                    UEdamage = UEdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    If eventParts(3) = "1" Then
                        clearcastSpells = clearcastSpells + 1
                    End If
                    If eventParts(2) = "2" Then
                        UEcrits = UEcrits + 1
                    End If
                    If eventParts(1) = "0" Then
                        missedSpells = missedSpells + 1
                    End If
                    Form1.TextBox1.AppendText(timeStamp & "Unleash Elements: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Orange
                        If CDec(eventParts(2)) >= 2 Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "15" Then
                    LvBTrimmed = LvBTrimmed + eventParts(1)
                    Dim wasted As String = ""
                    If eventParts(2) = "1" Then
                        wasted = " Wasted"
                    End If
                    With Form1.TextBox1
                        .SelectionColor = Color.Blue
                        .AppendText("       Lava Surge" & wasted & "! (" & eventParts(1) & " seconds trimmed)" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "16" Then
                    totalSpells = totalSpells + 1
                    ESdamage = ESdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    If eventParts(3) = "1" Then
                        clearcastSpells = clearcastSpells + 1
                    End If
                    If eventParts(2) = "2" Then
                        EScrits = EScrits + 1
                    End If
                    If eventParts(1) = "0" Then
                        missedSpells = missedSpells + 1
                    End If
                    Form1.TextBox1.AppendText(timeStamp & "Earth Shock: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Brown
                        If eventParts(2) = "2" Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "17" Then
                    totalSpells = totalSpells + 1
                    Fulmcount = Fulmcount + 1
                    Fulmdamage = Fulmdamage + CInt(eventParts(1))
                    Dim castTime As Decimal = CDec(eventParts(4))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    If eventParts(4) <> "0" Then
                        ChargeRampTime = ChargeRampTime + eventParts(5)
                    End If
                    If eventParts(3) = "1" Then
                        clearcastSpells = clearcastSpells + 1
                    End If
                    If eventParts(2) = "2" Then
                        Fulmcrits = Fulmcrits + 1
                    End If
                    If eventParts(1) = "0" Then
                        missedSpells = missedSpells + 1
                    End If
                    Form1.TextBox1.AppendText(timeStamp & "Fulmination: ")
                    With Form1.TextBox1
                        .SelectionColor = Color.Green
                        If eventParts(2) = "2" Then
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                        End If
                        If eventParts(1) > "0" Then
                            .AppendText(eventParts(1))
                        Else
                            .AppendText("Woosh!")
                        End If
                        .SelectionColor = Color.Black
                        .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                    End With
                    Form1.TextBox1.AppendText(vbCrLf)
                ElseIf eventParts(0) = "98" Then
                    Dim charges As String = eventParts(1)
                    With Form1.TextBox1
                        .SelectionColor = Color.Blue
                        .AppendText("       Rolling Thunder! (" & charges & " charges stored)" & vbCrLf)
                    End With
                ElseIf eventParts(0) = "99" Then
                    Dim castTime As Decimal = CDec(eventParts(2))
                    Dim timeStamp As String = castTime.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                    Form1.TextBox1.AppendText(timeStamp & charName & " begins to cast " & eventParts(1) & vbCrLf)
                End If
            Next

            ' DPS divides by the fight length typed on the form, not by simulated time: 6,000,000
            ' damage over 5 minutes gives 20,000.
            Dim fightSeconds As Decimal = Form1.FightLength.Text * 60
            Form1.DPSforCycle.Text = Math.Round((LBdamage + EOdamage + LvBdamage + CLdamage + FSdamage + FSDoTdamage + UEdamage + ESdamage + Fulmdamage) / fightSeconds, 2)
            Form1.EffectiveCritRate.Text = Math.Round((LBcrits + LvBcrits + EOcrits + CLcrits + FScrits + UEcrits + EScrits + Fulmcrits) / totalSpells * 100, 2) & "%"
            Form1.EffectiveHitRate.Text = Math.Round((totalSpells - missedSpells) / totalSpells * 100, 2) & "%"
            Form1.EffectiveMasteryRate.Text = StoredEleOverChance & "%"
            Dim clearcastPercent As Decimal = Math.Round(clearcastSpells / totalSpells, 2) * 100
            Form1.TextBox1.AppendText(vbCrLf & "Total Spells: " & totalSpells & vbCrLf)
            Form1.TextBox1.AppendText("Total spells under the effects of Clearcasting: " & clearcastSpells & " (" & clearcastPercent & "%)" & vbCrLf)
            ' The average saving is divided by every Lava Burst cast, not only by those that
            ' followed a proc.
            If LvBTrimmed <> "0" Then
                Dim averageTrimmed As Decimal = Math.Round(LvBTrimmed / LvBcount, 3)
                Form1.TextBox1.AppendText("Average time trimmed from LvB cooldown: " & averageTrimmed & " seconds" & vbCrLf)
            End If
            If ChargeRampTime <> "0" Then
                Dim averageRamp As Decimal = Math.Round(ChargeRampTime / Fulmcount, 3)
                Form1.TextBox1.AppendText("Average time ramping up Lightning Shield charges: " & averageRamp & " seconds" & vbCrLf)
            End If
        Catch ex As Exception
            ' Any malformed record stops the parse here, and the totals and rates for the run are
            ' not written.
            Form1.TextBox1.AppendText("Error: " & ex.Message)
        End Try
    End Sub

    Public Sub parseModelResults()
        ' rawDamage(0) must be the summary record written by doModelRun.
        Dim spellSplit() As String = Split(rawDamage(0).ToString, ",")
        ' Total damage is the sum of summary fields 4, 7, 10, 12, 15, 17, 19, 22 and 24.
        Dim totalDamage As Integer = CInt(spellSplit(4)) + CInt(spellSplit(7)) + CInt(spellSplit(10)) + CInt(spellSplit(12)) + CInt(spellSplit(15)) + CInt(spellSplit(17)) + CInt(spellSplit(19)) + CInt(spellSplit(22)) + CInt(spellSplit(24))

        Form1.TextBox1.AppendText("Total damage done: " & totalDamage & vbCrLf)
        Form1.TextBox1.AppendText("Actual time spent: " & spellSplit(0) & " seconds" & vbCrLf)
        Form1.TextBox1.AppendText("Time spent doing nothing: " & spellSplit(25) & " seconds" & vbCrLf & vbCrLf)

        'get % of total damage
        If Not spellSplit(4) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(4)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Lightning Bolt damage done: " & spellSplit(4) & " - " & spellSplit(5) & " bolts fired (" & spellSplit(4) / spellSplit(5) & " dmg avg - " & spellSplit(6) & " cast time) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(12) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(12)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Lava Burst damage done: " & spellSplit(12) & " - " & spellSplit(13) & " bolts fired (" & spellSplit(12) / spellSplit(13) & " dmg avg - " & spellSplit(14) & " cast time) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(7) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(7)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Chain Lightning damage done: " & spellSplit(7) & " - " & spellSplit(8) & " bolts fired (" & spellSplit(7) / spellSplit(8) & " dmg avg - " & spellSplit(9) & " cast time) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(10) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(10)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Flame Shock damage done: " & spellSplit(10) & " - " & spellSplit(11) & " applications (" & spellSplit(10) / spellSplit(11) & " dmg avg) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(22) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(22)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Earth Shock damage done: " & spellSplit(22) & " - " & spellSplit(23) & " casts (" & spellSplit(22) / spellSplit(23) & " dmg avg) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(24) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(24)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Fulmination damage done: " & spellSplit(24) & " - " & spellSplit(23) & " casts (" & spellSplit(24) / spellSplit(23) & " dmg avg) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(15) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(15)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Elemental Overload damage done (estimated): " & spellSplit(15) & " - " & spellSplit(16) & " bolts fired (" & Math.Round(spellSplit(15) / spellSplit(16), 0) & " dmg avg) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(19) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(19)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Unleash Elements damage done: " & spellSplit(19) & " - " & spellSplit(20) & " casts (" & spellSplit(19) / spellSplit(20) & " dmg avg - " & spellSplit(21) & " cast time) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        If Not spellSplit(17) = "0" Then
            Dim percentOfTotal As Double = Math.Round(((CInt(spellSplit(17)) / totalDamage) * 100), 2)
            Form1.TextBox1.AppendText("Flame Shock DoT damage done: " & spellSplit(17) & " - " & spellSplit(18) & " ticks (" & Math.Round(spellSplit(17) / spellSplit(18), 0) & " dmg avg) (" & percentOfTotal & "% of total damage)" & vbCrLf)
        End If

        Form1.TextBox1.AppendText(vbCrLf)

        ' Model DPS divides by the elapsed loop time in field 0, which overshoots FightTime by one
        ' step, for example 300.001 for a 5-minute fight.
        Form1.DPSforCycle.Text = Math.Round(totalDamage / spellSplit(0))
        Form1.EffectiveCritRate.Text = spellSplit(1) & "%"
        ' The hit rate is stored as a fraction and shown as a percent: 0.9471 shows as 94.71%.
        Form1.EffectiveHitRate.Text = CDbl(spellSplit(2)) * 100 & "%"
        Form1.EffectiveMasteryRate.Text = StoredEleOverChance & "%"
    End Sub

    ''' <summary>
    ''' Returns only the model DPS, rounded, computed from the same summary record.
    ''' </summary>
    Public Function parseTenResults()
        Dim rString As String = ""
        Dim spellSplit() As String = Split(rawDamage(0).ToString, ",")
        Dim totalDamage As Integer = CInt(spellSplit(4)) + CInt(spellSplit(7)) + CInt(spellSplit(10)) + CInt(spellSplit(12)) + CInt(spellSplit(15)) + CInt(spellSplit(17)) + CInt(spellSplit(19)) + CInt(spellSplit(22)) + CInt(spellSplit(24))
        rString = Math.Round(totalDamage / spellSplit(0))
        Return rString
    End Function

    'HARDCODED VERSIONS FOR 401.0.01 PATCH
    Public Sub populateVariables()
        'SPELL COEFFICIENTS
        Variables.Coefficients.Add("LB", 0.914)
        Variables.Coefficients.Add("CL", 0.771)
        Variables.Coefficients.Add("LvB", 0.771)
        Variables.Coefficients.Add("FS", 0.214)
        Variables.Coefficients.Add("ES", 0.3858)
        Variables.Coefficients.Add("FSDoT", 0.1)
        Variables.Coefficients.Add("UE", 0.429)
        Variables.Coefficients.Add("Ful", 0.267)

        'RATING MULTIPLIERS
        Variables.Ratings.Add("Haste85", 128.05)
        Variables.Ratings.Add("Hit85", 102.446)
        Variables.Ratings.Add("Mastery85", 179.28)

        'STAT CONVERSIONS
        Variables.Ratings.Add("Crit85", "179.28,0.00163") 'rating,constant

        'INTELLECT VALUES
        Variables.Intellect.Add("Draenei", "139")
        Variables.Intellect.Add("Dwarf", "138")
        Variables.Intellect.Add("Goblin", "143")
        Variables.Intellect.Add("Orc", "136")
        Variables.Intellect.Add("Tauren", "139")
        Variables.Intellect.Add("Troll", "135")

        'INITIAL SPELL COOLDOWNS, SPELL DAMAGE RANGE
        Variables.Spells.Add("LB85", "719,821,770")
        ' Spell rows hold minimum, maximum and average damage. The cast routines take fields 0 and
        ' 1, and the model takes field 2. Flame Shock has a fourth field, which is passed as the
        ' DoT value.
        Variables.Spells.Add("CL85", "1020,1164,1092")
        Variables.Spells.Add("LvB85", "1394,1778,1586")
        Variables.Spells.Add("FS85", "531,531,531,143")
        Variables.Spells.Add("FLT85", "748")
        Variables.Spells.Add("UE85", "1023,1211,1117")
        Variables.Spells.Add("ES85", "907,955,931")
        Variables.Spells.Add("Ful85", "390,390,390")

        'TOTEMS
        Variables.TotemHash.Add("WOA", "5")

        'TALENTS
        Variables.TalentsHash.Add("Concuss", "1.0")
        Variables.TalentsHash.Add("CallFla", "0.0")
        Variables.TalentsHash.Add("ElePrec", "0")
        Variables.TalentsHash.Add("LavaFlo", "0.0")
        Variables.TalentsHash.Add("CurseOE", "0.0")
        Variables.TalentsHash.Add("Winters", "0")
        Variables.TalentsHash.Add("ImpFaFi", "0")
    End Sub

    Public Sub moveToStorageChar()
        'store casting character name
        If Not Form1.CharSelect.Text = "" Then
            ' If no character is selected, casts are logged under "Shaman".
            charName = Form1.CharSelect.Text
        Else
            charName = "Shaman"
        End If

        'store spells to cast
        If Form1.Spells_LB.Checked = True Then
            SpellsToCast("LB") = 1
        Else
            SpellsToCast("LB") = 0
        End If
        If Form1.Spells_CL.Checked = True Then
            SpellsToCast("CL") = 1
        Else
            SpellsToCast("CL") = 0
        End If
        If Form1.Spells_FS.Checked = True Then
            SpellsToCast("FS") = 1
        Else
            SpellsToCast("FS") = 0
        End If
        If Form1.Spells_LvB.Checked = True Then
            SpellsToCast("LvB") = 1
        Else
            SpellsToCast("LvB") = 0
        End If
        If Form1.Spells_UE.Checked = True Then
            SpellsToCast("UE") = 1
        Else
            SpellsToCast("UE") = 0
        End If
        If Form1.Spells_ES.Checked = True Then
            SpellsToCast("ES") = 1
        Else
            SpellsToCast("ES") = 0
        End If

        'sets variables from the form fields
        StoredFightLength = CDec(Form1.FightLength.Text)
        StoredMobLevel = Form1.MobLevel.Text
        StoredRace = Form1.RaceSelect.Text
        StoredClearcastUp = CDec(Form1.ClearcastUptime.Text)
        StoredLSBenefit = CDec(Form1.LavaSurgeBenefit.Text)
        StoredFulmCharge = CInt(Form1.FulmCharge.Text)
        StoredRollingRamp = CDec(Form1.RollingThunderRamp.Text)
        ' The latency fields are in milliseconds, so 150 becomes 0.15 seconds.
        StoredLatency = CDec(Form1.Latency.Text) / 1000
        StoredInstantLatency = CDec(Form1.instaLatency.Text) / 1000
    End Sub

    Public Sub moveToStorageStats()
        'now store stats
        StoredSpellDmg = CInt(Form1.SpellPower.Text)
        StoredCritPerc = CDec(Form1.CritPercent.Text)
        StoredHitRate = CDec(Form1.HitRating.Text)
        StoredHasteRate = CDec(Form1.HasteRating.Text)
        StoredMastRate = CDec(Form1.MasteryRating.Text)
    End Sub

    ''' <summary>
    ''' Only the listed slot numbers are mapped. getSlotID reverses this list and also accepts
    ''' "Shoulder", so "Shoulder" maps to the id and back to "Shoulders".
    ''' </summary>
    Public Function getSlotName(ByVal id As String) As String
        'given a slot number, returns the slot name, or the input if unknown
        Dim rString As String = id

        Select Case id
            Case "1"
                rString = "Head"
            Case "2"
                rString = "Neck"
            Case "3"
                rString = "Shoulders"
            Case "4"
                rString = "Shirt"
            Case "5"
                rString = "Chest"
            Case "6"
                rString = "Waist"
            Case "7"
                rString = "Legs"
            Case "8"
                rString = "Feet"
            Case "9"
                rString = "Wrist"
            Case "10"
                rString = "Hands"
            Case "11"
                rString = "Finger"
            Case "12"
                rString = "Trinket"
            Case "13"
                rString = "OneHanded"
            Case "14"
                rString = "Shield"
            Case "16"
                rString = "Back"
            Case "17"
                rString = "TwoHanded"
            Case "19"
                rString = "Tabard"
            Case "21"
                rString = "MainHand"
            Case "23"
                rString = "OffHand"
            Case "28"
                rString = "Relic"
        End Select

        Return rString
    End Function

    Public Function getSlotID(ByVal slot As String) As String
        'given a slot name, returns the slot number, or the input if unknown
        Dim rString As String = slot

        Select Case slot
            Case "Head"
                rString = "1"
            Case "Neck"
                rString = "2"
            Case "Shoulders"
                rString = "3"
            Case "Shoulder"
                rString = "3"
            Case "Shirt"
                rString = "4"
            Case "Chest"
                rString = "5"
            Case "Waist"
                rString = "6"
            Case "Legs"
                rString = "7"
            Case "Feet"
                rString = "8"
            Case "Wrist"
                rString = "9"
            Case "Hands"
                rString = "10"
            Case "Finger"
                rString = "11"
            Case "Trinket"
                rString = "12"
            Case "OneHanded"
                rString = "13"
            Case "Shield"
                rString = "14"
            Case "Back"
                rString = "16"
            Case "TwoHanded"
                rString = "17"
            Case "Tabard"
                rString = "19"
            Case "MainHand"
                rString = "21"
            Case "OffHand"
                rString = "23"
            Case "Relic"
                rString = "28"
        End Select

        Return rString
    End Function

    ''' <summary>
    ''' Returns "1" for True and "0" for False.
    ''' </summary>
    Public Function checkCheck(ByVal element As Boolean) As String
        Dim check As String = "0"
        If element = True Then
            check = "1"
        Else
            check = "0"
        End If
        Return check
    End Function
End Module
