' Online jobs over TCP against the device stand-in: Kernel, Modbus TCP and IEC101.
Public Class TcpTests

    ''' <summary>
    ''' Each line reads as three numbers whose first matches the slave the test reads, so 2222 and
    ''' 10 appear only once the second child node is chosen. 65535 is shown as -1 (16-bit signed),
    ''' 43981 as ABCD and 258 as 0102 (hex), and 5 and 10 as inputs 0101 and 1010 (binary). The pair
    ''' 500 and 1 is shown as 66036 because 1 × 65536 + 500 = 66036.
    ''' </summary>
    Private Const REG_KERNEL As String = "1 3 5" & vbLf & "1 6 3" & vbLf & "1 256 1200" & vbLf & "1 257 65535" & vbLf &
        "1 288 230" & vbLf & "1 296 500" & vbLf & "1 297 1" & vbLf & "1 1014 258" & vbLf & "1 1024 43981" & vbLf &
        "2 256 2222" & vbLf & "2 3 10"

    ''' <summary>
    ''' Slave 1 gives inputs 0110 from 6, 1200 and -1 from 65535, and 42 for the writable view.
    ''' Slave 2 supplies the TLG0404 state 1, inputs 0110 and the 15 shown as lblValTCom.
    ''' </summary>
    Private Const REG_MODBUS As String = "1 30001 6" & vbLf & "1 30002 1200" & vbLf & "1 30003 65535" & vbLf &
        "1 40101 42" & vbLf & "2 30001 1" & vbLf & "2 30002 6" & vbLf & "2 30004 15"

    <Fact>
    Public Sub Kernel_LetturaViste()
        Using d As New Dispositivo("kernel", REG_KERNEL)
            Online(0, d.Porta)
            Try
                Assert.True(Mostra("1200", "-1", "0"))
                ' The status bar is polled as well as the inputs, so the assert waits for the poll
                ' cycle to report its state and not just the first value.
                Assert.True(Attendi(Function() Principale.lblValInputs.Text = "0101" AndAlso Principale.tssLabelStato.Text.StartsWith(ResourcesLang(61))))
                Assert.True(Attendi(Function() Principale.rtbLogSeriale.Text.Contains("T >> 02 30 31 64 30 31 30 30 30 31 45 37 03")))
                Vista(Keys.F6)
                ' 66.036 and 66036 are the same 32-bit value, 1 × 65536 + 500, shown in two
                ' formats.
                Assert.True(Mostra("230", "0", "0", "0", "0", "0", "66.036", "66036"))
                Vista(Keys.F9)
                Assert.True(Mostra("0102"))
                Assert.True(Attendi(Function() Valori()(5) = "ABCD"))
                Vista(Keys.F8)
                ' 3 has bits 0 and 1 set and bit 2 clear, matching ON, ON, OFF.
                Assert.True(Mostra("ON", "ON", "OFF"))
            Finally
                ' The assert sits in Finally so every run stops the connection and checks that
                ' stopping it showed the Offline message.
                Assert.Contains("frmMessage:Offline", Ferma())
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Kernel_AlberoLeggeLAltroSlave()
        Using d As New Dispositivo("kernel", REG_KERNEL)
            Online(0, d.Porta, numSlave:=1)
            Try
                ' Choosing the second child of the root is what switches the reads to slave 2, so
                ' NumSlaveSel must become 1 and the labels show 2222 and inputs 1010.
                SuUI(Sub() Principale.TreeViewStruttura.SelectedNode = Principale.TreeViewStruttura.Nodes(0).Nodes(1))
                Assert.True(Mostra("2222", "0"))
                Assert.Equal(1, NumSlaveSel)
                Assert.True(Attendi(Function() Principale.lblValInputs.Text = "1010"))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ModbusTcp_ScritturaDallaColonna4()
        Using d As New Dispositivo("modbus-tcp", REG_MODBUS)
            Online(1, d.Porta)
            Try
                Assert.True(Mostra("1200", "-1"))
                Assert.True(Attendi(Function() Principale.lblValInputs.Text = "0110"))
                Vista(Keys.F5)
                Assert.True(Mostra("42"))
                ' 70000 is above 65535, the largest 16-bit value, so the entry is rejected with
                ' message 22 and NewVal stays empty.
                Dim visti As List(Of String) = Finestre(Sub() ClicCella(4, 1), Risposta("70000"))
                Assert.Contains("MessageBoxForm:" & ResourcesLang(22), visti)
                Assert.Equal(String.Empty, NewVal)
                Finestre(Sub() ClicCella(4, 1), Risposta("321"))
                ' Row 1 of column 4 targets the register after 40101, so the accepted 321 lands on
                ' 40102 and is then read back.
                Assert.True(d.Scritto(1, 40102, 321))
                Assert.True(Mostra("42", "321"))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ModbusTcp_CalibrazioneCorrenti()
        Using d As New Dispositivo("modbus-tcp", REG_MODBUS)
            Online(1, d.Porta)
            Try
                Finestre(Sub() Principale.tsmCalibrazioneCorrenti.PerformClick(),
                         Function(f)
                             ' Any other window is passed on to SiEFile with an empty path.
                             If TypeOf f IsNot frmCalibrazioneCorrenti Then Return SiEFile("")(f)
                             Dim c As frmCalibrazioneCorrenti = DirectCast(f, frmCalibrazioneCorrenti)
                             c.txtOffset.Text = "5"
                             c.txtGuadagno.Text = "990"
                             c.cmbA_CH.SelectedIndex = 1
                             ' The click is queued with BeginInvoke so it runs after this handler
                             ' returns and the dialog has finished opening.
                             f.BeginInvoke(New Action(AddressOf c.btnOK.PerformClick))
                             Return True
                         End Function)
                Assert.True(Attendi(Function() Guardia.Visti.Contains("MessageBoxForm:" & ResourcesLang(128))))
                ' With the second channel choice, offset 5 and gain 990 each go to two registers,
                ' 40002 and 40003, and 40052 and 40053. The check after the loop makes sure 40004
                ' is not written.
                For Each r In {Tuple.Create(40100, 21845), Tuple.Create(40002, 5), Tuple.Create(40052, 990), Tuple.Create(40003, 5), Tuple.Create(40053, 990)}
                    Assert.True(d.Scritto(1, r.Item1, r.Item2))
                Next
                Assert.False(d.Righe.Any(Function(r) r.Contains("reg 40004 =")))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ModbusTcp_SchedaTLG0404()
        Using d As New Dispositivo("modbus-tcp", REG_MODBUS)
            Online(1, d.Porta)
            Try
                VelteRa.My.Settings.Addr_TLG = 1 ' address 2
                SuUI(Sub()
                         ' The handler lets the TLG0404 form open and answers every other prompt
                         ' with 25, which F3 later writes to 40002.
                         Guardia.Gestione = Function(f) TypeOf f Is frmTLG0404 OrElse Risposta("25")(f)
                         Principale.BeginInvoke(New Action(AddressOf Principale.tsmGestioneTLG0404.PerformClick))
                     End Sub)
                Dim tlg As Func(Of frmTLG0404) = Function() Application.OpenForms.OfType(Of frmTLG0404).FirstOrDefault()
                ' All four conditions are polled together because the form opens on a queued click
                ' and fills in over later reads.
                Assert.True(Attendi(Function() tlg() IsNot Nothing AndAlso tlg().lblValStato.Text = "1" AndAlso tlg().lblValInp.Text = "0110" AndAlso tlg().btnON.Enabled))
                Assert.Equal("15", SuUI(Function() tlg().lblValTCom.Text))
                SuUI(Sub()
                         Guardia.Visti.Clear()
                         Tasto(tlg(), Keys.F1)
                     End Sub)
                ' Visti is cleared just before F1 so that only the message raised by this key
                ' press can satisfy the wait.
                Assert.True(Attendi(Function() Guardia.Visti.Contains("frmMessage:")), String.Join(", ", Guardia.Visti))
                ' F1 goes to slave 2, the address picked by Addr_TLG, with the value 44033.
                Assert.True(d.Scritto(2, 40001, 44033))
                SuUI(Sub() Tasto(tlg(), Keys.F3))
                Assert.True(d.Scritto(2, 40002, 25))
                ' Address 1 reads inputs 0000: ON and OFF are disabled, and so is F1.
                SuUI(Sub() tlg().cmbIndirizzi.SelectedIndex = 0)
                Assert.True(Attendi(Function() tlg().lblValInp.Text = "0000" AndAlso Not tlg().btnON.Enabled))
                ' The result is read on the UI thread straight after F1, when the disabled key
                ' should have left FlgWrite at 4.
                Assert.Equal(4, SuUI(Function()
                                         Tasto(tlg(), Keys.F1)
                                         Return FlgWrite
                                     End Function))
                SuUI(Sub() tlg().btnAnnulla.PerformClick())
                ' Closed, it no longer takes the messages that stopping the main window shows.
                Assert.False(SuUI(Function() VelteRa.My.MyProject.Forms.frmTLG0404.TimerMsg.Enabled))
            Finally
                ' Removing the handler and closing any TLG0404 form that is still open comes
                ' before Ferma, so the messages shown on stopping are not answered by this test's
                ' handler.
                SuUI(Sub()
                         Guardia.Gestione = Nothing
                         Application.OpenForms.OfType(Of frmTLG0404).FirstOrDefault()?.btnAnnulla.PerformClick()
                     End Sub)
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Iec101Tcp_FasiFinoAiDatiDiClasse2()
        ' 384 is 0180 hex: its low byte 80 is a Windows-1252 character, as on the serial line.
        Dim valori As String = String.Join(vbLf, Enumerable.Range(1, 18).Select(Function(k) "1 " & k & " " & If(k = 3, 384, 100 + k)))
        Using d As New Dispositivo("iec101", valori, "8")
            Online(2, d.Porta)
            Try
                Vista(Keys.F6)
                Assert.True(Mostra("101", "384", "104"))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Log_SalvaPulisciPausaEStampa()
        ' Random GUID names keep the saved log and the printed report from clashing with other
        ' files in the temp folder.
        Dim log As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Dim stampa As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Using d As New Dispositivo("modbus-tcp", REG_MODBUS)
            Online(1, d.Porta)
            Try
                Assert.True(Mostra("1200", "-1"))
                ' The private click handler is called by reflection, and btnSave must be visible
                ' afterwards.
                SuUI(Sub() GetType(frmMain).GetMethod("buttonSpecLog_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Principale, {Nothing, EventArgs.Empty}))
                Assert.True(SuUI(Function() Principale.btnSave.Visible))
                Assert.True(Attendi(Function() Principale.rtbLogSeriale.Lines.Length > 4))
                Finestre(Sub() Tasto(Principale, Keys.F5), SiEFile(log))
                Assert.Contains("T >> ", IO.File.ReadAllText(log))
                SuUI(Sub()
                         Tasto(Principale, Keys.F7)
                         Tasto(Principale, Keys.F6)
                         Assert.Equal("Play", Principale.btnPause.Text)
                     End Sub)
                ' The half-second wait gives the poll time to write to the log, so an empty log
                ' shows that nothing was appended while paused.
                Threading.Thread.Sleep(500)
                Assert.Equal(0, SuUI(Function() Principale.rtbLogSeriale.TextLength))
                SuUI(Sub() Tasto(Principale, Keys.F7))
                Assert.True(Attendi(Function() Principale.rtbLogSeriale.TextLength > 0))
                Finestre(Sub() Tasto(Principale, Keys.F3), SiEFile(stampa))
                ' The label is padded with spaces to 30 characters before ": ", and -1 mA is the
                ' 65535 held by slave 1.
                Assert.Contains(ResourcesLang(84) & "02" & Space(30 - (ResourcesLang(84) & "02").Length) & ": -1 mA", IO.File.ReadAllText(stampa))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DeviceAssente_ErroreEPoiOffline()
        Dim porta As Integer
        ' Only the port is kept. The object is disposed before going online, so the later
        ' connection attempt goes to a port that object no longer serves.
        Using d As New Dispositivo("kernel", "")
            porta = d.Porta
        End Using
        Impostazioni(0, porta)
        Finestre(Sub() Tasto(Offline(), Keys.F4),
                 Function(f)
                     ' Confirming frmStruttura starts the connection. Any other window is left
                     ' unhandled.
                     If TypeOf f Is frmStruttura Then f.BeginInvoke(New Action(AddressOf DirectCast(f, frmStruttura).btnOK.PerformClick)) : Return True
                     Return False
                 End Function)
        ' The test passes only when message 22 is shown and the Offline window is open again.
        Assert.True(Attendi(Function() Guardia.Visti.Contains("frmMessage:" & ResourcesLang(22)) AndAlso Offline() IsNot Nothing))
    End Sub

End Class
