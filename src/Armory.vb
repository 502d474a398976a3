''' <summary>
''' The character's stats from gear, gems, enchants and socket bonuses, the import of items and gems
''' from the item database, and the import of a character from the Armory.
''' </summary>
Public Module Armory

    ''' <summary>
    ''' The addresses come from App.config. {0} is the item id; for the Armory, one per zone, {0} is
    ''' the character name and {1} the realm.
    ''' </summary>
    Friend ItemDatabaseAddress As String = ConfigurationManager.AppSettings("ItemDatabase")
    Friend ArmoryAddress As New Hashtable From {{"US", ConfigurationManager.AppSettings("ArmoryUS")}, _
                                                {"EU", ConfigurationManager.AppSettings("ArmoryEU")}}

    ''' <summary>
    ''' The slot keys of CurrentGear, CurrentGems and CurrentEnchants.
    ''' </summary>
    Private ReadOnly SlotKeys() As String = {"Head", "Neck", "Shoulder", "Back", "Chest", "Wrist", "MainHand", "OffHand", _
        "Relic", "Hands", "Waist", "Legs", "Feet", "Finger1", "Finger2", "Trinket1", "Trinket2"}
    ''' <summary>
    ''' The slot keys by the Armory's slot number; "" for the shirt, which has no list.
    ''' </summary>
    Private ReadOnly ArmorySlots() As String = {"Head", "Neck", "Shoulder", "", "Chest", "Waist", "Legs", "Feet", "Wrist", _
        "Hands", "Finger1", "Finger2", "Trinket1", "Trinket2", "Back", "MainHand", "OffHand", "Relic"}

    ''' <summary>
    ''' Where sp, crit, hit, haste, int, spi and mastery stand in each kind of record. Gems and
    ''' enchants share a layout.
    ''' </summary>
    Private ReadOnly GearFields() As Integer = {15, 13, 12, 14, 9, 11, 16}
    Private ReadOnly GemFields() As Integer = {3, 4, 5, 6, 7, 9, 10}
    Private ReadOnly BonusFields() As Integer = {3, 4, 5, 6, 7, 10, 11}

    ''' <summary>
    ''' The item database's keys of the gear record's fields 3 to 16, and of the gem record's stats.
    ''' </summary>
    Private ReadOnly GearKeys() As String = {"armor", "nsockets", "socket1", "socket2", "socket3", "socketbonus", _
        "int", "sta", "spi", "hitrtng", "critstrkrtng", "hastertng", "splpwr", "mastrtng"}
    Private ReadOnly GemKeys() As String = {"splpwr", "critstrkrtng", "hitrtng", "hastertng", "int", "sta", "spi", "mastrtng"}

    ''' <summary>
    ''' A socket bonus's stat as the item database words it, and as a socket bonus name gives it,
    ''' in the order of the bonus record's fields 3 to 11.
    ''' </summary>
    Private ReadOnly BonusStats() As String = {"Spell Power", "Critical Strike Rating", "Hit Rating", "Haste Rating", _
        "Intellect", "Stamina", "mana per 5 sec.", "Spirit", "Mastery Rating"}
    Private ReadOnly BonusTypes() As String = {"SP", "Crit", "Hit", "Haste", "Int", "Stam", "MP5", "Spirit", "Mastery"}

    ''' <summary>
    ''' The slot list text that each slot's CurrentGear entry was last taken from. A slot is taken
    ''' again only when its list has changed since, so that an entry set by the comparison stays.
    ''' </summary>
    Private ReadOnly ListedNames As New Hashtable

#Region "Character stats"
    ''' <summary>
    ''' Brings CurrentGear in step with the slot lists, then adds up the stats of every slot's item,
    ''' gems, enchant and, where every socket holds a gem of its colour, socket bonus.
    ''' </summary>
    Public Sub processGearInfo()
        SpiFromGear = 0
        HitFromGear = 0
        CritFromGear = 0
        HasteFromGear = 0
        IntFromGear = 0
        SPFromGear = 0
        MastFromGear = 0

        For Each slot As String In SlotKeys
            Dim listName As String = slotCombo(slot).Text
            If CStr(ListedNames(slot)) <> listName Then
                ListedNames(slot) = listName
                If listName = "None" Or listName = "" Then
                    CurrentGear(slot) = ""
                Else
                    CurrentGear(slot) = AllItemsArray_Name(listName)
                End If
            End If
            If Not CurrentGems.Contains(slot) Then CurrentGems(slot) = "0;0;0"

            Dim item() As String = Split(CStr(CurrentGear(slot)), ";")
            Dim gems() As String = Split(CStr(CurrentGems(slot)), ";")
            addStats(CurrentGear(slot), GearFields)
            For Each gemId As String In gems
                addStats(GemHash_Id(gemId), GemFields)
            Next
            ' The belt buckle, "1230012", has no stats and is skipped by its length.
            addStats(CurrentEnchants(slot), GemFields)
            If UBound(item) >= 8 AndAlso socketBonusMet(item, gems) Then
                addStats(SocketBonus_Id(item(8)), BonusFields)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds a record's stats to the sums; a record too short to hold them adds nothing, and an
    ''' empty field counts 0.
    ''' </summary>
    Private Sub addStats(ByVal record As Object, ByVal fields() As Integer)
        Dim values() As String = Split(CStr(record), ";")
        If UBound(values) < fields.Max Then Exit Sub
        SPFromGear += Val(values(fields(0)))
        CritFromGear += Val(values(fields(1)))
        HitFromGear += Val(values(fields(2)))
        HasteFromGear += Val(values(fields(3)))
        IntFromGear += Val(values(fields(4)))
        SpiFromGear += Val(values(fields(5)))
        MastFromGear += Val(values(fields(6)))
    End Sub

    ''' <summary>
    ''' True when every socket of the item (fields 5 to 7) holds a gem that fits it, by the rules of
    ''' GemSelector.checkSocketColors: red takes 0, 3 and 5, yellow 2, 4 and 5, blue 1, 3 and 4, and
    ''' meta and prismatic sockets any gem or none.
    ''' </summary>
    Private Function socketBonusMet(ByVal item() As String, ByVal gems() As String) As Boolean
        For socket As Integer = 0 To 2
            If item(5 + socket) <> "0" And item(5 + socket) <> "" Then
                If (item(5 + socket) = "1" Or item(5 + socket) = "14") AndAlso (socket > UBound(gems) OrElse gems(socket) = "0") Then Continue For
                If socket > UBound(gems) Then Return False
                Dim gem() As String = Split(CStr(GemHash_Id(gems(socket))), ";")
                If UBound(gem) < 2 Then Return False
                Select Case item(5 + socket)
                    Case "2"
                        If Not {"0", "3", "5"}.Contains(gem(2)) Then Return False
                    Case "4"
                        If Not {"2", "4", "5"}.Contains(gem(2)) Then Return False
                    Case "8"
                        If Not {"1", "3", "4"}.Contains(gem(2)) Then Return False
                End Select
            End If
        Next
        Return True
    End Function

    Private Function slotCombo(ByVal slot As String) As ComboBox
        ' The shoulder list is named ShouldersCombo; the others are the slot key and "Combo".
        If slot = "Shoulder" Then slot = "Shoulders"
        Return CType(Form1.Controls.Find(slot & "Combo", True)(0), ComboBox)
    End Function
