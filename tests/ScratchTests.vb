Public Class ScratchTests
    Private Shared Function StubAddress(ByVal folder As String) As String
        Return New Uri(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs", folder)).AbsoluteUri
    End Function
    <Fact>
    Public Sub Explore()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Armory.ItemDatabaseAddress = StubAddress("itemdb") & "/{0}.xml"
                   Armory.ArmoryAddress("US") = StubAddress("armory/US") & "/{1}/{0}.xml"
                   Armory.ArmoryAddress("EU") = StubAddress("armory/EU") & "/{1}/{0}.xml"
                   main.CharSelect.Text = "Stormwhisper"
                   main.RealmSelect.Text = "Ashfall"
                   main.ImportButton.PerformClick()
                   Ui.WaitFor(Function() Ui.Shown.Count > 0)
                   Console.WriteLine("shown " & String.Join("|", Ui.Shown) & " / " & main.SSLabel.Text)
                   Console.WriteLine(main.TextBox1.Text)
                   Console.WriteLine("race " & main.RaceSelect.Text & " acu " & main.Talent_Acuity.Text & " EW " & main.Talent_ElementalWeapons.Text & " GoL " & main.GoLCheckBox.Checked & " GoS " & main.GoSCheckBox.Checked)
                   Console.WriteLine("head " & main.HeadCombo.Text & " gems " & CStr(CurrentGems("Head")) & " ench " & CStr(CurrentEnchants("Head")))
                   Console.WriteLine("SP " & main.SpellPower.Text & " hit " & main.HitRating.Text & " crit " & main.CritPercent.Text & " haste " & main.HasteRating.Text & " mast " & main.MasteryRating.Text)
                   Ui.Shown.Clear()
                   main.CharSelect.Text = "Cindra"
                   main.RealmSelect.Text = "Ember Deep"
                   main.ZoneSelect.Text = "EU"
                   main.ImportButton.PerformClick()
                   Ui.WaitFor(Function() Ui.Shown.Count > 0)
                   Console.WriteLine("shown " & String.Join("|", Ui.Shown) & " / " & main.SSLabel.Text)
                   Console.WriteLine("race " & main.RaceSelect.Text & " acu " & main.Talent_Acuity.Text & " EW " & main.Talent_ElementalWeapons.Text & " GoL " & main.GoLCheckBox.Checked & " GoS " & main.GoSCheckBox.Checked)
                   Console.WriteLine("head " & main.HeadCombo.Text & " feet " & main.FeetCombo.Text & " legs " & main.LegsCombo.Text & " gems " & CStr(CurrentGems("Feet")))
                   Console.WriteLine("SP " & main.SpellPower.Text & " hit " & main.HitRating.Text & " crit " & main.CritPercent.Text & " haste " & main.HasteRating.Text & " mast " & main.MasteryRating.Text)
                   Ui.Shown.Clear()
                   main.CharSelect.Text = "Nobody"
                   main.ImportButton.PerformClick()
                   Ui.WaitFor(Function() Ui.Shown.Count > 0)
                   Console.WriteLine("shown " & String.Join("|", Ui.Shown) & " / " & main.SSLabel.Text)
                   Console.WriteLine(File.ReadAllText("Data/gear.data").Length & " " & File.ReadAllText("Data/socketbonus.data"))
                   Console.WriteLine(File.ReadAllText("Data/gem.data"))
               End Sub)
    End Sub
End Class
