' Per le prove: il server finto su una porta libera (tutto il traffico HTTP gli arriva come a un
' proxy), i clic sui controlli, le azioni sui form che si aprono e la chiusura dei messaggi.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Module Banco
    Public Const SitoProva = "http://negozio.example/negozio/"
    Public Messaggi As New List(Of String)
    Private Server As Process

    ' Avvia il server finto (una volta sola) e riparte come dopo un accesso dell'agente 7.
    Public Function Pannello() As frmMain
        If Server Is Nothing Then
            Dim Libera As New Sockets.TcpListener(IPAddress.Loopback, 0)
            Libera.Start()
            Dim Porta As Integer = CType(Libera.LocalEndpoint, IPEndPoint).Port
            Libera.Stop()
            Server = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServerFinto.exe") & """ " & Porta) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Server.StandardOutput.ReadLine()
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                                 ChiudiForm()
                                                                 Server.Kill()
                                                             End Sub
            WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Porta)
        End If
        Globale.IdAgente = "7"
        Globale.User = "mario"
        Globale.Sito_http = "http://negozio.example"
        Globale.SitoWeb = SitoProva
        Globale.IdCliente = ""
        Globale.NomeCliente = ""
        Globale.IdSelezione = 0
        Globale.SetImpostazione("Versione", "1")
        Globale.SetImpostazione("AutoLogin", "")
        Messaggi.Clear()
        Orologi.ForEach(Sub(o) o.Dispose())
        Orologi.Clear()
        ChiudiForm()
        Symeza.Net_Mobile.My.MyProject.Forms.frmMain = Nothing
        Return Symeza.Net_Mobile.My.MyProject.Forms.frmMain
    End Function

    ' Esegue l'azione col server irraggiungibile: il proxy punta a una porta chiusa.
    Public Sub SenzaServer(ByVal Azione As Action)
        Dim Proxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", 1)
        Try
            Azione()
        Finally
            WebRequest.DefaultWebProxy = Proxy
        End Try
    End Sub

    ' Fa clic come l'utente, anche su un controllo di un form non ancora mostrato.
    Public Sub Clicca(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' Per ognuno dei primi Volte form di tipo T che si aprono, esegue l'azione su di esso (fuori
    ' dal Tick, che non riparte finche' l'azione tiene aperto un altro dialogo). Un form e' visibile
    ' gia' durante il suo Load, che puo' aprire un messaggio: finche' un messaggio e' aperto l'azione
    ' non gira (Mono perderebbe il Close del dialogo), il form torna tra i non visti e l'orologio
    ' riparte.
    Public Sub Intanto(Of T As Form)(ByVal Azione As Action(Of T), Optional ByVal Volte As Integer = 1)
        Dim Visti As New List(Of T)
        Dim Orologio = NuovoOrologio()
        AddHandler Orologio.Tick, Sub()
                                      Dim f = Application.OpenForms.OfType(Of T).LastOrDefault(Function(x) x.Visible)
                                      If f Is Nothing OrElse Visti.Contains(f) Then Exit Sub
                                      Visti.Add(f)
                                      If Visti.Count = Volte Then Orologio.Stop()
                                      f.BeginInvoke(Sub()
                                                        If Application.OpenForms.Cast(Of Form).Any(AddressOf Messaggio) Then
                                                            Visti.Remove(f)
                                                            Orologio.Start()
                                                        Else
                                                            Azione(f)
                                                        End If
                                                    End Sub)
                                  End Sub
    End Sub

    ' Chiude ogni finestra di messaggio che si apre, annotandone il testo in Messaggi.
    Public Sub ChiudiMessaggi()
        Dim Orologio = NuovoOrologio()
        AddHandler Orologio.Tick, Sub()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          If Messaggio(f) Then
                                              Messaggi.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                              f.Close()
                                              Chiusi.Add(f)
                                          End If
                                      Next
                                  End Sub
    End Sub

    ' Vero per una finestra di messaggio aperta.
    Private Function Messaggio(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm" AndAlso f.Visible
    End Function

    ' Libera i messaggi chiusi e i form aperti, anche dopo l'ultima prova. Un messaggio aperto da un
    ' dialogo ne e' posseduto: lasciato al finalizzatore, quando il dominio si scarica rifa' il
    ' layout del dialogo coi font magari gia' finalizzati, e lo scarico non finisce.
    Private Chiusi As New List(Of Form)
    Private Sub ChiudiForm()
        For Each f As Form In Chiusi.Concat(Application.OpenForms.Cast(Of Form)).ToList()
            f.Dispose()
        Next
        Chiusi.Clear()
    End Sub

    ' Gli orologi di una prova si fermano all'inizio della prova successiva.
    Private Orologi As New List(Of Timer)
    Private Function NuovoOrologio() As Timer
        Orologi.Add(New Timer With {.Interval = 50, .Enabled = True})
        Return Orologi.Last()
    End Function
End Module
