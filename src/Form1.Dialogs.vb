' Opens this form's modal dialogs from menu items and slot buttons, and refreshes the displayed
' ratings after gem or enchant choices. Gem and enchant buttons pass their own control name to the
' selector, which tells it the gear slot being edited. The comparison dialog opens only after
' validation passes, and the default gem choices are first stored as the first fields of their
' records. After an enchant choice, the waist gem button's visibility is worked out again from the
' waist enchant and the waist item record.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub EnchantsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchantsToolStripMenuItem.Click
        Using form2 As New ItemEditor_Enchants
            form2.ShowDialog(Me)
        End Using
    End Sub

    Private Sub SocketBonusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketBonusToolStripMenuItem.Click
        Using form2 As New ItemEditor_Sockets
            form2.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ComparisonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparisonToolStripMenuItem.Click
        ' VB's And does not short-circuit, so sanityCheck runs even when checkValues fails.
        If checkValues() And sanityCheck() Then
            TenBoxUpdate.Enabled = False
            Dim SplitString As String()
            ' Each default gem name is looked up in GemHash_Name, and only the first
            ' semicolon-separated field of its record is kept.
            SplitString = Split(GemHash_Name.Item(DefBlueGem.Text), ";")
            StoredDefBlueGem = SplitString(0)
            SplitString = Split(GemHash_Name.Item(DefRedGem.Text), ";")
            StoredDefRedGem = SplitString(0)
            SplitString = Split(GemHash_Name.Item(DefYellowGem.Text), ";")
            StoredDefYellowGem = SplitString(0)
            SplitString = Split(GemHash_Name.Item(DefMetaGem.Text), ";")
            StoredDefMetaGem = SplitString(0)
            SplitString = Split(GemHash_Name.Item(DefPrisGem.Text), ";")
            StoredDefPrisGem = SplitString(0)
            Using form2 As New ItemComparison
                form2.ShowDialog(Me)
            End Using
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Using ab As New AboutBox1
            ab.ShowDialog(Me)
        End Using
    End Sub

    Private Sub GemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        HeadGemButt.Click, NeckGemButt.Click, ShoulderGemButt.Click, WristGemButt.Click, _
        BackGemButt.Click, ChestGemButt.Click, MainHandGemButt.Click, _
        OffhandGemButt.Click, RelicGemButt.Click, HandsGemButt.Click, WaistGemButt.Click, _
        LegsGemButt.Click, FeetGemButt.Click, Finger1GemButt.Click, Finger2GemButt.Click, _
        Trinket1GemButt.Click, Trinket2GemButt.Click

        ' The sender's Name is read late-bound, so the selector learns which slot button was
        ' pressed, e.g. "HeadGemButt".
        Dim GemWin As String = sender.name.ToString
        Using gemselect As New GemSelector
            gemselect.gemwindow = GemWin
            gemselect.ShowDialog(Me)
        End Using
        updateRatings()
    End Sub

    Private Sub EnchantButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        HeadEnchButt.Click, ShoulderEnchButt.Click, BackEnchButt.Click, ChestEnchButt.Click, _
        WristEnchButt.Click, MainHandEnchButt.Click, OffHandEnchButt.Click, _
        HandsEnchButt.Click, LegsEnchButt.Click, FeetEnchButt.Click, WaistEnchButt.Click

        Dim EnchWin As String = sender.name.ToString
        ' Stripping the suffix gives the slot key, e.g. "MainHandEnchButt" becomes "MainHand",
        ' which must match a CurrentGear key.
        Dim enchSlot As String = Replace(EnchWin, "EnchButt", "")
        If CurrentGear.Item(enchSlot) <> "" Then
            Using enchantselect As New EnchantSelector
                enchantselect.enchantWindow = EnchWin
                enchantselect.ShowDialog(Me)
            End Using
            ' A waist enchant of "1230012" shows the waist gem button whatever the waist item's
            ' record holds.
            If CurrentEnchants.Item("Waist") = "1230012" Then
                WaistGemButt.Show()
            Else
                Dim SplitString As String() = Split(CurrentGear.Item("Waist"), ";")
                ' A record that does not split, such as an empty waist slot, leaves the button as
                ' it was. Otherwise fields 5 to 7 decide: the button shows if any field is not "0"
                ' and any is not empty.
                If SplitString.Count > 1 Then
                    If (SplitString(5) <> "0" Or SplitString(6) <> "0" Or SplitString(7) <> "0") And _
                        (SplitString(5) <> "" Or SplitString(6) <> "" Or SplitString(7) <> "") Then
                        WaistGemButt.Show()
                    Else
                        WaistGemButt.Hide()
                    End If
                End If
            End If
        Else
            MessageBox.Show("No item selected.", "No item", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' This also runs on the no-item path, after the error message.
        updateRatings()
    End Sub

End Class
