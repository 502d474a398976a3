''' <summary>
''' Edits gear items kept as semicolon-separated records in the shared AllItemsArray_Name and
''' AllItemsArray_Id tables, and writes the whole set back to Data/gear.data after each save or
''' delete. Picking a name splits its record into the text boxes and combos. Saving rebuilds the
''' record in the same field order, stores it by name, by ID and in the slot table from
''' ItemComparison, then rewrites the file. processComboBox refills the item and bonus lists on
''' show, save, delete and slot filter change. itemChanged marks edits so that closing reloads the
''' global slot tables and main-window combos.
''' </summary>
Public Class ItemEditor_Gear
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set after any successful save or delete; the close button reads it to decide whether the
    ''' global gear data must be rebuilt.
    ''' </summary>
    Friend itemChanged As Boolean = False
    Private Sub ItemEditor_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        processComboBox()

    End Sub

    Private Sub ItemComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemComboBox.SelectedIndexChanged
        'fill combo boxes and values when selecting item
        Dim itemData As String() = Split(AllItemsArray_Name(ItemComboBox.Text), ";")

        SlotCombo.Text = getSlotName(itemData(0).ToString)
        IDTextBox.Text = itemData(1)
        ArmorTextBox.Text = itemData(3)
        IntTextBox.Text = itemData(9)
        StamTextBox.Text = itemData(10)
        SpiTextBox.Text = itemData(11)
        HitTextBox.Text = itemData(12)
        CritTextBox.Text = itemData(13)
        HasteTextBox.Text = itemData(14)
        SPTextBox.Text = itemData(15)
        MasteryTextBox.Text = itemData(16)
        iLvlTextBox.Text = itemData(17)
        ' A socket value of "0" or empty means no socket, so the combo is blanked; otherwise "2",
        ' for example, is shown as "Red".
        If itemData(5) <> "0" And itemData(5) <> "" Then
            Gem1Combo.Text = getGemColor(itemData(5).ToString)
        Else
            Gem1Combo.Text = ""
        End If

        If itemData(6) <> "0" And itemData(6) <> "" Then
            Gem2Combo.Text = getGemColor(itemData(6).ToString)
        Else
            Gem2Combo.Text = ""
        End If

        If itemData(7) <> "0" And itemData(7) <> "" Then
            Gem3Combo.Text = getGemColor(itemData(7).ToString)
        Else
            Gem3Combo.Text = ""
        End If

        If (itemData(8) <> "") And (itemData(8) <> "0") Then
            BonusCombo.Text = getBonusName(itemData(8))
        Else
            BonusCombo.Text = ""
        End If

        ' An ID starting with "r" marks a copy made by the reforge button, so the button is
        ' disabled to keep an already reforged item from being copied again.
        If itemData(1).Substring(0, 1) = "r" Then
            GearReforgeButton.Enabled = False
        Else
            GearReforgeButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Serves both the save and reforge buttons; the sender's name decides which.
    ''' </summary>
    Private Sub GearEditSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearEditSaveButton.Click, GearReforgeButton.Click
        'save the changed item
        Dim prefix As String = ""
        Dim postfix As String = ""

        ' Reforge stores a new record next to the original: ID 12345 named "Helm" is saved as
        ' "r12345" under "Helm (Reforge)".
        If sender.name.ToString = "GearReforgeButton" Then
            prefix = "r"
            postfix = " (Reforge)"
        End If

        Try
            ' The stored record is read again only to carry field 4 over, since no control edits
            ' it.
            Dim origItemData As String() = Split(AllItemsArray_Name(ItemComboBox.Text), ";")
            Dim itemSlot As String = getSlotID(SlotCombo.Text)

            ' Color names map back to their IDs; a blank combo stays blank and unknown text passes
            ' through unchanged.
            Dim itemGem1ID As String = getGemColorID(Gem1Combo.Text)
            Dim itemGem2ID As String = getGemColorID(Gem2Combo.Text)
            Dim itemGem3ID As String = getGemColorID(Gem3Combo.Text)
            Dim itemBonus As String = getBonusID(BonusCombo.Text)

            ' Built in the same field order the selection handler reads, so the record loads back
            ' into the same controls.
            Dim itemData As String = itemSlot & ";" & prefix & IDTextBox.Text & ";" & ItemComboBox.Text & postfix & ";" & ArmorTextBox.Text & ";" & origItemData(4) & ";" & itemGem1ID & ";" & itemGem2ID & ";" & itemGem3ID & ";" & itemBonus & ";" & IntTextBox.Text & ";" & StamTextBox.Text & ";" & SpiTextBox.Text & ";" & HitTextBox.Text & ";" & CritTextBox.Text & ";" & HasteTextBox.Text & ";" & SPTextBox.Text & ";" & MasteryTextBox.Text & ";" & iLvlTextBox.Text
            AllItemsArray_Name(ItemComboBox.Text & postfix) = itemData
            AllItemsArray_Id(prefix & IDTextBox.Text) = itemData

            Dim tmpHash As Hashtable
            ' The slot table is updated too, so comparisons see the edited item before the data is
            ' reloaded.
            tmpHash = ItemComparison.getHashTable(SlotCombo.Text)
            tmpHash(prefix & IDTextBox.Text) = itemData

            ' False overwrites the file; every record is written as one line, in the table's
            ' enumeration order, not sorted.
            Using myWriter As New System.IO.StreamWriter("Data/gear.data", False)
                For Each Item In AllItemsArray_Name
                    myWriter.WriteLine(Item.value)
                Next
            End Using

            ' Rebuilding the lists clears the item selection, though the edited values stay in the
            ' text boxes.
            processComboBox()
            itemChanged = True
            MessageBox.Show("Item saved")
        Catch ex As Exception
            MessageBox.Show("Error while saving:" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub GearEditDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearEditDeleteButton.Click
        'delete current item
        Try
            If ItemComboBox.Text <> "" Then
                ' Removes by the name in the combo and the ID in the text box; the slot table is
                ' left as is until close reloads everything.
                AllItemsArray_Name.Remove(ItemComboBox.Text)
                AllItemsArray_Id.Remove(IDTextBox.Text)

                Using myWriter As New System.IO.StreamWriter("Data/gear.data", False)
                    For Each Item In AllItemsArray_Name
                        myWriter.WriteLine(Item.value)
                    Next
                End Using

                processComboBox()
                itemChanged = True
                MessageBox.Show("Item deleted")

            End If
        Catch ex As Exception
            MessageBox.Show("Error while deleting:" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub GearEditCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearEditCloseButton.Click
        'close editor window
        If itemChanged Then
            ' The global slot tables and main-window lists are cleared so that they hold the None
            ' entries again and what loadGearData refills from the rewritten file.
            Call AllItemsArray_Id.Clear()
            Call AllItemsArray_Name.Clear()
            Call HeadArray.Clear()
            Call NeckArray.Clear()
            Call ShoulderArray.Clear()
            Call ChestArray.Clear()
            Call WaistArray.Clear()
            Call LegsArray.Clear()
            Call FeetArray.Clear()
            Call WristArray.Clear()
            Call HandsArray.Clear()
            Call FingerArray.Clear()
            Call TrinketArray.Clear()
            Call BackArray.Clear()
            Call MainHandArray.Clear()
            Call OffHandArray.Clear()
            Call RelicArray.Clear()
            Call Form1.HeadCombo.Items.Clear()
            Call Form1.NeckCombo.Items.Clear()
            Call Form1.ShouldersCombo.Items.Clear()
            Call Form1.ChestCombo.Items.Clear()
            Call Form1.WaistCombo.Items.Clear()
            Call Form1.LegsCombo.Items.Clear()
            Call Form1.FeetCombo.Items.Clear()
            Call Form1.WristCombo.Items.Clear()
            Call Form1.HandsCombo.Items.Clear()
            Call Form1.Finger1Combo.Items.Clear()
            Call Form1.Finger2Combo.Items.Clear()
            Call Form1.Trinket1Combo.Items.Clear()
            Call Form1.Trinket2Combo.Items.Clear()
            Call Form1.MainHandCombo.Items.Clear()
            Call Form1.OffHandCombo.Items.Clear()
            Call Form1.BackCombo.Items.Clear()
            Call Form1.ChestCombo.Items.Clear()
            Call Form1.RelicCombo.Items.Clear()
            ' NoneOption runs before loadGearData so the None entries come first in the refilled
            ' tables and lists.
            DataFiles.NoneOption()
            DataFiles.loadGearData()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns a socket ID into its color name; IDs with no case are returned unchanged, and
    ''' getGemColorID is the inverse mapping.
    ''' </summary>
    Private Function getGemColor(ByVal id As String) As String
        Dim ret As String = id

        Select Case id
            Case "1"
                ret = "Meta"
            Case "2"
                ret = "Red"
            Case "4"
                ret = "Yellow"
            Case "8"
                ret = "Blue"
        End Select

        Return ret
    End Function

    Private Function getGemColorID(ByVal color As String) As String
        Dim ret As String = color

        Select Case color
            Case "Meta"
                ret = "1"
            Case "Red"
                ret = "2"
            Case "Yellow"
                ret = "4"
            Case "Blue"
                ret = "8"
        End Select

        Return ret
    End Function

    ''' <summary>
    ''' Looks up the socket bonus record by its display name and returns field 0, its ID; an empty
    ''' name gives "".
    ''' </summary>
    Private Function getBonusID(ByVal bonus) As Object
        Dim ret As String = ""

        If bonus <> "" Then
            Dim temp As String() = Split(SocketBonus_Name(bonus), ";")
            ret = temp(0)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Inverse of getBonusID: looks the record up by ID and returns field 2, its name; "" and "0"
    ''' give "".
    ''' </summary>
    Private Function getBonusName(ByVal bonus) As Object
        Dim ret As String = ""

        If bonus <> "" And bonus <> "0" Then
            Dim temp As String() = Split(SocketBonus_Id(bonus), ";")
            ret = temp(2)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' A blank or "All" filter lists every item; otherwise only records whose field 0 equals the
    ''' selected slot's ID are added.
    ''' </summary>
    Private Sub processComboBox()

        Dim slotId As String = ""

        If SlotSelectComboBox.Text <> "" And SlotSelectComboBox.Text <> "All" Then
            slotId = getSlotID(SlotSelectComboBox.Text)
        End If

        ItemComboBox.Items.Clear()
        For Each Item As DictionaryEntry In AllItemsArray_Name
            If slotId <> "" Then
                Dim rowData As String() = Split(Item.Value, ";")
                If rowData(0) = slotId Then
                    ItemComboBox.Items.Add(Item.Key)
                End If
            Else
                ItemComboBox.Items.Add(Item.Key)
            End If
        Next
        ' Sorting is turned on after filling, which orders the names alphabetically.
        ItemComboBox.Sorted = True
        ItemComboBox.Text = ""

        BonusCombo.Items.Clear()
        For Each Bonus As DictionaryEntry In SocketBonus_Name
            BonusCombo.Items.Add(Bonus.Key)
        Next
        BonusCombo.Sorted = True
        BonusCombo.Text = ""
    End Sub

    ''' <summary>
    ''' Changing the slot filter rebuilds the item list and clears the current selection.
    ''' </summary>
    Private Sub SlotSelectComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlotSelectComboBox.SelectedIndexChanged
        processComboBox()
    End Sub
End Class
