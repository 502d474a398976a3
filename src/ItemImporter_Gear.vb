Option Explicit On

''' <summary>
''' Dialog that imports gear by id into the per-slot tables and adds each item's name to the
''' matching slot pick lists on Form1.
''' </summary>
Public Class ItemImporter_Gear

    Private Sub GearImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearImportButton.Click

        ' An empty box imports nothing; the message shows and the dialog stays open.
        If Not ItemTextBox.Text = "" Then
            ' Ids are split on ";", so input such as "123;;456" yields an empty entry, which is
            ' skipped below.
            Dim AllItems As String() = Split(ItemTextBox.Text, ";")
            Dim Item As String = ""
            Dim Result As String
            Dim GDRA As String()

            For Each Item In AllItems
                If Not Item = "" Then
                    Result = CStr(Armory.CheckItemDB(Item, "0"))
                    ' Result is a ";"-separated record: field 0 picks the slot, field 1 is the key
                    ' in that slot's table, field 2 is the text shown in the pick list. The whole
                    ' record is stored.
                    GDRA = Split(Result, ";")

                    ' A record without ";" has a single field and is ignored, as is any slot code
                    ' not listed below; neither stores anything.
                    If UBound(GDRA) > 0 Then
                        ' A name that another item holds is listed as name (id).
                        If AllItemsArray_Name(GDRA(2)) <> Result Then GDRA(2) &= " (" & GDRA(1) & ")"
                        If GDRA(0) = "1" Then

                            ' Removing an existing key first lets a re-imported item replace its
                            ' stored record.
                            If HeadArray.Contains(GDRA(1)) Then
                                HeadArray.Remove(GDRA(1))
                            End If

                            HeadArray.Add(GDRA(1), Result)
                            Form1.HeadCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "2" Then

                            If NeckArray.Contains(GDRA(1)) Then
                                NeckArray.Remove(GDRA(1))
                            End If

                            NeckArray.Add(GDRA(1), Result)
                            Form1.NeckCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "3" Then

                            If ShoulderArray.Contains(GDRA(1)) Then
                                ShoulderArray.Remove(GDRA(1))
                            End If

                            ShoulderArray.Add(GDRA(1), Result)
                            Form1.ShouldersCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "5" Then

                            If ChestArray.Contains(GDRA(1)) Then
                                ChestArray.Remove(GDRA(1))
                            End If

                            ChestArray.Add(GDRA(1), Result)
                            Form1.ChestCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "6" Then

                            If WaistArray.Contains(GDRA(1)) Then
                                WaistArray.Remove(GDRA(1))
                            End If

                            WaistArray.Add(GDRA(1), Result)
                            Form1.WaistCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "7" Then

                            If LegsArray.Contains(GDRA(1)) Then
                                LegsArray.Remove(GDRA(1))
                            End If

                            LegsArray.Add(GDRA(1), Result)
                            Form1.LegsCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "8" Then

                            If FeetArray.Contains(GDRA(1)) Then
                                FeetArray.Remove(GDRA(1))
                            End If

                            FeetArray.Add(GDRA(1), Result)
                            Form1.FeetCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "9" Then

                            If WristArray.Contains(GDRA(1)) Then
                                WristArray.Remove(GDRA(1))
                            End If

                            WristArray.Add(GDRA(1), Result)
                            Form1.WristCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "10" Then

                            If HandsArray.Contains(GDRA(1)) Then
                                HandsArray.Remove(GDRA(1))
                            End If

                            HandsArray.Add(GDRA(1), Result)
                            Form1.HandsCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "11" Then

                            If FingerArray.Contains(GDRA(1)) Then
                                FingerArray.Remove(GDRA(1))
                            End If

                            FingerArray.Add(GDRA(1), Result)
                            ' Finger and trinket items share one table but feed both pick lists,
                            ' since either slot may hold them.
                            Form1.Finger1Combo.Items.Add(GDRA(2))
                            Form1.Finger2Combo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "12" Then

                            If TrinketArray.Contains(GDRA(1)) Then
                                TrinketArray.Remove(GDRA(1))
                            End If

                            TrinketArray.Add(GDRA(1), Result)
                            Form1.Trinket1Combo.Items.Add(GDRA(2))
                            Form1.Trinket2Combo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "13" Or GDRA(0) = "17" Or GDRA(0) = "21" Then

                            ' Codes 13, 17 and 21 all file under main hand.
                            If MainHandArray.Contains(GDRA(1)) Then
                                MainHandArray.Remove(GDRA(1))
                            End If

                            MainHandArray.Add(GDRA(1), Result)
                            Form1.MainHandCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "14" Or GDRA(0) = "23" Then

                            ' Codes 14 and 23 both file under off hand.
                            If OffHandArray.Contains(GDRA(1)) Then
                                OffHandArray.Remove(GDRA(1))
                            End If

                            OffHandArray.Add(GDRA(1), Result)
                            Form1.OffHandCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "16" Then

                            If BackArray.Contains(GDRA(1)) Then
                                BackArray.Remove(GDRA(1))
                            End If

                            BackArray.Add(GDRA(1), Result)
                            Form1.BackCombo.Items.Add(GDRA(2))

                        ElseIf GDRA(0) = "28" Then
                            If RelicArray.Contains(GDRA(1)) Then
                                RelicArray.Remove(GDRA(1))
                            End If
                            RelicArray.Add(GDRA(1), Result)
                            Form1.RelicCombo.Items.Add(GDRA(2))

                        End If
                    End If
                End If
            Next
            ' Sorting runs once after the whole batch, not per item.
            Form1.sortGearDropDown()
            ItemTextBox.Text = ""
            MessageBox.Show("Process complete.")
            Me.Close()
        Else
            MessageBox.Show("Selection box empty.")
        End If
    End Sub

    Private Sub GearReimportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearReimportButton.Click
        ' The loop walks a copy, so changes to AllItemsArray_Name while it runs do not disturb the
        ' enumeration.
        Dim Temp As Hashtable = AllItemsArray_Name.Clone
        Dim TempLi As IDictionaryEnumerator = Temp.GetEnumerator
        Dim CurrentItem As Object
        Dim vSplit As String()
        Dim Result As String


        While TempLi.MoveNext
            CurrentItem = TempLi.Current
            vSplit = Split(CurrentItem.value, ";")

            Result = ""

            ' A failed lookup is logged and the loop moves on. So is a record with no field 1 or
            ' an empty one, since indexing or Substring throws.
            Try
                ' Field 1 of each stored record is the id passed to the lookup; entries whose id
                ' starts with "r" are not looked up.
                If Not (vSplit(1).Substring(0, 1) = "r") Then
                    Result = Armory.CheckItemDB(vSplit(1), "-1")
                End If
            Catch ex As Exception
                Form1.TextBox1.AppendText("Failed.  Preserving existing item." & vbCrLf)
            End Try

        End While
        MessageBox.Show("Import process complete.  Check Results tab for result.")
        Me.Close()
    End Sub
End Class
