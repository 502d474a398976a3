''' <summary>Data > Comparison: every stored item of a slot against the one worn.</summary>
Public Class ComparisonTests

    ''' <summary>
    ''' Sets race and three spells, and fills every default gem colour, which the comparison uses
    ''' for sockets of compared items as the belt test shows.
    ''' </summary>
    Private Shared Function Ready() As Form1
        Dim main As Form1 = Ui.Start()
        main.RaceSelect.Text = "Orc"
        main.Spells_LB.Checked = True
        main.Spells_LvB.Checked = True
        main.Spells_FS.Checked = True
        main.DefRedGem.Text = "Brilliant Cinder Stone"
        main.DefYellowGem.Text = "Quick Sun Stone"
        main.DefBlueGem.Text = "Rigid Tide Stone"
        main.DefMetaGem.Text = "Burning Storm Diamond"
        main.DefPrisGem.Text = "Brilliant Cinder Stone"
        Return main
    End Function

    ''' <summary>Compares a slot and returns the rows: item name and DPS change.</summary>
    Private Shared Function Compare(ByVal main As Form1, ByVal slot As String, ByVal upgradesOnly As Boolean) As Dictionary(Of String, Integer)
        Dim rows As New Dictionary(Of String, Integer)
        ' The handler runs against the comparison form: it starts the run for the slot, copies
        ' each row with a name into the dictionary, then closes the form.
        Ui.Answer = Sub(d)
                        Dim comparison As ItemComparison = d
                        comparison.UpgradeOnly.Checked = upgradesOnly
                        comparison.SlotCombo.Text = slot
                        comparison.StartButton.PerformClick()
                        For Each row As DataGridViewRow In comparison.DGV.Rows
                            ' Rows with an empty first cell are skipped; a repeated name keeps the
                            ' last value, and the grid value is converted to Integer.
                            If row.Cells(0).Value IsNot Nothing Then rows(row.Cells(0).Value) = row.Cells(1).Value
                        Next
                        comparison.Close()
                    End Sub
        main.ComparisonToolStripMenuItem.PerformClick()
        Return rows
    End Function

    <Fact>
    Public Sub ComparisonListsEveryOtherItemOfTheSlotWithItsDpsChange()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready()
                   main.Finger1Combo.Text = "Signet of Ash"
                   Dim worn As String = CurrentGear("Finger1")
                   Dim rows As Dictionary(Of String, Integer) = Compare(main, "Finger1", False)
                   ' Sorting makes the check independent of grid order; the worn Signet of Ash is
                   ' not among the rows.
                   Assert.Equal({"Band of Storms", "Loop of Tides"}, rows.Keys.OrderBy(Function(k) k))
                   Assert.True(rows("Band of Storms") > 0)
                   ' Comparing must leave the worn item record as it was.
                   Assert.Equal(worn, CurrentGear("Finger1"))

                   main.Finger1Combo.Text = "Band of Storms"
                   ' With the ring that showed a gain now worn and only upgrades asked for, no row
                   ' remains.
                   rows = Compare(main, "Finger1", True)
                   Assert.Empty(rows)
               End Sub)
    End Sub

    <Fact>
    Public Sub WithTheBeltBuckleTheComparedBeltGetsTheDefaultPrismaticGem()
        Ui.Run(Sub()
                   Dim main As Form1 = Ready()
                   main.WaistCombo.Text = "Girdle of Thunder"
                   Dim plain As Integer = Compare(main, "Waist", False)("Belt of Quiet Depths")
                   GearTests.ChooseEnchant(main.WaistEnchButt, "Eternal Belt Buckle")
                   Assert.Equal("1230012", CurrentEnchants("Waist"))
                   Dim buckled As Integer = Compare(main, "Waist", False)("Belt of Quiet Depths")
                   ' The belt has no socket of its own, so the buckle's socket holds the red gem's 40 intellect.
                   Assert.True(buckled > plain)
                   ' The buckle's socket is filled only for the compared belt; the worn belt's gem
                   ' string stays all zero.
                   Assert.Equal("0;0;0", CurrentGems("Waist"))
               End Sub)
    End Sub

End Class
