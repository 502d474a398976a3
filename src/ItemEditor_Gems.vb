''' <summary>
''' Edits gem records held in two shared tables, one keyed by gem name and one by id, where each
''' value is one semicolon-separated line. Showing the form fills the picker with names, and
''' choosing one splits its record into the text boxes. Save rebuilds the line into both tables, and
''' delete removes it from both; each then rewrites Data/gem.data from the name table. Either action
''' sets itemChanged, so closing clears the tables and the main form's gem lists and refills them
''' through loadGemData.
''' </summary>
Public Class ItemEditor_Gems

    ''' <summary>
    ''' Set only after a save or delete succeeds; the close button reads it to decide whether a
    ''' reload is needed.
    ''' </summary>
    Friend itemChanged As Boolean = False

    Private Sub ItemEditor_Gems_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        processComboBox()
    End Sub

    Private Sub GemComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemComboBox.SelectedIndexChanged
        Dim temp As String
        Dim gemFields() As String
        ' A record is one semicolon-separated line with at least 11 fields; a shorter one makes
        ' the gemFields() lookups below throw.
        temp = GemHash_Name.Item(GemComboBox.Text)
        gemFields = Split(temp, ";")
        IDTextBox.Text = gemFields(0)
        ' Field 2 stores a numeric color code shown as a name, so "3" appears as "Purple".
        ColorCombo.Text = getGemColor(gemFields(2))
        SpDmgTextBox.Text = gemFields(3)
        CritTextBox.Text = gemFields(4)
        HitTextBox.Text = gemFields(5)
        HasteTextBox.Text = gemFields(6)
        IntTextBox.Text = gemFields(7)
        StamTextBox.Text = gemFields(8)
        SpiTextBox.Text = gemFields(9)
        MasteryTextBox.Text = gemFields(10)
    End Sub

    Private Sub GemEditSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemEditSaveButton.Click
        Try
            ' Turns the color name back into its code, so "Green" is stored as "4"; text matching
            ' no name is stored as typed.
            Dim id As String = getGemId(ColorCombo.Text)
            Dim gemstring As String = IDTextBox.Text & ";" & GemComboBox.Text & ";" & _
                id & ";" & SpDmgTextBox.Text & ";" & CritTextBox.Text & ";" & _
                HitTextBox.Text & ";" & HasteTextBox.Text & ";" & IntTextBox.Text & _
                ";" & StamTextBox.Text & ";" & SpiTextBox.Text & ";" & MasteryTextBox.Text

            ' Item assignment replaces the line under an existing key or adds a new entry.
            GemHash_Name.Item(GemComboBox.Text) = gemstring
            GemHash_Id.Item(IDTextBox.Text) = gemstring
            ' False overwrites the file, so it ends up holding exactly the name table's records,
            ' one per line.
            Dim writer As New IO.StreamWriter("Data/gem.data", False)
            For Each gem In GemHash_Name
                writer.WriteLine(gem.value)
            Next
            writer.Close()
            itemChanged = True
            MessageBox.Show("Gem saved")
        Catch ex As Exception
            MessageBox.Show("Error while saving:" & ControlChars.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub GemEditDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemEditDeleteButton.Click
        Try
            ' Removal uses the keys currently shown in the form, and removing a missing key leaves
            ' a table unchanged.
            GemHash_Name.Remove(GemComboBox.Text)
            GemHash_Id.Remove(IDTextBox.Text)
            Dim writer As New IO.StreamWriter("Data/gem.data", False)
            For Each gem In GemHash_Name
                writer.WriteLine(gem.value)
            Next
            writer.Close()
            ' Refreshes the picker so the deleted name is no longer offered.
            processComboBox()
            itemChanged = True
            MessageBox.Show("Gem deleted")
        Catch ex As Exception
            MessageBox.Show("Error while deleting:" & ControlChars.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub GemEditCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemEditCloseButton.Click
        ' The tables and the main form's lists are emptied first so loadGemData refills them from
        ' scratch.
        If itemChanged = True Then
            GemHash_Id.Clear()
            GemHash_Name.Clear()
            Form1.DefRedGem.Items.Clear()
            Form1.DefBlueGem.Items.Clear()
            Form1.DefYellowGem.Items.Clear()
            Form1.DefMetaGem.Items.Clear()
            Form1.DefPrisGem.Items.Clear()
            loadGemData()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps codes "0" to "6" to color names, and getGemId reverses it; any other value passes
    ''' through unchanged both ways.
    ''' </summary>
    Private Function getGemColor(ByVal id As String) As String
        getGemColor = id
        Select Case id
            Case "0"
                getGemColor = "Red"
            Case "1"
                getGemColor = "Blue"
            Case "2"
                getGemColor = "Yellow"
            Case "3"
                getGemColor = "Purple"
            Case "4"
                getGemColor = "Green"
            Case "5"
                getGemColor = "Orange"
            Case "6"
                getGemColor = "Meta"
        End Select
    End Function
    Private Function getGemId(ByVal color As String) As String
        getGemId = color
        Select Case color
            Case "Red"
                getGemId = "0"
            Case "Blue"
                getGemId = "1"
            Case "Yellow"
                getGemId = "2"
            Case "Purple"
                getGemId = "3"
            Case "Green"
                getGemId = "4"
            Case "Orange"
                getGemId = "5"
            Case "Meta"
                getGemId = "6"
        End Select
    End Function

    Private Sub processComboBox()
        GemComboBox.Items.Clear()
        For Each entry As DictionaryEntry In GemHash_Name
            GemComboBox.Items.Add(entry.Key)
        Next
        ' Sorting is switched on after the items are added, so names appear alphabetically
        ' whatever order the table gives.
        GemComboBox.Sorted = True
        GemComboBox.Text = ""
    End Sub
End Class
