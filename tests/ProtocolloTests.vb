Imports System.Net.Sockets

' The frame rules the online jobs rest on: checksums, the register map, the reply checks.
Public Class ProtocolloTests

    <Fact>
    Public Sub CalcolaCheck_SommaModulo256InEsadecimale()
        ' The character codes of "01d000301" sum to 489, which is 233 modulo 256, shown as "E9".
        ' For "zzz", 3 × 122 = 366 becomes 110, shown as "6E".
        Assert.Equal("E9", CalcolaCheck("01d000301"))
        Assert.Equal("6E", CalcolaCheck("zzz"))
        Assert.Equal("00", CalcolaCheck("z"))
    End Sub

    <Fact>
    Public Sub CheckSumModbus_Crc16ByteBassoPrima()
        ' The argument is the frame in hex without its CRC. The result is the CRC-16 with its low
        ' byte written first.
        Assert.Equal("600A", CheckSumModbus("010400010001"))
        Assert.Equal("5E28", CheckSumModbus("0103759C0001"))
    End Sub

    ''' <summary>Connects as polling does, runs the action, then disconnects.</summary>
    Private Sub Collegato(protocollo As Integer, porta As Integer, azione As Action)
        ' Avvia makes sure the UI thread and the main window exist before connecting.
        Avvia()
        Impostazioni(protocollo, porta)
        FlgAnnulla = False ' as AvviaVelteRa clears it after a Stop
        ConnessioneRemota()
        Try
            azione()
        Finally
            ' Disconnetti runs in Finally, so a failed assert leaves no open connection for the
            ' next test.
            Disconnetti()
        End Try
    End Sub

    <Fact>
    Public Sub CheckDataAddr_MappaDeiRegistriPerVista()
        Avvia()
        ' An empty register text passes "-" to the device, so every slave answers.
        Using d As New Dispositivo("modbus-tcp", "")
            Collegato(1, d.Porta, Sub()
                                      RealNumChans = 1 ' 8 channels
                                      If ValueDATA Is Nothing Then ReDim ValueDATA(34) ' as AvviaVelteRa leaves it
                                      ' Each tuple holds a view button, the NumData it must set,
                                      ' data indexes, and the register each index maps to on slave
                                      ' 1. For example, on the offset view index 8 maps to 40038
                                      ' and index 2 to 40004.
                                      For Each caso In {Tuple.Create("CheckButtonOffsetCurr", 15, {8, 9, 10, 11, 2}, {40038, 40039, 40040, 40042, 40004}),
                                                        Tuple.Create("CheckButtonGuadagnoCurr", 13, {8, 9, 10}, {40090, 40092, 40093}),
                                                        Tuple.Create("CheckButtonParametri", 11, {0, 1, 5, 8, 9, 10}, {30040, 30042, 30047, 40036, 40047, 40048}),
                                                        Tuple.Create("CheckButtonInfoScheda", 11, {4, 5, 11}, {30205, 30211, 30001})}
                                          ' Checking a view button switches the view and sets
                                          ' NumData.
                                          SuUI(Sub() Principale.CheckSet.CheckedButton = DirectCast(Principale.Controls.Find(caso.Item1, True)(0), KryptonCheckButton))
                                          Assert.Equal(caso.Item2, NumData)
                                          For k As Integer = 0 To caso.Item3.Length - 1
                                              ' Writing 7 at each data index must reach the mapped
                                              ' register, as the device's write line shows.
                                              Assert.True(Scrivi(caso.Item3(k), 7, 0, False, 0))
                                              Assert.True(d.Scritto(1, caso.Item4(k), 7))
                                          Next
                                      Next
                                      SuUI(Sub() Principale.CheckSet.CheckedButton = Principale.CheckButtonInstCurr)
                                      ' The four fixed addresses are used as given, and on Kernel turned into its own.
                                      Assert.True(Scrivi(40100, 21845, 0, False, 0))
                                      Assert.True(d.Scritto(1, 40100, 21845))
                                  End Sub)
        End Using
        Using d As New Dispositivo("kernel", "")
            Collegato(0, d.Porta, Sub()
                                      ' On Kernel the fixed addresses become device registers:
                                      ' 40036 → 770, 40100 → 9, 40047 → 774, 40048 → 775.
                                      For Each caso In {Tuple.Create(40036, 770), Tuple.Create(40100, 9), Tuple.Create(40047, 774), Tuple.Create(40048, 775)}
                                          Assert.True(Scrivi(caso.Item1, 3, 0, True, 0))
                                          Assert.True(d.Scritto(1, caso.Item2, 3))
                                      Next
                                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RisposteKernel_SenzaSTXOSenzaACKSonoErrori()
        ' The reply starts with "1" instead of STX (2), so the read fails.
        Collegato(0, Peer(Text.Encoding.ASCII.GetBytes("1234CA" & Chr(3))), Sub() Assert.Equal("Read Error", ReadAddress("256", "WORD_WIDE", 0, 0)))
        ' STX is followed by NAK (21) instead of ACK, so the write fails.
        Collegato(0, Peer({2, 21, 3}), Sub() Assert.Equal("Write Error", WriteAddress("256", "WORD_WIDE", 5, 0, 0)))
        ' "G" is not a hex digit, so the read fails even with STX and ETX in place.
        Collegato(0, Peer(Text.Encoding.ASCII.GetBytes(Chr(2) & "12G4CA" & Chr(3))), Sub() Assert.Equal("Read Error", ReadAddress("256", "WORD_WIDE", 0, 0)))
    End Sub

    <Fact>
    Public Sub RisposteModbusTcp_EcoDiUnAltroRegistroEErrore()
        ' The echo names register 40102 while 40101 (9CA5) was written.
        Collegato(1, Peer({0, 0, 0, 0, 0, 6, 1, 6, &H9C, &HA6, 0, 5}), Sub() Assert.Equal("Write Error", WriteAddress("40101", "WORD_WIDE", 5, 0, 0)))
        ' The MBAP header gives length 5, then unit 1, function 3, byte count 2 and data bytes 12
        ' 34, so the value reads as "1234".
        Collegato(1, Peer({0, 0, 0, 0, 0, 5, 1, 3, 2, &H12, &H34}), Sub() Assert.Equal("1234", ReadAddress("30002", "WORD_WIDE", 0, 0)))
    End Sub

    <Fact>
    Public Sub Scrivi_QuattroRifiutiChiudonoConErrore()
        FlgClose = False
        FlgAnnulla = False
        ' The peer answers every request with NAK, so Scrivi gives up, returns False, sets
        ' FlgClose and leaves message 70.
        Collegato(0, Peer({2, 21, 3}), Sub() Assert.False(Scrivi(40100, 21845, 0, True, 0)))
        Assert.True(FlgClose)
        Assert.Equal(ResourcesLang(70), Fase_Messaggio)
        ' Clears the flags so later tests do not start in a closing state.
        FlgClose = False
        Fase_Messaggio = String.Empty
    End Sub

End Class
