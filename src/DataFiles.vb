''' <summary>
''' Saves the character form to a comma-separated .char file and loads it back, and fills the lookup
''' tables and dropdowns from the semicolon-separated item, enchant, gem and socket bonus data
''' files. The data loaders index each line both by id and by name, and the save file stores only
''' item and enchant ids. On load, getItemNameFromId, getItemfromTextbox and getEnchantInfo turn
''' those ids back into names and full data lines. The item and enchant tables therefore need to be
''' filled before a character file is loaded, or its gear ids resolve to nothing. SaveCharacterData
''' and LoadCharacterData share one line layout and the shared CurrentGear, CurrentGems,
''' CurrentEnchants and GearSetHash tables: version, basic info, talents, buffs, combat options, the
''' current gear set, then any further stored sets.
''' </summary>
Module DataFiles
    ''' <summary>
    ''' Lets the user pick a .char file and copies its fields back into the form and the shared
    ''' gear, gem, enchant and gear-set tables. Each section has its own Try, so a short or
    ''' malformed line loses only that section and logs it to TextBox1. Assignments made in that
    ''' section before the failure stay applied. A cancelled dialog changes nothing.
    ''' </summary>
    Sub LoadCharacterData()
        Dim appversion As String = My.Application.Info.Version.ToString
        ' LoadDisable stays True for the whole load and is reset after the outer Try, so it is
        ' cleared on success, failure and cancel alike.
        LoadDisable = True
        Try
            Form1.LoadChar.InitialDirectory = My.Application.Info.DirectoryPath & "/Data/Characters/"
            Dim result As DialogResult = Form1.LoadChar.ShowDialog
            If result = Windows.Forms.DialogResult.OK Then
                ' The shared tables are emptied only after OK, so the keyed Add calls below start
                ' from no entries; if the file read then fails, they are left empty.
                CurrentGear.Clear()
                CurrentGems.Clear()
                CurrentEnchants.Clear()
                GearSetHash.Clear()
                Form1.SetCombo.Items.Clear()
                Dim Lines As String() = System.IO.File.ReadAllLines(Form1.LoadChar.FileName)
                ' The first line is the version string SaveCharacterData writes from the same
                ' property. A mismatch only warns, and loading carries on with whatever layout the
                ' file has.
                Dim version As String = Lines(0)
                If appversion <> version Then
                    MessageBox.Show("Save file is outdated.  Loading what I can.  Check your options and save the data." & vbNewLine & "Check the Results tab for errors." & vbNewLine & "Consider importing your character fresh.")
                End If
                ' Lines(1) to Lines(4) are read outside any inner Try, so a file with fewer than
                ' five lines falls to the outer catch before any control is set, with the tables
                ' already cleared.
                Dim basicinfo() = Split(Lines(1), ",")
                Dim talents() = Split(Lines(2), ",")
                Dim buffs() = Split(Lines(3), ",")
                Dim combat() = Split(Lines(4), ",")
                Try
                    ' The fields are name, realm, race and zone, in the order SaveCharacterData
                    ' writes them.
                    Form1.CharSelect.Text = basicinfo(0)
                    ' The saver turns realm spaces into underscores; this turns them back, so a
                    ' realm saved as Two_Words shows as Two Words.
                    Form1.RealmSelect.Text = Replace(basicinfo(1), "_", " ")
                    Form1.RaceSelect.Text = basicinfo(2)
                    Form1.ZoneSelect.Text = basicinfo(3)
                Catch
                    Form1.TextBox1.AppendText("Failed to load basic info." & vbNewLine)
                End Try
                Try
                    ' Talent fields 0 to 8 are copied as raw text; fields 9 to 13 are flags.
                    Form1.Talent_Acuity.Text = talents(0)
                    Form1.Talent_Concussion.Text = talents(1)
                    Form1.Talent_CallofFlame.Text = talents(2)
                    Form1.Talent_ElementalPrecision.Text = talents(3)
                    Form1.Talent_RollingThunder.Text = talents(4)
                    Form1.Talent_LavaFlows.Text = talents(5)
                    Form1.Talent_Fulmination.Text = talents(6)
                    Form1.Talent_LavaSurge.Text = talents(7)
                    Form1.Talent_ElementalWeapons.Text = talents(8)
                    ' A flag is checked only when its field is exactly "1"; "0", an empty field or
                    ' any other text unchecks the box.
                    If talents(9) = "1" Then
                        Form1.GoFTWCheckBox.Checked = True
                    Else
                        Form1.GoFTWCheckBox.Checked = False
                    End If
                    If talents(10) = "1" Then
                        Form1.GoLCheckBox.Checked = True
                    Else
                        Form1.GoLCheckBox.Checked = False
                    End If
                    If talents(11) = "1" Then
                        Form1.GoLBCheckBox.Checked = True
                    Else
                        Form1.GoLBCheckBox.Checked = False
                    End If
                    If talents(12) = "1" Then
                        Form1.GoFSCheckBox.Checked = True
                    Else
                        Form1.GoFSCheckBox.Checked = False
                    End If
                    If talents(13) = "1" Then
                        Form1.GoSCheckBox.Checked = True
                    Else
                        Form1.GoSCheckBox.Checked = False
                    End If
                Catch
                    Form1.TextBox1.AppendText("Failed to load talent info." & vbNewLine)
                End Try
                Try
                    If buffs(0) = "1" Then
                        Form1.FlameTongueWeapon.Checked = True
                    Else
                        Form1.FlameTongueWeapon.Checked = False
                    End If
                    If buffs(1) = "1" Then
                        Form1.MailSpecialization.Checked = True
                    Else
                        Form1.MailSpecialization.Checked = False
                    End If
                    If buffs(2) = "1" Then
                        Form1.Heroism.Checked = True
                    Else
                        Form1.Heroism.Checked = False
                    End If
                    If buffs(3) = "1" Then
                        Form1.TotemicWrath.Checked = True
                    Else
                        Form1.TotemicWrath.Checked = False
                    End If
                    If buffs(4) = "1" Then
                        Form1.WrathofAir.Checked = True
                    Else
                        Form1.WrathofAir.Checked = False
                    End If
                    If buffs(5) = "1" Then
                        Form1.CurseofElements.Checked = True
                    Else
                        Form1.CurseofElements.Checked = False
                    End If
                    If buffs(6) = "1" Then
                        Form1.WintersChill.Checked = True
                    Else
                        Form1.WintersChill.Checked = False
                    End If
                Catch ex As Exception
                    Form1.TextBox1.AppendText("Failed to load buff info." & vbNewLine)
                End Try
                Try
                    ' The combat line holds seven flags followed by nineteen text fields, 26 in
                    ' all, in the order the saver writes them.
                    If combat(0) = "1" Then
                        Form1.Spells_LB.Checked = True
                    Else
                        Form1.Spells_LB.Checked = False
                    End If
                    If combat(1) = "1" Then
                        Form1.Spells_CL.Checked = True
                    Else
                        Form1.Spells_CL.Checked = False
                    End If
                    If combat(2) = "1" Then
                        Form1.Spells_FS.Checked = True
                    Else
                        Form1.Spells_FS.Checked = False
                    End If
                    If combat(3) = "1" Then
                        Form1.Spells_LvB.Checked = True
                    Else
                        Form1.Spells_LvB.Checked = False
                    End If
                    If combat(4) = "1" Then
                        Form1.Spells_UE.Checked = True
                    Else
                        Form1.Spells_UE.Checked = False
                    End If
                    If combat(5) = "1" Then
                        Form1.Spells_ES.Checked = True
                    Else
                        Form1.Spells_ES.Checked = False
                    End If
                    If combat(6) = "1" Then
                        Form1.doModel.Checked = True
                    Else
                        Form1.doModel.Checked = False
                    End If

                    ' These values are copied as raw text with no parsing or range check.
                    Form1.FightLength.Text = combat(7)
                    Form1.MobLevel.Text = combat(8)
                    Form1.AddSpellDmg.Text = combat(9)
                    Form1.AddCritPerc.Text = combat(10)
                    Form1.AddCritRate.Text = combat(11)
                    Form1.AddHitRate.Text = combat(12)
                    Form1.AddHasteRate.Text = combat(13)
                    Form1.AddMastRate.Text = combat(14)
                    Form1.ClearcastUptime.Text = combat(15)
                    Form1.LavaSurgeBenefit.Text = combat(16)
                    Form1.FulmCharge.Text = combat(17)
                    Form1.RollingThunderRamp.Text = combat(18)
                    Form1.DefBlueGem.Text = combat(19)
                    Form1.DefYellowGem.Text = combat(20)
                    Form1.DefRedGem.Text = combat(21)
                    Form1.DefMetaGem.Text = combat(22)
                    Form1.DefPrisGem.Text = combat(23)
                    Form1.Latency.Text = combat(24)
                    Form1.instaLatency.Text = combat(25)

                Catch
                    Form1.TextBox1.AppendText("Failed to load combat info." & vbNewLine)
                End Try
                Try
                    ' The gear line is optional: a file with exactly five lines loads everything
                    ' else and leaves the gear, gem and enchant tables empty.
                    If UBound(Lines) >= 5 Then
                        'gear gems enchants data in lines(5)
                        Dim gearwithset() = Split(Lines(5).Replace(" ", ""), ".")
                        ' Spaces are stripped, then "." splits the line into gear, gems and
                        ' enchants, and "," splits each part. Only the gear part starts with the
                        ' set name. Example: "Main,11,12.g1,g2.e1,e2" gives gear(0) = "Main",
                        ' gear(1) = "11" for Head, gems(0) = "g1" and enchants(0) = "e1", both
                        ' also for Head.
                        Dim gear() = Split(gearwithset(0), ",")
                        Dim gems() = Split(gearwithset(1), ",")
                        Dim enchants() = Split(gearwithset(2), ",")
                        ' The set is keyed by its space-free name, but the stored value is the raw
                        ' line with spaces kept. The saver writes that raw line back unchanged
                        ' when this is not the current set.
                        GearSetHash(gear(0)) = Lines(5)
                        ' The current set becomes both the selected text and the first dropdown
                        ' entry; any further sets are added after it.
                        Form1.SetCombo.Text = gear(0)
                        Form1.SetCombo.Items.Add(gear(0))
                        ' For each slot, the combo text is set from the id first, then read back
                        ' so getItemfromTextbox can store the full item line in CurrentGear. An id
                        ' that yields an empty name is skipped there, so that slot gets no
                        ' CurrentGear entry.
                        Form1.HeadCombo.Text = getItemNameFromId(gear(1))
                        getItemfromTextbox("Head", Form1.HeadCombo.Text)
                        Form1.NeckCombo.Text = getItemNameFromId(gear(2))
                        getItemfromTextbox("Neck", Form1.NeckCombo.Text)
                        Form1.ShouldersCombo.Text = getItemNameFromId(gear(3))
                        getItemfromTextbox("Shoulder", Form1.ShouldersCombo.Text)
                        Form1.BackCombo.Text = getItemNameFromId(gear(4))
                        getItemfromTextbox("Back", Form1.BackCombo.Text)
                        Form1.ChestCombo.Text = getItemNameFromId(gear(5))
                        getItemfromTextbox("Chest", Form1.ChestCombo.Text)
                        Form1.WristCombo.Text = getItemNameFromId(gear(6))
                        getItemfromTextbox("Wrist", Form1.WristCombo.Text)
                        Form1.MainHandCombo.Text = getItemNameFromId(gear(7))
                        getItemfromTextbox("MainHand", Form1.MainHandCombo.Text)
                        Form1.OffHandCombo.Text = getItemNameFromId(gear(8))
                        getItemfromTextbox("OffHand", Form1.OffHandCombo.Text)
                        Form1.RelicCombo.Text = getItemNameFromId(gear(9))
                        getItemfromTextbox("Relic", Form1.RelicCombo.Text)
                        Form1.HandsCombo.Text = getItemNameFromId(gear(10))
                        getItemfromTextbox("Hands", Form1.HandsCombo.Text)
                        Form1.WaistCombo.Text = getItemNameFromId(gear(11))
                        getItemfromTextbox("Waist", Form1.WaistCombo.Text)
                        Form1.LegsCombo.Text = getItemNameFromId(gear(12))
                        getItemfromTextbox("Legs", Form1.LegsCombo.Text)
                        Form1.FeetCombo.Text = getItemNameFromId(gear(13))
                        getItemfromTextbox("Feet", Form1.FeetCombo.Text)
                        Form1.Finger1Combo.Text = getItemNameFromId(gear(14))
                        getItemfromTextbox("Finger1", Form1.Finger1Combo.Text)
                        Form1.Finger2Combo.Text = getItemNameFromId(gear(15))
                        getItemfromTextbox("Finger2", Form1.Finger2Combo.Text)
                        Form1.Trinket1Combo.Text = getItemNameFromId(gear(16))
                        getItemfromTextbox("Trinket1", Form1.Trinket1Combo.Text)
                        Form1.Trinket2Combo.Text = getItemNameFromId(gear(17))
                        getItemfromTextbox("Trinket2", Form1.Trinket2Combo.Text)

                        ' Gem fields are stored as given, with no lookup. They follow the gear
                        ' slot order, but each index is one lower because the gem part has no set
                        ' name.
                        CurrentGems.Add("Head", gems(0))
                        CurrentGems.Add("Neck", gems(1))
                        CurrentGems.Add("Shoulder", gems(2))
                        CurrentGems.Add("Back", gems(3))
                        CurrentGems.Add("Chest", gems(4))
                        CurrentGems.Add("Wrist", gems(5))
                        CurrentGems.Add("MainHand", gems(6))
                        CurrentGems.Add("OffHand", gems(7))
                        CurrentGems.Add("Relic", gems(8))
                        CurrentGems.Add("Hands", gems(9))
                        CurrentGems.Add("Waist", gems(10))
                        CurrentGems.Add("Legs", gems(11))
                        CurrentGems.Add("Feet", gems(12))
                        CurrentGems.Add("Finger1", gems(13))
                        CurrentGems.Add("Finger2", gems(14))
                        CurrentGems.Add("Trinket1", gems(15))
                        CurrentGems.Add("Trinket2", gems(16))


                        ' Method 1 turns each saved enchant id back into its full enchant data
                        ' line. An empty, "0" or unmatched id becomes an empty string, so every
                        ' slot still gets an entry.
                        CurrentEnchants.Add("Head", getEnchantInfo(enchants(0), 1))
                        CurrentEnchants.Add("Neck", getEnchantInfo(enchants(1), 1))
                        CurrentEnchants.Add("Shoulder", getEnchantInfo(enchants(2), 1))
                        CurrentEnchants.Add("Back", getEnchantInfo(enchants(3), 1))
                        CurrentEnchants.Add("Chest", getEnchantInfo(enchants(4), 1))
                        CurrentEnchants.Add("Wrist", getEnchantInfo(enchants(5), 1))
                        CurrentEnchants.Add("MainHand", getEnchantInfo(enchants(6), 1))
                        CurrentEnchants.Add("OffHand", getEnchantInfo(enchants(7), 1))
                        CurrentEnchants.Add("Relic", getEnchantInfo(enchants(8), 1))
                        CurrentEnchants.Add("Hands", getEnchantInfo(enchants(9), 1))
                        CurrentEnchants.Add("Waist", getEnchantInfo(enchants(10), 1))
                        CurrentEnchants.Add("Legs", getEnchantInfo(enchants(11), 1))
                        CurrentEnchants.Add("Feet", getEnchantInfo(enchants(12), 1))
                        CurrentEnchants.Add("Finger1", getEnchantInfo(enchants(13), 1))
                        CurrentEnchants.Add("Finger2", getEnchantInfo(enchants(14), 1))
                        CurrentEnchants.Add("Trinket1", getEnchantInfo(enchants(15), 1))
                        CurrentEnchants.Add("Trinket2", getEnchantInfo(enchants(16), 1))

                    End If
                    If UBound(Lines) > 5 Then
                        ' Lines after the current set are further gear sets, each stored whole
                        ' under its first comma field. An empty line, such as the trailing one the
                        ' saver leaves, is skipped. A repeated set name replaces the earlier entry
                        ' in GearSetHash. Like the current set, each is keyed without spaces.
                        For I As Integer = 6 To Lines.Count - 1
                            Dim setstuff() As String
                            If Lines(I) <> "" Then
                                ' Only the first comma field is parsed here, to get the set name;
                                ' the rest of the line is kept unparsed in GearSetHash.
                                setstuff = Split(Lines(I).Replace(" ", ""), ",")
                                GearSetHash(setstuff(0)) = Lines(I)
                                Form1.SetCombo.Items.Add(setstuff(0))
                            End If
                        Next
                    End If

                Catch
                    Form1.TextBox1.AppendText("Failed to load gear info." & vbNewLine)
                End Try
            End If
        Catch ex As Exception
            ' This catch handles anything no section catches, such as a failed file read or a file
            ' with fewer than five lines.
            MessageBox.Show("Error loading character data." & vbNewLine & "Details in result tab.")
            Form1.TextBox1.AppendText(ex.Message & vbNewLine)
        End Try
        LoadDisable = False
    End Sub
    ''' <summary>
    ''' Writes the form to Data/Characters/name-realm.char in the layout LoadCharacterData reads.
    ''' The layout is the version, four basic fields, 14 talent fields, 7 buff flags, 26 combat
    ''' fields, the current gear line, and then the other stored sets.
    ''' </summary>
    Sub SaveCharacterData()
        Dim charname As String = Form1.CharSelect.Text
        Dim realm As String = Form1.RealmSelect.Text
        ' Realm spaces become underscores in both the file name and the saved field; the loader
        ' reverses this when it sets RealmSelect.
        realm = Replace(realm, " ", "_")
        Dim datafile As String = "Data/Characters/" & charname & "-" & realm & ".char"
        Dim buffer As String = ""
        ' The old file is deleted so that the append-mode writer below starts a new file rather
        ' than adding to the old one.
        If System.IO.File.Exists(datafile) Then
            System.IO.File.Delete(datafile)
        End If
        buffer = My.Application.Info.Version.ToString
        buffer &= vbNewLine
        ' Fields are joined with "," without escaping, so a value containing a comma would shift
        ' every later field on that line when it is loaded.
        buffer &= charname & ","
        buffer &= realm & ","
        buffer &= Form1.RaceSelect.Text & ","
        buffer &= Form1.ZoneSelect.Text
        buffer &= vbNewLine
        buffer &= Form1.Talent_Acuity.Text & ","
        buffer &= Form1.Talent_Concussion.Text & ","
        buffer &= Form1.Talent_CallofFlame.Text & ","
        buffer &= Form1.Talent_ElementalPrecision.Text & ","
        buffer &= Form1.Talent_RollingThunder.Text & ","
        buffer &= Form1.Talent_LavaFlows.Text & ","
        buffer &= Form1.Talent_Fulmination.Text & ","
        buffer &= Form1.Talent_LavaSurge.Text & ","
        buffer &= Form1.Talent_ElementalWeapons.Text & ","
        ' The loader reads each of these flags back as checked only when it equals "1".
        buffer &= checkCheck(Form1.GoFTWCheckBox.Checked) & ","
        buffer &= checkCheck(Form1.GoLCheckBox.Checked) & ","
        buffer &= checkCheck(Form1.GoLBCheckBox.Checked) & ","
        buffer &= checkCheck(Form1.GoFSCheckBox.Checked) & ","
        buffer &= checkCheck(Form1.GoSCheckBox.Checked)
        buffer &= vbNewLine
        buffer &= checkCheck(Form1.FlameTongueWeapon.Checked) & ","
        buffer &= checkCheck(Form1.MailSpecialization.Checked) & ","
        buffer &= checkCheck(Form1.Heroism.Checked) & ","
        buffer &= checkCheck(Form1.TotemicWrath.Checked) & ","
        buffer &= checkCheck(Form1.WrathofAir.Checked) & ","
        buffer &= checkCheck(Form1.CurseofElements.Checked) & ","
        buffer &= checkCheck(Form1.WintersChill.Checked)
        buffer &= vbNewLine
        buffer &= checkCheck(Form1.Spells_LB.Checked) & ","
        buffer &= checkCheck(Form1.Spells_CL.Checked) & ","
        buffer &= checkCheck(Form1.Spells_FS.Checked) & ","
        buffer &= checkCheck(Form1.Spells_LvB.Checked) & ","
        buffer &= checkCheck(Form1.Spells_UE.Checked) & ","
        buffer &= checkCheck(Form1.Spells_ES.Checked) & ","
        buffer &= checkCheck(Form1.doModel.Checked) & ","
        buffer &= Form1.FightLength.Text & ","
        buffer &= Form1.MobLevel.Text & ","
        buffer &= Form1.AddSpellDmg.Text & ","
        buffer &= Form1.AddCritPerc.Text & ","
        buffer &= Form1.AddCritRate.Text & ","
        buffer &= Form1.AddHitRate.Text & ","
        buffer &= Form1.AddHasteRate.Text & ","
        buffer &= Form1.AddMastRate.Text & ","
        buffer &= Form1.ClearcastUptime.Text & ","
        buffer &= Form1.LavaSurgeBenefit.Text & ","
        buffer &= Form1.FulmCharge.Text & ","
        buffer &= Form1.RollingThunderRamp.Text & ","
        buffer &= Form1.DefBlueGem.Text & ","
        buffer &= Form1.DefYellowGem.Text & ","
        buffer &= Form1.DefRedGem.Text & ","
        buffer &= Form1.DefMetaGem.Text & ","
        buffer &= Form1.DefPrisGem.Text & ","
        buffer &= Form1.Latency.Text & ","
        buffer &= Form1.instaLatency.Text
        buffer &= vbNewLine

        Dim tempstring As String = ""
        ' An empty set name is saved as Default, so the gear line always starts with a name the
        ' loader can key on. "." and "," separate the fields, so the name is saved without them.
        If Form1.SetCombo.Text = "" Then
            tempstring &= "Default"
        Else
            tempstring &= Form1.SetCombo.Text.Replace(".", "").Replace(",", "")
        End If

        ' The gear part is the set name plus 17 item ids. It ends with "." rather than "," so the
        ' loader can split off the gems and enchants. An empty combo still writes its comma, which
        ' keeps later slots in position.
        buffer &= tempstring & ","
        buffer &= getItemIDFromName(Form1.HeadCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.NeckCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.ShouldersCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.BackCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.ChestCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.WristCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.MainHandCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.OffHandCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.RelicCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.HandsCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.WaistCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.LegsCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.FeetCombo.Text) & ","
        buffer &= getItemIDFromName(Form1.Finger1Combo.Text) & ","
        buffer &= getItemIDFromName(Form1.Finger2Combo.Text) & ","
        buffer &= getItemIDFromName(Form1.Trinket1Combo.Text) & ","
        buffer &= getItemIDFromName(Form1.Trinket2Combo.Text) & "."
        ' Gem values are written back exactly as the loader stored them. They must not contain ","
        ' or ".", and their spaces are lost on the next load.
        buffer &= CurrentGems.Item("Head") & ","
        buffer &= CurrentGems.Item("Neck") & ","
        buffer &= CurrentGems.Item("Shoulder") & ","
        buffer &= CurrentGems.Item("Back") & ","
        buffer &= CurrentGems.Item("Chest") & ","
        buffer &= CurrentGems.Item("Wrist") & ","
        buffer &= CurrentGems.Item("MainHand") & ","
        buffer &= CurrentGems.Item("OffHand") & ","
        buffer &= CurrentGems.Item("Relic") & ","
        buffer &= CurrentGems.Item("Hands") & ","
        buffer &= CurrentGems.Item("Waist") & ","
        buffer &= CurrentGems.Item("Legs") & ","
        buffer &= CurrentGems.Item("Feet") & ","
        buffer &= CurrentGems.Item("Finger1") & ","
        buffer &= CurrentGems.Item("Finger2") & ","
        buffer &= CurrentGems.Item("Trinket1") & ","
        buffer &= CurrentGems.Item("Trinket2") & "."
        ' Each CurrentEnchants entry is a full data line. Method 0 reduces it to its first ";"
        ' field, the id, and an empty entry becomes an empty field.
        buffer &= getEnchantInfo(CurrentEnchants.Item("Head"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Neck"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Shoulder"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Back"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Chest"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Wrist"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("MainHand"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("OffHand"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Relic"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Hands"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Waist"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Legs"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Feet"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Finger1"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Finger2"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Trinket1"), 0) & ","
        buffer &= getEnchantInfo(CurrentEnchants.Item("Trinket2"), 0)
        buffer &= vbNewLine
        ' The other sets are appended one per line, in GearSetHash enumeration order. The entry
        ' keyed by the current set name is skipped because that set was just written from the
        ' form, and empty values are skipped too.
        For Each entry As DictionaryEntry In GearSetHash
            If entry.Key <> tempstring Then
                If entry.Value <> "" Then
                    buffer &= entry.Value & vbNewLine
                End If
            End If
        Next

        ' WriteLine adds one more line break after the buffer's own, which leaves the trailing
        ' empty line the loader skips.
        Dim tw As System.IO.StreamWriter
        tw = New System.IO.StreamWriter(datafile, True)
        tw.WriteLine(buffer)
        tw.Close()

    End Sub
    ''' <summary>
    ''' Creates Data and Data/Characters under the current working directory when they are missing.
    ''' A failure is only shown in a message box and not rethrown, so later reads and saves under
    ''' these paths can still fail.
    ''' </summary>
    Sub CheckDirs()
        Try
            If Not System.IO.Directory.Exists("Data") Then
                System.IO.Directory.CreateDirectory("Data")
            End If

            If Not System.IO.Directory.Exists("Data/Characters") Then
                System.IO.Directory.CreateDirectory("Data/Characters")
            End If
        Catch ex As Exception
            MessageBox.Show("Unable to create Data directories: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a "None" entry to each of the 17 gear slot dropdowns. Items.Add does not check for
    ''' duplicates, so each call appends another copy.
    ''' </summary>
    Sub NoneOption()
        Form1.HeadCombo.Items.Add("None")
        Form1.NeckCombo.Items.Add("None")
        Form1.ShouldersCombo.Items.Add("None")
        Form1.ChestCombo.Items.Add("None")
        Form1.WaistCombo.Items.Add("None")
        Form1.LegsCombo.Items.Add("None")
        Form1.FeetCombo.Items.Add("None")
        Form1.WristCombo.Items.Add("None")
        Form1.HandsCombo.Items.Add("None")
        Form1.Finger1Combo.Items.Add("None")
        Form1.Finger2Combo.Items.Add("None")
        Form1.Trinket1Combo.Items.Add("None")
        Form1.Trinket2Combo.Items.Add("None")
        Form1.MainHandCombo.Items.Add("None")
        Form1.OffHandCombo.Items.Add("None")
        Form1.BackCombo.Items.Add("None")
        Form1.RelicCombo.Items.Add("None")
    End Sub
    ''' <summary>
    ''' Each line is slot code;id;name and so on, and lines without a semicolon are skipped. A line
    ''' with exactly two fields fails on the name index. The catch then ends the whole load at that
    ''' line and the sort at the end is skipped. A repeated name is listed as name (id), as gems are.
    ''' </summary>
    Sub loadGearData()
        Try
            If System.IO.File.Exists("Data/gear.data") Then
                Dim data_lines As String() = System.IO.File.ReadAllLines("Data/gear.data")
                For Each line As String In data_lines
                    ' The fields are slot code, id, name and so on. The slot code chooses the
                    ' per-slot table and dropdown, and every recognised item also goes into the
                    ' shared id and name tables used when saving and loading characters.
                    Dim temp() = Split(line, ";")
                    If UBound(temp) > 0 Then
                        ' Only the name key and the dropdown text get the suffix. The stored line
                        ' keeps the plain name in field 2, and that plain name is what
                        ' getItemNameFromId returns.
                        If AllItemsArray_Name.Contains(temp(2)) Then temp(2) &= " (" & temp(1) & ")"
                        If temp(0) = "1" Then
                            HeadArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.HeadCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "2" Then
                            NeckArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.NeckCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "3" Then
                            ShoulderArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.ShouldersCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "5" Then
                            ChestArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.ChestCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "6" Then
                            WaistArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.WaistCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "7" Then
                            LegsArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.LegsCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "8" Then
                            FeetArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.FeetCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "9" Then
                            WristArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.WristCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "10" Then
                            HandsArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.HandsCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "11" Then
                            ' Ring and trinket codes fill both dropdowns of their pair from a
                            ' single table.
                            FingerArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.Finger1Combo.Items.Add(temp(2))
                            Form1.Finger2Combo.Items.Add(temp(2))
                        ElseIf temp(0) = "12" Then
                            TrinketArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.Trinket1Combo.Items.Add(temp(2))
                            Form1.Trinket2Combo.Items.Add(temp(2))
                        ElseIf temp(0) = "13" Or temp(0) = "17" Or temp(0) = "21" Then
                            MainHandArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.MainHandCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "14" Or temp(0) = "23" Then
                            OffHandArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.OffHandCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "16" Then
                            BackArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.BackCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "20" Then
                            ChestArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.ChestCombo.Items.Add(temp(2))
                        ElseIf temp(0) = "28" Then
                            RelicArray.Add(temp(1), line)
                            AllItemsArray_Name.Add(temp(2), line)
                            AllItemsArray_Id.Add(temp(1), line)
                            Form1.RelicCombo.Items.Add(temp(2))
                        Else
                            ' An unrecognised code is only logged; the item goes into no table, so
                            ' it cannot be resolved by id or name later.
                            Form1.TextBox1.AppendText("Unknown slot/item: " & line & vbNewLine)
                        End If
                    End If
                Next
                ' The dropdowns are sorted once, after every line has been added.
                Form1.sortGearDropDown()
            End If
        Catch ex As Exception
            MessageBox.Show("Error loading item: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Indexes each enchant line by its first field, the id, and by its second, the name; a name
    ''' that is already present gets " (id)" appended. Lines without a semicolon are skipped, and
    ''' any exception ends the load at that line.
    ''' </summary>
    Sub loadEnchantData()
        Try
            If System.IO.File.Exists("Data/enchants.data") Then
                Dim data_lines As String() = System.IO.File.ReadAllLines("Data/enchants.data")
                For Each line As String In data_lines
                    Dim temp() = Split(line, ";")
                    If UBound(temp) > 0 Then
                        ' getEnchantInfo scans this id table to turn a saved enchant id back into
                        ' its line.
                        EnchantHash_Id.Add(temp(0), line)
                        If EnchantHash_Name.Contains(temp(1)) Then
                            EnchantHash_Name.Add(temp(1) & " (" & temp(0) & ")", line)
                        Else
                            EnchantHash_Name.Add(temp(1), line)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Error loading enchant: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Indexes gem lines by id and by name in the same way as enchants, then uses the third field
    ''' as a code that decides which default-gem dropdowns list the gem.
    ''' </summary>
    Sub loadGemData()
        Try
            If System.IO.File.Exists("Data/gem.data") Then
                Dim data_lines As String() = System.IO.File.ReadAllLines("Data/gem.data")
                For Each line As String In data_lines
                    Dim temp() = Split(line, ";")
                    If UBound(temp) > 0 Then
                        ' A line with only two fields passes the semicolon check and is indexed
                        ' here. It then fails on the third field, and the catch ends the whole gem
                        ' load at that line.
                        GemHash_Id.Add(temp(0), line)
                        If GemHash_Name.Contains(temp(1)) Then
                            GemHash_Name.Add(temp(1) & " (" & temp(0) & ")", line)
                        Else
                            GemHash_Name.Add(temp(1), line)
                        End If
                        ' Example: code 3 lists the gem under red, blue and prismatic, code 4
                        ' under blue, yellow and prismatic, and code 6 only under meta. Any code
                        ' other than 6, including an unknown one, reaches the prismatic list.
                        If temp(2) = "0" Or temp(2) = "3" Or temp(2) = "5" Then
                            ' The duplicate check is made per dropdown, not against the gem name
                            ' table, so a name can be suffixed in one list and plain in another.
                            If Form1.DefRedGem.Items.Contains(temp(1)) Then
                                Form1.DefRedGem.Items.Add(temp(1) & " (" & temp(0) & ")")
                            Else
                                Form1.DefRedGem.Items.Add(temp(1))
                            End If
                        End If
                        If temp(2) = "1" Or temp(2) = "3" Or temp(2) = "4" Then
                            If Form1.DefBlueGem.Items.Contains(temp(1)) Then
                                Form1.DefBlueGem.Items.Add(temp(1) & " (" & temp(0) & ")")
                            Else
                                Form1.DefBlueGem.Items.Add(temp(1))
                            End If
                        End If
                        If temp(2) = "2" Or temp(2) = "4" Or temp(2) = "5" Then
                            If Form1.DefYellowGem.Items.Contains(temp(1)) Then
                                Form1.DefYellowGem.Items.Add(temp(1) & " (" & temp(0) & ")")
                            Else
                                Form1.DefYellowGem.Items.Add(temp(1))
                            End If
                        End If
                        If temp(2) = "6" Then
                            If Form1.DefMetaGem.Items.Contains(temp(1)) Then
                                Form1.DefMetaGem.Items.Add(temp(1) & " (" & temp(0) & ")")
                            Else
                                Form1.DefMetaGem.Items.Add(temp(1))
                            End If
                        End If
                        If temp(2) <> "6" Then
                            If Form1.DefPrisGem.Items.Contains(temp(1)) Then
                                Form1.DefPrisGem.Items.Add(temp(1) & " (" & temp(0) & ")")
                            Else
                                Form1.DefPrisGem.Items.Add(temp(1))
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Error loading gem: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Indexes socket bonus lines by id and by their third field, adding " (id)" to a repeated key.
    ''' A line with only two fields is indexed by id and then ends the load in the catch.
    ''' </summary>
    Sub loadSocketBonusData()
        Try
            'bonus id;name;description;requres.data
            If System.IO.File.Exists("Data/socketbonus.data") Then
                Dim data_lines As String() = System.IO.File.ReadAllLines("Data/socketbonus.data")
                For Each line As String In data_lines
                    Dim temp() = Split(line, ";")
                    If UBound(temp) > 0 Then
                        SocketBonus_Id.Add(temp(0), line)
                        If SocketBonus_Name.Contains(temp(2)) Then
                            SocketBonus_Name.Add(temp(2) & " (" & temp(0) & ")", line)
                        Else
                            SocketBonus_Name.Add(temp(2), line)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Error loading socket bonus: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the item line stored under the exact dropdown text and returns its trimmed second
    ''' field, the id. An item listed with a " (id)" suffix is found only by that suffixed text, and
    ''' an empty name gives an empty id.
    ''' </summary>
    Function getItemIDFromName(itemname)
        Dim ItemID As String = ""
        If itemname <> "" Then
            Dim lineInfo As String = AllItemsArray_Name.Item(itemname)
            If lineInfo <> "" Then
                Dim linetemp = Split(lineInfo, ";")
                If linetemp(1) <> "" Then
                    ItemID = Trim(linetemp(1))
                End If
            End If
        End If
        Return ItemID
    End Function
    ''' <summary>
    ''' Does the reverse of getItemIDFromName. It takes the line stored under an id and returns its
    ''' trimmed third field, which is the plain name without any " (id)" suffix; an empty id gives
    ''' an empty name.
    ''' </summary>
    Function getItemNameFromId(itemid)
        Dim ItemName As String = ""
        If itemid <> "" Then
            Dim lineInfo As String = AllItemsArray_Id.Item(itemid)
            If lineInfo <> "" Then
                Dim linetemp = Split(lineInfo, ";")
                If linetemp(2) <> "" Then
                    ItemName = Trim(linetemp(2))
                End If
            End If
        End If
        Return ItemName
    End Function
    ''' <summary>
    ''' Converts between a saved enchant id and its full data line. Method 1 finds the
    ''' EnchantHash_Id value whose first field equals the id; method 0 returns the first field of a
    ''' line. Example: with "42;Name;..." loaded, method 1 on "42" returns that line, and method 0
    ''' on that line returns "42".
    ''' </summary>
    Function getEnchantInfo(value, method)
        Dim returnvalue As String = ""
        ' This value is returned unchanged in both modes, before any lookup.
        If value = "1230012" Then
            Return "1230012"
        End If
        ' Empty and "0" give "" in either mode; any method other than 0 or 1 also falls through to
        ' "".
        If value = "" Or value = "0" Then
            Return returnvalue
        End If
        If method = 0 Then
            Dim temp() As String = Split(value, ";")
            ' A value with no ";" is treated as an id already and comes back as itself, trimmed.
            returnvalue = Trim(temp(0))
        ElseIf method = 1 Then
            ' The scan compares the value with each line's first field instead of using a keyed
            ' lookup, so its cost grows with the number of enchants. It stops at the first match,
            ' and no match leaves "".
            For Each entry As DictionaryEntry In EnchantHash_Id
                Dim tempSplit() As String = Split(entry.Value, ";")
                If tempSplit(0) = value Then
                    returnvalue = Trim(entry.Value)
                    Exit For
                End If
            Next

        End If

        Return returnvalue
    End Function
    ''' <summary>
    ''' Stores the full item line for an exact dropdown name under the slot key in CurrentGear; an
    ''' empty slot or name adds nothing. LoadCharacterData empties CurrentGear before calling this
    ''' once per slot.
    ''' </summary>
    Sub getItemfromTextbox(slot, itemname)
        If slot <> "" And itemname <> "" Then
            CurrentGear.Add(slot, AllItemsArray_Name(itemname))
        End If
    End Sub


End Module
