' Serial jobs through the serial line stand-in: Modbus RTU, Kernel on serial, IEC101, the File
' menu writes and multidrop, and the frame rules they rest on.
Public Class SerialeTests

    ''' <summary>
    ''' Each line is slave, register, value. 30001 = 5 shows as inputs 0101, and 30003 = 65535 shows
    ''' as -1.
    ''' </summary>
    Private Const REG_MODBUS As String = "1 30001 5" & vbLf & "1 30002 1200" & vbLf & "1 30003 65535" & vbLf &
        "1 30040 231" & vbLf & "1 40036 1" & vbLf & "1 40047 800" & vbLf & "1 40048 900" & vbLf & "1 40101 42"

    <Fact>
    Public Sub ModbusRtu_LetturaEScrittura()
        ' The line joins COM1 to the device port. Using disposes in reverse order, so the line is
        ' stopped before the device.
        Using d As New Dispositivo("modbus-rtu", REG_MODBUS), l As New LineaSeriale(d.Porta)
            Online(1, d.Porta, seriale:=True)
            Try
                ' Registers 30002, 30003 and a third one show as 1200, 65535 read as -1, and 0.
                Assert.True(Mostra("1200", "-1", "0"))
                Assert.True(Attendi(Function() Principale.lblValInputs.Text = "0101"))
                Vista(Keys.F5)
                Assert.True(Mostra("42"))
                ' Clicking column 4 of row 0 opens the input dialog. 43 is written to 40101 and
                ' then read back.
                Finestre(Sub() ClicCella(4, 0), Risposta("43"))
                Assert.True(d.Scritto(1, 40101, 43))
                Assert.True(Mostra("43"))
            Finally
                ' Ferma runs in Finally so the program is back at the Offline dialog for the next
                ' test's Online.
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub KernelSeriale_Lettura()
        ' Kernel registers 256 and 257 feed the first rows, and register 3 = 5 gives inputs 0101.
        Using d As New Dispositivo("kernel", "1 256 1200" & vbLf & "1 257 65535" & vbLf & "1 3 5"), l As New LineaSeriale(d.Porta)
            Online(0, d.Porta, seriale:=True)
            Try
                Assert.True(Mostra("1200", "-1", "0"))
                Assert.True(Attendi(Function() Principale.lblValInputs.Text = "0101"))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MenuFile_SoglieAbilitazioneECambioParita()
        Using d As New Dispositivo("modbus-rtu", REG_MODBUS), l As New LineaSeriale(d.Porta)
            Online(1, d.Porta, seriale:=True)
            Vista(Keys.F6)
            ' The Ctrl+F6 view lists 30040 = 231, then 40036 = 1, 40047 = 800 and 40048 = 900 at
            ' positions 9 to 11.
            Assert.True(Mostra("231", "0", "0", "0", "0", "0", "0", "0", "1", "800", "900"))
            Finestre(Sub() Principale.tsmSogliaCorrente.PerformClick(), Risposta("750"))
            Assert.True(d.Scritto(1, 40047, 750))
            Finestre(Sub() Principale.tsmSogliaTensione.PerformClick(), Risposta("1001"))
            Finestre(Sub() Principale.tsmSogliaTensione.PerformClick(), Risposta("950"))
            Assert.True(d.Scritto(1, 40048, 950))
            Assert.False(d.Righe.Any(Function(r) r.Contains("= 1001")))
            ' SiEFile("") answers Yes to each question and an empty path to the save dialog.
            ' Message 114 must appear twice, and 21845 must be written to 40100.
            Dim visti As List(Of String) = Finestre(Sub() Principale.tsmAbilitazioneScrittura.PerformClick(), SiEFile(""))
            Assert.Equal(2, visti.Where(Function(v) v = "MessageBoxForm:" & ResourcesLang(114)).Count())
            Assert.True(d.Scritto(1, 40100, 21845))

            SuUI(Sub() Guardia.Visti.Clear())
            Finestre(Sub() Principale.tsmCambiaParità.PerformClick(),
                     Function(f)
                         If TypeOf f IsNot frmParita Then Return SiEFile("")(f)
                         DirectCast(f, frmParita).rbEven.Checked = True
                         f.BeginInvoke(New Action(AddressOf DirectCast(f, frmParita).btnOK.PerformClick))
                         Return True
                     End Function)
            ' Choosing Even writes 2 to 40036, which held 1. The program then goes offline, and
            ' Parità_1 is saved as 1. No Ferma is needed afterwards.
            Assert.True(d.Scritto(1, 40036, 2))
            Assert.True(Attendi(Function() Offline() IsNot Nothing AndAlso Guardia.Visti.Contains("frmMessage:Offline")))
            VelteRa.My.Settings.Reload()
            Assert.Equal(1, VelteRa.My.Settings.Parità_1)
        End Using
    End Sub

    <Fact>
    Public Sub Iec101_FasiFinoAiDatiDiClasse2()
        ' Registers 1 to 18 hold 100 + k, for example register 3 = 103. Register 2 is then
        ' replaced by 5, which gives inputs 0101.
        Dim valori As String = String.Join(vbLf, Enumerable.Range(1, 18).Select(Function(k) "1 " & k & " " & (100 + k)))
        Using d As New Dispositivo("iec101", valori.Replace("1 2 102", "1 2 5"), "8"), l As New LineaSeriale(d.Porta)
            Online(2, d.Porta, seriale:=True)
            Try
                Vista(Keys.F6)
                Assert.True(Mostra("101", "103", "104", "105", "106", "108", "109", "110"))
                ' In Like, each "?" matches one character, so only the layout of the time, date
                ' and refresh text is checked.
                Assert.True(Attendi(Function() Principale.lblValInputs.Text Like "??:??:?? ??/??/20?? -+- Refresh: ?? sec. -+- Inputs: 0101"))
                Assert.EndsWith("IEC101", SuUI(Function() Principale.tssLabelStato.Text))
                Vista(Keys.F3)
                Assert.True(Mostra("111", "112", "113"))
                ' With the device killed, reads must show "IEC Error". Dispose checks HasExited,
                ' so the Using block's second Dispose does nothing.
                d.Dispose()
                Assert.True(Mostra("IEC Error", "IEC Error"))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Multidrop_SlaveCercatoSullAltraLinea()
        Using a As New Dispositivo("modbus-rtu", "1 30001 5" & vbLf & "1 30002 111"),
              b As New Dispositivo("modbus-rtu", "2 30001 10" & vbLf & "2 30002 222"),
              l As New LineaSeriale(a.Porta, b.Porta)
            ' Each slave sits on its own line: slave 1 behind COM1 and slave 2 behind COM2.
            Online(1, a.Porta, seriale:=True, multidrop:=True, numSlave:=1)
            Try
                Assert.True(Mostra("111"))
                Dim riga As Func(Of Integer, String) = Function(n) CStr(Principale.dgvInputs(1, n).Value) & " " & CStr(Principale.dgvInputs(2, n).Value)
                ' The inputs grid must show COM 1 0005 and COM 2 000A, where 10 is 0A in hex; the
                ' search may take up to 40 seconds.
                Assert.True(Attendi(Function() riga(0) = "COM 1 0005" AndAlso riga(1) = "COM 2 000A", 40))
                ' After F2, COM_Slave(1) must first drop to 0 and then return to 1.
                SuUI(Sub() Tasto(Principale, Keys.F2))
                Assert.True(Attendi(Function() COM_Slave(1) = 0))
                Assert.True(Attendi(Function() COM_Slave(1) = 1, 40))
                ' Selecting the second slave node shows slave 2's value 222.
                SuUI(Sub() Principale.TreeViewStruttura.SelectedNode = Principale.TreeViewStruttura.Nodes(0).Nodes(1))
                Assert.True(Mostra("222"))
            Finally
                Ferma()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Iec101_FrameFissiEDiAttivazione()
        FixedLenMsg(5, 64, 15)
        ' The frame is start 16, control 64, address 5, checksum 64 + 5 = 69, end 22.
        Assert.Equal(New Byte() {16, 64, 5, 69, 22}, ElencoByte)
        ActivationMsg(1, 100, 20)
        ' The bytes from 83 to 20 sum to 466, which is 210 modulo 256. CheckSumIEC(4) must give
        ' the same 210.
        Assert.Equal(New Byte() {104, 9, 9, 104, 83, 1, 100, 1, 6, 255, 0, 0, 20, 210, 22}, ElencoByte)
        Assert.Equal(CByte(210), CheckSumIEC(4))
        FixedLenMsg(1, 91, 5) ' the longer frame before leaves no bytes behind
        ' The checksum is 91 + 1 = 92.
        Assert.Equal(New Byte() {16, 91, 1, 92, 22}, ElencoByte)
    End Sub

    <Fact>
    Public Sub RisposteRtu_CorteOConEcoSbagliatoSonoErrori()
        Avvia()
        ' The port number is 0 because the link is serial.
        Impostazioni(1, 0, seriale:=True)
        FlgAnnulla = False
        ' Each tuple holds the peer's reply bytes, the expected result, and whether to read (True)
        ' or write. A 4-byte reply is too short. The write echo names 9CA6 (40102) while 40101 was
        ' written.
        For Each caso In {Tuple.Create(New Byte() {1, 4, 2, &H12}, "Read Error", True),
                          Tuple.Create(New Byte() {1, 4, 2, &H12, &H34, 0, 0}, "1234", True),
                          Tuple.Create(New Byte() {1, 6, &H9C, &HA6, 0, 5, 0, 0}, "Write Error", False)}
            ' A new line is set up for each case, joining COM1 to a fresh peer.
            Using l As New LineaSeriale(Peer(caso.Item1))
                ComRS232_1 = SettingPort(0, 9600, 0)
                ComRS232_1.Open()
                Try
                    Assert.Equal(caso.Item2, If(caso.Item3, ReadAddress("30002", "WORD_WIDE", 0, 0), WriteAddress("40101", "WORD_WIDE", 5, 0, 0)))
                Finally
                    ' Termina runs in Finally, before the Using block stops the line.
                    Termina()
                End Try
            End Using
        Next
    End Sub

End Class
