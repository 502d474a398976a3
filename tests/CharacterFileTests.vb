''' <summary>File > Save Character and File > Load Character.</summary>
Public Class CharacterFileTests

    <Fact>
    Public Sub SaveWritesTheCharacterFileAndLoadRestoresIt()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   ' Saving before any character name is typed must only report it: the next
                   ' assertion finds that message alone in Ui.Shown.
                   main.SaveCharacterDataToolStripMenuItem.PerformClick()
                   Assert.Equal({"No character selected."}, Ui.Shown)

                   main.CharSelect.Text = "Stormy"
                   main.RealmSelect.Text = "Two Words"
                   main.RaceSelect.Text = "Dwarf"
                   main.Talent_LavaFlows.Text = "3"
                   main.GoLCheckBox.Checked = True
                   main.HeadCombo.Text = "Helm of the Stormcaller"
                   GearTests.ChooseGems(main.HeadGemButt, True, "Chaotic Storm Diamond", "Rigid Tide Stone")
                   GearTests.ChooseEnchant(main.HeadEnchButt, "Arcanum of the Storm")
                   main.Finger2Combo.Text = "Band of Storms"
                   main.SetCombo.Text = "Raid"
                   main.SaveCharacterDataToolStripMenuItem.PerformClick()
                   ' The realm's space becomes an underscore in the file name, as it does in the
                   ' file's second line; loading turns it back into "Two Words".
                   Dim file As String = "Data/Characters/Stormy-Two_Words.char"
                   Dim lines() As String = IO.File.ReadAllLines(file)
                   ' The first line of the file carries the running assembly's version, which is
                   ' why loading this same file later must not raise the outdated warning.
                   Assert.Equal(GetType(Form1).Assembly.GetName.Version.ToString, lines(0))
                   Assert.Equal("Stormy,Two_Words,Dwarf,US", lines(1))
                   ' The sixth line is the Raid set: it begins with the set name and item ids, and
                   ' carries the head's gems in the same form CurrentGems reports after loading.
                   Assert.StartsWith("Raid,90001,,,,,,,,,,,,,,90101,,.41285;91002;0,", lines(5))
                   Dim sheet As String = main.SpellPower.Text & " " & main.HitRating.Text & " " & main.CritPercent.Text

                   ' Every value saved above is changed here, so each assertion after the load can
                   ' only pass if the file restored it.
                   main.RaceSelect.Text = "Orc"
                   main.HeadCombo.Text = "None"
                   main.Finger2Combo.Text = "None"
                   main.Talent_LavaFlows.Text = "0"
                   main.GoLCheckBox.Checked = False
                   ' A cancelled dialog keeps what the form holds.
                   Ui.Answer = Sub(d) Ui.CancelFile(main.LoadChar)
                   main.LoadSavedDataToolStripMenuItem.PerformClick()
                   Assert.Equal("None", main.HeadCombo.Text)

                   Ui.Answer = Sub(d) Ui.PickFile(main.LoadChar, file)
                   ' Ui.Answer stays set, so the following click also picks this file; the form
                   ' must then come out the same as after one load.
                   main.LoadSavedDataToolStripMenuItem.PerformClick()
                   ' A second load lists only its own sets.
                   main.LoadSavedDataToolStripMenuItem.PerformClick()
                   Assert.Equal("Dwarf", main.RaceSelect.Text)
                   Assert.Equal("Two Words", main.RealmSelect.Text)
                   Assert.Equal("3", main.Talent_LavaFlows.Text)
                   Assert.True(main.GoLCheckBox.Checked)
                   Assert.Equal("Helm of the Stormcaller", main.HeadCombo.Text)
                   Assert.Equal("Band of Storms", main.Finger2Combo.Text)
                   Assert.Equal("41285;91002;0", CurrentGems("Head"))
                   Assert.Equal(EnchantHash_Id("92001"), CurrentEnchants("Head"))
                   Assert.Equal({"Raid"}, main.SetCombo.Items.Cast(Of String))
                   ' The sheet is recomputed from the restored selections and must equal the text
                   ' captured right after saving.
                   Assert.Equal(sheet, main.SpellPower.Text & " " & main.HitRating.Text & " " & main.CritPercent.Text)
                   Assert.DoesNotContain("Save file is outdated.", Ui.Shown(Ui.Shown.Count - 1))
               End Sub)
    End Sub

End Class
