''' <summary>Data > Editor: gear, gems, enchants and socket bonuses, each saved to its Data file.</summary>
Public Class EditorTests

    <Fact>
    Public Sub GearEditorSavesReforgesAndDeletesItems()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Dim headItems As String() = Nothing
                   ' The handler drives the open gear editor and records the Head list before any
                   ' edit, so it shows the file's contents as loaded.
                   Ui.Answer = Sub(d)
                                   Dim editor As ItemEditor_Gear = d
                                   ' Saving before a slot or item is chosen must fail; its error
                                   ' is the second entry in Ui.Shown.
                                   editor.GearEditSaveButton.PerformClick()
                                   editor.SlotSelectComboBox.Text = "Head"
                                   headItems = editor.ItemComboBox.Items.Cast(Of String).ToArray
                                   editor.ItemComboBox.Text = "Cowl of Rising Tides"
                                   editor.IntTextBox.Text = "310"
                                   editor.Gem2Combo.Text = "Red"
                                   editor.BonusCombo.Text = "+10 Int"
                                   ' The typed intellect, 310, appears in the saved line for this
                                   ' item.
                                   editor.GearEditSaveButton.PerformClick()
                                   editor.ItemComboBox.Text = "Cowl of Rising Tides"
                                   ' Reforge adds a copy with an "r" before the id and "
                                   ' (Reforge)" after the name; the rest of the line matches the
                                   ' saved item.
                                   editor.GearReforgeButton.PerformClick()
                                   editor.ItemComboBox.Text = "Helm of the Stormcaller"
                                   editor.GearEditDeleteButton.PerformClick()
                                   editor.GearEditCloseButton.PerformClick()
                               End Sub
                   main.GearToolStripMenuItem2.PerformClick()
                   Assert.StartsWith("Error while saving:", Ui.Shown(1))
                   Assert.Equal({"Cowl of Rising Tides", "Helm of the Stormcaller"}, headItems)
                   Dim lines() As String = File.ReadAllLines("Data/gear.data")
                   Assert.Contains("1;90002;Cowl of Rising Tides;2410;1;1;2;;3602;310;452;201;0;0;188;0;0;346", lines)
                   Assert.Contains("1;r90002;Cowl of Rising Tides (Reforge);2410;1;1;2;;3602;310;452;201;0;0;188;0;0;346", lines)
                   Assert.DoesNotContain(lines, Function(l) l.Contains(";90001;"))
                   ' The Head list is rebuilt from the file: the helm is gone, the reforged copy
                   ' is added, and "None" is still offered, as it is in other slots.
                   Assert.Equal({"Cowl of Rising Tides", "Cowl of Rising Tides (Reforge)", "None"}, main.HeadCombo.Items.Cast(Of String))
                   Assert.Contains("None", main.Trinket2Combo.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub GemEditorSavesAndDeletesGems()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Dim colour As String = ""
                   Ui.Answer = Sub(d)
                                   Dim editor As ItemEditor_Gems = d
                                   ' Picking a gem fills the form from its record, so the colour
                                   ' read here comes from the stored gem.
                                   editor.GemComboBox.Text = "Quick Sun Stone"
                                   colour = editor.ColorCombo.Text
                                   editor.HasteTextBox.Text = "45"
                                   ' The haste typed above, 45, lands in the saved line checked
                                   ' after the editor closes.
                                   editor.GemEditSaveButton.PerformClick()
                                   editor.GemComboBox.Text = "Fractured Sun Stone"
                                   editor.GemEditDeleteButton.PerformClick()
                                   editor.GemEditCloseButton.PerformClick()
                               End Sub
                   main.GemsToolStripMenuItem.PerformClick()
                   Assert.Equal("Yellow", colour)
                   Dim lines() As String = File.ReadAllLines("Data/gem.data")
                   Assert.Contains("91003;Quick Sun Stone;2;0;0;0;45;0;0;0;0", lines)
                   Assert.DoesNotContain(lines, Function(l) l.StartsWith("91008;"))
                   ' The in-memory gem table must hold exactly one entry per file line after the
                   ' save and delete.
                   Assert.Equal(lines.Length, GemHash_Id.Count)
                   ' The default yellow gem list is rebuilt too: the deleted gem leaves it and the
                   ' edited one stays.
                   Assert.DoesNotContain("Fractured Sun Stone", main.DefYellowGem.Items.Cast(Of String))
                   Assert.Contains("Quick Sun Stone", main.DefYellowGem.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub EnchantEditorSavesAndDeletesEnchants()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Dim slot As String = ""
                   Ui.Answer = Sub(d)
                                   Dim editor As ItemEditor_Enchants = d
                                   ' A save with nothing chosen and the later delete with nothing
                                   ' chosen add no entry: the list checked below holds "Enchant
                                   ' Editor", then one entry per real save and delete.
                                   editor.EnchEditSaveButton.PerformClick()
                                   editor.EnchantComboBox.Text = "Arcanum of the Storm ; (Head)"
                                   slot = editor.SlotTextBox.Text
                                   editor.IntTextBox.Text = "65"
                                   editor.EnchEditSaveButton.PerformClick()
                                   ' With no enchant chosen, Delete does nothing.
                                   editor.EnchEditDeleteButton.PerformClick()
                                   ' A name that another enchant holds keeps both.
                                   editor.EnchantComboBox.Text = "Inscription of the Sky ; (Shoulders)"
                                   editor.NameTextBox.Text = "Gloves - Haste"
                                   editor.EnchEditSaveButton.PerformClick()
                                   editor.EnchantComboBox.Text = "Boots - Mastery ; (Feet)"
                                   editor.EnchEditDeleteButton.PerformClick()
                                   editor.EnchEditCloseButton.PerformClick()
                               End Sub
                   main.EnchantsToolStripMenuItem.PerformClick()
                   Assert.Equal("Head", slot)
                   Assert.Equal({"Enchant Editor", "Enchant saved", "Enchant saved", "Enchant deleted"}, Ui.Shown)
                   Dim lines() As String = File.ReadAllLines("Data/enchants.data")
                   Assert.Contains("92001;Arcanum of the Storm;1;0;0;0;0;65;35;0;0", lines)
                   Assert.Contains("92002;Gloves - Haste;3;0;0;0;0;50;0;0;25", lines)
                   Assert.Contains("92006;Gloves - Haste;10;0;0;0;50;0;0;0;0", lines)
                   Assert.DoesNotContain(lines, Function(l) l.StartsWith("92008;"))
                   ' Nine lines remain after one delete and no additions, and the in-memory table
                   ' reads back the edited record.
                   Assert.Equal(9, lines.Length)
                   Assert.Equal("92001;Arcanum of the Storm;1;0;0;0;0;65;35;0;0", EnchantHash_Id("92001"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SocketBonusEditorSavesAndDeletesBonuses()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Dim shown As String = ""
                   ' A bonus first seen on an item that is not listed.
                   SocketBonus_Id("3607") = "3607;99999;+10 Spirit;0;0;0;0;0;0;0;10;0"
                   ' Both tables must agree, keyed by id and by name, for the editor to list this
                   ' bonus.
                   SocketBonus_Name("+10 Spirit") = SocketBonus_Id("3607")
                   Ui.Answer = Sub(d)
                                   Dim editor As ItemEditor_Sockets = d
                                   editor.SocketCombo.Text = "+10 Crit"
                                   ' Type, amount and the first item seen with this bonus are read
                                   ' before any edit.
                                   shown = editor.TypeCombo.Text & " " & editor.AmountCombo.Text & " " & editor.FirstSeenTextBox.Text
                                   editor.AmountCombo.Text = "12"
                                   ' Changing the amount renames the bonus: "+10 Crit" is saved as
                                   ' "+12 Crit" and the name table gains the new key.
                                   editor.SocketSave.PerformClick()
                                   ' A name that another bonus holds, then the unlisted item.
                                   editor.SocketCombo.Text = "+10 Mastery"
                                   editor.TypeCombo.Text = "Int"
                                   ' Switching the type to Int gives "+10 Int", and the line is
                                   ' saved under that name.
                                   editor.SocketSave.PerformClick()
                                   editor.SocketCombo.Text = "+10 Spirit"
                                   editor.AmountCombo.Text = "12"
                                   ' The unlisted item's bonus is saved the same way, becoming
                                   ' "+12 Spirit" under id 3607.
                                   editor.SocketSave.PerformClick()
                                   editor.SocketCombo.Text = "+10 Haste"
                                   editor.SocketDelete.PerformClick()
                                   editor.SocketClose.PerformClick()
                               End Sub
                   main.SocketBonusToolStripMenuItem.PerformClick()
                   Assert.Equal("Crit 10 Mantle of the Stormcaller", shown)
                   Dim lines() As String = File.ReadAllLines("Data/socketbonus.data")
                   Assert.Contains("3603;90021;+12 Crit;0;12;0;0;0;0;0;0;0", lines)
                   Assert.Contains("3605;90081;+10 Int;0;0;0;0;10;0;0;0;0", lines)
                   Assert.Contains("3607;99999;+12 Spirit;0;0;0;0;0;0;0;12;0", lines)
                   Assert.DoesNotContain(lines, Function(l) l.StartsWith("3604;"))
                   ' Six lines remain after one delete, with the spirit bonus among them.
                   Assert.Equal(6, lines.Length)
                   Assert.True(SocketBonus_Name.Contains("+12 Crit"))
               End Sub)
    End Sub

End Class
