Imports System.Threading

' The forms of the program keep the thread that made them, so every test runs its window work on
' one shared UI thread; the tests also never run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Aiuti

    Private Marshal As Control
    Friend Guardia As Dialoghi
    Private _avvio As List(Of String)

    ''' <summary>Runs a function on the UI thread shared by all the tests and returns its result.</summary>
    Friend Function SuUI(Of T)(azione As Func(Of T)) As T
        If Marshal Is Nothing Then
            Dim pronto As New ManualResetEvent(False)
            Dim th As New Thread(Sub()
                                     Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                     Marshal = New Control()
                                     Marshal.CreateControl()
                                     pronto.Set()
                                     Application.Run()
                                 End Sub)
            th.SetApartmentState(ApartmentState.STA)
            th.IsBackground = True
            th.Start()
            pronto.WaitOne()
        End If
        Return DirectCast(Marshal.Invoke(azione), T)
    End Function

    Friend Sub SuUI(azione As Action)
        SuUI(Function()
                 azione()
                 Return True
             End Function)
    End Sub

    ''' <summary>Waits, while the UI thread runs, until the condition holds or the time runs out.</summary>
    Friend Function Attendi(condizione As Func(Of Boolean), Optional secondi As Integer = 20) As Boolean
        Dim fine As Date = Now.AddSeconds(secondi)
        Do While Now < fine
            If SuUI(condizione) Then Return True
            Thread.Sleep(50)
        Loop
        Return False
    End Function

    ''' <summary>
    ''' Settings of a new user: Remote on 127.0.0.1 at the given port (or serial COM1/COM2), and
    ''' one 8-channel slave at address 1.
    ''' </summary>
    Friend Sub Impostazioni(protocollo As Integer, porta As Integer, Optional seriale As Boolean = False, Optional numSlave As Integer = 0)
        With VelteRa.My.Settings
            .LinguaPC = 1 : .Tema = 1 : .Icone = 0 : .Protocollo = protocollo : .Ser_Rem = seriale
            .Ip_Addr_0 = 127 : .Ip_Addr_1 = 0 : .Ip_Addr_2 = 0 : .Ip_Addr_3 = 1 : .Port = porta
            .Type_Slave = 0 : .Num_Slave = numSlave : .Addr_Slave = 1 : .Num_Ch_01 = 1 : .TimeScan = 20
            .PortaComPC_1 = 0 : .PortaComPC_2 = 1 : .BaudRate_1 = 0 : .Parità_1 = 0 : .BaudRate_2 = 0 : .Parità_2 = 0
            .Save()
        End With
    End Sub

    Friend ReadOnly Property Principale As frmMain
        Get
            Return VelteRa.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>
    ''' Starts the program once as My.Application does (splash, main window, then the modal
    ''' Offline dialog, where it waits) and returns the windows seen on the way.
    ''' </summary>
    Friend Function Avvia() As List(Of String)
        If _avvio Is Nothing Then
            Impostazioni(0, 5020)
            SuUI(Sub() Guardia = New Dialoghi())
            ' Not waited for: the Offline dialog's modal loop is where the program then waits.
            Marshal.BeginInvoke(New Action(Sub() VelteRa.My.MyProject.Forms.frmSplashScreen.Show()))
            Assert.True(Attendi(Function() Offline() IsNot Nothing AndAlso Guardia.Visti.Count > 0))
            _avvio = SuUI(Function() New List(Of String)(Guardia.Visti))
        End If
        Return _avvio
    End Function

    ''' <summary>The Offline dialog while it is open.</summary>
    Friend Function Offline() As frmOffline
        Return Application.OpenForms.OfType(Of frmOffline).FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Raises a key on a window as its keyboard would (KeyPreview handlers included).</summary>
    Friend Sub Tasto(f As Form, tasto As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(tasto)})
    End Sub

    ''' <summary>
    ''' Runs an action on the UI thread while the guard hands each modal window to gestione (or
    ''' closes it), and returns the windows seen.
    ''' </summary>
    Friend Function Finestre(azione As Action, Optional gestione As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Avvia()
        Return SuUI(Function()
                        Guardia.Visti.Clear()
                        Guardia.Gestione = gestione
                        Try
                            azione()
                        Finally
                            Guardia.Gestione = Nothing
                        End Try
                        ' The Offline dialog is where the program rests between the jobs.
                        Return Guardia.Visti.Where(Function(v) Not v.StartsWith("frmOffline:")).ToList()
                    End Function)
    End Function

    ''' <summary>
    ''' From the Offline dialog, Start (F4) with the given settings: the structure dialog is
    ''' confirmed and, on serial, the mode chosen; returns once polling runs.
    ''' </summary>
    Friend Sub Online(protocollo As Integer, porta As Integer, Optional seriale As Boolean = False, Optional multidrop As Boolean = False, Optional numSlave As Integer = 0)
        Avvia()
        Impostazioni(protocollo, porta, seriale, numSlave)
        Finestre(Sub() Tasto(Offline(), Keys.F4),
                 Function(f)
                     If TypeOf f Is frmStruttura Then f.BeginInvoke(New Action(AddressOf DirectCast(f, frmStruttura).btnOK.PerformClick)) : Return True
                     If TypeOf f Is frmSceltaModalita Then Tasto(f, If(multidrop, Keys.M, Keys.S)) : Return True
                     Return False
                 End Function)
        ' FlgAvvioPolling goes back to False once the tree has been rebuilt after the Offline dialog.
        Assert.True(Attendi(Function() Offline() Is Nothing AndAlso Not FlgAvvioPolling AndAlso FlgStartDebug AndAlso Principale.MainSplitContainerHorizontal.Visible))
    End Sub

    ''' <summary>Stop (F4 in the main window) and back to the Offline dialog; returns the windows seen.</summary>
    Friend Function Ferma() As List(Of String)
        SuUI(Sub()
                 Guardia.Visti.Clear()
                 Tasto(Principale, Keys.F4)
             End Sub)
        Assert.True(Attendi(Function() Offline() IsNot Nothing AndAlso Guardia.Visti.Contains("frmOffline:Offline")))
        Return SuUI(Function() New List(Of String)(Guardia.Visti))
    End Function

    ''' <summary>Column 1 (the values) of the grid, row by row.</summary>
    Friend Function Valori() As String()
        Return Principale.dgvSlave.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    Friend Function Mostra(ParamArray attesi() As String) As Boolean
        If Attendi(Function() Valori().Take(attesi.Length).SequenceEqual(attesi)) Then Return True
        Assert.Equal(attesi, SuUI(Function() Valori().Take(attesi.Length).ToArray()))
        Return False
    End Function

    Friend Sub Vista(tastoF As Keys)
        SuUI(Sub() Tasto(Principale, Keys.Control Or tastoF))
    End Sub

    ''' <summary>Clicks a grid cell as the mouse does (the write button is column 4).</summary>
    Friend Sub ClicCella(colonna As Integer, riga As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Principale.dgvSlave, {New DataGridViewCellEventArgs(colonna, riga)})
    End Sub

    ''' <summary>Types an answer in the input dialog and presses OK (then Annulla, if it stays open).</summary>
    Friend Function Risposta(valore As String) As Func(Of Form, Boolean)
        Return Function(f)
                   If TypeOf f IsNot frmRichiesta Then Return False
                   Dim r As frmRichiesta = DirectCast(f, frmRichiesta)
                   r.txtRisposta.Text = valore
                   r.BeginInvoke(New Action(Sub()
                                                r.btnOK.PerformClick()
                                                If r.Visible Then r.btnAnnulla.PerformClick()
                                            End Sub))
                   Return True
               End Function
    End Function

    ''' <summary>Answers Yes to a question box and a path to a save dialog.</summary>
    Friend Function SiEFile(percorso As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim tasti = f.Controls.OfType(Of Button)()
                   Dim si As Button = tasti.FirstOrDefault(Function(b) b.Text = "Yes")
                   If si IsNot Nothing Then f.BeginInvoke(New Action(AddressOf si.PerformClick)) : Return True
                   Dim nome As ComboBox = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If nome Is Nothing Then Return False
                   nome.Text = percorso
                   f.BeginInvoke(New Action(AddressOf tasti.First(Function(b) b.Text = "Save").PerformClick))
                   Return True
               End Function
    End Function

End Module

''' <summary>
''' Looks at each modal window that opens on the UI thread (MessageBox included): Gestione may
''' take care of it; otherwise it is closed, except the Offline dialog, where the program waits.
''' </summary>
Friend Class Dialoghi
    Public ReadOnly Visti As New List(Of String)
    Public Gestione As Func(Of Form, Boolean)
    Private ReadOnly Gestiti As New HashSet(Of Form)
    Private WithEvents Orologio As New Windows.Forms.Timer With {.Interval = 100}

    Public Sub New()
        Orologio.Start()
    End Sub

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not Gestiti.Contains(f) Then
                Gestiti.Add(f)
                ' A dialog shown again is a new window to look at, even between two ticks.
                Dim chiusa As EventHandler = Nothing
                chiusa = Sub()
                             If f.Visible Then Return
                             Gestiti.Remove(f)
                             RemoveHandler f.VisibleChanged, chiusa
                         End Sub
                AddHandler f.VisibleChanged, chiusa
                Visti.Add(If(f.Name = String.Empty, f.GetType().Name, f.Name) & ":" & f.Text)
                If (Gestione Is Nothing OrElse Not Gestione(f)) AndAlso TypeOf f IsNot frmOffline Then f.BeginInvoke(New Action(AddressOf f.Close))
                Exit For
            End If
        Next
    End Sub
End Class

''' <summary>A device stand-in started on a free loopback port; its printed lines are kept.</summary>
Friend Class Dispositivo
    Implements IDisposable
    Public ReadOnly Porta As Integer
    Public ReadOnly Righe As New Concurrent.ConcurrentQueue(Of String)
    Private ReadOnly P As Process

    Public Sub New(protocollo As String, registri As String, Optional extra As String = "")
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Porta = DirectCast(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim file As String = "-" ' no file: every slave answers
        If registri <> String.Empty Then
            file = IO.Path.GetTempFileName()
            IO.File.WriteAllText(file, registri)
        End If
        P = New Process With {.StartInfo = New ProcessStartInfo("mono", String.Format("""{0}"" {1} {2} ""{3}"" {4}", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Device.exe"), protocollo, Porta, file, extra)) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler P.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Righe.Enqueue(e.Data)
        P.Start()
        P.BeginOutputReadLine()
        Assert.True(Attendi(Function() Righe.Any(Function(r) r.Contains("listening"))))
    End Sub

    ''' <summary>Whether the device has stored this value, as its write line tells.</summary>
    Public Function Scritto(slave As Integer, registro As Integer, valore As Long) As Boolean
        Return Attendi(Function() Righe.Any(Function(r) r.EndsWith(String.Format("write slave {0} reg {1} = {2}", slave, registro, valore))))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not P.HasExited Then P.Kill()
    End Sub
End Class

''' <summary>
''' The serial line stand-in of the README (stubs/serial/serial.sh): COM1 (and COM2) in the working
''' folder, where Mono looks for them, joined to the given TCP ports.
''' </summary>
Friend Class LineaSeriale
    Implements IDisposable
    Private ReadOnly Gruppi As New List(Of String)

    Public Sub New(ParamArray porte() As Integer)
        Dim script As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "serial", "serial.sh"))
        Dim p As Process = Process.Start(New ProcessStartInfo("sh", String.Format("""{0}"" ""{1}"" {2}", script, Environment.CurrentDirectory, String.Join(" ", porte))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        For Each riga As String In p.StandardOutput.ReadToEnd().Split(ControlChars.Lf)
            If riga.Contains(" pid ") Then Gruppi.Add(riga.Substring(riga.LastIndexOf(" ") + 1))
        Next
        p.WaitForExit()
        Assert.Equal(porte.Length, Gruppi.Count)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For n As Integer = 1 To Gruppi.Count
            Process.Start("kill", "-- -" & Gruppi(n - 1)).WaitForExit()
            IO.File.Delete("COM" & n)
        Next
    End Sub
End Class

''' <summary>A peer on a free loopback port that answers every request with the given bytes.</summary>
Friend Module Pari
    Friend Function Peer(risposta As Byte()) As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim th As New Thread(Sub()
                                 Using c As Net.Sockets.TcpClient = l.AcceptTcpClient(), s As Net.Sockets.NetworkStream = c.GetStream()
                                     Dim buf(255) As Byte
                                     Do While s.Read(buf, 0, buf.Length) > 0
                                         s.Write(risposta, 0, risposta.Length)
                                     Loop
                                 End Using
                                 l.Stop()
                             End Sub) With {.IsBackground = True}
        th.Start()
        Return DirectCast(l.LocalEndpoint, Net.IPEndPoint).Port
    End Function
End Module
