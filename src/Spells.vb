''' <summary>
''' Simulates single spell casts for a combat simulation and works out average damage and tooltip
''' figures from the same formulas. Each do-spell routine rolls a hit and a crit, scales the base
''' damage by talent multipliers from TalentsHash and stored character values, and appends a
''' comma-separated entry to the shared rawDamage list. A crit also appends a 6 or 10 marker and
''' starts clearcasting, while other casts pass the clearcasting state to checkClearcasting. The
''' caller owns the clearcasting, Flame Shock, Unleash and charge state and passes it in ByRef, so a
''' doUnleashElements hit arms the bonus that doLavaBurst consumes. The Model functions return
''' expected damage weighted by hit and crit, and the Stat functions format low–high ranges as text.
''' </summary>
Module Spells
    'The below parts handle the various spells and build them into a string for the simulation

    Sub doLightningBolt(ByVal misspct, ByVal overload, ByVal currenttime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef clearcastingstart, ByVal eleoathbonus, ByVal splo, ByVal sphi, ByVal extraSP)
        'Simulates Lightning Bolt.  First: miss/hit.  If hit: normal damage (if not overloading), and check for clearcasting.  If miss: no damage, need to force a clearcasting check.
        Dim hit As Short
        ' spelldmg is an Integer, so each multiply-and-assign below rounds the running damage to a
        ' whole number before the next factor is applied.
        Dim rng, spelldmg As Integer
        Dim critdec, critmult, critbonus As Decimal
        ' checkForHit returns 1 on a hit; any other value takes the miss branch, which logs zero
        ' damage.
        hit = checkForHit(CDec(misspct))
        If hit = 1 Then
            'if spell is fully resisted, skip directly to else, no normal damage, no need for clearcast if overload since no clearcast available on initial LO cast
            rng = RandomNumber(splo, sphi)
            ' Unlike Lava Burst and the shocks, Lightning Bolt adds extraSP to StoredSpellDmg
            ' before the coefficient is applied.
            spelldmg = rng + (StoredSpellDmg + extraSP) * Coefficients("LB")
            spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))
            ' StoredGoLBCheck is added to the Concussion multiplier rather than applied as a
            ' separate factor, so the two stack additively.
            spelldmg = spelldmg * (TalentsHash("Concuss") + StoredGoLBCheck)
            ' Lightning Bolt and Chain Lightning pass 0 as the second argument of checkForCrit,
            ' while the other spells pass 1; a result of 2 marks a crit.
            critdec = checkForCrit(StoredCritPerc, 0)
            If critdec = 2 Then
                critmult = 0.5
                If StoredMetaCrit = 1 Then
                    critmult = 0.545
                End If
                ' The crit bonus is 0.5 times 2, so a crit doubles the damage; with StoredMetaCrit
                ' set it is 0.545 times 2, so 1000 becomes 2090.
                critmult = critmult * 2
                critbonus = spelldmg * critmult
                spelldmg = spelldmg + critbonus
            End If
            spelldmg = spelldmg * TalentsHash("CurseOE")
            ' The clearcasting bonus depends on the state at the start of the cast, before this
            ' cast's own crit or check can change it.
            If clearcastingstate = 1 Then
                spelldmg = spelldmg * eleoathbonus
            End If
            ' An overload value of 4 marks a copy cast: it is cut to 75 percent, so 2000 becomes
            ' 1500, and further down it leaves every clearcasting variable untouched.
            If overload = 4 Then
                spelldmg = spelldmg * 0.75
            End If
            ' The entry is logged before the clearcasting update, so its fourth field records the
            ' state in effect for this hit; the fields are overload, damage, crit flag,
            ' clearcasting state and time.
            rawDamage.Add(overload & "," & spelldmg.ToString & "," & critdec.ToString & "," & clearcastingstate & "," & currenttime)
            ' A crit logs a 6 marker when clearcasting was off and a 10 when it was already on,
            ' then refreshes it: CLEARCAST is set to 2 and the start time to the current time.
            If critdec = 2 And overload <> 4 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
                clearcastingstart = currenttime
            ElseIf overload <> 4 Then
                ' The ByRef state is routed through Integer locals and written back afterwards, so
                ' the caller sees whatever checkClearcasting changes.
                Dim CLtemp, CCStatetemp As Integer
                CLtemp = CLEARCAST
                CCStatetemp = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
        Else
            ' On a miss the check runs before logging, so unlike the hit path the logged state
            ' already includes this cast's update.
            If overload <> 4 Then
                Dim CLtemp As Integer = CLEARCAST
                Dim CCStatetemp As Integer = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
            rawDamage.Add(overload & ",0,0," & clearcastingstate & "," & currenttime)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same path as doLightningBolt, but an active Flame Shock can force the crit, the
    ''' crit bonus grows with LavaFlo, a pending Unleash bonus is consumed, and no extraSP term is
    ''' added.
    ''' </summary>
    Sub doLavaBurst(ByVal misspct, ByVal overload, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef clearcastingstart, ByVal FlameShockActive, ByVal eleoathbonus, ByRef UnleashActive, ByVal splo, ByVal sphi)
        'To handle Lava Bursts.
        Dim hit As Short
        Dim rng, spelldmg As Integer
        Dim critdec, critmult, critbonus As Decimal
        hit = checkForHit(CDec(misspct))
        If hit = 1 Then
            ' critdec starts at 1 so that it has a value before either branch assigns it.
            critdec = 1
            ' An active Flame Shock makes Lava Burst always crit, and no crit roll is made. As in
            ' the other spells, 2 means crit, and it is logged in that field.
            If FlameShockActive = 1 Then
                critdec = 2
            Else
                critdec = checkForCrit(StoredCritPerc, 1)
            End If
            rng = RandomNumber(splo, sphi)
            spelldmg = rng + (StoredSpellDmg * Coefficients("LvB"))
            spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))
            ' CallFla and StoredGoLvBCheck join Concussion in one additive multiplier; for
            ' example, values of 1.05, 0.1 and 0.05 give a factor of 1.2.
            spelldmg = spelldmg * (TalentsHash("Concuss") + TalentsHash("CallFla") + StoredGoLvBCheck)
            If critdec = 2 Then
                'gotta handle crits.  normal crit check
                critmult = 0.5
                If StoredMetaCrit = 1 Then
                    critmult = 0.545
                End If
                ' With LavaFlo 0 and no meta the bonus is 0.5 × 2 = 1.0; a LavaFlo of 0.2 makes it
                ' 0.5 × 2.2 = 1.1, so 1000 crits for 2100.
                critmult = critmult * (2 + TalentsHash("LavaFlo"))  'for Lava Flow
                critbonus = spelldmg * critmult
                spelldmg = spelldmg + critbonus
            End If
            spelldmg = spelldmg * TalentsHash("CurseOE")
            If clearcastingstate = 1 Then
                spelldmg = spelldmg * eleoathbonus
            End If
            ' Only a hit that is not an overload copy consumes the Unleash bonus: it adds 30
            ' percent and clears the ByRef flag, so the next Lava Burst gets no bonus unless
            ' doUnleashElements hits again; a miss leaves the flag set.
            If UnleashActive = 1 And overload <> 4 Then
                spelldmg = spelldmg * 1.3
                UnleashActive = 0
            End If
            If overload = 4 Then
                spelldmg = spelldmg * 0.75
            End If
            rawDamage.Add(overload & "," & spelldmg.ToString & "," & critdec.ToString & "," & clearcastingstate & "," & currentTime)
            If critdec = 2 And overload <> 4 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
                clearcastingstart = currentTime
            ElseIf overload <> 4 Then
                Dim CLtemp, CCStatetemp As Integer
                CLtemp = CLEARCAST
                CCStatetemp = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
        Else
            ' As with the other spells, an overload copy that misses skips the clearcasting check.
            If overload <> 4 Then
                Dim CLtemp, CCStatetemp As Integer
                CLtemp = CLEARCAST
                CCStatetemp = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
            rawDamage.Add(overload & ",0,0," & clearcastingstate & "," & currentTime)
        End If
    End Sub
    ''' <summary>
    ''' Logs under the fixed id 2 and has no overload path, so every crit starts clearcasting and
    ''' every other outcome, a miss included, calls checkClearcasting.
    ''' </summary>
    Sub doFlameShock(ByVal misspct, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef clearcastingstart, ByRef FlameShockActive, ByVal eleoathbonus, ByVal splo, ByVal sphi)
        Dim hit As Short
        Dim rng, spelldmg As Integer
        Dim critdec, critmult, critbonus As Decimal
        hit = checkForHit(CDec(misspct))
        If hit = 1 Then
            rng = RandomNumber(splo, sphi)
            spelldmg = rng + (StoredSpellDmg * Coefficients("FS"))
            spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))
            spelldmg = spelldmg * TalentsHash("Concuss")
            critdec = checkForCrit(StoredCritPerc, 1)
            If critdec = 2 Then
                critmult = 0.5
                If StoredMetaCrit = 1 Then
                    critmult = 0.545
                End If
                critmult = critmult * 2
                critbonus = spelldmg * critmult
                spelldmg = spelldmg + critbonus
            End If
            spelldmg = spelldmg * TalentsHash("CurseOE") 'for Elemental Occulsion
            If clearcastingstate = 1 Then
                spelldmg = spelldmg * eleoathbonus
            End If
            rawDamage.Add("2," & spelldmg.ToString & "," & critdec.ToString & "," & clearcastingstate & "," & currentTime)
            ' A hit sets the ByRef Flame Shock flag that doLavaBurst later reads to skip its crit
            ' roll; the miss branch clears it.
            FlameShockActive = 1
            If critdec = 2 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
                clearcastingstart = currentTime
            Else
                Dim CLtemp, CCStatetemp As Integer
                CLtemp = CLEARCAST
                CCStatetemp = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
        Else
            ' The miss path runs the clearcasting check before logging, as the other miss branches
            ' do, so the logged state already reflects the check.
            Dim CLtemp, CCStatetemp As Integer
            CLtemp = CLEARCAST
            CCStatetemp = clearcastingstate
            checkClearcasting(CLtemp, CCStatetemp)
            clearcastingstate = CCStatetemp
            CLEARCAST = CLtemp
            rawDamage.Add("2,0,0," & clearcastingstate & "," & currentTime)
            FlameShockActive = 0
        End If
    End Sub
    ''' <summary>
    ''' Mirrors doLightningBolt with the CL coefficient and extraSP, but its Concussion multiplier
    ''' has no StoredGoLBCheck term.
    ''' </summary>
    Sub doChainLightning(ByVal misspct, ByVal overload, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef clearcastingstart, ByVal eleoathbonus, ByVal splo, ByVal sphi, ByVal extraSP)
        Dim hit As Short
        Dim rng, spelldmg As Integer
        Dim critdec, critmult, critbonus As Decimal
        hit = checkForHit(CDec(misspct))
        If hit = 1 Then
            rng = RandomNumber(splo, sphi)
            spelldmg = rng + (StoredSpellDmg + extraSP) * Coefficients("CL")
            spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))
            spelldmg = spelldmg * TalentsHash("Concuss")
            critdec = checkForCrit(StoredCritPerc, 0)
            If critdec = 2 Then
                critmult = 0.5
                If StoredMetaCrit = 1 Then
                    critmult = 0.545
                End If
                critmult = critmult * 2
                critbonus = spelldmg * critmult
                spelldmg = spelldmg + critbonus
            End If
            spelldmg = spelldmg * TalentsHash("CurseOE")
            If clearcastingstate = 1 Then
                spelldmg = spelldmg * eleoathbonus
            End If
            If overload = 4 Then        'note that most LO to CL change has been canceled, since 2.1.  overload only 4 if not talented.
                spelldmg = spelldmg * 0.75
            End If
            rawDamage.Add(overload & "," & spelldmg.ToString & "," & critdec.ToString & "," & clearcastingstate & "," & currentTime)
            If critdec = 2 And overload <> 4 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
                clearcastingstart = currentTime
            ElseIf overload <> 4 Then
                Dim CLtemp, CCStatetemp As Integer
                CLtemp = CLEARCAST
                CCStatetemp = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
        Else
            If overload <> 4 Then
                Dim CLtemp As Integer = CLEARCAST
                Dim CCStatetemp As Integer = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
            rawDamage.Add(overload & ",0,0," & clearcastingstate & "," & currentTime)
        End If
    End Sub
    ''' <summary>
    ''' Computes one tick of Flame Shock damage over time with no hit roll; dmgbonus here is spell
    ''' power added through the FSDoT coefficient, and logging and state are left to the caller.
    ''' </summary>
    Function doFlameShockDoT(ByVal fsdotav, ByVal dmgbonus, ByVal CCActive, ByVal eleoathbonus) As String()
        'this handles damage done while FS DoTs the victim
        Dim spellDmg As Integer
        Dim spellCrit, critbonus As Decimal
        spellDmg = fsdotav + (dmgbonus * Coefficients("FSDoT"))
        spellDmg = spellDmg * (1 + TalentsHash("ElePrec"))
        ' LavaDoT joins Concussion additively, and ticks get no CurseOE factor.
        spellDmg = spellDmg * (TalentsHash("Concuss") + TalentsHash("LavaDoT"))
        ' Here the clearcasting bonus comes before the crit, the reverse of the direct spells; the
        ' product is the same apart from intermediate rounding.
        If CCActive = 1 Then
            spellDmg = spellDmg * eleoathbonus
        End If
        spellCrit = checkForCrit(StoredCritPerc, 1)
        If spellCrit = 2 Then
            'here for crits
            Dim critmult As Decimal = 0.5
            If StoredMetaCrit = 1 Then
                critmult = 0.545
            End If
            critmult = critmult * 2
            critbonus = spellDmg * critmult
            spellDmg = spellDmg + critbonus
        End If
        ' returnString(1) gives two slots: index 0 holds the damage and index 1 holds the crit
        ' flag, with 2 meaning a crit, both converted to text on assignment.
        Dim returnString(1) As String
        returnString(0) = spellDmg
        returnString(1) = spellCrit
        Return returnString
    End Function
    ''' <summary>
    ''' Logs under id 14; unlike the other direct spells, a crit here never starts clearcasting,
    ''' because every outcome goes through checkClearcasting and there is no clearcastingstart
    ''' parameter.
    ''' </summary>
    Sub doUnleashElements(ByVal misspct, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef UnleashActive, ByVal eleoathbonus, ByVal splo, ByVal sphi)
        Dim hit As Short
        Dim rng, spelldmg As Integer
        Dim critdec, critmult, critbonus As Decimal
        hit = checkForHit(CDec(misspct))
        If hit = 1 Then
            rng = RandomNumber(splo, sphi)
            spelldmg = rng + (StoredSpellDmg * Coefficients("UE"))
            ' This spell gets no Concussion multiplier.
            spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))  'for Elemental Precision
            critdec = checkForCrit(StoredCritPerc, 1)
            If critdec = 2 Then
                critmult = 0.5
                If StoredMetaCrit = 1 Then
                    critmult = 0.545
                End If
                critmult = critmult * 2
                critbonus = spelldmg * critmult
                spelldmg = spelldmg + critbonus
            End If
            spelldmg = spelldmg * TalentsHash("CurseOE")
            If clearcastingstate = 1 Then
                spelldmg = spelldmg * eleoathbonus
            End If
            rawDamage.Add("14," & spelldmg.ToString & "," & critdec.ToString & "," & clearcastingstate & "," & currentTime)
            'clearcasting check
            Dim CLtemp, CCStatetemp As Integer
            CLtemp = CLEARCAST
            CCStatetemp = clearcastingstate
            checkClearcasting(CLtemp, CCStatetemp)
            clearcastingstate = CCStatetemp
            CLEARCAST = CLtemp
            ' Only a hit arms the Unleash bonus that doLavaBurst consumes.
            UnleashActive = 1
        Else
            Dim CLtemp, CCStatetemp As Integer
            CLtemp = CLEARCAST
            CCStatetemp = clearcastingstate
            checkClearcasting(CLtemp, CCStatetemp)
            clearcastingstate = CCStatetemp
            CLEARCAST = CLtemp
            rawDamage.Add("14,0,0," & clearcastingstate & "," & currentTime)
        End If
    End Sub
    ''' <summary>
    ''' Same path as doFlameShock under id 16, but it sets no damage-over-time flag.
    ''' </summary>
    Sub doEarthShock(ByVal misspct, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef clearcastingstart, ByVal eleoathbonus, ByVal splo, ByVal sphi)
        Dim hit As Short
        Dim rng, spelldmg As Integer
        Dim critdec, critmult, critbonus As Decimal
        hit = checkForHit(CDec(misspct))
        If hit = 1 Then
            rng = RandomNumber(splo, sphi)
            spelldmg = rng + (StoredSpellDmg * Coefficients("ES"))
            spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))
            spelldmg = spelldmg * TalentsHash("Concuss")
            critdec = checkForCrit(StoredCritPerc, 1)
            If critdec = 2 Then
                critmult = 0.5
                If StoredMetaCrit = 1 Then
                    critmult = 0.545
                End If
                critmult = critmult * 2
                critbonus = spelldmg * critmult
                spelldmg = spelldmg + critbonus
            End If
            spelldmg = spelldmg * TalentsHash("CurseOE")
            If clearcastingstate = 1 Then
                spelldmg = spelldmg * eleoathbonus
            End If
            rawDamage.Add("16," & spelldmg.ToString & "," & critdec.ToString & "," & clearcastingstate & "," & currentTime)
            If critdec = 2 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
                clearcastingstart = currentTime
            Else
                Dim CLtemp, CCStatetemp As Integer
                CLtemp = CLEARCAST
                CCStatetemp = clearcastingstate
                checkClearcasting(CLtemp, CCStatetemp)
                clearcastingstate = CCStatetemp
                CLEARCAST = CLtemp
            End If
        Else
            Dim CLtemp, CCStatetemp As Integer
            CLtemp = CLEARCAST
            CCStatetemp = clearcastingstate
            checkClearcasting(CLtemp, CCStatetemp)
            clearcastingstate = CCStatetemp
            CLEARCAST = CLtemp
            rawDamage.Add("16,0,0," & clearcastingstate & "," & currentTime)
        End If
    End Sub
    ''' <summary>
    ''' Logs under id 17 and appends ChargeBuildTime as a sixth field; it runs no clearcasting check
    ''' and changes none of its ByRef arguments.
    ''' </summary>
    Sub doFulmination(ByVal misspct, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef clearcastingstart, ByVal eleoathbonus, ByVal splo, ByVal sphi, ByVal lscharges, ByVal ChargeBuildTime)
        Dim hit As Short
        Dim rng, spelldmg As Integer
        Dim critdec, critmult, critbonus As Decimal
        hit = checkForHit(CDec(misspct))
        If hit = 1 Then
            ' splo serves as a fixed base, with no random roll.
            rng = splo
            spelldmg = rng + (StoredSpellDmg * Coefficients("Ful"))
            spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))
            'part below is due to the removal of the LS/Fulmination max cap 4/4/06
            spelldmg = spelldmg * 1.15
            ' Only charges above three add damage: 7 charges give a factor of 4, and 3 charges
            ' give 0.
            spelldmg = spelldmg * (lscharges - 3)
            critdec = checkForCrit(StoredCritPerc, 1)
            If critdec = 2 Then
                critmult = 0.5
                If StoredMetaCrit = 1 Then
                    critmult = 0.545
                End If
                critmult = critmult * 2
                critbonus = spelldmg * critmult
                spelldmg = spelldmg + critbonus
            End If
            spelldmg = spelldmg * TalentsHash("CurseOE")
            If clearcastingstate = 1 Then
                spelldmg = spelldmg * eleoathbonus
            End If
            ' No crit marker or clearcasting change follows, even on a crit.
            rawDamage.Add("17," & spelldmg.ToString & "," & critdec.ToString & "," & clearcastingstate & "," & currentTime & "," & ChargeBuildTime)
        Else
            rawDamage.Add("17,0,0," & clearcastingstate & "," & currentTime & "," & ChargeBuildTime)
        End If
    End Sub
    ''' <summary>
    ''' Rolls from 1 to 100 against the RollingThunder talent value; on a proc it adds one charge,
    ''' up to a cap of 9, and logs a 98 entry with the current count.
    ''' </summary>
    Sub doRollingThunder(ByRef LSCharges As Object, ByRef ChargeBuildTime As Object, ByVal currentTime As Object, ByVal FulminationCastTime As Object)
        Dim proc As Integer
        proc = RandomNumber(1, 100)
        ' For example, a talent value of 60 procs on any roll of 60 or lower.
        If proc <= TalentsHash("RollingThunder") Then
            ' At 9 charges the count stays the same, but the 98 entry is still logged.
            If LSCharges < 9 Then
                LSCharges = LSCharges + 1
                ' ChargeBuildTime records the time since FulminationCastTime only on the increment
                ' that reaches StoredFulmCharge exactly, so later charges leave it unchanged.
                If LSCharges = StoredFulmCharge Then
                    ChargeBuildTime = currentTime - FulminationCastTime
                End If
            End If
            ' The entry holds the id and the charge count, followed by a trailing comma.
            rawDamage.Add("98," & LSCharges & ",")
        End If
    End Sub

    'the below section calculates a spell's average damage, for use in the brute force optimizer and the DPS parts of the stat window
    Function doLavaBurstModel(ByVal lvbav, ByVal critdec, ByVal hitpct, ByVal dmgbonus)
        Dim spellDmg As Integer
        Dim critBonus, critBase As Decimal
        ' Expected Lava Burst damage: every hit is counted as a crit, as doLavaBurst does when
        ' Flame Shock is active, so the crit bonus is weighted by hitpct alone.
        spellDmg = lvbav + (StoredSpellDmg * Coefficients("LvB"))
        spellDmg = spellDmg * (1 + TalentsHash("ElePrec"))
        spellDmg = spellDmg * (TalentsHash("Concuss") + TalentsHash("CallFla") + StoredGoLvBCheck)
        critBase = 0.5
        If StoredMetaCrit = 1 Then
            critBase = 0.545
        End If
        critBase = critBase * (2 + TalentsHash("LavaFlo"))
        critBonus = spellDmg * critBase
        ' Worked example with no talents or meta: a base of 1000 gives a bonus of 1000, which
        ' times hitpct 0.9 is 900, for 1900.
        critBonus = critBonus * hitpct
        spellDmg = spellDmg + critBonus
        'Elemental Occulsion changes, 2/1/06
        spellDmg = spellDmg * TalentsHash("CurseOE")
        ' Clearcasting is modelled as up 30 percent of the time, scaled by hitpct, with a 50
        ' percent bonus; at hitpct 0.9 the factor is 1 + 0.27 × 0.5 = 1.135, taking 1900 to about
        ' 2156.
        Dim CCActivePct As Decimal = 0.3 * hitpct
        spellDmg = spellDmg * (1 + (CCActivePct * 0.5))
        ' The hit chance is applied again here, after the crit and clearcasting weighting, so 2156
        ' × 0.9 gives about 1940.
        spellDmg = spellDmg * hitpct
        ' dmgbonus is a final multiplier here, unlike doFlameShockDoTModel, where it is spell
        ' power.
        spellDmg = Math.Round(spellDmg * dmgbonus, 0)
        Return spellDmg
    End Function

    Function doFlameShockDoTModel(ByVal fsdotav, ByVal dmgbonus, ByVal critdec)
        Dim spellDmg As Integer
        Dim critbonus, critBase As Decimal
        ' Expected Flame Shock tick: dmgbonus is spell power fed through the FSDoT coefficient,
        ' and no hit, CurseOE or clearcasting factor is applied.
        spellDmg = fsdotav + (dmgbonus * Coefficients("FSDoT"))
        spellDmg = spellDmg * (1 + TalentsHash("ElePrec"))
        spellDmg = spellDmg * (TalentsHash("LavaDoT") + TalentsHash("Concuss"))
        critBase = 0.5
        If StoredMetaCrit = 1 Then
            critBase = 0.545
        End If
        critBase = critBase * 2
        critbonus = spellDmg * critBase
        ' critdec - 1 weights the crit bonus, so 1000 with no meta and critdec 1.25 gains 250,
        ' giving 1250.
        critbonus = critbonus * (critdec - 1)
        spellDmg = spellDmg + critbonus
        Return spellDmg
    End Function

    Function doGenericSpellModel(ByVal dmgav As Integer, ByVal critdec As Decimal, ByVal hitpct As Decimal, ByVal dmgbonus As Integer, ByVal Spell As String, ByVal useConcussion As Integer) As Object
        'note: all variables are the avg out value, not the raw expected value
        Dim spelldmg As Integer
        Dim critmult, critdmg As Decimal
        ' Expected damage for any spell that Coefficients knows by the Spell key; useConcussion 0
        ' skips the Concussion factor entirely, and for "LB" that factor also includes
        ' StoredGoLBCheck.
        spelldmg = dmgav + (StoredSpellDmg * Coefficients(Spell))
        spelldmg = spelldmg * (1 + TalentsHash("ElePrec"))  'for Elemental Precision
        If useConcussion = 1 Then
            If Spell = "LB" Then
                spelldmg = spelldmg * (TalentsHash("Concuss") + StoredGoLBCheck)
            Else
                spelldmg = spelldmg * (TalentsHash("Concuss"))
            End If
        End If
        ' With StoredFulmCharge 7 the damage is multiplied by 1.15 × 4 = 4.6.
        If Spell = "Ful" Then
            spelldmg = spelldmg * 1.15
            ' The charges above three count, as in doFulmination.
            spelldmg = spelldmg * (StoredFulmCharge - 3)
        End If
        critmult = 0.5
        If StoredMetaCrit = 1 Then
            critmult = 0.545
        End If
        critmult = critmult * 2
        critdmg = spelldmg * critmult
        ' critdec 1.3 with no meta adds 0.3 of the damage, so 1000 becomes 1300; with meta the
        ' bonus is 1000 × 1.09 × 0.3 = 327.
        critdmg = critdmg * (critdec - 1)
        spelldmg = spelldmg + critdmg
        spelldmg = spelldmg * TalentsHash("CurseOE")    'for Elemental Occulsion
        spelldmg = spelldmg * hitpct
        ' dmgbonus is declared Integer, so a fractional multiplier passed in is rounded to a whole
        ' number before it is used.
        spelldmg = Math.Round(spelldmg * dmgbonus, 0)
        Return spelldmg
    End Function

    Function doLightningBoltStat()
        ' Takes the low and high base damage from the first two comma-separated fields of the LB85
        ' entry in Variables.Spells.
        Dim rngarray() As String = Split(Variables.Spells("LB85"), ",", -1, CompareMethod.Binary)
        Dim spellDmgBaseLow, spellDmgBaseHigh As Integer
        spellDmgBaseLow = rngarray(0) + (StoredSpellDmg * Coefficients("LB"))
        spellDmgBaseHigh = rngarray(1) + (StoredSpellDmg * Coefficients("LB"))
        spellDmgBaseLow = spellDmgBaseLow * (1 + TalentsHash("ElePrec"))
        ' Applies the same talent scaling as doLightningBolt, once to each end of the range.
        spellDmgBaseLow = spellDmgBaseLow * (TalentsHash("Concuss") + StoredGoLBCheck)
        spellDmgBaseHigh = spellDmgBaseHigh * (1 + TalentsHash("ElePrec"))
        spellDmgBaseHigh = spellDmgBaseHigh * (TalentsHash("Concuss") + StoredGoLBCheck)
        Dim critDec As Decimal = 0.5
        If StoredMetaCrit = 1 Then
            critDec = 0.545
        End If
        critDec = critDec * 2
        Dim critDmgLow, critDmgHigh As Decimal
        ' Crit values are rounded after doubling; for example, a 1000–1100 range crits for
        ' 2000–2200, or 2090–2299 with meta.
        critDmgLow = Math.Round((spellDmgBaseLow * critDec) + spellDmgBaseLow, 0)
        critDmgHigh = Math.Round((spellDmgBaseHigh * critDec) + spellDmgBaseHigh, 0)
        'Elemental Occulusion changes, 2/1/06
        spellDmgBaseLow = spellDmgBaseLow * TalentsHash("CurseOE")
        spellDmgBaseHigh = spellDmgBaseHigh * TalentsHash("CurseOE")
        ' CurseOE comes after the crit step, the same order the simulation uses.
        critDmgLow = critDmgLow * TalentsHash("CurseOE")
        critDmgHigh = critDmgHigh * TalentsHash("CurseOE")
        Dim clearcastMultiplier As Decimal
        Dim spellDmgCLMin, spellDmgCLMax, critDmgCLMin, critDmgCLMax As Integer
        ' The clearcasting factor for the "With CC up" ranges is fixed here, while the simulation
        ' multiplies by eleoathbonus.
        clearcastMultiplier = 11 / 10
        ' Assigning to Integer rounds the 1.1 products, so 1000–1100 becomes 1100–1210 and
        ' 2000–2200 becomes 2200–2420.
        spellDmgCLMin = spellDmgBaseLow * clearcastMultiplier
        spellDmgCLMax = spellDmgBaseHigh * clearcastMultiplier
        critDmgCLMin = critDmgLow * clearcastMultiplier
        critDmgCLMax = critDmgHigh * clearcastMultiplier
        Dim returnstring As String
        ' Each line ends with vbNewLine, so callers can join the results into one block.
        returnstring = "Lightning Bolt Damage: " & spellDmgBaseLow & " - " & spellDmgBaseHigh & " (With CC up: " & spellDmgCLMin & " - " & spellDmgCLMax & ")" & vbNewLine
        returnstring = returnstring & "Lightning Bolt Crit Damage: " & critDmgLow & " - " & critDmgHigh & " (With CC up: " & critDmgCLMin & " - " & critDmgCLMax & ")" & vbNewLine
        Return returnstring
    End Function

    Function doLavaBurstStat()
        ' Same layout as doLightningBoltStat, using the LvB85 entry, the Lava Burst talent
        ' multipliers and the LavaFlo crit bonus.
        Dim rngarray() As String = Split(Variables.Spells("LvB85"), ",", -1, CompareMethod.Binary)
        Dim spellDmgBaseLow, spellDmgBaseHigh As Integer
        spellDmgBaseLow = rngarray(0) + (StoredSpellDmg * Coefficients("LvB"))
        spellDmgBaseHigh = rngarray(1) + (StoredSpellDmg * Coefficients("LvB"))
        spellDmgBaseLow = spellDmgBaseLow * (1 + TalentsHash("ElePrec"))
        spellDmgBaseLow = spellDmgBaseLow * (TalentsHash("Concuss") + TalentsHash("CallFla") + StoredGoLvBCheck)
        spellDmgBaseHigh = spellDmgBaseHigh * (1 + TalentsHash("ElePrec"))
        spellDmgBaseHigh = spellDmgBaseHigh * (TalentsHash("Concuss") + TalentsHash("CallFla") + StoredGoLvBCheck)
        Dim critDec As Decimal = 0.5
        If StoredMetaCrit = 1 Then
            critDec = 0.545
        End If
        ' With LavaFlo 0.2 and no meta, a 1000–1100 range crits for 2100–2310.
        critDec = critDec * (2 + TalentsHash("LavaFlo"))
        Dim critDmgLow, critDmgHigh As Decimal
        critDmgLow = Math.Round((spellDmgBaseLow * critDec) + spellDmgBaseLow, 0)
        critDmgHigh = Math.Round((spellDmgBaseHigh * critDec) + spellDmgBaseHigh, 0)
        'Elemental Occulusion changes, 2/1/06
        spellDmgBaseLow = spellDmgBaseLow * TalentsHash("CurseOE")
        spellDmgBaseHigh = spellDmgBaseHigh * TalentsHash("CurseOE")
        critDmgLow = critDmgLow * TalentsHash("CurseOE")
        critDmgHigh = critDmgHigh * TalentsHash("CurseOE")
        Dim clearcastMultiplier As Decimal
        Dim spellDmgCLMin, spellDmgCLMax, critDmgCLMin, critDmgCLMax As Integer
        clearcastMultiplier = 11 / 10
        spellDmgCLMin = spellDmgBaseLow * clearcastMultiplier
        spellDmgCLMax = spellDmgBaseHigh * clearcastMultiplier
        critDmgCLMin = critDmgLow * clearcastMultiplier
        critDmgCLMax = critDmgHigh * clearcastMultiplier
        Dim returnstring As String
        returnstring = "Lava Burst Damage: " & spellDmgBaseLow & " - " & spellDmgBaseHigh & " (With CC up: " & spellDmgCLMin & " - " & spellDmgCLMax & ")" & vbNewLine
        returnstring = returnstring & "Lava Burst Crit Damage: " & critDmgLow & " - " & critDmgHigh & " (With CC up: " & critDmgCLMin & " - " & critDmgCLMax & ")" & vbNewLine
        Return returnstring
    End Function
End Module
