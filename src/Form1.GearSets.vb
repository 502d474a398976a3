' Saves, loads and deletes named gear sets, and checks inputs before a model run. Each set lives
' in GearSetHash as one string with three "."-separated sections. The first holds the set name and
' 17 item IDs, the second 17 gems, the third 17 enchants, with fields separated by commas. Loading
' splits that string back into the slot combos and the CurrentGems and CurrentEnchants
' dictionaries while LoadDisable is set, then recalculates, runs the model and refreshes the
' compare and gem boxes. checkValues and sanityCheck only report whether required fields are
' filled in.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The slot order used here must match the indices read back in SetLoadButton_Click, because
    ''' fields are found by position, not by name.
    ''' </summary>
    Private Sub SetSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSaveButton.Click
        ' "." and "," separate the saved fields, so the set name is saved without them.
        SetCombo.Text = SetCombo.Text.Replace(".", "").Replace(",", "")
        ' A name made up only of "." and "," is empty after stripping, so nothing is saved.
        If SetCombo.Text <> "" Then
            Dim TempString = ""
            ' The name is the first field, so on load ItemSplit(0) is the name and the item IDs
            ' run from ItemSplit(1) to ItemSplit(17).
            TempString = TempString & SetCombo.Text & ","
            TempString = TempString & getItemIDFromName(HeadCombo.Text) & ","
            TempString = TempString & getItemIDFromName(NeckCombo.Text) & ","
            TempString = TempString & getItemIDFromName(ShouldersCombo.Text) & ","
            TempString = TempString & getItemIDFromName(BackCombo.Text) & ","
            TempString = TempString & getItemIDFromName(ChestCombo.Text) & ","
            TempString = TempString & getItemIDFromName(WristCombo.Text) & ","
            TempString = TempString & getItemIDFromName(MainHandCombo.Text) & ","
            TempString = TempString & getItemIDFromName(OffHandCombo.Text) & ","
            TempString = TempString & getItemIDFromName(RelicCombo.Text) & ","
            TempString = TempString & getItemIDFromName(HandsCombo.Text) & ","
            TempString = TempString & getItemIDFromName(WaistCombo.Text) & ","
            TempString = TempString & getItemIDFromName(LegsCombo.Text) & ","
            TempString = TempString & getItemIDFromName(FeetCombo.Text) & ","
            TempString = TempString & getItemIDFromName(Finger1Combo.Text) & ","
            TempString = TempString & getItemIDFromName(Finger2Combo.Text) & ","
            TempString = TempString & getItemIDFromName(Trinket1Combo.Text) & ","
            ' The last item ends with "." instead of "," so that loading can split the string into
            ' items, gems and enchants. No saved field may contain "." or "," or the indices used
            ' on load shift; the set name had them taken out above.
            TempString = TempString & getItemIDFromName(Trinket2Combo.Text) & "."
            ' The gem section is read back as GemSplit(0) to GemSplit(16) in this slot order. A
            ' gem value holding "." or "," would shift every later field.
            TempString = TempString & CurrentGems("Head") & ","
            TempString = TempString & CurrentGems("Neck") & ","
            TempString = TempString & CurrentGems("Shoulder") & ","
            TempString = TempString & CurrentGems("Back") & ","
            TempString = TempString & CurrentGems("Chest") & ","
            TempString = TempString & CurrentGems("Wrist") & ","
            TempString = TempString & CurrentGems("MainHand") & ","
            TempString = TempString & CurrentGems("OffHand") & ","
            TempString = TempString & CurrentGems("Relic") & ","
            TempString = TempString & CurrentGems("Hands") & ","
            TempString = TempString & CurrentGems("Waist") & ","
            TempString = TempString & CurrentGems("Legs") & ","
            TempString = TempString & CurrentGems("Feet") & ","
            TempString = TempString & CurrentGems("Finger1") & ","
            TempString = TempString & CurrentGems("Finger2") & ","
            TempString = TempString & CurrentGems("Trinket1") & ","
            TempString = TempString & CurrentGems("Trinket2") & "."
            ' Enchants are saved through getEnchantInfo with 0, and the load side passes 1 to turn
            ' the saved field back into what CurrentEnchants holds. The two arguments must stay
            ' paired.
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Head"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Neck"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Shoulder"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Back"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Chest"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Wrist"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("MainHand"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("OffHand"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Relic"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Hands"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Waist"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Legs"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Feet"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Finger1"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Finger2"), 0)) & ","
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Trinket1"), 0)) & ","
            ' No separator follows the last enchant, so the third section splits into exactly 17
            ' fields.
            TempString = TempString & (getEnchantInfo(CurrentEnchants("Trinket2"), 0))

            ' Saving under a name that already exists replaces that set's string. The Contains
            ' check keeps the name listed only once in the combo.
            GearSetHash(SetCombo.Text) = TempString
            If SetCombo.Items.Contains(SetCombo.Text) = False Then
                SetCombo.Items.Add(SetCombo.Text)
            End If
            MessageBox.Show("Set saved")
        End If
    End Sub

    Private Sub SetLoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLoadButton.Click
        ' A name with no saved set, such as one just deleted, loads nothing.
        If SetCombo.Text <> "" And GearSetHash.Contains(SetCombo.Text) Then
            ' LoadDisable stays True while the combos and dictionaries are refilled. It is cleared
            ' only once every slot has its item, gem and enchant.
            LoadDisable = True
            ' All three dictionaries are emptied first because the Add calls below need their slot
            ' keys to be absent.
            CurrentGems.Clear()
            CurrentGear.Clear()
            CurrentEnchants.Clear()
            ' For a saved string like "Raid,101,...,117.g1,...,g17.e1,...,e17", PrimSplit(0) holds
            ' the items, PrimSplit(1) the gems and PrimSplit(2) the enchants.
            Dim PrimSplit = Split(GearSetHash(SetCombo.Text), ".")
            Dim ItemSplit = Split(PrimSplit(0), ",")
            Dim GemSplit = Split(PrimSplit(1), ",")
            Dim EnchantSplit = Split(PrimSplit(2), ",")

            ' Each slot sets its combo to the item name for the saved ID, then passes that combo
            ' text to getItemfromTextbox under the slot key. The key strings must match those used
            ' for CurrentGems and CurrentEnchants.
            HeadCombo.Text = getItemNameFromId(ItemSplit(1))
            getItemfromTextbox("Head", HeadCombo.Text)
            NeckCombo.Text = getItemNameFromId(ItemSplit(2))
            getItemfromTextbox("Neck", NeckCombo.Text)
            ShouldersCombo.Text = getItemNameFromId(ItemSplit(3))
            getItemfromTextbox("Shoulder", ShouldersCombo.Text)
            BackCombo.Text = getItemNameFromId(ItemSplit(4))
            getItemfromTextbox("Back", BackCombo.Text)
            ChestCombo.Text = getItemNameFromId(ItemSplit(5))
            getItemfromTextbox("Chest", ChestCombo.Text)
            WristCombo.Text = getItemNameFromId(ItemSplit(6))
            getItemfromTextbox("Wrist", WristCombo.Text)
            MainHandCombo.Text = getItemNameFromId(ItemSplit(7))
            getItemfromTextbox("MainHand", MainHandCombo.Text)
            OffHandCombo.Text = getItemNameFromId(ItemSplit(8))
            getItemfromTextbox("OffHand", OffHandCombo.Text)
            RelicCombo.Text = getItemNameFromId(ItemSplit(9))
            getItemfromTextbox("Relic", RelicCombo.Text)
            HandsCombo.Text = getItemNameFromId(ItemSplit(10))
            getItemfromTextbox("Hands", HandsCombo.Text)
            WaistCombo.Text = getItemNameFromId(ItemSplit(11))
            getItemfromTextbox("Waist", WaistCombo.Text)
            LegsCombo.Text = getItemNameFromId(ItemSplit(12))
            getItemfromTextbox("Legs", LegsCombo.Text)
            FeetCombo.Text = getItemNameFromId(ItemSplit(13))
            getItemfromTextbox("Feet", FeetCombo.Text)
            Finger1Combo.Text = getItemNameFromId(ItemSplit(14))
            getItemfromTextbox("Finger1", Finger1Combo.Text)
            Finger2Combo.Text = getItemNameFromId(ItemSplit(15))
            getItemfromTextbox("Finger2", Finger2Combo.Text)
            Trinket1Combo.Text = getItemNameFromId(ItemSplit(16))
            getItemfromTextbox("Trinket1", Trinket1Combo.Text)
            Trinket2Combo.Text = getItemNameFromId(ItemSplit(17))
            getItemfromTextbox("Trinket2", Trinket2Combo.Text)
            ' GemSplit(0) to GemSplit(16) follow the slot order used when saving, from Head
            ' through Trinket2.
            CurrentGems.Add("Head", GemSplit(0))
            CurrentGems.Add("Neck", GemSplit(1))
            CurrentGems.Add("Shoulder", GemSplit(2))
            CurrentGems.Add("Back", GemSplit(3))
            CurrentGems.Add("Chest", GemSplit(4))
            CurrentGems.Add("Wrist", GemSplit(5))
            CurrentGems.Add("MainHand", GemSplit(6))
            CurrentGems.Add("OffHand", GemSplit(7))
            CurrentGems.Add("Relic", GemSplit(8))
            CurrentGems.Add("Hands", GemSplit(9))
            CurrentGems.Add("Waist", GemSplit(10))
            CurrentGems.Add("Legs", GemSplit(11))
            CurrentGems.Add("Feet", GemSplit(12))
            CurrentGems.Add("Finger1", GemSplit(13))
            CurrentGems.Add("Finger2", GemSplit(14))
            CurrentGems.Add("Trinket1", GemSplit(15))
            CurrentGems.Add("Trinket2", GemSplit(16))
            ' Passing 1 reverses the getEnchantInfo(…, 0) conversion done on save.
            CurrentEnchants.Add("Head", (getEnchantInfo(EnchantSplit(0), 1)))
            CurrentEnchants.Add("Neck", (getEnchantInfo(EnchantSplit(1), 1)))
            CurrentEnchants.Add("Shoulder", (getEnchantInfo(EnchantSplit(2), 1)))
            CurrentEnchants.Add("Back", (getEnchantInfo(EnchantSplit(3), 1)))
            CurrentEnchants.Add("Chest", (getEnchantInfo(EnchantSplit(4), 1)))
            CurrentEnchants.Add("Wrist", (getEnchantInfo(EnchantSplit(5), 1)))
            CurrentEnchants.Add("MainHand", (getEnchantInfo(EnchantSplit(6), 1)))
            CurrentEnchants.Add("OffHand", (getEnchantInfo(EnchantSplit(7), 1)))
            CurrentEnchants.Add("Relic", (getEnchantInfo(EnchantSplit(8), 1)))
            CurrentEnchants.Add("Hands", (getEnchantInfo(EnchantSplit(9), 1)))
            CurrentEnchants.Add("Waist", (getEnchantInfo(EnchantSplit(10), 1)))
            CurrentEnchants.Add("Legs", (getEnchantInfo(EnchantSplit(11), 1)))
            CurrentEnchants.Add("Feet", (getEnchantInfo(EnchantSplit(12), 1)))
            CurrentEnchants.Add("Finger1", (getEnchantInfo(EnchantSplit(13), 1)))
            CurrentEnchants.Add("Finger2", (getEnchantInfo(EnchantSplit(14), 1)))
            CurrentEnchants.Add("Trinket1", (getEnchantInfo(EnchantSplit(15), 1)))
            CurrentEnchants.Add("Trinket2", (getEnchantInfo(EnchantSplit(16), 1)))
            ' LoadDisable is cleared only after the items, gems and enchants of every slot are in
            ' place, before the recalculation chain runs.
            LoadDisable = False
            ' The chain runs in this order: gear stats, talents, ratings, preRunTasks, which
            ' stores character and stats and checks talents again, then a model run with Nothing,
            ' and finally parsing of its results.
            processGearInfo()
            doTalentCheck()
            updateRatings()
            preRunTasks()
            doModelRun(Nothing)
            parseModelResults()

            ' The compare and gem boxes are refreshed last, after the parsed model results for the
            ' loaded set exist.
            updateCompareBoxes()
            updateGemBoxes()
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the current combo text and removes the name from the list. The text itself stays
    ''' in the combo, and a later load of that name finds no set and does nothing.
    ''' </summary>
    Private Sub SetDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDeleteButton.Click
        If SetCombo.Text <> "" Then
            GearSetHash.Remove(SetCombo.Text)
            SetCombo.Items.Remove(SetCombo.Text)
            MessageBox.Show("Set deleted")
        End If
    End Sub

    ''' <summary>
    ''' Returns False and shows an error when either the spell power or the crit field is blank.
    ''' Only emptiness is checked, not whether the text is a number.
    ''' </summary>
    Private Function checkValues()
        Dim ValueCheck = True

        If (SpellPower.Text = "" Or CritPercent.Text = "") Then
            MessageBox.Show("Enter some stats.", "Invalid Everything", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValueCheck = False
        End If

        Return ValueCheck
    End Function

    ''' <summary>
    ''' Returns False without any message when fight length, mob level or race is blank, or when
    ''' none of the five spell boxes is checked. For example, with all fields filled but only
    ''' Spells_UE checked, it returns True.
    ''' </summary>
    Private Function sanityCheck() As Boolean
        Dim canRun = True

        If FightLength.Text = "" Then
            canRun = False
        End If
        If MobLevel.Text = "" Then
            canRun = False
        End If
        If RaceSelect.Text = "" Then
            canRun = False
        End If
        ' The ElseIf chain stops at the first checked box, so any single checked spell is enough
        ' to allow a run.
        Dim ShouldDoSomeModelRun = False
        If Spells_LB.Checked = True Then
            ShouldDoSomeModelRun = True
        ElseIf Spells_CL.Checked = True Then
            ShouldDoSomeModelRun = True
        ElseIf Spells_FS.Checked = True Then
            ShouldDoSomeModelRun = True
        ElseIf Spells_LvB.Checked = True Then
            ShouldDoSomeModelRun = True
        ElseIf Spells_UE.Checked = True Then
            ShouldDoSomeModelRun = True
        End If

        If ShouldDoSomeModelRun = False Then
            canRun = False
        End If
        Return canRun
    End Function

    ''' <summary>
    ''' rawDamage is emptied before the character and stats are moved to storage, so damage from an
    ''' earlier run is not carried over. The talent check runs after both moves.
    ''' </summary>
    Public Sub preRunTasks()
        Variables.rawDamage.Clear()
        moveToStorageChar()
        moveToStorageStats()
        doTalentCheck()

    End Sub

End Class
