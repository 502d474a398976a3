''' <summary>
''' Shown derives a gear slot by stripping "EnchButt" from enchantWindow, fills the combo with
''' "None" plus the enchants in EnchantHash_Name that fit that slot's subtype code, and pre-selects
''' the slot's current entry from CurrentEnchants. Waist instead offers only one buckle, stored as a
''' fixed code. Accept writes the choice into CurrentEnchants, then reruns processGearInfo and
''' Form1.updateRatings before closing.
''' </summary>
Public Class EnchantSelector

    Public enchantWindow As String = ""
    ''' <summary>
    ''' Set only in the Shown handler and read by Accept, so Accept relies on Shown having run.
    ''' </summary>
    Private slot As String = ""

    Private Sub EnchantSelector_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The caller must set enchantWindow first; "HeadEnchButt" gives slot "Head".
        slot = Replace(enchantWindow, "EnchButt", "")
        Me.Text = slot & " Enchant Selection"
        EnchantCombo.Items.Add("None")
        Dim tempEntry As DictionaryEntry
        Dim enchSubType As String = getSlotID(slot)
        If slot <> "Waist" Then
            For Each tempEntry In EnchantHash_Name
                ' Field 2 is matched to the slot subtype: subtypes 13 and 21 take types 13, 17 and
                ' 21, subtype 23 takes 14, and anything else needs equal numbers.
                Dim enchInfo() As String = Split(CStr(tempEntry.Value), ";")
                'go grab all the relevant enchants for 1h type and eng tools.
                If (enchInfo(2) = "13" Or enchInfo(2) = "17" Or enchInfo(2) = "21") And (enchSubType = "13" Or enchSubType = "21") Then
                    EnchantCombo.Items.Add(tempEntry.Key)
                ElseIf enchInfo(2) = "14" And enchSubType = "23" Then
                    EnchantCombo.Items.Add(tempEntry.Key)
                ElseIf CInt(enchSubType) = CInt(enchInfo(2)) Then
                    EnchantCombo.Items.Add(tempEntry.Key)
                End If
            Next
            EnchantCombo.Sorted = True

            'get the current enchant info.
            Dim currentParts() As String = Split(CStr(CurrentEnchants(slot)), ";")
            ' Field 1 is the display name; an empty or one-field entry leaves nothing selected.
            If UBound(currentParts) > 0 Then 'we can pre-select it.
                EnchantCombo.Text = currentParts(1)
            End If
        Else
            EnchantCombo.Items.Add("Eternal Belt Buckle")
            Dim currentEnchant As String = CStr(CurrentEnchants(slot))
            If currentEnchant = "1230012" Then
                EnchantCombo.Text = "Eternal Belt Buckle"
            End If
        End If
    End Sub

    Private Sub AcceptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchAcceptButton.Click
        Dim selEnch As String = EnchantCombo.Text
        ' An empty choice or "None" both clear the slot.
        If selEnch <> "" And selEnch <> "None" Then
            Select Case selEnch
                Case "Eternal Belt Buckle"
                    CurrentEnchants(slot) = "1230012"
                Case Else
                    ' Stores the whole semicolon entry, which is the form Shown splits for
                    ' pre-selection.
                    CurrentEnchants(slot) = EnchantHash_Name(selEnch)
            End Select
        Else
            CurrentEnchants(slot) = ""
        End If
        processGearInfo()
        Form1.updateRatings()
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchCancelButton.Click
        ' Closes without touching CurrentEnchants.
        enchantWindow = ""
        Me.Close()
    End Sub

End Class
