' Start, Offline dialog, Settings, Structure, mode choice, options and help.
Public Class AvvioTests

    ''' <summary>
    ''' The Offline dialog is the only window the guard sees at startup, and it is left open because
    ''' the program waits in its modal loop.
    ''' </summary>
    <Fact>
    Public Sub Avvio_SplashPoiFinestraPrincipalePoiOffline()
        ' Avvia records the windows only on its first call and returns that same list afterwards,
        ' so this check holds whichever test started the program first.
        Assert.Equal({"frmOffline:Offline"}, Avvia())
        SuUI(Sub()
                 Assert.False(VelteRa.My.MyProject.Forms.frmSplashScreen.Visible)
                 ' The main window title is language text 23 followed by the version.
                 Assert.StartsWith(ResourcesLang(23) & " - Vers. ", Principale.Text)
                 Assert.Equal(ResourcesLang(29) & " [ F4 ]", Offline().btnAvvio.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Impostazioni_OKSalvaAnnullaNo()
        Avvia()
        Impostazioni(0, 5020)
        ' F3 on the Offline dialog opens the settings dialog. The handler casts the first modal
        ' window it gets without checking, so any other window arriving first would throw.
        Finestre(Sub() Tasto(Offline(), Keys.F3),
                 Function(f)
                     Dim imp As frmImpostazioni = DirectCast(f, frmImpostazioni)
                     imp.rbSeriale.Checked = True
                     imp.cmbProtocollo.SelectedIndex = 1
                     imp.cmbBaudRate_1.SelectedIndex = 2
                     imp.Controls.Find("txtTimeScan", True)(0).Text = "123456"
                     ' OK is posted with BeginInvoke so the handler returns to the guard first,
                     ' and the click then runs inside the dialog's own modal loop.
                     imp.BeginInvoke(New Action(AddressOf imp.btnOK.PerformClick))
                     Return True
                 End Function)
        ' Reload reads the saved values back, so the asserts check what the dialog saved rather
        ' than what is only in memory.
        VelteRa.My.Settings.Reload()
        Assert.True(VelteRa.My.Settings.Ser_Rem)
        Assert.Equal(1, VelteRa.My.Settings.Protocollo)
        Assert.Equal(2, VelteRa.My.Settings.BaudRate_1)
        Assert.Equal(9999, VelteRa.My.Settings.TimeScan)
        Assert.EndsWith("COM 1, 38400, None, 8, 1", SuUI(Function() Principale.tssLabelCOM.Text))

        Finestre(Sub() Tasto(Offline(), Keys.F3),
                 Function(f)
                     DirectCast(f, frmImpostazioni).cmbProtocollo.SelectedIndex = 2
                     ' Annulla after changing the protocol must discard the change, so Protocollo
                     ' stays at the 1 saved above.
                     f.BeginInvoke(New Action(AddressOf DirectCast(f, frmImpostazioni).btnAnnulla.PerformClick))
                     Return True
                 End Function)
        VelteRa.My.Settings.Reload()
        Assert.Equal(1, VelteRa.My.Settings.Protocollo)
    End Sub

    <Fact>
    Public Sub Struttura_OltreIndirizzo255RifiutataAltrimentiSalvata()
        Impostazioni(0, 5020)
        Dim visti As List(Of String) = Finestre(Sub()
                                                    ' The dialog is shown modeless, so the test drives
                                                    ' it directly. Only the rejection box is modal, and
                                                    ' the guard closes it because no handler is given.
                                                    Dim s As New frmStruttura()
                                                    s.Show()
                                                    s.cmbAddrFirstSlave.SelectedIndex = 250
                                                    s.cmbNumSlave.SelectedIndex = 6 ' 7 slaves: addresses 250 ... 256
                                                    s.btnOK.PerformClick()
                                                    Assert.True(s.Visible)
                                                    Assert.Equal(1, VelteRa.My.Settings.Addr_Slave)
                                                    s.cmbNumSlave.SelectedIndex = 5
                                                    s.btnOK.PerformClick()
                                                End Sub)
        Assert.Equal({"MessageBoxForm:" & ResourcesLang(129)}, visti)
        VelteRa.My.Settings.Reload()
        Assert.Equal(250, VelteRa.My.Settings.Addr_Slave)
        Assert.Equal(5, VelteRa.My.Settings.Num_Slave)
        Assert.True(FlgOK)
        ' Restores the default settings for the tests that follow.
        Impostazioni(0, 5020)
    End Sub

    <Fact>
    Public Sub SceltaModalita_TastiSeM()
        Avvia()
        For Each caso In {Tuple.Create(Keys.M, True), Tuple.Create(Keys.S, False)}
            Dim scelta As Boolean = SuUI(Function()
                                             Dim f As New frmSceltaModalita()
                                             f.Show()
                                             ' M must set FlgMultidrop and S must clear it. The
                                             ' flag is read in the same UI call, right after the
                                             ' key.
                                             Tasto(f, caso.Item1)
                                             Return FlgMultidrop
                                         End Function)
            Assert.Equal(caso.Item2, scelta)
        Next
    End Sub

    <Fact>
    Public Sub Tema_RicoloraEResta()
        Avvia()
        SuUI(Sub()
                 Dim prima As Color = Principale.PanelPrincipale.BackColor
                 Principale.tsmTemaSparkleOrange.PerformClick()
                 Assert.NotEqual(prima, Principale.PanelPrincipale.BackColor)
                 ' The Offline dialog must take the same new colour as the main panel.
                 Assert.Equal(Principale.PanelPrincipale.BackColor, Offline().PanelOffline.BackColor)
                 Assert.Contains(ResourcesLang(5), Principale.tssTema.Text)
             End Sub)
        VelteRa.My.Settings.Reload()
        ' Sparkle Orange is saved as theme 3.
        Assert.Equal(3, VelteRa.My.Settings.Tema)
        ' Switches back to Office 2010 Silver so later tests do not run with the orange theme.
        SuUI(Sub() Principale.tsmTemaOffice2010Silver.PerformClick())
    End Sub

    <Fact>
    Public Sub Temperatura_SalvataSoloSeNumero()
        Dim visti As List(Of String) = Finestre(Sub()
                                                    ' "31" is a number and is saved. "x" is rejected
                                                    ' with message 22, and the saved value stays 31.
                                                    Principale.txtTemperature.Text = "31"
                                                    Principale.txtTemperature.Text = "x"
                                                End Sub)
        Assert.Equal({"MessageBoxForm:" & ResourcesLang(22)}, visti)
        VelteRa.My.Settings.Reload()
        Assert.Equal(31, VelteRa.My.Settings.Temperature)
    End Sub

    <Fact>
    Public Sub AiutoEInfo_SenzaErrori()
        Dim visti As List(Of String) = Finestre(Sub()
                                                    ' Help opens no modal window; only the Info dialog
                                                    ' from F2 is expected, and the guard closes it. The
                                                    ' help PDF must exist under WorkDirectory.
                                                    Principale.tsmHelp.PerformClick()
                                                    Tasto(Offline(), Keys.F2)
                                                End Sub)
        Assert.Equal({"frmInfo:" & ResourcesLang(20)}, visti)
        Assert.True(IO.File.Exists(IO.Path.Combine(WorkDirectory, "PDF", "Help_VelteRa_ENG.pdf")))
    End Sub

End Class
