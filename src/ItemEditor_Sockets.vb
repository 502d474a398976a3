' Edits socket bonus records held in two shared lookups, one keyed by bonus name and one by bonus
' id, and writes them to Data/socketbonus.data. Each record is a semicolon-separated line: bonus
' id, item id, bonus name, then nine stat values in the order SP, Crit, Hit, Haste, Int, Stam,
' MP5, Spirit, Mastery. Picking a name splits its record into the form fields. Save and Delete
' change both lookups, rewrite the whole file from the id lookup, and then call processComboBox to
' clear the form and rebuild the list.
Option Explicit On

Imports System.IO

Public Class ItemEditor_Sockets

    Private Sub ItemEditor_Sockets_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'set comboboxes and info
        processComboBox()

    End Sub

    Private Sub SocketCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketCombo.SelectedIndexChanged

        Dim array() As String

        ' The selected text is used as the key into the name lookup, so typed text that matches no
        ' bonus leaves the fields unchanged.
        If SocketBonus_Name(SocketCombo.Text) <> "" Then

            array = Split(SocketBonus_Name(SocketCombo.Text), ";")

            ' Amount and type are cleared first because getBonusType sets the amount only when it
            ' finds a nonzero stat, so an all-zero record would otherwise show the previous
            ' bonus's amount.
            AmountCombo.Text = ""
            TypeCombo.Text = ""
            IDTextBox.Text = array(0)
            TypeCombo.Text = getBonusType(array)
            FirstSeenTextBox.Text = getItemName(array(1))

        End If

    End Sub

    Private Sub SocketSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketSave.Click

        Dim writer As StreamWriter
        Dim strSocketBonusName As String
        Dim strSocketBonusInfo As String

        ' Both the type and a selected bonus must be non-empty, so a new bonus can only be saved
        ' by first choosing an existing name.
        If Not TypeCombo.Text = "" And Not SocketCombo.Text = "" Then

            Try
                'create string
                strSocketBonusInfo = ""
                ' For type "Hit" and amount "12" the name is "+12 Hit" and the record becomes
                ' "id;itemid;+12 Hit;0;0;12;0;0;0;0;0;0".
                strSocketBonusName = ("+" + AmountCombo.Text + " " + TypeCombo.Text)
                strSocketBonusInfo = strSocketBonusInfo & IDTextBox.Text & ";"
                strSocketBonusInfo &= getItemId(FirstSeenTextBox.Text) & ";"
                strSocketBonusInfo = strSocketBonusInfo & strSocketBonusName & ";"
                strSocketBonusInfo = strSocketBonusInfo & getBonusValues()


                'add to dictionary
                SocketBonus_Name.Remove(SocketCombo.Text)
                ' The old name is removed first so a renamed bonus does not keep its old key; if
                ' the new name already belongs to another bonus, that entry is left as it is and
                ' only the id lookup takes the new record.
                If Not SocketBonus_Name.ContainsKey(strSocketBonusName) Then SocketBonus_Name(strSocketBonusName) = strSocketBonusInfo
                SocketBonus_Id(IDTextBox.Text) = strSocketBonusInfo

                'save to file
                writer = New StreamWriter("Data/socketbonus.data", False)

                For Each entry In SocketBonus_Id
                    If entry.value <> "" Then writer.WriteLine(entry.value)
                Next
                writer.Close()

                processComboBox()

                MessageBox.Show("Bonus saved")

            Catch ex As Exception
                MessageBox.Show("Error while saving:" & vbCrLf & ex.Message)
            End Try

        End If

    End Sub

    Private Sub SocketDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketDelete.Click

        Dim writer As StreamWriter

        Try
            'remove from dictionary
            SocketBonus_Name.Remove(SocketCombo.Text)
            ' Removal relies on the combo text and the id box both describing the same selected
            ' bonus.
            SocketBonus_Id.Remove(IDTextBox.Text)

            'rewrite the file
            writer = New StreamWriter("Data/socketbonus.data", False)

            ' The file is rebuilt from the remaining id entries, as Save does.
            For Each entry In SocketBonus_Id
                writer.WriteLine(entry.Value)
            Next
            writer.Close()

            processComboBox()

            MessageBox.Show("Socket Bonus deleted")

        Catch ex As Exception
            MessageBox.Show("Error while deleting:" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub SocketClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs after every load, save and delete, so the form is always reset and the list reflects
    ''' the current name lookup.
    ''' </summary>
    Private Sub processComboBox()

        'clear all
        SocketCombo.Text = ""
        TypeCombo.Text = ""
        AmountCombo.Text = ""
        FirstSeenTextBox.Text = ""
        IDTextBox.Text = ""
        SocketCombo.Items.Clear()

        Dim objItemKey As DictionaryEntry
        Dim array() As String

        For Each objItemKey In SocketBonus_Name
            'get array
            array = Split(objItemKey.Value, ";")

            'add to Combobox
            If Not array(2) = "+ Other" Then SocketCombo.Items.Add(array(2))
        Next

        ' Sorting is switched on after the items are added, and the list is then shown in
        ' alphabetical order.
        SocketCombo.Sorted = True

    End Sub

    ''' <summary>
    ''' Fields 3 to 11 are checked in stat order, and the first value other than "0" sets both the
    ''' amount and the type. If all are "0", the type is "" and the amount is left unchanged.
    ''' </summary>
    Private Function getBonusType(ByVal socket() As String) As String
        Dim type As String = ""

        If Not socket(3) = "0" Then
            AmountCombo.Text = socket(3)
            type = "SP"
        ElseIf Not socket(4) = "0" Then
            AmountCombo.Text = socket(4)
            type = "Crit"
        ElseIf Not socket(5) = "0" Then
            AmountCombo.Text = socket(5)
            type = "Hit"
        ElseIf Not socket(6) = "0" Then
            AmountCombo.Text = socket(6)
            type = "Haste"
        ElseIf Not socket(7) = "0" Then
            AmountCombo.Text = socket(7)
            type = "Int"
        ElseIf Not socket(8) = "0" Then
            AmountCombo.Text = socket(8)
            type = "Stam"
        ElseIf Not socket(9) = "0" Then
            AmountCombo.Text = socket(9)
            type = "MP5"
        ElseIf Not socket(10) = "0" Then
            AmountCombo.Text = socket(10)
            type = "Spirit"
        ElseIf Not socket(11) = "0" Then
            AmountCombo.Text = socket(11)
            type = "Mastery"
        End If

        Return type

    End Function

    ''' <summary>
    ''' Returns field 2 of the item record stored under the given id, or "Unknown" when no record is
    ''' stored under that id.
    ''' </summary>
    Private Function getItemName(ByVal id As Object)

        Dim name As String = ""

        Dim IsId As Boolean = AllItemsArray_Id.Contains(id)

        If IsId = True Then
            Dim array() As String

            array = Split(AllItemsArray_Id(id), ";")
            name = array(2)
            Return name

        Else
            Return "Unknown"
        End If

    End Function

    Private Function getItemId(ByVal name As Object)

        Dim itemId As String = ""
        Dim array() As String

        ' The item id is field 1 of the record found by the item name. An item that is not listed,
        ' shown as "Unknown", keeps the id that the bonus holds.
        If Not AllItemsArray_Name.Contains(name) Then Return Split(SocketBonus_Id(IDTextBox.Text), ";")(1)
        array = Split(AllItemsArray_Name(name), ";")
        itemId = array(1)
        Return itemId


    End Function

    ''' <summary>
    ''' Only the stat matching the chosen type gets the amount; the rest stay "0", so an unknown
    ''' type such as "Other" gives nine zeros.
    ''' </summary>
    Private Function getBonusValues() As String

        Dim values As String = ""

        Dim sp As String = "0"
        Dim crit As String = "0"
        Dim hit As String = "0"
        Dim haste As String = "0"
        Dim int As String = "0"
        Dim stam As String = "0"
        Dim mp5 As String = "0"
        Dim spirit As String = "0"
        Dim mastery As String = "0"

        If TypeCombo.Text = "SP" Then
            sp = AmountCombo.Text
        ElseIf TypeCombo.Text = "Crit" Then
            crit = AmountCombo.Text
        ElseIf TypeCombo.Text = "Hit" Then
            hit = AmountCombo.Text
        ElseIf TypeCombo.Text = "Haste" Then
            haste = AmountCombo.Text
        ElseIf TypeCombo.Text = "Int" Then
            int = AmountCombo.Text
        ElseIf TypeCombo.Text = "Stam" Then
            stam = AmountCombo.Text
        ElseIf TypeCombo.Text = "MP5" Then
            mp5 = AmountCombo.Text
        ElseIf TypeCombo.Text = "Spirit" Then
            spirit = AmountCombo.Text
        ElseIf TypeCombo.Text = "Mastery" Then
            mastery = AmountCombo.Text
        End If

        values = sp & ";" & crit & ";" & hit & ";" & haste & ";" & int & ";" & stam & ";" & mp5 & ";" & spirit & ";" & mastery

        Return values

    End Function

    Private Sub TypeCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeCombo.SelectedIndexChanged
        ' The amount is disabled for "Other", since getBonusValues stores no amount for that type.
        If TypeCombo.Text = "Other" Then
            AmountCombo.Enabled = False
        Else
            AmountCombo.Enabled = True
        End If

    End Sub

End Class
