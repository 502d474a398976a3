''' <summary>
''' Lets the user pick up to three gems for the gear slot named by gemwindow, which must be set
''' before the form is shown. On Shown the slot is derived from that name. createDropDown then reads
''' the item's socket codes and bonus from CurrentGear, fills each combo through populateDropDown
''' and preselects the gems saved in CurrentGems. checkSocketColors then colors the socket-bonus
''' label. Changing a combo rechecks the bonus, and toggling MatchSocket rebuilds the lists. Accept
''' writes the three choices to CurrentGems as a ';'-joined id string and triggers recalculation;
''' Cancel closes without writing anything.
''' </summary>
Public Class GemSelector
    Public gemwindow As String = "" 'hold the name of the button that was clicked
    ''' <summary>
    ''' Gear-slot key shared by every method, set in GemSelector_Shown, so createDropDown and
    ''' checkSocketColors must run after it has been assigned.
    ''' </summary>
    Dim slot As String = ""

    Private Sub GemSelector_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The button name minus "GemButt" is the gear slot, e.g. "WaistGemButt" gives "Waist"; it
        ' keys CurrentGear, CurrentGems and CurrentEnchants.
        slot = Replace(gemwindow, "GemButt", "")
        Me.Text = slot & " Gem Selection"

        createDropDown()
        checkSocketColors()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemCancelButton.Click
        ' Only Accept writes to CurrentGems, so cancelling leaves the slot's saved gems as they
        ' were.
        gemwindow = ""
        Me.Close()
    End Sub

    Private Sub AcceptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemAcceptButton.Click
        Dim temp As String = ""
        Dim gem0id As String = "" 'will hold the id of the gem selected
        Dim gem1id As String = "" 'will hold the id of the gem selected
        Dim gem2id As String = ""

        ' Combo text is the gem name plus an optional " (stats)" suffix, so splitting on " ("
        ' recovers the name for the GemHash_Name lookup. An empty or "None" socket, or a name that
        ' is not a stored gem, is stored as id "0".
        If (Gem0Combo.Text <> "" And Gem0Combo.Text <> "None") Then
            Dim arr = Split(Gem0Combo.Text, " (")
            ' GemHash_Name values are ';'-joined with the gem id as the first field.
            Dim colorarr = Split(If(GemHash_Name(arr(0)), "0"), ";")
            gem0id = colorarr(0)
        Else
            gem0id = "0"
        End If

        If (Gem1Combo.Text <> "" And Gem1Combo.Text <> "None") Then
            Dim arr = Split(Gem1Combo.Text, " (")
            Dim colorarr = Split(If(GemHash_Name(arr(0)), "0"), ";")
            gem1id = colorarr(0)
        Else
            gem1id = "0"
        End If

        If (Gem2Combo.Text <> "" And Gem2Combo.Text <> "None") Then
            Dim arr = Split(Gem2Combo.Text, " (")
            Dim colorarr = Split(If(GemHash_Name(arr(0)), "0"), ";")
            gem2id = colorarr(0)
        Else
            gem2id = "0"
        End If

        ' With only the first socket filled this gives a string such as "id;0;0", which is the
        ' same format createDropDown reads back.
        temp = gem0id & ";" & gem1id & ";" & gem2id

        ' The gems are stored before processGearInfo and updateRatings run, so both calls see the
        ' new selection.
        CurrentGems.Item(slot) = temp
        processGearInfo()
        Form1.updateRatings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps a socket code to a color name; an unknown code is returned unchanged, e.g. "16" stays
    ''' "16", which matches no color in populateDropDown and leaves only "None" in the list.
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
            Case "14"
                ret = "Prismatic"
        End Select
        Return ret
    End Function

    Private Sub createDropDown()
        Dim ExtraGem As Byte = 0 'check if extra gems used, doesn't hurt to check all cases though.
        ' CurrentGear fields 5 to 7 hold the three socket codes and field 8 the socket-bonus id.
        Dim SocketField As String() = Split(CurrentGear.Item(slot), ";")
        If (UBound(SocketField) >= 1) Then
            If SocketField(8) <> "" Then SBLabel1.Text = Trim(getBonusName(SocketField(8)))
            If (SocketField(5) <> "0" And SocketField(5) <> "") Then
                Gem0Label.Text = getGemColor(SocketField(5)) & " Gem:"
                populateDropDown(Gem0Combo, getGemColor(SocketField(5)))
            ElseIf (CurrentEnchants.Item(slot) = "1230012" And slot = "Waist") Then
                Gem0Label.Text = "Prismatic Gem:"
                populateDropDown(Gem0Combo, "Prismatic")
                ExtraGem = 1
            Else
                Gem0Label.Text = "No Socket"
                Gem0Combo.Enabled = False
            End If

            If (SocketField(6) <> "0" And SocketField(6) <> "") Then
                Gem1Label.Text = getGemColor(SocketField(6)) & " Gem:"
                populateDropDown(Gem1Combo, getGemColor(SocketField(6)))
            ElseIf (CurrentEnchants.Item(slot) = "1230012" And slot = "Waist" And ExtraGem = 0) Then
                Gem1Label.Text = "Prismatic Gem:"
                populateDropDown(Gem1Combo, "Prismatic")
                ExtraGem = 1
            Else
                Gem1Label.Text = "No Socket"
                Gem1Combo.Enabled = False
            End If

            If (SocketField(7) <> "0" And SocketField(7) <> "") Then
                Gem2Label.Text = getGemColor(SocketField(7)) & " Gem:"
                populateDropDown(Gem2Combo, getGemColor(SocketField(7)))
            ElseIf (CurrentEnchants.Item(slot) = "1230012" And slot = "Waist" And ExtraGem = 0) Then
                Gem2Label.Text = "Prismatic Gem:"
                populateDropDown(Gem2Combo, "Prismatic")
                ExtraGem = 1
            Else
                Gem2Label.Text = "No Socket"
                Gem2Combo.Enabled = False
            End If

            ' A stored id of "0" means an empty socket and is skipped. Otherwise field 1 of the
            ' GemHash_Id entry is the bare gem name, which Accept's split on " (" still handles.
            Dim GemField As String() = Split(CurrentGems.Item(slot), ";")

            If (GemField(0) <> "0") Then
                Dim arr1 As String() = Split(GemHash_Id.Item(GemField(0)), ";")
                Gem0Combo.Text = arr1(1)
            End If
            If (GemField(1) <> "0") Then
                Dim arr1 As String() = Split(GemHash_Id.Item(GemField(1)), ";")
                Gem1Combo.Text = arr1(1)
            End If
            If (GemField(2) <> "0") Then
                Dim arr1 As String() = Split(GemHash_Id.Item(GemField(2)), ";")
                Gem2Combo.Text = arr1(1)
            End If
        End If
    End Sub

    Private Sub populateDropDown(ByVal Combo As Windows.Forms.ComboBox, ByVal color As String)
        Combo.Items.Clear()
        ' "None" is always the first entry so a socket can be cleared; Accept stores it as "0".
        Combo.Items.Add("None")
        Dim gem As DictionaryEntry, extra As String
        ' Field 2 of each gem is its color code, matching getComboColor: 0 red, 1 blue, 2 yellow,
        ' 3 purple, 4 green, 5 orange and 6 meta. A red socket therefore also lists purple and
        ' orange gems.
        For Each gem In GemHash_Id
            Dim gemarray As String() = Split(gem.Value, ";")
            extra = gemExtraInfo(gemarray)
            If (MatchSocket.Checked = True) Then
                If (color = "Red" And (gemarray(2) = "0" Or gemarray(2) = "3" Or gemarray(2) = "5")) Then
                    Combo.Items.Add(gemarray(1) & extra)
                ElseIf (color = "Blue" And (gemarray(2) = "1" Or gemarray(2) = "3" Or gemarray(2) = "4")) Then
                    Combo.Items.Add(gemarray(1) & extra)
                ElseIf (color = "Yellow" And (gemarray(2) = "2" Or gemarray(2) = "4" Or gemarray(2) = "5")) Then
                    Combo.Items.Add(gemarray(1) & extra)
                ElseIf (color = "Meta" And gemarray(2) = "6") Then
                    Combo.Items.Add(gemarray(1) & extra)
                ElseIf (color = "Prismatic" And gemarray(2) <> "6") Then
                    Combo.Items.Add(gemarray(1) & extra)
                End If
            Else
                ' With matching off, every non-meta gem is listed, even for a meta socket.
                If (gemarray(2) <> "6") Then Combo.Items.Add(gemarray(1) & extra)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the stats suffix shown after a gem name from fields 3 to 8, skipping empty and "0"
    ''' values; SP "9" and Int "8" give " (SP: 9 Int: 8)".
    ''' </summary>
    Private Function gemExtraInfo(ByVal gem() As String)
        Dim SP As String = ""
        Dim Crit As String = ""
        Dim Hit As String = ""
        Dim Haste As String = ""
        Dim Int As String = ""
        Dim Stam As String = ""
        Dim temp As String = ""

        SP = gem(3)
        Crit = gem(4)
        Hit = gem(5)
        Haste = gem(6)
        Int = gem(7)
        Stam = gem(8)


        If ((SP <> "") And (SP <> "0")) Then temp &= " SP: " & SP
        If ((Crit <> "") And (Crit <> "0")) Then temp &= " Crit: " & Crit
        If ((Hit <> "") And (Hit <> "0")) Then temp &= " Hit: " & Hit
        If ((Haste <> "") And (Haste <> "0")) Then temp &= " Haste: " & Haste
        If ((Int <> "") And (Int <> "0")) Then temp &= " Int: " & Int
        If ((Stam <> "") And (Stam <> "0")) Then temp &= " Stam: " & Stam

        If (temp <> "") Then
            ' Trim drops the leading space left by the first appended stat.
            temp = " (" & Trim(temp) & ")"
        Else
            temp = ""
        End If

        Return temp
    End Function

    ''' <summary>
    ''' Maps a gem color code to a display color, e.g. "3" gives Purple; any code outside 0 to 6
    ''' gives Gray.
    ''' </summary>
    Private Function getComboColor(ByVal colorNumber As String) As Color
        If (colorNumber = 0) Then
            Return Color.Red
        ElseIf (colorNumber = 1) Then
            Return Color.Blue
        ElseIf (colorNumber = 2) Then
            Return Color.Yellow
        ElseIf (colorNumber = 3) Then
            Return Color.Purple
        ElseIf (colorNumber = 4) Then
            Return Color.Green
        ElseIf (colorNumber = 5) Then
            Return Color.Orange
        ElseIf (colorNumber = 6) Then
            Return Color.Silver
        End If
        Return Color.Gray
    End Function

    'This function is called when the match socket checkbox is changed.
    Private Sub MatchSocket_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchSocket.CheckedChanged
        ' Rebuilds all three lists under the new filter and reapplies the gems saved in
        ' CurrentGems.
        createDropDown()
    End Sub

    'Function takes a bonus id and turns it into the string it corresponds to.
    Private Function getBonusName(ByVal bonus)
        Dim stringofbonus As String = ""
        If (bonus <> "" And bonus <> "0") Then
            ' SocketBonus_Id values are ';'-joined and their third field is the bonus text; the
            ' caller trims it.
            stringofbonus = Split(SocketBonus_Id.Item(bonus), ";")(2)
        End If
        Return stringofbonus
    End Function

    Private Sub GemCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gem0Combo.SelectedIndexChanged, Gem1Combo.SelectedIndexChanged, Gem2Combo.SelectedIndexChanged
        ' One handler serves all three combos, so any selection change re-evaluates the whole
        ' bonus.
        checkSocketColors()
    End Sub

    'Function called to set the font color of the socket bonus to red if it is failed.
    Private Sub checkSocketColors()
        ' Set to 1 as soon as any socket breaks the bonus; the checks never reset it.
        Dim failed As Integer = 0
        Dim fields As String() = Split(CurrentGear.Item(slot), ";")
        Dim socket0 As String = fields(5)
        Dim socket1 As String = fields(6)
        Dim socket2 As String = fields(7)

        ' Only red (2), yellow (4) and blue (8) sockets are color-checked, so a meta or prismatic
        ' socket accepts whatever gem is shown.
        If (socket0 <> "" And Gem0Combo.Text <> "None" And Gem0Combo.Text <> "") Then
            Dim arr1 As String() = Split(Gem0Combo.Text, " (")
            Dim arr2 As String() = Split(GemHash_Name(arr1(0)), ";")
            ' A red socket holding a gem with code 4 (green) matches none of 0, 5 or 3 and fails
            ' the bonus.
            If (socket0 = 2 And (arr2(2) <> "0" And arr2(2) <> "5" And arr2(2) <> "3")) Then
                failed = 1
            End If
            If (socket0 = 4 And (arr2(2) <> "2" And arr2(2) <> "5" And arr2(2) <> "4")) Then
                failed = 1
            End If
            If (socket0 = 8 And (arr2(2) <> "1" And arr2(2) <> "4" And arr2(2) <> "3")) Then
                failed = 1
            End If
        ElseIf (Gem0Combo.Text = "None" Or Gem0Combo.Text = "") Then
            'socket must be empty...failed socket bonus
            If (Gem0Combo.Enabled = True And socket0 <> 1 And Gem0Label.Text <> "Prismatic Gem:") Then
                failed = 1
            End If
        End If

        If (socket1 <> "" And Gem1Combo.Text <> "None" And Gem1Combo.Text <> "") Then
            Dim arr1 As String() = Split(Gem1Combo.Text, " (")
            Dim arr2 As String() = Split(GemHash_Name(arr1(0)), ";")
            If (socket1 = 2 And (arr2(2) <> "0" And arr2(2) <> "5" And arr2(2) <> "3")) Then
                failed = 1
            End If
            If (socket1 = 4 And (arr2(2) <> "2" And arr2(2) <> "5" And arr2(2) <> "4")) Then
                failed = 1
            End If
            If (socket1 = 8 And (arr2(2) <> "1" And arr2(2) <> "4" And arr2(2) <> "3")) Then
                failed = 1
            End If
        ElseIf (Gem1Combo.Text = "None" Or Gem1Combo.Text = "") Then
            'socket must be empty...failed socket bonus
            If (Gem1Combo.Enabled = True And Gem1Label.Text <> "Prismatic Gem:") Then
                failed = 1
            End If
        End If

        If (socket2 <> "" And Gem2Combo.Text <> "None" And Gem2Combo.Text <> "") Then
            Dim arr1 As String() = Split(Gem2Combo.Text, " (")
            Dim arr2 As String() = Split(GemHash_Name(arr1(0)), ";")
            If (socket2 = 2 And (arr2(2) <> "0" And arr2(2) <> "5" And arr2(2) <> "3")) Then
                failed = 1
            End If
            If (socket2 = 4 And (arr2(2) <> "2" And arr2(2) <> "5" And arr2(2) <> "4")) Then
                failed = 1
            End If
            If (socket2 = 8 And (arr2(2) <> "1" And arr2(2) <> "4" And arr2(2) <> "3")) Then
                failed = 1
            End If
        ElseIf (Gem2Combo.Text = "None" Or Gem2Combo.Text = "") Then
            'socket must be empty...failed socket bonus
            If (Gem2Combo.Enabled = True And Gem2Label.Text <> "Prismatic Gem:") Then
                failed = 1
            End If
        End If

        ' SBLabel1 holds the bonus name set in createDropDown; red means at least one socket
        ' currently breaks it.
        If (failed = 1) Then
            SBLabel1.ForeColor = Color.Red
        Else
            SBLabel1.ForeColor = Color.Black
        End If
    End Sub
End Class
