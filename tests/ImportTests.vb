''' <summary>The Armory import and Data > Import, against the stand-ins in stubs/.</summary>
Public Class ImportTests

    ''' <summary>
    ''' Clears Shown first, so the caller's assertions see only the message boxes from this import.
    ''' Then it waits for the import's closing message box, which Ui's dialog timer records and
    ''' closes; the import runs while the form stays usable.
    ''' </summary>
    Private Shared Sub Import(ByVal main As Form1, ByVal name As String, ByVal realm As String, ByVal zone As String)
        Ui.Shown.Clear()
        main.CharSelect.Text = name
        main.RealmSelect.Text = realm
        main.ZoneSelect.Text = zone
        main.ImportButton.PerformClick()
        ' A second click while the import runs is let go.
        main.ImportButton.PerformClick()
        ' WaitFor keeps pumping window messages, so the import's callbacks and the dialog timer
        ' both run. Without this wait, the assertions would read the form before the import had
        ' filled it.
        Ui.WaitFor(Function() Ui.Shown.Count > 0)
    End Sub

    <Fact>
    Public Sub ArmoryImportFillsTheFormAndTheSheetShowsTheSumOfTheGear()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   ' Points the item database and both Armory zones at local files under the
                   ' test's stubs folder, so every import below reads files rather than the
                   ' network.
                   Ui.UseStubs()
                   Import(main, "Stormwhisper", "Ashfall", "US")
                   ' Exactly one message is expected, which shows that the second click in Import
                   ' started no second import.
                   Assert.Equal({"Import complete."}, Ui.Shown)
                   Assert.Equal("Draenei", main.RaceSelect.Text)
                   Assert.Equal("Crown of Gathering Clouds", main.HeadCombo.Text)
                   ' CurrentGems keeps a slot's gems as one semicolon-joined string, compared here
                   ' exactly in the stored order.
                   Assert.Equal("95004;91003;0", CurrentGems("Head"))

                   ' A second character replaces the first, slots it leaves empty included.
                   Import(main, "Cindra", "Ember Deep", "EU")
                   ' Import cleared Shown again, so this single entry belongs to the second
                   ' character alone.
                   Assert.Equal({"Import complete."}, Ui.Shown)
                   Assert.Equal("Troll", main.RaceSelect.Text)
                   ' The nine talent boxes are compared as one array, so a failure shows every
                   ' count at once.
                   Assert.Equal({"2", "3", "0", "1", "1", "2", "0", "1", "1"},
                                {main.Talent_Acuity.Text, main.Talent_Concussion.Text, main.Talent_CallofFlame.Text,
                                 main.Talent_ElementalPrecision.Text, main.Talent_RollingThunder.Text, main.Talent_LavaFlows.Text,
                                 main.Talent_Fulmination.Text, main.Talent_LavaSurge.Text, main.Talent_ElementalWeapons.Text})
                   Assert.Equal({True, True, False, False, False},
                                {main.GoLBCheckBox.Checked, main.GoSCheckBox.Checked, main.GoLCheckBox.Checked,
                                 main.GoFSCheckBox.Checked, main.GoFTWCheckBox.Checked})
                   Assert.Equal("Cowl of Rising Tides", main.HeadCombo.Text)
                   Assert.Equal("Treads of the Tempest", main.FeetCombo.Text)
                   Assert.Equal("Seal of Dry Lightning", main.Finger1Combo.Text)
                   ' Legs came from the first character, so "None" here and the empty enchant
                   ' below show that the slot was cleared rather than kept.
                   Assert.Equal("None", main.LegsCombo.Text)
                   Assert.Equal("95005;95001;0", CurrentGems("Feet"))
                   ' Gives the expected enchant by looking up id 92009 in EnchantHash_Id rather
                   ' than writing out the stored record.
                   Assert.Equal(EnchantHash_Id("92009"), CurrentEnchants("MainHand"))
                   Assert.Equal("", CurrentEnchants("Legs"))
                   ' The gear, gems, enchants and the treads' socket bonus (+10 hit), added up by hand.
                   Assert.Equal({2056, 501, 455, 434, 375, 2690, 165},
                                {IntFromGear, SpiFromGear, HitFromGear, CritFromGear, HasteFromGear, SPFromGear, MastFromGear})
                   ' Elemental Precision 1 adds a third of the 501 spirit to the hit rating.
                   Assert.Equal("620", main.HitRating.Text)
                   ' Haste and mastery equal the gear sums 375 and 165 unchanged, while hit alone
                   ' gets the talent's addition.
                   Assert.Equal("375", main.HasteRating.Text)
                   Assert.Equal("165", main.MasteryRating.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnArmoryCharacterThatCantBeReadEndsInTheErrorMessage()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Ui.UseStubs()
                   ' Sets values before the failed import so that the assertions afterwards can
                   ' show they were left alone.
                   main.RaceSelect.Text = "Orc"
                   main.HeadCombo.Text = "Helm of the Stormcaller"
                   Import(main, "Nobody", "Ashfall", "US")
                   Assert.Equal({"There was an error importing Armory data."}, Ui.Shown)
                   ' The log box names the character that could not be read.
                   Assert.Contains("Nobody", main.TextBox1.Text)
                   Assert.Equal("Orc", main.RaceSelect.Text)
                   Assert.Equal("Helm of the Stormcaller", main.HeadCombo.Text)
                   Assert.Equal("0", main.Talent_Acuity.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub GearImportFilesItemsUnderTheirSlotsAndReimportRefreshesThem()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Ui.UseStubs()
                   ' Start copied Data into a new folder, so this relative path reads that copy,
                   ' taken here to compare against after the import.
                   Dim before() As String = File.ReadAllLines("Data/gear.data")
                   ' Ui hands each modal dialog that opens to Answer, here the gear importer,
                   ' which is filled in and run from inside the dialog.
                   Ui.Answer = Sub(d)
                                   Dim importer As ItemImporter_Gear = d
                                   importer.ItemTextBox.Text = "99999"
                                   importer.GearImportButton.PerformClick()
                               End Sub
                   main.GearToolStripMenuItem1.PerformClick()
                   ' The file is expected unchanged, so an id the import can't read must append
                   ' nothing.
                   Assert.Equal(before, File.ReadAllLines("Data/gear.data"))

                   Ui.Answer = Sub(d)
                                   Dim importer As ItemImporter_Gear = d
                                   ' Two ids separated by a semicolon are imported in one run.
                                   importer.ItemTextBox.Text = "94001;94004"
                                   importer.GearImportButton.PerformClick()
                               End Sub
                   main.GearToolStripMenuItem1.PerformClick()
                   ' The record as the importer is expected to write it; the second field is the
                   ' item id.
                   Dim crown As String = "1;94001;Crown of Gathering Clouds;2560;2;1;4;0;3610;345;517;0;0;230;0;0;240;372"
                   Assert.Contains("Crown of Gathering Clouds", main.HeadCombo.Items.Cast(Of String))
                   Assert.Contains("Rod of the Squall", main.MainHandCombo.Items.Cast(Of String))
                   Assert.Equal(crown, HeadArray("94001"))
                   Dim lines() As String = File.ReadAllLines("Data/gear.data")
                   Assert.Contains(crown, lines)
                   Assert.Contains("21;94004;Rod of the Squall;0;1;4;0;0;3603;190;285;0;0;0;127;1620;0;372", lines)
                   ' Exactly two lines were added, one for each item, with nothing duplicated or
                   ' dropped.
                   Assert.Equal(before.Length + 2, lines.Length)
                   ' The crown's bonus was new; the rod's was known already.
                   Assert.Equal("3610;94001;+30 Int;0;0;0;0;30;0;0;0;0", SocketBonus_Id("3610"))
                   ' The new bonus is also appended to the socket bonus file.
                   Assert.Contains("3610;94001;+30 Int;0;0;0;0;30;0;0;0;0", File.ReadAllLines("Data/socketbonus.data"))
                   ' Bonus 3603 still carries item 90021, so the rod's import left the known bonus
                   ' as it was.
                   Assert.Equal("3603;90021;+10 Crit;0;10;0;0;0;0;0;0;0", SocketBonus_Id("3603"))

                   ' Spoils the stored crown in both hashes so that only a reimport can bring back
                   ' the record expected below.
                   AllItemsArray_Id("94001") = Replace(crown, ";345;", ";1;")
                   AllItemsArray_Name("Crown of Gathering Clouds") = AllItemsArray_Id("94001")
                   Ui.Answer = Sub(d) CType(d, ItemImporter_Gear).GearReimportButton.PerformClick()
                   main.GearToolStripMenuItem1.PerformClick()
                   Assert.Equal(crown, AllItemsArray_Id("94001"))
                   Assert.Equal(crown, AllItemsArray_Name("Crown of Gathering Clouds"))
                   ' After the reimport the gear file holds one line for each entry of
                   ' AllItemsArray_Name.
                   Assert.Equal(AllItemsArray_Name.Count, File.ReadAllLines("Data/gear.data").Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub GemImportFilesGemsUnderTheirColoursAndReimportKeepsThem()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Ui.UseStubs()
                   Ui.Answer = Sub(d)
                                   Dim importer As ItemImporter_Gem = d
                                   ' Imports a gem with a colour and a meta gem together.
                                   importer.GemTextBox.Text = "95002;95004"
                                   importer.GemImportButton.PerformClick()
                               End Sub
                   main.GemToolStripMenuItem1.PerformClick()
                   Dim veiled As String = "95002;Veiled Dusk Stone;3;0;0;20;0;20;0;0;0"
                   Assert.Equal(veiled, GemHash_Id("95002"))
                   ' The gem's colour files it under red, blue and prismatic; the next assertion
                   ' shows it is kept out of yellow.
                   For Each list As ComboBox In {main.DefRedGem, main.DefBlueGem, main.DefPrisGem}
                       Assert.Contains("Veiled Dusk Stone", list.Items.Cast(Of String))
                   Next
                   Assert.DoesNotContain("Veiled Dusk Stone", main.DefYellowGem.Items.Cast(Of String))
                   ' The meta gem goes only to the meta list, not to prismatic.
                   Assert.Contains("Ember Storm Diamond", main.DefMetaGem.Items.Cast(Of String))
                   Assert.DoesNotContain("Ember Storm Diamond", main.DefPrisGem.Items.Cast(Of String))
                   Assert.Contains(veiled, File.ReadAllLines("Data/gem.data"))
                   Assert.Contains("95004;Ember Storm Diamond;6;0;0;0;0;54;0;0;0", File.ReadAllLines("Data/gem.data"))

                   ' Spoils the stored gem under both keys so that the reimport has something to
                   ' restore.
                   GemHash_Id("95002") = "95002;Veiled Dusk Stone;3;0;0;1;0;1;0;0;0"
                   GemHash_Name("Veiled Dusk Stone") = GemHash_Id("95002")
                   Ui.Answer = Sub(d) CType(d, ItemImporter_Gem).GemReimportButton.PerformClick()
                   main.GemToolStripMenuItem1.PerformClick()
                   Assert.Equal(veiled, GemHash_Id("95002"))
                   Assert.Equal(veiled, GemHash_Name("Veiled Dusk Stone"))
                   ' Gems the stand-in lacks are kept as they were.
                   Assert.Equal("91001;Brilliant Cinder Stone;0;0;0;0;0;40;0;0;0", GemHash_Name("Brilliant Cinder Stone"))
                   ' The log gives the failed gem's name and id, then states that it was kept.
                   Assert.Contains("Attempting to reimport: Brilliant Cinder Stone (ID:91001)...Failed.  Preserving existing item.", main.TextBox1.Text)
                   ' After the reimport the gem file holds one line for each entry of
                   ' GemHash_Name.
                   Assert.Equal(GemHash_Name.Count, File.ReadAllLines("Data/gem.data").Length)

                   ' A new gem whose name a stored gem holds is kept beside it, as name (id).
                   Dim rigid As String = "91002;Sparkling Tide Stone;1;0;0;40;0;0;0;0;0"
                   ' Renames stored gem 91002 to the name that gem 95001 imports under, then
                   ' re-keys GemHash_Name so that only the new name maps to it.
                   GemHash_Id("91002") = rigid
                   GemHash_Name.Remove("Rigid Tide Stone")
                   GemHash_Name("Sparkling Tide Stone") = rigid
                   Ui.Answer = Sub(d)
                                   Dim importer As ItemImporter_Gem = d
                                   importer.GemTextBox.Text = "95001"
                                   importer.GemImportButton.PerformClick()
                               End Sub
                   main.GemToolStripMenuItem1.PerformClick()
                   ' The stored gem keeps the bare name, while the new one is filed under its name
                   ' followed by its id.
                   Assert.Equal(rigid, GemHash_Name("Sparkling Tide Stone"))
                   Assert.Equal(GemHash_Id("95001"), GemHash_Name("Sparkling Tide Stone (95001)"))
                   Assert.Contains("Sparkling Tide Stone (95001)", main.DefBlueGem.Items.Cast(Of String))
                   ' Both records are written to the gem file.
                   Assert.Contains(rigid, File.ReadAllLines("Data/gem.data"))
                   Assert.Contains(GemHash_Id("95001"), File.ReadAllLines("Data/gem.data"))
               End Sub)
    End Sub

End Class
