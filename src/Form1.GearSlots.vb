' Keeps the per-slot gear, gem and enchant tables in step with the seventeen equipment combo
' boxes, then recalculates. One shared handler receives every combo's selection change. It picks
' the slot from the sender's control name, and either clears that slot or loads the item's
' semicolon-separated record from AllItemsArray_Name. Fields 5 to 7 of that record decide whether
' the slot's gem button is shown. Gear info and ratings are then refreshed, and a model run,
' result parse and comparison update follow only when sanityCheck passes.
Imports System.Math, System.Text, System.Drawing, System.Drawing.Drawing2D
Imports System.IO, System.Net, System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Main Event Handlers"

    ''' <summary>
    ''' One handler for all seventeen slot combos, and each of them has exactly one matching branch
    ''' below. A new slot has to be added to both the Handles list and the If chain, with its own
    ''' gem button.
    ''' </summary>
    Private Sub Gear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles HeadCombo.SelectedIndexChanged, NeckCombo.SelectedIndexChanged, ShouldersCombo.SelectedIndexChanged, BackCombo.SelectedIndexChanged, _
                ChestCombo.SelectedIndexChanged, WristCombo.SelectedIndexChanged, MainHandCombo.SelectedIndexChanged, OffHandCombo.SelectedIndexChanged, _
                RelicCombo.SelectedIndexChanged, HandsCombo.SelectedIndexChanged, WaistCombo.SelectedIndexChanged, LegsCombo.SelectedIndexChanged, FeetCombo.SelectedIndexChanged, _
                Finger1Combo.SelectedIndexChanged, Finger2Combo.SelectedIndexChanged, Trinket1Combo.SelectedIndexChanged, Trinket2Combo.SelectedIndexChanged

        ' While LoadDisable is True, returning here skips both the table writes and the
        ' recalculation. Combos can then be filled or changed without touching CurrentGear,
        ' CurrentGems or CurrentEnchants.
        If LoadDisable = True Then Exit Sub 'Load disable

        'To offset duplicate code, using the name of the object (selectedgear.name.tostring = "headcombo"),
        'allows this to set the syntax requiring the slot.  Instead of - If sender.name.tostring = "Headcombo" Then headgear = blah; else if etc We can just change both variables themselves
        'So, set variable to sender name, and if statement for the variables.  The rest are just to show and hide the gem buttons

        Dim slot As String = sender.name.ToString

        If slot = "HeadCombo" Then
            ' "None" is the combo entry for an empty slot. The gear record becomes an empty string
            ' and the enchant is wiped along with the gems.
            If HeadCombo.Text = "None" Then
                CurrentGear.Item("Head") = ""
                ' Gems are held as three semicolon-separated ids, and "0;0;0" is the reset value
                ' this handler writes on every change, whether the slot is emptied or filled.
                CurrentGems.Item("Head") = "0;0;0"
                CurrentEnchants.Item("Head") = ""
                HeadGemButt.Hide()
            Else
                ' The combo text is the key into AllItemsArray_Name, and the value stored is the
                ' item's whole semicolon-separated record. The text must match a key there
                ' exactly.
                CurrentGear.Item("Head") = AllItemsArray_Name.Item(HeadCombo.Text)
                ' Gems are reset whenever a real item is picked, so sockets never keep gems chosen
                ' for the previous item. The enchant entry, by contrast, is left as it was.
                CurrentGems.Item("Head") = "0;0;0"
                ' The record needs at least eight fields. Indexes 5, 6 and 7 are read next, and a
                ' shorter record would raise an index-out-of-range error here.
                Dim tempstring() = Split(CStr(CurrentGear.Item("Head")), ";")
                ' The button shows only when some socket field is not "0" and some socket field is
                ' not empty. Traces: "0","0","0" fails the first test and hides; "","","" fails
                ' the second and hides; "3","0","0" passes both and shows; a mix such as
                ' "","0","0" also passes both and shows.
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then HeadGemButt.Show() Else HeadGemButt.Hide()
            End If
        ElseIf slot = "NeckCombo" Then
            ' Same steps as the head slot, written under the "Neck" key and toggling NeckGemButt.
            If NeckCombo.Text = "None" Then
                CurrentGear.Item("Neck") = ""
                CurrentGems.Item("Neck") = "0;0;0"
                CurrentEnchants.Item("Neck") = ""
                NeckGemButt.Hide()
            Else
                CurrentGear.Item("Neck") = AllItemsArray_Name.Item(NeckCombo.Text)
                CurrentGems.Item("Neck") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Neck")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then NeckGemButt.Show() Else NeckGemButt.Hide()
            End If
        ElseIf slot = "ShouldersCombo" Then
            ' The control is ShouldersCombo but the table key is "Shoulder", singular, and the
            ' button is ShoulderGemButt. Anything reading these tables must use the key, not the
            ' control name.
            If ShouldersCombo.Text = "None" Then
                CurrentGear.Item("Shoulder") = ""
                CurrentGems.Item("Shoulder") = "0;0;0"
                CurrentEnchants.Item("Shoulder") = ""
                ShoulderGemButt.Hide()
            Else
                CurrentGear.Item("Shoulder") = AllItemsArray_Name.Item(ShouldersCombo.Text)
                CurrentGems.Item("Shoulder") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Shoulder")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then ShoulderGemButt.Show() Else ShoulderGemButt.Hide()
            End If
        ElseIf slot = "BackCombo" Then
            If BackCombo.Text = "None" Then
                CurrentGear.Item("Back") = ""
                CurrentGems.Item("Back") = "0;0;0"
                CurrentEnchants.Item("Back") = ""
                BackGemButt.Hide()
            Else
                CurrentGear.Item("Back") = AllItemsArray_Name.Item(BackCombo.Text)
                CurrentGems.Item("Back") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Back")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then BackGemButt.Show() Else BackGemButt.Hide()
            End If
        ElseIf slot = "ChestCombo" Then
            If ChestCombo.Text = "None" Then
                CurrentGear.Item("Chest") = ""
                CurrentGems.Item("Chest") = "0;0;0"
                CurrentEnchants.Item("Chest") = ""
                ChestGemButt.Hide()
            Else
                CurrentGear.Item("Chest") = AllItemsArray_Name.Item(ChestCombo.Text)
                CurrentGems.Item("Chest") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Chest")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then ChestGemButt.Show() Else ChestGemButt.Hide()
            End If
        ElseIf slot = "WristCombo" Then
            If WristCombo.Text = "None" Then
                CurrentGear.Item("Wrist") = ""
                CurrentGems.Item("Wrist") = "0;0;0"
                CurrentEnchants.Item("Wrist") = ""
                WristGemButt.Hide()
            Else
                CurrentGear.Item("Wrist") = AllItemsArray_Name.Item(WristCombo.Text)
                CurrentGems.Item("Wrist") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Wrist")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then WristGemButt.Show() Else WristGemButt.Hide()
            End If
        ElseIf slot = "MainHandCombo" Then
            If MainHandCombo.Text = "None" Then
                CurrentGear.Item("MainHand") = ""
                CurrentGems.Item("MainHand") = "0;0;0"
                CurrentEnchants.Item("MainHand") = ""
                MainHandGemButt.Hide()
            Else
                CurrentGear.Item("MainHand") = AllItemsArray_Name.Item(MainHandCombo.Text)
                CurrentGems.Item("MainHand") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("MainHand")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then MainHandGemButt.Show() Else MainHandGemButt.Hide()
            End If
        ElseIf slot = "OffHandCombo" Then
            ' Key "OffHand" pairs with OffhandGemButt. VB names are case-insensitive, so the
            ' lower-case h still refers to that button.
            If OffHandCombo.Text = "None" Then
                CurrentGear.Item("OffHand") = ""
                CurrentGems.Item("OffHand") = "0;0;0"
                CurrentEnchants.Item("OffHand") = ""
                OffhandGemButt.Hide()
            Else
                CurrentGear.Item("OffHand") = AllItemsArray_Name.Item(OffHandCombo.Text)
                CurrentGems.Item("OffHand") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("OffHand")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then OffhandGemButt.Show() Else OffhandGemButt.Hide()
            End If
        ElseIf slot = "HandsCombo" Then
            If HandsCombo.Text = "None" Then
                CurrentGear.Item("Hands") = ""
                CurrentGems.Item("Hands") = "0;0;0"
                CurrentEnchants.Item("Hands") = ""
                HandsGemButt.Hide()
            Else
                CurrentGear.Item("Hands") = AllItemsArray_Name.Item(HandsCombo.Text)
                CurrentGems.Item("Hands") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Hands")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then HandsGemButt.Show() Else HandsGemButt.Hide()
            End If
        ElseIf slot = "WaistCombo" Then
            If WaistCombo.Text = "None" Then
                CurrentGear.Item("Waist") = ""
                CurrentGems.Item("Waist") = "0;0;0"
                ' Clearing the waist enchant here means a waist item picked later starts without
                ' the enchant value tested below. Its button then follows the socket fields alone.
                CurrentEnchants.Item("Waist") = ""
                WaistGemButt.Hide()
            Else
                CurrentGear.Item("Waist") = AllItemsArray_Name.Item(WaistCombo.Text)
                CurrentGems.Item("Waist") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Waist")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then WaistGemButt.Show() Else WaistGemButt.Hide()
                ' Checked after the socket test, so it can only turn the button on, never off.
                ' Picking a new waist item keeps the existing enchant entry, so a waist holding
                ' this enchant value shows the gem button even when the item's socket fields would
                ' hide it.
                If CurrentEnchants.Item("Waist") = "1230012" Then WaistGemButt.Show()
            End If
        ElseIf slot = "Finger1Combo" Then
            ' The two ring slots use separate combos and separate keys, Finger1 and Finger2, each
            ' with its own gem and enchant state. Nothing here stops the same item name being
            ' chosen in both.
            If Finger1Combo.Text = "None" Then
                CurrentGear.Item("Finger1") = ""
                CurrentGems.Item("Finger1") = "0;0;0"
                CurrentEnchants.Item("Finger1") = ""
                Finger1GemButt.Hide()
            Else
                CurrentGear.Item("Finger1") = AllItemsArray_Name.Item(Finger1Combo.Text)
                CurrentGems.Item("Finger1") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Finger1")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then Finger1GemButt.Show() Else Finger1GemButt.Hide()
            End If
        ElseIf slot = "Finger2Combo" Then
            If Finger2Combo.Text = "None" Then
                CurrentGear.Item("Finger2") = ""
                CurrentGems.Item("Finger2") = "0;0;0"
                CurrentEnchants.Item("Finger2") = ""
                Finger2GemButt.Hide()
            Else
                CurrentGear.Item("Finger2") = AllItemsArray_Name.Item(Finger2Combo.Text)
                CurrentGems.Item("Finger2") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Finger2")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then Finger2GemButt.Show() Else Finger2GemButt.Hide()
            End If
        ElseIf slot = "Trinket1Combo" Then
            ' The trinket slots mirror the rings, with Trinket1 and Trinket2 kept as independent
            ' keys and buttons.
            If Trinket1Combo.Text = "None" Then
                CurrentGear.Item("Trinket1") = ""
                CurrentGems.Item("Trinket1") = "0;0;0"
                CurrentEnchants.Item("Trinket1") = ""
                Trinket1GemButt.Hide()
            Else
                CurrentGear.Item("Trinket1") = AllItemsArray_Name.Item(Trinket1Combo.Text)
                CurrentGems.Item("Trinket1") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Trinket1")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then Trinket1GemButt.Show() Else Trinket1GemButt.Hide()
            End If
        ElseIf slot = "Trinket2Combo" Then
            If Trinket2Combo.Text = "None" Then
                CurrentGear.Item("Trinket2") = ""
                CurrentGems.Item("Trinket2") = "0;0;0"
                CurrentEnchants.Item("Trinket2") = ""
                Trinket2GemButt.Hide()
            Else
                CurrentGear.Item("Trinket2") = AllItemsArray_Name.Item(Trinket2Combo.Text)
                CurrentGems.Item("Trinket2") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Trinket2")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then Trinket2GemButt.Show() Else Trinket2GemButt.Hide()
            End If
        ElseIf slot = "RelicCombo" Then
            ' The relic slot uses the same clear-or-load steps and the same socket test as the
            ' other slots.
            If RelicCombo.Text = "None" Then
                CurrentGear.Item("Relic") = ""
                CurrentGems.Item("Relic") = "0;0;0"
                CurrentEnchants.Item("Relic") = ""
                RelicGemButt.Hide()
            Else
                CurrentGear.Item("Relic") = AllItemsArray_Name.Item(RelicCombo.Text)
                CurrentGems.Item("Relic") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Relic")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then RelicGemButt.Show() Else RelicGemButt.Hide()
            End If
        ElseIf slot = "LegsCombo" Then
            ' Branch order does not matter because each sender name matches at most one branch.
            ' Legs and Feet sitting last in the chain has no effect on the result.
            If LegsCombo.Text = "None" Then
                CurrentGear.Item("Legs") = ""
                CurrentGems.Item("Legs") = "0;0;0"
                CurrentEnchants.Item("Legs") = ""
                LegsGemButt.Hide()
            Else
                CurrentGear.Item("Legs") = AllItemsArray_Name.Item(LegsCombo.Text)
                CurrentGems.Item("Legs") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Legs")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then LegsGemButt.Show() Else LegsGemButt.Hide()
            End If
        ElseIf slot = "FeetCombo" Then
            If FeetCombo.Text = "None" Then
                CurrentGear.Item("Feet") = ""
                CurrentGems.Item("Feet") = "0;0;0"
                CurrentEnchants.Item("Feet") = ""
                FeetGemButt.Hide()
            Else
                CurrentGear.Item("Feet") = AllItemsArray_Name.Item(FeetCombo.Text)
                CurrentGems.Item("Feet") = "0;0;0"
                Dim tempstring() = Split(CStr(CurrentGear.Item("Feet")), ";")
                If (tempstring(5) <> "0" Or tempstring(6) <> "0" Or tempstring(7) <> "0") And (tempstring(5) <> "" Or tempstring(6) <> "" Or tempstring(7) <> "") Then FeetGemButt.Show() Else FeetGemButt.Hide()
            End If
        End If

        ' Runs for every slot once its branch has written the new values, so these refresh calls
        ' come after the table writes. They also run when the selection became None.
        Armory.processGearInfo()
        updateRatings()

        ' The model work runs only when sanityCheck returns True. Otherwise gear info and ratings
        ' are still refreshed above, but no model run, parse or comparison update happens for this
        ' change.
        If sanityCheck() = True Then
            preRunTasks()
            ' Nothing is passed as the argument. The run, the parse of its results and the
            ' comparison-box refresh are called strictly in this order.
            Other.doModelRun(Nothing)
            Other.parseModelResults()
            updateCompareBoxes()
        End If
    End Sub

#End Region

End Class
