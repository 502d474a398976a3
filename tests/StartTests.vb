Public Class StartTests

    <Fact>
    Public Sub StartLoadsTheShippedDataIntoTheLists()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Assert.Same(Elemental2.My.MyProject.Forms.Form1, main)
                   Assert.True(Directory.Exists("Data/Characters"))
                   Assert.Contains("None", main.HeadCombo.Items.Cast(Of String))
                   Assert.Contains("Helm of the Stormcaller", main.HeadCombo.Items.Cast(Of String))
                   Assert.Contains("Band of Storms", main.Finger2Combo.Items.Cast(Of String))
                   Assert.Contains("None", main.RelicCombo.Items.Cast(Of String))
                   Assert.Contains("Brilliant Cinder Stone", main.DefRedGem.Items.Cast(Of String))
                   Assert.True(GemHash_Id.Contains("91007"))
                   Assert.True(EnchantHash_Name.Contains("Arcanum of the Storm"))
                   Assert.True(SocketBonus_Id.Contains("3601"))
                   Assert.Equal("US", main.ZoneSelect.Text)
               End Sub)
    End Sub

End Class
