' Imports gear items entered as a semicolon-separated list, and re-imports every known item. The
' import click looks each entry up through Armory.CheckItemDB and reads the returned semicolon
' record. By its slot code, it files the whole record in one slot hashtable keyed by id and adds
' the display name to the matching Form1 combo boxes. After the batch, Form1.sortGearDropDown
' runs, the box is cleared and the form closes. The reimport click walks a snapshot of
' AllItemsArray_Name and passes each stored id back to CheckItemDB with "-1", logging failures to
' Form1.TextBox1.
Option Explicit On

Public Class ItemImporter_Gear

    Private Sub GearImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearImportButton.Click

        ' An empty box skips every lookup and only shows a message; the form stays open so the
        ' user can paste a list.
        If Not ItemTextBox.Text = "" Then
            ' Entries are separated by semicolons, so "123;456;" yields "123", "456" and an empty
            ' string; the empty piece is skipped by the check inside the loop.
            Dim AllItems As String() = Split(ItemTextBox.Text, ";")
            Dim Item As String = ""
            Dim Result As String
            Dim Fields As String()

            For Each Item In AllItems
                If Not Item = "" Then
                    ' Each entry goes to Armory.CheckItemDB with "0" as second argument, and the
                    ' code below reads the split result as field 0 the slot code, field 1 the
                    ' hashtable key and field 2 the display name.
                    Result = Armory.CheckItemDB(Item, "0")
                    Fields = Split(Result, ";")

                    ' A result without any semicolon splits into a single field and is skipped, so
                    ' nothing is stored or listed for that entry.
                    If UBound(Fields) > 0 Then
                        ' A name that another item holds is listed as name (id).
                        If AllItemsArray_Name(Fields(2)) <> Result Then Fields(2) &= " (" & Fields(1) & ")"
                        ' Field 0 picks exactly one slot table; a code not named in this chain,
                        ' such as 4 or 15, matches no branch and the entry is neither stored nor
                        ' listed.
                        If Fields(0) = "1" Then

                            ' Hashtable.Add throws on an existing key, so an id already in the
                            ' slot table is removed first; importing the same id again therefore
                            ' replaces its record instead of failing.
                            If HeadArray.Contains(Fields(1)) Then
                                HeadArray.Remove(Fields(1))
                            End If

                            HeadArray.Add(Fields(1), Result)
                            ' The combo receives field 2, which may carry the " (id)" suffix added
                            ' above, while the table stays keyed by the plain id in field 1.
                            Form1.HeadCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "2" Then

                            If NeckArray.Contains(Fields(1)) Then
                                NeckArray.Remove(Fields(1))
                            End If

                            NeckArray.Add(Fields(1), Result)
                            Form1.NeckCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "3" Then

                            If ShoulderArray.Contains(Fields(1)) Then
                                ShoulderArray.Remove(Fields(1))
                            End If

                            ShoulderArray.Add(Fields(1), Result)
                            Form1.ShouldersCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "5" Then

                            If ChestArray.Contains(Fields(1)) Then
                                ChestArray.Remove(Fields(1))
                            End If

                            ChestArray.Add(Fields(1), Result)
                            Form1.ChestCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "6" Then

                            If WaistArray.Contains(Fields(1)) Then
                                WaistArray.Remove(Fields(1))
                            End If

                            WaistArray.Add(Fields(1), Result)
                            Form1.WaistCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "7" Then

                            If LegsArray.Contains(Fields(1)) Then
                                LegsArray.Remove(Fields(1))
                            End If

                            LegsArray.Add(Fields(1), Result)
                            Form1.LegsCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "8" Then

                            If FeetArray.Contains(Fields(1)) Then
                                FeetArray.Remove(Fields(1))
                            End If

                            FeetArray.Add(Fields(1), Result)
                            Form1.FeetCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "9" Then

                            If WristArray.Contains(Fields(1)) Then
                                WristArray.Remove(Fields(1))
                            End If

                            WristArray.Add(Fields(1), Result)
                            Form1.WristCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "10" Then

                            If HandsArray.Contains(Fields(1)) Then
                                HandsArray.Remove(Fields(1))
                            End If

                            HandsArray.Add(Fields(1), Result)
                            Form1.HandsCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "11" Then

                            If FingerArray.Contains(Fields(1)) Then
                                FingerArray.Remove(Fields(1))
                            End If

                            FingerArray.Add(Fields(1), Result)
                            ' One FingerArray backs both finger combos, so each imported finger
                            ' item appears in both lists.
                            Form1.Finger1Combo.Items.Add(Fields(2))
                            Form1.Finger2Combo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "12" Then

                            If TrinketArray.Contains(Fields(1)) Then
                                TrinketArray.Remove(Fields(1))
                            End If

                            TrinketArray.Add(Fields(1), Result)
                            ' Likewise one TrinketArray feeds both trinket combos, so an imported
                            ' trinket is offered in each.
                            Form1.Trinket1Combo.Items.Add(Fields(2))
                            Form1.Trinket2Combo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "13" Or Fields(0) = "17" Or Fields(0) = "21" Then

                            ' Three codes share the main-hand table and combo: a record starting
                            ' with "13;", "17;" or "21;" lands here.
                            If MainHandArray.Contains(Fields(1)) Then
                                MainHandArray.Remove(Fields(1))
                            End If

                            MainHandArray.Add(Fields(1), Result)
                            Form1.MainHandCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "14" Or Fields(0) = "23" Then

                            ' Codes 14 and 23 both map to the off-hand table and combo.
                            If OffHandArray.Contains(Fields(1)) Then
                                OffHandArray.Remove(Fields(1))
                            End If

                            OffHandArray.Add(Fields(1), Result)
                            Form1.OffHandCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "16" Then

                            If BackArray.Contains(Fields(1)) Then
                                BackArray.Remove(Fields(1))
                            End If

                            BackArray.Add(Fields(1), Result)
                            Form1.BackCombo.Items.Add(Fields(2))

                        ElseIf Fields(0) = "28" Then
                            If RelicArray.Contains(Fields(1)) Then
                                RelicArray.Remove(Fields(1))
                            End If
                            RelicArray.Add(Fields(1), Result)
                            Form1.RelicCombo.Items.Add(Fields(2))

                        End If
                    End If
                End If
            Next
            ' Sorting runs once after the whole batch rather than after each add, and only then is
            ' the box cleared and the form closed.
            Form1.sortGearDropDown()
            ItemTextBox.Text = ""
            MessageBox.Show("Process complete.")
            Me.Close()
        Else
            MessageBox.Show("Selection box empty.")
        End If
    End Sub

    Private Sub GearReimportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearReimportButton.Click
        ' Clone gives a shallow snapshot of AllItemsArray_Name, so the loop enumerates the copy
        ' and changes to the live table during the lookups cannot invalidate the enumerator.
        Dim Temp As Hashtable = AllItemsArray_Name.Clone
        Dim Entries As IDictionaryEnumerator = Temp.GetEnumerator
        Dim CurrentItem As Object
        Dim vSplit As String()


        While Entries.MoveNext
            CurrentItem = Entries.Current
            ' Each stored value is split on semicolons and field 1, the id in the layout read by
            ' the import, is passed back to CheckItemDB with "-1" instead of "0"; the return value
            ' is not used here.
            vSplit = Split(CurrentItem.value, ";")

            Try
                ' Ids whose first character is "r" are skipped. An empty field 1 makes Substring
                ' throw; that, like any exception from CheckItemDB, is caught, so one bad entry
                ' does not stop the loop.
                If Not (vSplit(1).Substring(0, 1) = "r") Then
                    Armory.CheckItemDB(vSplit(1), "-1")
                End If
            Catch ex As Exception
                ' Only failures are logged here; an entry that imports without error adds nothing
                ' to TextBox1 from this method.
                Form1.TextBox1.AppendText("Failed.  Preserving existing item." & vbCrLf)
            End Try

        End While
        MessageBox.Show("Import process complete.  Check Results tab for result.")
        Me.Close()
    End Sub
End Class
