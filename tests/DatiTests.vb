' The program's data: language files and icon sets (language and icon options).
Public Class DatiTests

    ''' <summary>Text number n of a language file, counted as AggiornaLingua counts it.</summary>
    Private Function Testo(file As String, n As Integer) As String
        ' Empty lines are skipped before indexing, so n = 0 is the first non-empty line. The file
        ' is read as code page 1252.
        Return IO.File.ReadAllLines(IO.Path.Combine(WorkDirectory, "Languages", file), Text.Encoding.GetEncoding(1252)).Where(Function(r) r.Length > 0).ElementAt(n)
    End Function

    <Fact>
    Public Sub Lingua_DalMenuPrincipaleEDallOffline()
        ' A missing language file is reported, and the reload it starts still ends.
        Dim polacco As String = IO.Path.Combine(WorkDirectory, "Languages", "Polacco.txt")
        ' The Polish file is moved aside so the menu finds no file. The Finally block puts it back
        ' even when an assert fails.
        IO.File.Move(polacco, polacco & ".via")
        Try
            Assert.Equal({"MessageBoxForm:File Not Found!"}, Finestre(Sub() Principale.tsmPolacco.PerformClick()))
            ' A cleared FlgOnLoad shows that the reload started by the menu has finished.
            Assert.False(FlgOnLoad)
        Finally
            IO.File.Move(polacco & ".via", polacco)
        End Try
        Dim visti As List(Of String) = Finestre(Sub()
                                                    Principale.tsmItaliano.PerformClick()
                                                    Assert.Equal(Testo("Italiano.txt", 95), Principale.btnStampa.Text)
                                                    ' The Exit item carries an added "&" before text 0,
                                                    ' which marks its access key.
                                                    Assert.Equal("&" & Testo("Italiano.txt", 0), Principale.tsmEsci.Text)
                                                    Assert.Equal(Testo("Italiano.txt", 82), Principale.dgvSlave.Columns(0).HeaderText)
                                                    ' Switching language from the Offline dialog's own
                                                    ' menu must update both windows and move the check
                                                    ' mark in the main menu.
                                                    Offline().tsmInglese.PerformClick()
                                                    Assert.Equal(Testo("Inglese.txt", 29) & " [ F4 ]", Offline().btnAvvio.Text)
                                                    Assert.Equal(Testo("Inglese.txt", 95), Principale.btnStampa.Text)
                                                    Assert.True(Principale.tsmInglese.Checked)
                                                End Sub)
        Assert.Empty(visti)
        VelteRa.My.Settings.Reload()
        ' English is saved as LinguaPC 1.
        Assert.Equal(1, VelteRa.My.Settings.LinguaPC)
    End Sub

    <Fact>
    Public Sub Lingua_OgniFileHaTuttiITesti()
        For Each file In {"Italiano.txt", "Inglese.txt", "Polacco.txt", "Tedesco.txt"}
            ' ElementAt throws if a file has fewer than 145 non-empty lines, so every file must
            ' hold text 144, and text 54 must contain no period.
            Assert.NotEmpty(Testo(file, 144))
            Assert.DoesNotContain(".", Testo(file, 54))
        Next
    End Sub

    <Fact>
    Public Sub Icone_DimensioneCaricaLAltroGruppo()
        Dim visti As List(Of String) = Finestre(Sub()
                                                    ' Icon index 1 loads the 16-pixel set and index 0
                                                    ' loads the 32-pixel set, with no window opening.
                                                    Principale.tscIcone.SelectedIndex = 1
                                                    Assert.Equal(16, Principale.tsmFile.Image.Width)
                                                    Assert.Equal(16, Principale.tsmInfo.Image.Height)
                                                    Principale.tscIcone.SelectedIndex = 0
                                                    Assert.Equal(32, Principale.tsmFile.Image.Width)
                                                End Sub)
        Assert.Empty(visti)
    End Sub

End Class
