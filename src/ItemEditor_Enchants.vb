Public Class ItemEditor_Enchants

    '   this is a flag that determines if the items were changed or not
    '   if they were, we are going to reload all the item data when this form is closed
    Friend itemChanged As Boolean = False

    ''' <summary>
    ''' Filled on Shown rather than Load, so the list is built after the form is displayed.
    ''' </summary>
    Private Sub ItemEditor_Enchants_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '   populate the combo box with enchant data
        processComboBox()
    End Sub

    ''' <summary>
    ''' The combo text is "name ; (slot)", so the part before " ; " is the key into
    ''' EnchantHash_Name. A name that itself contains " ; " would be cut short here and miss its
    ''' entry.
    ''' </summary>
    Private Sub EnchantComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles EnchantComboBox.SelectedIndexChanged
        '   get the enchant name from the selected entry
        Dim nameParts() As String = Split(EnchantComboBox.Text, " ; ")

        '   retrieve the enchant properties from the enchant hash
        Dim properties() As String = Split(EnchantHash_Name(nameParts(0)), ";")

        '   populate the form with the data
        IDTextBox.Text = properties(0)
        ' Records hold 11 ";"-separated fields, index 0 to 10. A record with fewer fields fails on
        ' these lines, and a ";" inside any value shifts every later field.
        NameTextBox.Text = properties(1)
        SlotTextBox.Text = getSlotName(properties(2))
        SpDmgTextBox.Text = properties(3)
        CritTextBox.Text = properties(4)
        HitTextBox.Text = properties(5)
        HasteTextBox.Text = properties(6)
        IntTextBox.Text = properties(7)
        StamTextBox.Text = properties(8)
        SpiTextBox.Text = properties(9)
        MastTextBox.Text = properties(10)
    End Sub

    ''' <summary>
    ''' Rewrites the whole file from EnchantHash_Name, not from EnchantHash_Id. The name hash must
    ''' therefore hold every record before the write.
    ''' </summary>
    Private Sub EnchEditSaveButton_Click(sender As Object, e As EventArgs) Handles EnchEditSaveButton.Click
        '   args:  id ; name ; slot ; spdmg ; critRate ; hitrating ; hasterating ; intrating ; stamrating ; spirrating ; mast
        If EnchantComboBox.Text = "" Then Exit Sub

        Try
            '   get the currently selected enchant
            Dim nameParts() As String = Split(EnchantComboBox.Text, " ; ")

            '   get the new slot code
            Dim newSlotCode As String = getSlotID(SlotTextBox.Text)

            '   generate the new enchant data
            Dim enchantData As String = IDTextBox.Text & ";" & NameTextBox.Text & ";" & newSlotCode & ";" & SpDmgTextBox.Text & ";" & CritTextBox.Text & ";" & HitTextBox.Text & ";" & HasteTextBox.Text & ";" & IntTextBox.Text & ";" & StamTextBox.Text & ";" & SpiTextBox.Text & ";" & MastTextBox.Text

            '   reorder the hashes
            EnchantHash_Name.Remove(nameParts(0))
            ' The old name is removed before the new one is added so that saving with an unchanged
            ' name still works. A name that another enchant holds is stored as name (id), as the
            ' loader does.
            If EnchantHash_Name.Contains(NameTextBox.Text) Then
                EnchantHash_Name.Add(NameTextBox.Text & " (" & IDTextBox.Text & ")", enchantData)
            Else
                EnchantHash_Name.Add(NameTextBox.Text, enchantData)
            End If
            ' The ID box is read-only, so this key stays fixed. Assigning through Item replaces
            ' the existing record instead of adding a second one.
            EnchantHash_Id.Item(IDTextBox.Text) = enchantData

            '   write the data to disk
            Dim tw As New IO.StreamWriter("Data/enchants.data", False)

            '   cycle through the enchant hash
            For Each entry In EnchantHash_Name
                '   skip empty entries
                If entry.value <> "" Then tw.WriteLine(entry.value)
            Next

            '   close the text writer
            tw.Close()

            '   re-process the Combo Box
            processComboBox()

            '   feedback to the user
            MessageBox.Show("Enchant saved")

        Catch ex As Exception
            MessageBox.Show("Error while saving:" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub EnchEditDeleteButton_Click(sender As Object, e As EventArgs) Handles EnchEditDeleteButton.Click
        If EnchantComboBox.Text = "" Then Exit Sub
        '   attempt to remove the selected enchant from the enchant data
        Try
            '   remove the item from the hash
            EnchantHash_Name.Remove(Split(EnchantComboBox.Text, " ; ")(0))
            EnchantHash_Id.Remove(IDTextBox.Text)

            '   write the data to disk
            Dim tw As New IO.StreamWriter("Data/enchants.data", False)

            '   cycle through the enchant hash
            For Each entry In EnchantHash_Name
                tw.WriteLine(entry.value)
            Next

            '   close the text writer
            tw.Close()

            '   reprocess the combo box
            processComboBox()

            '   feedback
            MessageBox.Show("Enchant deleted")

        Catch ex As Exception
            MessageBox.Show("Error while deleting:" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing both hashes before loadEnchantData keeps deleted or renamed entries from surviving
    ''' the reload.
    ''' </summary>
    Private Sub EnchEditCloseButton_Click(sender As Object, e As EventArgs) Handles EnchEditCloseButton.Click
        '   reload the entire enchant dataset if an enchant was changed
        If itemChanged = True Then
            '   clear the existing enchant data
            EnchantHash_Id.Clear()
            EnchantHash_Name.Clear()

            '   reload the enchant data
            loadEnchantData()
        End If

        '   close the window
        Me.Close()
    End Sub

    ''' <summary>
    ''' Codes 15, 18, 20, 22 and 24 to 27 have no name and are shown as the raw code.
    ''' </summary>
    Private Function getSlotName(id As String) As String
        Select Case id
            Case "1"        'Head
                Return "Head"
            Case "2"        'Neck
                Return "Neck"
            Case "3"        'Shoulders
                Return "Shoulders"
            Case "4"        'Shirt
                Return "Shirt"
            Case "5"        'Chest
                Return "Chest"
            Case "6"       'Waist
                Return "Waist"
            Case "7"        'Legs
                Return "Legs"
            Case "8"        'Feet
                Return "Feet"
            Case "9"        'Wrist
                Return "Wrist"
            Case "10"       'Hands
                Return "Hands"
            Case "11"       'Finger
                Return "Finger"
            Case "12"       'Trinket
                Return "Trinket"
            Case "13"       'OneHanded
                Return "OneHanded"
            Case "14"       'Shield
                Return "Shield"
            Case "16"       'Back
                Return "Back"
            Case "17"       'TwoHanded
                Return "TwoHanded"
            Case "19"       'Tabard
                Return "Tabard"
            Case "21"       'MainHand
                Return "MainHand"
            Case "23"       'OffHand
                Return "OffHand"
            Case "28"       'Relic
                Return "Relic"
            Case Else
                Return id.ToString
        End Select
    End Function

    ''' <summary>
    ''' Inverse of getSlotName, and the two must stay in step. Unknown text passes through
    ''' unchanged, so an unlisted code such as "15" is shown as "15" and saved back as "15".
    ''' </summary>
    Private Function getSlotID(slot As String) As String
        Select Case slot
            Case "Head"
                Return "1"
            Case "Neck"
                Return "2"
            Case "Shoulders"
                Return "3"
            Case "Shirt"
                Return "4"
            Case "Chest"
                Return "5"
            Case "Waist"
                Return "6"
            Case "Legs"
                Return "7"
            Case "Feet"
                Return "8"
            Case "Wrist"
                Return "9"
            Case "Hands"
                Return "10"
            Case "Finger"
                Return "11"
            Case "Trinket"
                Return "12"
            Case "OneHanded"
                Return "13"
            Case "Shield"
                Return "14"
            Case "Back"
                Return "16"
            Case "TwoHanded"
                Return "17"
            Case "Tabard"
                Return "19"
            Case "MainHand"
                Return "21"
            Case "OffHand"
                Return "23"
            Case "Relic"
                Return "28"
            Case Else
                Return slot
        End Select
    End Function

    ''' <summary>
    ''' The list is built from EnchantHash_Id, while the file is written from EnchantHash_Name. Both
    ''' hashes must be updated together for the list and the file to match.
    ''' </summary>
    Private Sub processComboBox()
        '   process the enchant data combo box
        EnchantComboBox.Items.Clear()

        Dim data As DictionaryEntry
        Dim properties() As String
        Dim name, slot As String

        '   get all the items from the enchant hash
        For Each data In EnchantHash_Id
            '   split on the delim
            properties = Split(data.Value, ";")

            '   get the enchant name, slot
            name = properties(1)
            If name = "" Then name = "Unknown"
            slot = getSlotName(properties(2))

            '   put the data in the combo box
            EnchantComboBox.Items.Add(properties(1) & " ; (" & slot & ")")
        Next

        '   sort the entries
        EnchantComboBox.Sorted = True
        ' Clears the displayed text, so Save exits early until the user picks an entry.
        EnchantComboBox.Text = ""
    End Sub

End Class
