''' <summary>
''' Each test starts the program through Ui.Start on a fresh copy of the shipped Data, running on
''' Ui's window thread, and checks what loading leaves behind. It covers the item, gem, enchant and
''' socket-bonus data in the lists, the default zone, two items that share a name, the About box and
''' Exit.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartLoadsTheShippedDataIntoTheLists()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Assert.Same(Elemental2.My.MyProject.Forms.Form1, main)
                   ' Start copies only the files of Data, not its folders, so loading the program
                   ' makes this folder.
                   Assert.True(Directory.Exists("Data/Characters"))
                   Assert.Contains("None", main.HeadCombo.Items.Cast(Of String))
                   Assert.Contains("Helm of the Stormcaller", main.HeadCombo.Items.Cast(Of String))
                   Assert.Contains("Band of Storms", main.Finger2Combo.Items.Cast(Of String))
                   Assert.Contains("None", main.RelicCombo.Items.Cast(Of String))
                   Assert.Contains("Brilliant Cinder Stone", main.DefRedGem.Items.Cast(Of String))
                   Assert.Contains("Chaotic Storm Diamond", main.DefMetaGem.Items.Cast(Of String))
                   Assert.True(EnchantHash_Name.Contains("Arcanum of the Storm"))
                   Assert.True(SocketBonus_Id.Contains("3601"))
                   Assert.Equal("US", main.ZoneSelect.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartListsBothOfTwoItemsThatShareAName()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start(Sub()
                                                    Dim lines As List(Of String) = File.ReadAllLines("Data/gear.data").ToList
                                                    ' Runs before loading: inserts a copy of the first
                                                    ' gear line as the second line, with id 90001
                                                    ' changed to 90009, which gives two items with one
                                                    ' name.
                                                    lines.Insert(1, Replace(lines(0), ";90001;", ";90009;"))
                                                    File.WriteAllLines("Data/gear.data", lines)
                                                End Sub)
                   ' No message box appears, so loading does not report the shared name as an
                   ' error.
                   Assert.Empty(Ui.Shown)
                   Assert.Contains("Helm of the Stormcaller (90009)", main.HeadCombo.Items.Cast(Of String))
                   ' A relic is still listed, so loading went on past the duplicate.
                   Assert.Contains("Totem of Embers", main.RelicCombo.Items.Cast(Of String))
                   main.HeadCombo.Text = "Helm of the Stormcaller (90009)"
                   ' Field 1 of the gear record is the id, so choosing the suffixed name selects
                   ' the copy.
                   Assert.Equal("90009", Split(CurrentGear("Head"), ";")(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysNameAndVersionAndOkClosesIt()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Dim about As AboutBox1 = Nothing
                   Dim product As String = "", version As String = ""
                   ' Reads the labels while the box is still shown, then closes it with OK.
                   Ui.Answer = Sub(d)
                                   about = d
                                   product = about.LabelProductName.Text
                                   version = about.LabelVersion.Text
                                   about.OKButton.PerformClick()
                               End Sub
                   main.AboutToolStripMenuItem.PerformClick()
                   Assert.Equal("Elemental2", product)
                   Assert.Equal("Version " & GetType(Form1).Assembly.GetName.Version.ToString, version)
                   Assert.False(about.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

End Class
