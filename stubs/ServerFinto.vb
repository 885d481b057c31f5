' Stand-in: sostituisce, per provare il programma su questa macchina, sia le pagine p_*.asp del
' sito del negozio sia il servizio del fornitore (/servizio/*.asp). Risponde a ogni richiesta in
' base al nome della pagina, qualunque sia l'host o la cartella (anche da proxy: http_proxy).
' I dati di partenza sono in dati.txt, una voce per riga con i campi separati da "|":
'   versione|numero|link        sito|nome|cartella        gruppo|id|padre|descrizione
'   cliente|id|agente|DescCliente|Indirizzo|Cap|Citta|Provincia|Telefono|Fax|Mail|Web|Username|Password|PartitaIva|CodiceFiscale
'   privacy|testo
' I clienti aggiunti o modificati restano solo in memoria. Il servizio licenze non concede mai
' una licenza e non attiva alcun dispositivo.
Module ServerFinto
    ReadOnly CampiCliente() As String = {"DescCliente", "Indirizzo", "Cap", "Citta", "Provincia", "Telefono", "Fax", _
                                         "Mail", "Web", "Username", "Password", "PartitaIva", "CodiceFiscale"}
    Dim Versione, Privacy As String
    ReadOnly Siti As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ReadOnly Gruppi As New List(Of String())
    ReadOnly Clienti As New SortedDictionary(Of Long, Dictionary(Of String, String))
    ReadOnly Agenti As New Dictionary(Of Long, String)
    Dim ClienteCorrente As String

    Sub Main(ByVal Argomenti() As String)
        Dim Porta As String = IIf(Argomenti.Length > 0, Argomenti(0), "8080")
        For Each Riga As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dati.txt"))
            Dim c() As String = Split(Riga, "|")
            Select Case c(0)
                Case "versione" : Versione = c(1) & vbCr & c(2)
                Case "sito" : Siti(c(1)) = c(2)
                Case "gruppo" : Gruppi.Add(c)
                Case "cliente" : Salva(c(1), c(2), c.Skip(3).ToArray())
                Case "privacy" : Privacy = c(1)
            End Select
        Next

        Dim Server As New HttpListener()
        Server.Prefixes.Add("http://*:" & Porta & "/")
        Server.Start()
        Console.WriteLine("Server finto in ascolto sulla porta " & Porta)
        Do
            Dim Contesto As HttpListenerContext = Server.GetContext()
            Dim Testo As String
            Try
                Testo = Rispondi(Contesto.Request.Url.Segments.Last().ToLower(), Contesto.Request.QueryString)
            Catch ex As Exception
                Testo = "err:" & ex.Message
            End Try
            If Testo Is Nothing Then Contesto.Response.StatusCode = 404 : Testo = ""
            Dim Dati() As Byte = System.Text.Encoding.UTF8.GetBytes(Testo)
            Contesto.Response.ContentType = "text/plain; charset=utf-8"
            Contesto.Response.OutputStream.Write(Dati, 0, Dati.Length)
            Contesto.Response.Close()
        Loop
    End Sub

    Function Rispondi(ByVal Pagina As String, ByVal q As Specialized.NameValueCollection) As String
        Select Case Pagina
            Case "palm_getversioneagg.asp"
                Return Versione
            Case "palm_getcartellaroot.asp"
                Return If(Siti.ContainsKey(q("sito") & ""), Siti(q("sito")), "")
            Case "licenzapalm.asp"
                Return "err:Licenza non valida per questo dispositivo"
            Case "s_attivazione.asp"
                Return "err:Attivazione non consentita"
            Case "p_get_clienti.asp"
                Dim Righe As New List(Of String)
                For Each Id As Long In Clienti.Keys
                    If (q("IdAgente") = "0" Or Agenti(Id) = q("IdAgente")) _
                       And CStr(Id).StartsWith(q("Codice") & "") _
                       And Clienti(Id)("DescCliente").IndexOf(q("DescCliente") & "", StringComparison.OrdinalIgnoreCase) >= 0 Then
                        Righe.Add(Id & "|||" & Clienti(Id)("DescCliente"))
                    End If
                Next
                Return String.Join(vbCr, Righe)
            Case "p_get_gruppi.asp"
                Dim Righe As New List(Of String)
                Righe.Add(Percorso(q("gruppo")))
                For Each g As String() In Gruppi
                    If g(2) = q("gruppo") Then Righe.Add(g(1) & "|||" & g(3))
                Next
                Return String.Join(vbCr, Righe)
            Case "p_login.asp"
                ClienteCorrente = q("IdCliente")
                Return ClienteCorrente
            Case "p_datiutente.asp"
                Dim Id As Long = Val(q("IdCliente"))
                If Not Clienti.ContainsKey(Id) Then Return "err:Cliente sconosciuto"
                Return String.Join(vbCr, CampiCliente.Select(Function(n) n & "=" & Clienti(Id)(n)))
            Case "p_aggutente.asp"
                Dim Id As Long = Val(q("IdCliente"))
                If q("DescCliente") & "" = "" Then Return "err:Inserire la denominazione"
                If Id = 0 Then
                    Id = Clienti.Keys.Max() + 1
                    Agenti(Id) = q("IdAgente")
                ElseIf Not Clienti.ContainsKey(Id) Then
                    Return "err:Cliente sconosciuto"
                End If
                Salva(Id, Agenti(Id), CampiCliente.Select(Function(n) q(n) & "").ToArray())
                Return CStr(Id)
            Case "p_gettestoprivacy.asp"
                Return Privacy
        End Select
        Return Nothing
    End Function

    Sub Salva(ByVal Id As Long, ByVal Agente As String, ByVal Valori() As String)
        Dim Cliente As New Dictionary(Of String, String)
        For i As Integer = 0 To CampiCliente.Length - 1
            Cliente(CampiCliente(i)) = Valori(i)
        Next
        Clienti(Id) = Cliente
        Agenti(Id) = Agente
    End Sub

    Function Percorso(ByVal Gruppo As String) As String
        For Each g As String() In Gruppi
            If g(1) = Gruppo Then
                Dim Padre As String = Percorso(g(2))
                Return IIf(Padre = "Tutte", "", Padre & " > ") & g(3)
            End If
        Next
        Return "Tutte"
    End Function
End Module
