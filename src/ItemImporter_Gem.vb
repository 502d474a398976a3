' Imports gems by numeric id, and re-imports every known gem. The import click looks each id up
' with Armory.parseGemFromWowhead and stores the returned record twice: in GemHash_Id under the
' typed id, and in GemHash_Name under its name. It then adds the name to Form1's default gem
' lists, chosen by the colour code. The reimport click walks a copy of GemHash_Name, repeats the
' lookup for each stored id and logs every attempt and its outcome to Form1.TextBox1.
Option Explicit On

Public Class ItemImporter_Gem

    Private Sub GemImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemImportButton.Click
        If Not GemTextBox.Text = "" Then

            Dim AllItems As String() = Split(GemTextBox.Text, ";")
            Dim Item As String = ""
            Dim Result As String
            Dim Fields As String()

            For Each Item In AllItems
                ' IsNumeric filters the pieces, so empty pieces from ";;" or a trailing ";" and
                ' any non-numeric text are skipped before CInt converts the text for the lookup.
                If IsNumeric(Item) Then
                    Result = Armory.parseGemFromWowhead(CInt(Item))
                    ' The record's fields are 0 id, 1 name, 2 colour code; the whole record is
                    ' stored under both keys, the name as name (id) where another gem holds it.
                    Fields = Split(Result, ";")
                    If GemHash_Name(Fields(1)) <> Result Then Fields(1) &= " (" & Fields(0) & ")"
                    ' GemHash_Id is keyed by the text as typed, not by field 0. When that key
                    ' exists, the old id entry and the name entry under field 1 are removed before
                    ' re-adding, because Hashtable.Add throws on a duplicate key.
                    If GemHash_Id.Contains(Item) Then
                        GemHash_Id.Remove(Item)
                        GemHash_Name.Remove(Fields(1))
                    End If
                    GemHash_Id.Add(Item, Result)
                    GemHash_Name.Add(Fields(1), Result)

                    ' Colour codes route as follows: 0, 3 and 5 add to red; 1, 3 and 4 to blue; 2,
                    ' 4 and 5 to yellow; 6 only to meta; and every code other than 6 to prismatic.
                    ' For example, code 3 lands in red, blue and prismatic, while code 6 appears
                    ' in meta alone.
                    If Fields(2) = "0" Or Fields(2) = "3" Or Fields(2) = "5" Then
                        ' If the list already shows this name, the gem goes in as name (id)
                        ' instead, e.g. "X" with id 42 becomes "X (42)", so two gems sharing a
                        ' name stay distinct in the list.
                        If Form1.DefRedGem.Items.Contains(Fields(1)) Then
                            Form1.DefRedGem.Items.Add(Fields(1) & " (" & Fields(0) & ")")
                        Else
                            Form1.DefRedGem.Items.Add(Fields(1))
                        End If
                    End If

                    If Fields(2) = "1" Or Fields(2) = "3" Or Fields(2) = "4" Then
                        If Form1.DefBlueGem.Items.Contains(Fields(1)) Then
                            Form1.DefBlueGem.Items.Add(Fields(1) & " (" & Fields(0) & ")")
                        Else
                            Form1.DefBlueGem.Items.Add(Fields(1))
                        End If
                    End If

                    If Fields(2) = "2" Or Fields(2) = "4" Or Fields(2) = "5" Then
                        If Form1.DefYellowGem.Items.Contains(Fields(1)) Then
                            Form1.DefYellowGem.Items.Add(Fields(1) & " (" & Fields(0) & ")")
                        Else
                            Form1.DefYellowGem.Items.Add(Fields(1))
                        End If
                    End If

                    If Fields(2) = "6" Then
                        If Form1.DefMetaGem.Items.Contains(Fields(1)) Then
                            Form1.DefMetaGem.Items.Add(Fields(1) & " (" & Fields(0) & ")")
                        Else
                            Form1.DefMetaGem.Items.Add(Fields(1))
                        End If
                    End If

                    If Not Fields(2) = "6" Then
                        If Form1.DefPrisGem.Items.Contains(Fields(1)) Then
                            Form1.DefPrisGem.Items.Add(Fields(1) & " (" & Fields(0) & ")")
                        Else
                            Form1.DefPrisGem.Items.Add(Fields(1))
                        End If
                    End If
                End If
            Next
            ' The box is cleared and the form closed only after the whole batch has been
            ' processed.
            GemTextBox.Text = ""
            MessageBox.Show("Process complete.")
            Me.Close()
        Else
            MessageBox.Show("Selection box empty.")
        End If
    End Sub

    Private Sub GemReimportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemReimportButton.Click
        ' The loop walks a copy because the lookups change GemHash_Name; changing a Hashtable
        ' while enumerating it throws.
        Dim Temp As Hashtable = GemHash_Name.Clone
        Dim Entries As IDictionaryEnumerator = Temp.GetEnumerator
        Dim CurrentItem As Object
        Dim vsplit As String()
        While Entries.MoveNext
            CurrentItem = Entries.Current
            ' Field 0 of each stored record is the id and field 1 the name, so the log line reads
            ' like "Attempting to reimport: X (ID:42)...".
            vsplit = Split(CurrentItem.value, ";")
            Form1.TextBox1.AppendText("Attempting to reimport: " & vsplit(1) & " (ID:" & vsplit(0) & ")...")
            Try
                ' The lookup replaces the entry, so a failed lookup leaves it in place as the log
                ' says.
                Armory.parseGemFromWowhead(CInt(vsplit(0)))
                ' "Done." is written only if the lookup returns without throwing; a non-numeric id
                ' fails in CInt and lands in the catch below, and the loop moves on to the next
                ' entry.
                Form1.TextBox1.AppendText("Done." & vbCrLf)
            Catch ex As Exception
                Form1.TextBox1.AppendText("Failed.  Preserving existing item." & vbCrLf)
            End Try

        End While
        MessageBox.Show("Import process complete.  Check Results tab for result.")
        Me.Close()
    End Sub

End Class
