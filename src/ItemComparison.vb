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
            Dim currentItem As String = SlotCombo.Text
            ' Variable for what item the slot currently contains.
            Dim currentGearItem As String = CurrentGear(currentItem)
            ' Saved before the loop overwrites this slot, and written back once all candidates
            ' have run.
            Dim currentGemItem As String = CurrentGems(currentItem)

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
            Dim TmpArr As New Hashtable

            ' Finger1/Finger2 and Trinket1/Trinket2 share one table, so both slots list the same
            ' candidates. Hashtable order is not defined, so rows come out in no fixed order.
            TmpArr = getHashTable(currentItem)
            ' Iterate over each Item in the collection
            For Each objItem As DictionaryEntry In TmpArr
                ' Skip running the comparison on the currently equiped item
                If objItem.Value <> currentGearItem Then
                    ' Set the id of the item being modeled to objItem.Value
                    CurrentGear.Item(currentItem) = objItem.Value
                    ' Set gems
                    Dim gemCombo As String = "0"
                    Dim gem1Combo As String = "0"
                    Dim gem2Combo As String = "0"
                    ' Item records are split on ";". Fields 5 to 7 hold socket colour codes, so a
                    ' record needs at least 8 fields here and 17 further down.
                    Dim tmpGem() As String = Split(objItem.Value, ";")
                    If tmpGem(5) <> "0" Or tmpGem(5) <> "" Then
                        gemCombo = getGem(tmpGem(5))
                    End If
                    If tmpGem(6) <> "0" Or tmpGem(6) <> "" Then
                        gem1Combo = getGem(tmpGem(6))
                    End If
                    If tmpGem(7) <> "0" Or tmpGem(7) <> "" Then
                        gem2Combo = getGem(tmpGem(7))
                    End If
                    CurrentGems.Item(currentItem) = gemCombo & ";" & gem1Combo & ";" & gem2Combo

                    ' Waist Buckle
                    If currentItem = "Waist" And CurrentEnchants("Waist") = "1230012" Then
                        ' Check which slot is currently open.
                        If tmpGem(5) = "0" Or tmpGem(5) = "" Then
                            gemCombo = getGem("99")
                        ElseIf tmpGem(6) = "0" Or tmpGem(6) = "" Then
                            gem1Combo = getGem("99")
                        ElseIf tmpGem(7) = "0" Or tmpGem(7) = "" Then
                            gem2Combo = getGem("99")
                        End If
                        CurrentGems.Item(currentItem) = gemCombo & ";" & gem1Combo & ";" & gem2Combo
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
                        Dim diffStamina As Integer = 0
                        ' Fields used are 2 name, 9 Int, 11 Spirit, 12 Hit, 13 Crit, 14 Haste, 15
                        ' (shown under SP) and 16 Mastery. An empty field shows as 0.
                        Dim tmpArr1() As String = Split(objItem.Value, ";")
                        If tmpArr1(9) <> "" Then
                            diffInt = tmpArr1(9)
                        End If
                        If tmpArr1(11) <> "" Then
                            diffSpi = tmpArr1(11)
                        End If
                        If tmpArr1(13) <> "" Then
                            diffCrit = tmpArr1(13)
                        End If
                        If tmpArr1(14) <> "" Then
                            diffHaste = tmpArr1(14)
                        End If
                        If tmpArr1(12) <> "" Then
                            diffHit = tmpArr1(12)
                        End If
                        If tmpArr1(16) <> "" Then
                            diffMastery = tmpArr1(16)
                        End If
                        If tmpArr1(15) <> "" Then
                            diffStamina = tmpArr1(15)
                        End If
                        ' The stat columns hold the candidate's own values, not differences from
                        ' the equipped item. The argument order must match the grid's column
                        ' order.
                        DGV.Rows.Add(tmpArr1(2), diffVal, diffInt, diffSpi, diffCrit, diffHaste, diffHit, diffMastery, diffStamina)
                    End If
                End If
            Next
            ' Once all of the models have ran, then we want to restore the item that the player has equipped.  It's quicker than running an uneeded model run.
            CurrentGear.Item(currentItem) = currentGearItem
            ' Gear and gems are restored without a final model run, so the grid keeps the
            ' comparison figures.
            CurrentGems.Item(currentItem) = currentGemItem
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
