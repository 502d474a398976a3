''' <summary>The Character/Gear tab: slot lists, the gem and enchant selectors, the character sheet, gear sets.</summary>
Public Class GearTests

    ''' <summary>Opens a slot's gem selector and picks these gems, socket by socket; "None" leaves one empty.</summary>
    Friend Shared Sub ChooseGems(ByVal button As Button, ByVal matching As Boolean, ParamArray gems() As String)
        ' The handler is set before the click that opens the selector, and fills the sockets in
        ' order; more than three names would overrun the three combos.
        Ui.Answer = Sub(d)
                        Dim selector As GemSelector = d
                        selector.MatchSocket.Checked = matching
                        Dim combos() As ComboBox = {selector.Gem0Combo, selector.Gem1Combo, selector.Gem2Combo}
                        For socket As Integer = 0 To gems.Length - 1
                            ' Combo items carry stats after the name, as in "Rigid Tide Stone
                            ' (Hit: 40)", so FindString's prefix match finds them; a name that
                            ' matches nothing gives -1, which clears the selection.
                            combos(socket).SelectedIndex = combos(socket).FindString(gems(socket))
                        Next
                        selector.GemAcceptButton.PerformClick()
                    End Sub
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the enchant by its plain name on the selector and accepts, with the handler set before
    ''' the slot's button is clicked.
    ''' </summary>
    Friend Shared Sub ChooseEnchant(ByVal button As Button, ByVal enchant As String)
        Ui.Answer = Sub(d)
                        Dim selector As EnchantSelector = d
                        selector.EnchantCombo.Text = enchant
                        selector.EnchAcceptButton.PerformClick()
                    End Sub
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub AnItemWithGemsEnchantAndBonusRaisesTheSheetByExactlyTheirStats()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   main.RaceSelect.Text = "Orc"
                   Dim spellPower As Integer = CInt(main.SpellPower.Text)
                   main.HeadCombo.Text = "Helm of the Stormcaller"
                   ' CurrentGear keeps the item's whole stored record, taken from
                   ' AllItemsArray_Name, and a new item starts with all three gem ids at zero.
                   Assert.Equal(AllItemsArray_Name("Helm of the Stormcaller"), CurrentGear("Head"))
                   Assert.Equal("0;0;0", CurrentGems("Head"))
                   Assert.True(main.HeadGemButt.Visible)
                   ChooseGems(main.HeadGemButt, True, "Burning Storm Diamond", "Rigid Tide Stone")
                   ChooseEnchant(main.HeadEnchButt, "Arcanum of the Storm")
                   ' 325 from the helm, 54 from the meta gem, 60 from the enchant, 20 from the bonus.
                   Assert.Equal(459, IntFromGear)
                   ' The sheet's spell power rises by exactly the gear intellect, so here each
                   ' point of intellect from gear adds one of spell power.
                   Assert.Equal(spellPower + 459, CInt(main.SpellPower.Text))
                   ' The 40 hit is the Rigid Tide Stone's own stat, listed as "Hit: 40" in the
                   ' selector.
                   Assert.Equal("40", main.HitRating.Text)
                   Assert.Equal("231", main.MasteryRating.Text)
                   Assert.Equal(217, CritFromGear)

                   ' Without matching, a red gem in the second socket gives 40 intellect, but the
                   ' bonus's 20 is lost and the stone's hit goes: 325 + 54 + 40 + 60 = 479.
                   ChooseGems(main.HeadGemButt, False, "Burning Storm Diamond", "Brilliant Cinder Stone")
                   Assert.Equal(325 + 54 + 40 + 60, IntFromGear)
                   Assert.Equal("0", main.HitRating.Text)
                   Assert.Equal("231", main.MasteryRating.Text)
                   ' An empty meta socket does not fail the bonus.
                   ChooseGems(main.HeadGemButt, True, "None", "Rigid Tide Stone")
                   ' With the meta gem empty the 54 is gone, yet the matched second socket still
                   ' earns the bonus: 325 + 60 + 20 = 405.
                   Assert.Equal(325 + 60 + 20, IntFromGear)

                   ' Unequipping clears the record, hides the gem button and drops the gems and
                   ' enchant with the item, so spell power returns to the start value.
                   main.HeadCombo.Text = "None"
                   Assert.Equal("", CurrentGear("Head"))
                   Assert.False(main.HeadGemButt.Visible)
                   Assert.Equal(spellPower, CInt(main.SpellPower.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub GemSelectorOffersTheSocketsColoursAndShowsAFailedBonusInRed()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   main.RaceSelect.Text = "Orc"
                   main.ChestCombo.Text = "Hauberk of the Stormcaller"
                   Dim offered As String() = Nothing
                   Dim bonusColour As Color
                   ' The handler reads what the second socket offers, fills only the first socket
                   ' and reads the bonus label's colour, then cancels.
                   Ui.Answer = Sub(d)
                                   Dim selector As GemSelector = d
                                   offered = selector.Gem1Combo.Items.Cast(Of String).ToArray
                                   selector.Gem0Combo.SelectedIndex = selector.Gem0Combo.FindString("Brilliant Cinder Stone")
                                   bonusColour = selector.SBLabel1.ForeColor
                                   selector.GemCancelButton.PerformClick()
                               End Sub
                   main.ChestGemButt.PerformClick()
                   ' The blue socket takes blue, purple and green gems.
                   Assert.Equal({"Lightning Moss Stone (Hit: 20 Haste: 20)", "None", "Purified Dusk Stone (Int: 20)", "Rigid Tide Stone (Hit: 40)"}, offered)
                   ' With the second socket still empty the bonus is not met, so its label is red.
                   Assert.Equal(Color.Red, bonusColour)
                   Assert.Equal("0;0;0", CurrentGems("Chest"))

                   ChooseGems(main.ChestGemButt, True, "Brilliant Cinder Stone", "Purified Dusk Stone")
                   Assert.Equal("91001;91004;0", CurrentGems("Chest"))
                   ' 321 + 40 + 20 + 20 = 401, the Purified Dusk Stone giving 20 intellect as its
                   ' listing shows.
                   Assert.Equal(321 + 40 + 20 + 20, IntFromGear)

                   main.OffHandCombo.Text = "Tome of Burning Skies"
                   ChooseGems(main.OffhandGemButt, True, "Reckless Ember Stone")
                   Assert.Equal("91006;0;0", CurrentGems("OffHand"))
                   ' The off-hand with its gem adds 168 + 20 to the chest's 401, 589 in all.
                   Assert.Equal(321 + 40 + 20 + 20 + 168 + 20, IntFromGear)

                   ' A typed name that is no stored gem leaves its socket empty, and the selector
                   ' opens again.
                   Ui.Answer = Sub(d)
                                   Dim selector As GemSelector = d
                                   selector.Gem0Combo.Text = "Unheard-of Stone"
                                   selector.GemAcceptButton.PerformClick()
                               End Sub
                   ' Only the typed first socket is emptied; the second keeps the Purified Dusk
                   ' Stone's id.
                   main.ChestGemButt.PerformClick()
                   Assert.Equal("0;91004;0", CurrentGems("Chest"))
                   ' Picking the gem again proves the selector still opens and accepts after the
                   ' rejected name.
                   ChooseGems(main.ChestGemButt, True, "Brilliant Cinder Stone")
                   Assert.Equal("91001;91004;0", CurrentGems("Chest"))
               End Sub)
    End Sub

    <Fact>
    Public Sub EnchantSelectorOffersTheSlotsEnchantsAndNeedsAnItem()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   main.RaceSelect.Text = "Orc"
                   ' Without a legs item the button only shows its message; no selector is opened,
                   ' as Ui.Shown holds nothing else.
                   main.LegsEnchButt.PerformClick()
                   Assert.Equal({"No item selected."}, Ui.Shown)

                   main.LegsCombo.Text = "Kilt of Smoldering Ash"
                   Dim offered As String() = Nothing
                   Ui.Answer = Sub(d)
                                   Dim selector As EnchantSelector = d
                                   offered = selector.EnchantCombo.Items.Cast(Of String).ToArray
                                   selector.EnchantCombo.Text = "Spellthread of the Sky"
                                   selector.EnchAcceptButton.PerformClick()
                               End Sub
                   main.LegsEnchButt.PerformClick()
                   ' Only enchants for this slot are offered, with "None" first.
                   Assert.Equal({"None", "Spellthread of the Sky"}, offered)
                   ' CurrentEnchants keeps the full stored record found by name, and the intellect
                   ' goes from the kilt's 355 to 450.
                   Assert.Equal(EnchantHash_Name("Spellthread of the Sky"), CurrentEnchants("Legs"))
                   Assert.Equal(355 + 95, IntFromGear)

                   ChooseEnchant(main.LegsEnchButt, "None")
                   ' Choosing "None" empties the slot's enchant record and takes its 95 intellect
                   ' away.
                   Assert.Equal("", CurrentEnchants("Legs"))
                   Assert.Equal(355, IntFromGear)
               End Sub)
    End Sub

    <Fact>
    Public Sub RaceTalentsBuffsGlyphsAndExtraStatsChangeTheSheet()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   ' Flametongue is off, so the race comparison sees only the racial difference:
                   ' Goblin comes out 8 above Troll.
                   main.FlameTongueWeapon.Checked = False
                   main.RaceSelect.Text = "Troll"
                   Dim troll As Integer = CInt(main.SpellPower.Text)
                   main.RaceSelect.Text = "Goblin"
                   Assert.Equal(troll + 8, CInt(main.SpellPower.Text))

                   main.BackCombo.Text = "Cloak of Drifting Sand"
                   main.Talent_ElementalPrecision.Text = "3"
                   Assert.Equal("127", main.HitRating.Text)
                   ' Extra hit typed in the box is added on top, and an emptied box counts as zero
                   ' rather than failing.
                   main.AddHitRate.Text = "30"
                   Assert.Equal("157", main.HitRating.Text)
                   main.AddHitRate.Text = ""
                   Assert.Equal("127", main.HitRating.Text)

                   Dim plain As Integer = CInt(main.SpellPower.Text)
                   main.TotemicWrath.Checked = True
                   ' Totemic Wrath multiplies spell power by 1.1, rounded: for example 1,000
                   ' becomes 1,100, and 1,005 gives 1,105.5, which Math.Round on a Decimal takes
                   ' to the even 1,106.
                   Assert.Equal(Math.Round(plain * 1.1D), CInt(main.SpellPower.Text))
                   main.TotemicWrath.Checked = False
                   main.FlameTongueWeapon.Checked = True
                   main.Talent_ElementalWeapons.Text = "2"
                   ' Flametongue with two ranks of Elemental Weapons adds 748 × 1.4 = 1,047.2,
                   ' rounded to 1,047, on top of the plain value.
                   Assert.Equal(plain + Math.Round(748 * 1.4D), CInt(main.SpellPower.Text))

                   Dim crit As Decimal = CDec(main.CritPercent.Text)
                   main.GoFTWCheckBox.Checked = True
                   Assert.Equal(crit + 2, CDec(main.CritPercent.Text))
                   main.Talent_Acuity.Text = "3"
                   ' Three ranks of Acuity add 3 points on top of the 2 from GoFTWCheckBox, 5 in
                   ' all.
                   Assert.Equal(crit + 5, CDec(main.CritPercent.Text))
                   ' An empty extra crit box adds nothing and takes nothing away.
                   main.AddCritPerc.Text = ""
                   Assert.Equal(crit + 5, CDec(main.CritPercent.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub AGearSetIsSavedLoadedBackAndDeleted()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   main.RaceSelect.Text = "Orc"
                   main.Spells_LB.Checked = True
                   main.HeadCombo.Text = "Helm of the Stormcaller"
                   ChooseGems(main.HeadGemButt, True, "Burning Storm Diamond", "Rigid Tide Stone")
                   ChooseEnchant(main.HeadEnchButt, "Arcanum of the Storm")
                   main.ChestCombo.Text = "Robes of the Cinder Tide"
                   ' Saving with an empty set name stores nothing and shows nothing, as the final
                   ' Ui.Shown list confirms.
                   main.SetSaveButton.PerformClick()
                   Assert.Empty(GearSetHash)
                   main.SetCombo.Text = "Raid"
                   main.SetSaveButton.PerformClick()
                   Dim sheet As String = main.SpellPower.Text

                   main.HeadCombo.Text = "Cowl of Rising Tides"
                   main.LegsCombo.Text = "Leggings of the Stormcaller"
                   Assert.NotEqual(sheet, main.SpellPower.Text)
                   ' The head and legs were changed after saving; loading must bring back the
                   ' set's head with its gems and enchant and return the sheet to the saved value.
                   main.SetLoadButton.PerformClick()
                   Assert.False(main.ChestGemButt.Visible)
                   Assert.False(main.LegsGemButt.Visible)
                   Assert.Equal("Helm of the Stormcaller", main.HeadCombo.Text)
                   Assert.Equal("91007;91002;0", CurrentGems("Head"))
                   Assert.Equal(EnchantHash_Id("92001"), CurrentEnchants("Head"))
                   Assert.Equal(sheet, main.SpellPower.Text)

                   ' Deleting removes the set from GearSetHash and from the combo list.
                   main.SetDeleteButton.PerformClick()
                   Assert.False(GearSetHash.Contains("Raid"))
                   Assert.DoesNotContain("Raid", main.SetCombo.Items.Cast(Of String))
                   ' Load with the deleted name still in the box keeps what is worn.
                   main.SetLoadButton.PerformClick()
                   Assert.Equal("Helm of the Stormcaller", main.HeadCombo.Text)
                   Assert.Equal("91007;91002;0", CurrentGems("Head"))

                   ' The fields' separators are left out of a set's name.
                   main.SetCombo.Text = "Raid.2, alt"
                   ' "Raid.2, alt" loses its dot and comma and comes back as "Raid2 alt".
                   main.SetSaveButton.PerformClick()
                   main.HeadCombo.Text = "Cowl of Rising Tides"
                   main.SetLoadButton.PerformClick()
                   Assert.Equal("Raid2 alt", main.SetCombo.Text)
                   Assert.Equal("Helm of the Stormcaller", main.HeadCombo.Text)
                   Assert.Equal(sheet, main.SpellPower.Text)
                   ' Ui.Shown records the two selectors and each successful set save or delete;
                   ' the empty-name save and the loads add nothing.
                   Assert.Equal({"Head Gem Selection", "Head Enchant Selection", "Set saved", "Set deleted", "Set saved"}, Ui.Shown)
               End Sub)
    End Sub

End Class