#End Region

#Region "Item database"
    ''' <summary>
    ''' Fetches an item from the item database and stores its gear record in AllItemsArray_Name,
    ''' AllItemsArray_Id and Data\gear.data, in place of the older record of that id. A socket bonus
    ''' not yet known is stored too. An id that the site does not know returns a text without ";"
    ''' and changes nothing. The importer passes mode "0", its "reimport all" "-1"; both fetch.
    ''' </summary>
    Public Function CheckItemDB(ByVal itemId As String, ByVal mode As String) As String
        Dim item As XElement
        Try
            item = fetchItem(itemId)
        Catch ex As Exception
            Return "Item " & itemId & " not found."
        End Try

        Dim json As String = item.<jsonEquip>.Value
        Dim bonusId As String = equipValue(json, "socketbonus")
        If bonusId <> "0" And Not SocketBonus_Id.Contains(bonusId) Then
            addSocketBonus(bonusId, item.@id, item.<htmlTooltip>.Value)
        End If
        Return storeRecord(item.<inventorySlot>.@id & ";" & item.@id & ";" & item.<name>.Value & ";" & _
                           equipValues(json, GearKeys) & ";" & item.<level>.Value, AllItemsArray_Id, AllItemsArray_Name, 2, "Data/gear.data")
    End Function

    ''' <summary>
    ''' Fetches a gem from the item database and stores its record
    ''' "id;name;colour;sp;crit;hit;haste;int;sta;spi;mastery" in GemHash_Id, GemHash_Name and
    ''' Data\gem.data, in place of the older record of that id. The colour is the gem's subclass.
    ''' An id that the site does not know raises.
    ''' </summary>
    Public Function parseGemFromWowhead(ByVal id As Integer) As String
        Dim gem As XElement = fetchItem(CStr(id))
        Return storeRecord(gem.@id & ";" & gem.<name>.Value & ";" & gem.<subclass>.@id & ";" & _
                           equipValues(gem.<jsonEquip>.Value, GemKeys), GemHash_Id, GemHash_Name, 1, "Data/gem.data")
    End Function

    ''' <summary>
    ''' Stores a record under its id, the field before its name, and its name, in place of the older
    ''' record of that id, rewrites the data file from the name table as the editors do, and returns it.
    ''' A name that another id holds is stored as name (id), as the data files are loaded.
    ''' </summary>
    Private Function storeRecord(ByVal record As String, ByVal ids As Hashtable, ByVal names As Hashtable, _
                                 ByVal nameField As Integer, ByVal path As String) As String
        Dim fields() As String = Split(record, ";")
        Dim id As String = fields(nameField - 1)
        If ids.Contains(id) Then
            Dim oldName As String = Split(ids(id), ";")(nameField)
            If names(oldName) <> ids(id) Then oldName &= " (" & id & ")"
            names.Remove(oldName)
        End If
        If names.Contains(fields(nameField)) Then fields(nameField) &= " (" & id & ")"
        ids(id) = record
        names(fields(nameField)) = record
        writeData(path, names)
        Return record
    End Function

    ''' <summary>
    ''' The item element of the item database's XML for this id; raises when there is none.
    ''' </summary>
    Private Function fetchItem(ByVal itemId As String) As XElement
        Dim page As XDocument = fetchXml(String.Format(ItemDatabaseAddress, Uri.EscapeDataString(itemId)))
        Dim item As XElement = page.<wowhead>.<item>.FirstOrDefault
        If item Is Nothing Then Throw New Exception("The item database has no item " & itemId & ".")
        Return item
    End Function

    ''' <summary>
    ''' A number from the item's equip data, such as "int":120, or "0" where the key is missing.
    ''' </summary>
    Private Function equipValue(ByVal json As String, ByVal key As String) As String
        Dim found As Match = Regex.Match(json, """" & key & """:(-?\d+)")
        If found.Success Then Return found.Groups(1).Value
        Return "0"
    End Function

    ''' <summary>
    ''' The numbers of these keys from the item's equip data, ";"-separated.
    ''' </summary>
    Private Function equipValues(ByVal json As String, ByVal keys() As String) As String
        Return Join(keys.Select(Function(key) equipValue(json, key)).ToArray, ";")
    End Function

    ''' <summary>
    ''' Stores a socket bonus as "id;firstSeenItemId;+N Type;sp;crit;hit;haste;int;stam;mp5;spirit;mastery",
    ''' read from the "Socket Bonus: +N Stat" line of the item's tooltip.
    ''' </summary>
    Private Sub addSocketBonus(ByVal bonusId As String, ByVal itemId As String, ByVal tooltip As String)
        Dim found As Match = Regex.Match(tooltip, "Socket Bonus: \+(\d+) ([^<]+)")
        Dim stat As Integer = Array.IndexOf(BonusStats, Trim(found.Groups(2).Value))
        Dim name As String = "+" & found.Groups(1).Value & " "
        If stat >= 0 Then name &= BonusTypes(stat) Else name &= Trim(found.Groups(2).Value)
        Dim record As String = bonusId & ";" & itemId & ";" & name
        For field As Integer = 0 To 8
            If field = stat Then record &= ";" & found.Groups(1).Value Else record &= ";0"
        Next

        SocketBonus_Id.Add(bonusId, record)
        If SocketBonus_Name.Contains(name) Then name &= " (" & bonusId & ")"
        SocketBonus_Name.Add(name, record)
        writeData("Data/socketbonus.data", SocketBonus_Id)
    End Sub

    ''' <summary>
    ''' Rewrites a data file from a table's records, one a line, as the editors do.
    ''' </summary>
    Private Sub writeData(ByVal path As String, ByVal records As Hashtable)
        Dim writer As New IO.StreamWriter(path, False)
        For Each entry As DictionaryEntry In records
            writer.WriteLine(entry.Value)
        Next
        writer.Close()
    End Sub

    Private Function fetchXml(ByVal address As String) As XDocument
        Using client As New Net.WebClient
            client.Encoding = Text.Encoding.UTF8
            Return XDocument.Parse(client.DownloadString(address))
        End Using
    End Function
#End Region

#Region "Armory import"
    ''' <summary>
    ''' Runs on ArmoryWorker: reads the character's sheet from the Armory of the zone and sets
    ''' rawTalents (the talent string), rawGlyphs (glyph names, ";"-separated), rawGear (one
    ''' "slot;item;gem0;gem1;gem2;enchant" entry per equipped item) and StoredRace. It touches no
    ''' control, and raises when the character can't be read.
    ''' </summary>
    Public Sub doArmoryImport(ByVal name As String, ByVal realm As String, ByVal zone As String, ByVal worker As System.ComponentModel.BackgroundWorker)
        worker.ReportProgress(10, "Reading " & name & " of " & realm & " from the " & zone & " Armory...")
        Dim page As XDocument = fetchXml(String.Format(CStr(ArmoryAddress(zone)), Uri.EscapeDataString(name), Uri.EscapeDataString(realm)))
        Dim character As XElement = page...<characterInfo>.<character>.FirstOrDefault
        If character Is Nothing Then Throw New Exception("The Armory has no character " & name & " of " & realm & ".")
        If worker.CancellationPending Then Exit Sub

        worker.ReportProgress(40, "Reading talents and glyphs...")
        Dim talentGroup As XElement = page...<talentGroup>.FirstOrDefault(Function(g) g.@active = "1")
        If talentGroup Is Nothing Then talentGroup = page...<talentGroup>.FirstOrDefault
        Dim talents As String = ""
        Dim glyphs As String = ""
        If talentGroup IsNot Nothing Then
            talents = talentGroup.<talentSpec>.@value
            glyphs = Join(talentGroup...<glyph>.Select(Function(g) g.@name).ToArray, ";")
        End If
        If worker.CancellationPending Then Exit Sub

        worker.ReportProgress(70, "Reading gear...")
        Dim gear As New ArrayList
        For Each item As XElement In page...<characterTab>.<items>.<item>
            gear.Add(item.@slot & ";" & item.@id & ";" & If(item.@gem0Id, "0") & ";" & If(item.@gem1Id, "0") & ";" & _
                     If(item.@gem2Id, "0") & ";" & If(item.@permanentenchant, "0"))
        Next

        rawTalents = talents
        rawGlyphs = glyphs
        rawGear = gear
        StoredRace = character.@race
        worker.ReportProgress(100, "Read " & gear.Count & " items.")
    End Sub

    ''' <summary>
    ''' Sets the talent ranks from rawTalents, one digit a talent: the Elemental tree's 19 talents,
    ''' then the Enhancement tree's, whose first is Elemental Weapons. The glyph boxes follow
    ''' rawGlyphs.
    ''' </summary>
    Public Sub parseTalents()
        Form1.Talent_Acuity.Text = talentRank(0)
        Form1.Talent_Concussion.Text = talentRank(2)
        Form1.Talent_CallofFlame.Text = talentRank(3)
        Form1.Talent_ElementalPrecision.Text = talentRank(6)
        Form1.Talent_RollingThunder.Text = talentRank(7)
        Form1.Talent_LavaFlows.Text = talentRank(11)
        Form1.Talent_Fulmination.Text = talentRank(12)
        Form1.Talent_LavaSurge.Text = talentRank(17)
        Form1.Talent_ElementalWeapons.Text = talentRank(19)

        Dim glyphs() As String = Split(rawGlyphs, ";")
        Form1.GoFTWCheckBox.Checked = glyphs.Contains("Glyph of Flametongue Weapon")
        Form1.GoLCheckBox.Checked = glyphs.Contains("Glyph of Lava Burst")
        Form1.GoLBCheckBox.Checked = glyphs.Contains("Glyph of Lightning Bolt")
        Form1.GoFSCheckBox.Checked = glyphs.Contains("Glyph of Flame Shock")
        Form1.GoSCheckBox.Checked = glyphs.Contains("Glyph of Shocking")
    End Sub

    Private Function talentRank(ByVal position As Integer) As String
        If position >= Len(rawTalents) Then Return "0"
        Return Mid(rawTalents, position + 1, 1)
    End Function

    ''' <summary>
    ''' Empties every slot, then sets each imported item's slot list, gems and enchant. Items and
    ''' gems that are not stored yet are imported first. LoadDisable holds the slot handlers off,
    ''' so that they don't reset the gems.
    ''' </summary>
    Public Sub parseGear()
        LoadDisable = True
        Try
            For Each slot As String In SlotKeys
                slotCombo(slot).Text = "None"
                CurrentGems(slot) = "0;0;0"
                CurrentEnchants(slot) = ""
            Next
            For Each entry As String In rawGear
                Dim parts() As String = Split(entry, ";")
                If CInt(parts(0)) > UBound(ArmorySlots) OrElse ArmorySlots(CInt(parts(0))) = "" Then Continue For
                Dim slot As String = ArmorySlots(CInt(parts(0)))

                If Not AllItemsArray_Id.Contains(parts(1)) Then CheckItemDB(parts(1), "0")
                Dim name As String = getItemNameFromId(parts(1))
                Dim combo As ComboBox = slotCombo(slot)
                If name <> "" And Not combo.Items.Contains(name) Then combo.Items.Add(name)
                combo.Text = name

                For gem As Integer = 2 To 4
                    If Val(parts(gem)) <> 0 And Not GemHash_Id.Contains(parts(gem)) Then parseGemFromWowhead(CInt(parts(gem)))
                Next
                CurrentGems(slot) = parts(2) & ";" & parts(3) & ";" & parts(4)
                CurrentEnchants(slot) = getEnchantInfo(parts(5), 1)
            Next
        Finally
            LoadDisable = False
        End Try
    End Sub
#End Region

End Module
