Public Class ItemComparison

    Private Sub ItemComparison_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

    ''' <summary>
    ''' Runs one model per candidate item, so the button and slot list stay disabled until the whole
    ''' loop ends and the equipped gear is back.
    ''' </summary>
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        ' If there is no slot selected, then we don't need to do anything.
        If SlotCombo.Text <> "" Then
            Me.StartButton.Enabled = False
            Me.SlotCombo.Enabled = False
            ' Clear data gridview
            Me.DGV.Rows.Clear()
            ' Variable for storing the current Slot
            Dim currentSlot As String = SlotCombo.Text
            ' Variable for what item the slot currently contains.
            Dim currentGearItem As String = CurrentGear(currentSlot)
            ' Saved before the loop overwrites this slot, and written back once all candidates
            ' have run.
            Dim currentGemItem As String = CurrentGems(currentSlot)

            Call processGearInfo()
            Call Form1.updateRatings()
            Call Form1.preRunTasks()
            doModelRun(Nothing)
            ' Baseline damage for the equipped item, built by the same sequence used for each
            ' candidate, so diffVal compares like with like.
            Dim currentValue As Integer = parseTenResults()
            ' Variable for comparing the comparisons.
            Dim dpsComparison As Integer
            Dim diffVal As Integer
            ' Collect all item's for the slot that is selected.
            Dim slotItems As Hashtable

            ' Finger1/Finger2 and Trinket1/Trinket2 share one table, so both slots list the same
            ' candidates. Hashtable order is not defined, so rows come out in no fixed order.
            slotItems = getHashTable(currentSlot)
            ' Iterate over each Item in the collection
            For Each objItem As DictionaryEntry In slotItems
                ' Skip running the comparison on the currently equiped item
                If objItem.Value <> currentGearItem Then
                    ' Set the id of the item being modeled to objItem.Value
                    CurrentGear.Item(currentSlot) = objItem.Value
                    ' Set gems
                    Dim gem0Id As String = "0"
                    Dim gem1Id As String = "0"
                    Dim gem2Id As String = "0"
                    ' Item records are split on ";". Fields 5 to 7 hold socket colour codes, so a
                    ' record needs at least 8 fields here and 17 further down.
                    Dim itemFields() As String = Split(objItem.Value, ";")
                    If itemFields(5) <> "0" Or itemFields(5) <> "" Then
                        gem0Id = getGem(itemFields(5))
                    End If
                    If itemFields(6) <> "0" Or itemFields(6) <> "" Then
                        gem1Id = getGem(itemFields(6))
                    End If
                    If itemFields(7) <> "0" Or itemFields(7) <> "" Then
                        gem2Id = getGem(itemFields(7))
                    End If
                    CurrentGems.Item(currentSlot) = gem0Id & ";" & gem1Id & ";" & gem2Id

                    ' Waist Buckle
                    If currentSlot = "Waist" And CurrentEnchants("Waist") = "1230012" Then
                        ' Check which slot is currently open.
                        If itemFields(5) = "0" Or itemFields(5) = "" Then
                            gem0Id = getGem("99")
                        ElseIf itemFields(6) = "0" Or itemFields(6) = "" Then
                            gem1Id = getGem("99")
                        ElseIf itemFields(7) = "0" Or itemFields(7) = "" Then
                            gem2Id = getGem("99")
                        End If
                        CurrentGems.Item(currentSlot) = gem0Id & ";" & gem1Id & ";" & gem2Id
                    End If
                    Call processGearInfo()
                    ' Update just the player gear on the UI and run the character sheet - we want to get all data we can from the API without running the model
                    Call Form1.updateRatings()
                    ' Update the model that should be run.
                    Call Form1.preRunTasks()
                    ' Run the model
                    doModelRun(Nothing)
                    ' Get the result from the model run
                    dpsComparison = parseTenResults()
                    ' Get the difference between the current dps and old dps.
                    diffVal = (dpsComparison - currentValue)
                    ' With "Upgrades only" ticked, a zero difference is left out as well as
                    ' losses.
                    If (UpgradeOnly.Checked = True And diffVal > 0) Or UpgradeOnly.Checked = False Then
                        Dim diffInt As Integer = 0
                        Dim diffSpi As Integer = 0
                        Dim diffCrit As Integer = 0
                        Dim diffHaste As Integer = 0
                        Dim diffHit As Integer = 0
                        Dim diffMastery As Integer = 0
                        Dim diffSP As Integer = 0
                        ' Fields used are 2 name, 9 Int, 11 Spirit, 12 Hit, 13 Crit, 14 Haste, 15
                        ' SP and 16 Mastery. An empty field shows as 0.
                        If itemFields(9) <> "" Then
                            diffInt = itemFields(9)
                        End If
                        If itemFields(11) <> "" Then
                            diffSpi = itemFields(11)
                        End If
                        If itemFields(13) <> "" Then
                            diffCrit = itemFields(13)
                        End If
                        If itemFields(14) <> "" Then
                            diffHaste = itemFields(14)
                        End If
                        If itemFields(12) <> "" Then
                            diffHit = itemFields(12)
                        End If
                        If itemFields(16) <> "" Then
                            diffMastery = itemFields(16)
                        End If
                        If itemFields(15) <> "" Then
                            diffSP = itemFields(15)
                        End If
                        ' The stat columns hold the candidate's own values, not differences from
                        ' the equipped item. The argument order must match the grid's column
                        ' order.
                        DGV.Rows.Add(itemFields(2), diffVal, diffInt, diffSpi, diffCrit, diffHaste, diffHit, diffMastery, diffSP)
                    End If
                End If
            Next
            ' Once all of the models have ran, then we want to restore the item that the player has equipped.  It's quicker than running an uneeded model run.
            CurrentGear.Item(currentSlot) = currentGearItem
            ' Gear and gems are restored without a final model run, so the grid keeps the
            ' comparison figures.
            CurrentGems.Item(currentSlot) = currentGemItem
            ' Update items as quickly as possible.  It's not needed to end with a full model because the numbers are already gathered.  This isn't essentially needed, but why not make
            ' the player equip up right quickly?
            Call processGearInfo()
            ' Update just the player gear on the UI and run the character sheet - we want to get all data we can from the API without running the model
            Call Form1.updateRatings()
            ' Update the model that should be run.
            Call Form1.preRunTasks()

            rawDamage.Clear()
            StartButton.Enabled = True
            SlotCombo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the shared slot table itself. An unlisted slot gives an empty table, so the loop
    ''' adds no rows.
    ''' </summary>
    Public Function getHashTable(ByVal itemslot) As Hashtable
        Dim slot As New Hashtable
        Select Case itemslot
            Case "Head"
                slot = HeadArray
            Case "Neck"
                slot = NeckArray
            Case "Shoulder"
                slot = ShoulderArray
            Case "Back"
                slot = BackArray
            Case "Chest"
                slot = ChestArray
            Case "Wrist"
                slot = WristArray
            Case "MainHand"
                slot = MainHandArray
            Case "OffHand"
                slot = OffHandArray
            Case "Hands"
                slot = HandsArray
            Case "Waist"
                slot = WaistArray
            Case "Legs"
                slot = LegsArray
            Case "Feet"
                slot = FeetArray
            Case "Finger1"
                slot = FingerArray
            Case "Finger2"
                slot = FingerArray
            Case "Trinket1"
                slot = TrinketArray
            Case "Trinket2"
                slot = TrinketArray
            Case "Relic"
                slot = RelicArray
        End Select

        Return slot
    End Function

    ''' <summary>
    ''' Codes other than 1, 2, 4, 8 and 99 return "0".
    ''' </summary>
    Private Function getGem(ByVal color As String) As String
        Dim tmpGem As String = "0"
        Select Case color
            Case "1"
                'Meta Gem
                tmpGem = StoredDefMetaGem
            Case "2"
                'Red Gem
                tmpGem = StoredDefRedGem
            Case "4"
                'Yellow Gem
                tmpGem = StoredDefYellowGem
            Case "8"
                'Blue Gem
                tmpGem = StoredDefBlueGem
            Case "99"
                'Prismatic Gem.
                tmpGem = StoredDefPrisGem
        End Select

        Return tmpGem
    End Function
End Class
