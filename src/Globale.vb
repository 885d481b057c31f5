Imports System.Net

Module Globale
    ''' <summary>
    ''' Default key for Encrypt and Decrypt, used whenever the caller passes no key of its own.
    ''' </summary>
    Public Chiave = "YOUR_ENCRYPTION_KEY"
    ''' <summary>
    ''' Appended as the pcpass query parameter to every service URL built from a fixed host below.
    ''' </summary>
    Public Const pcpass = "YOUR_SERVICE_PASSWORD"
    Public IdCliente, strSelezione As String
    Public IdSelezione As Long
    ''' <summary>
    ''' SitoWeb is joined directly to page names such as "p_login.asp", so it must already end with
    ''' the path separator; Sito_http is expected to start with a seven-character scheme prefix that
    ''' the folder services strip.
    ''' </summary>
    Public NomeCliente, Sito_http, CartellaDati, CartellaRoot, SitoWeb, User, Pass, IdAgente As String

    ''' <summary>
    ''' Returns the folder of the executing assembly's CodeBase; CheckAggiornamenti uses it to build
    ''' a local file path.
    ''' </summary>
    Public Function AppPath() As String
        AppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
    End Function

    ''' <summary>
    ''' Adds each character code to a key character code modulo 255. Key position for text position
    ''' i is (i Mod keyLength) + 1, so with a three-character key, positions 1, 2, 3, 4 use key
    ''' characters 2, 3, 1, 2. For example, 200 + 60 = 260 becomes 5.
    ''' </summary>
    Public Function Encrypt(ByVal Testo As String, Optional ByVal NewChiave As String = "") As String
        Dim Contatore As Long
        Dim Ascii As Integer
        Dim Risultato As String = ""
        Dim Key As String

        'Chiave
        Key = IIf(NewChiave <> "", NewChiave, Chiave)

        ' Recupero codice ASCII caratteri e SOMMAZIONE mod 255 al cod ASCII
        For Contatore = 1 To Len(Testo)
            Ascii = (Asc(Mid(Testo, Contatore, 1)) + _
                     Asc(Mid(Key, Contatore Mod Len(Key) + 1, 1))) Mod 255
            Risultato = Risultato + Chr(Ascii)
        Next

        Encrypt = Risultato
    End Function

    ''' <summary>
    ''' Inverse of Encrypt with the same key-position rule. For example, 5 - 60 = -55, and adding
    ''' 255 gives 200 back. Because both directions work modulo 255, only character codes 0 to 254
    ''' round-trip.
    ''' </summary>
    Public Function Decrypt(ByVal Testo As String, Optional ByVal NewChiave As String = "") As String
        Dim Contatore As Long
        Dim Ascii As Integer
        Dim Risultato As String = ""
        Dim Key As String

        'Chiave
        Key = IIf(NewChiave <> "", NewChiave, Chiave)

        ' Recupero codice ASCII caratteri e SOTTRAZIONE mod 255 al cod ASCII
        For Contatore = 1 To Len(Testo)
            Ascii = (Asc(Mid(Testo, Contatore, 1)) - _
                     Asc(Mid(Key, Contatore Mod Len(Key) + 1, 1))) Mod 255
            ' VB Mod keeps the sign of the dividend, so a negative difference has to be shifted
            ' back into 0..254 here.
            If Ascii < 0 Then Ascii += 255
            Risultato = Risultato + Chr(Ascii)
        Next

        Decrypt = Risultato
    End Function

    ''' <summary>
    ''' Sends a POST with fixed form fields to the URL and returns the whole response body as text.
    ''' A failure while sending the body, or a WebException while waiting for the response, is
    ''' returned as a string starting with "err:" instead of being thrown. Callers receive that
    ''' string as if it were data.
    ''' </summary>
    Public Function GetUrl2(ByVal URL As String) As String
        Dim byteData() As Byte
        Dim postData As String
        Dim respStreamReader As System.IO.StreamReader

        Dim encoding As New System.Text.ASCIIEncoding()

        postData = ""
        postData = postData & "txtUsername=b"
        postData = postData & "&"
        postData = postData & "txtPassword=k"

        ' ASCIIEncoding is enough here because the form body contains only literal ASCII text, and
        ' ContentLength must match this byte count exactly.
        byteData = encoding.GetBytes(postData)

        Dim postReq As HttpWebRequest = WebRequest.Create(URL)
        postReq.Method = "POST"
        postReq.ContentType = "application/x-www-form-urlencoded"
        postReq.ContentLength = byteData.Length

        Try
            Dim postreqstream As System.IO.Stream = postReq.GetRequestStream()
            postreqstream.Write(byteData, 0, byteData.Length)
            postreqstream.Close()
        Catch ex As Exception
            Return "err:" & ex.Message
        End Try

        'go and get the response
        Dim resp As HttpWebResponse
        ' Only WebException is caught here, so any other failure while getting the response
        ' propagates to the caller.
        Try
            resp = postReq.GetResponse()
        Catch ex As WebException
            Return "err:" & ex.Message
        End Try
        respStreamReader = New System.IO.StreamReader(resp.GetResponseStream())

        ' Surf Answer
        Dim Risposta As String = respStreamReader.ReadToEnd()
        respStreamReader.Close()

        Return Risposta
    End Function

    Public Sub SetImpostazione(ByVal Nome As String, ByVal Valore As String)
        ' SetValue creates the key if it does not exist, so the first save needs no separate
        ' setup.
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\ValteDex\SymezaNetMobile\Parametri", Nome, Valore)
    End Sub

    Public Function GetImpostazione(ByVal Nome As String) As String
        ' Returns "" when the value is missing; when the whole key is missing, Registry.GetValue
        ' returns Nothing.
        GetImpostazione = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\ValteDex\SymezaNetMobile\Parametri", Nome, "")
    End Function

    ' ***********************************************
    ' **************   SERVIZI **********************
    ' ***********************************************
    Public Function GetServizio_CartellaDati() As String
        Dim strSito, URL As String

        ' Each service call shows the wait cursor for the duration of the blocking request and
        ' then restores the default cursor.
        Cursor.Current = Cursors.WaitCursor
        strSito = Mid(Sito_http, 8)
        URL = "http://www.valtedex.it/servizio/palm_getCartellaDati.asp?pcpass=" + pcpass + "&sito=" + strSito
        GetServizio_CartellaDati = GetUrl2(URL)
        Cursor.Current = Cursors.Default
    End Function

    Public Function GetServizio_CartellaRoot() As String
        Dim strSito, URL As String
        Cursor.Current = Cursors.WaitCursor
        strSito = Mid(Sito_http, 8)
        URL = "http://www.valtedex.it/servizio/palm_getCartellaRoot.asp?pcpass=" + pcpass + "&sito=" + strSito
        GetServizio_CartellaRoot = GetUrl2(URL)
        Cursor.Current = Cursors.Default
    End Function

    Public Sub Servizio_Login()
        Dim URL As String

        Cursor.Current = Cursors.WaitCursor
        ' The response is discarded, so this call cannot report a failed login to its caller.
        URL = SitoWeb + "p_login.asp?IdCliente=" + IdCliente
        GetUrl2(URL)
        Cursor.Current = Cursors.Default
    End Sub

    Public Function GetServizio_DatiUtente(ByVal Cliente As String) As String
        Dim strDati, URL As String
        Cursor.Current = Cursors.WaitCursor
        URL = SitoWeb + "p_DatiUtente.asp?IdCliente=" + Cliente + "&IdAgente=" + IdAgente
        strDati = GetUrl2(URL)
        Cursor.Current = Cursors.Default

        Return strDati
    End Function

    Public Function Servizio_AddUtente(ByVal Cliente As String, _
                                       ByVal DescCliente As String, _
                                       ByVal Indirizzo As String, _
                                       ByVal Cap As String, _
                                       ByVal Citta As String, _
                                       ByVal Provincia As String, _
                                       ByVal Telefono As String, _
                                       ByVal Fax As String, _
                                       ByVal Mail As String, _
                                       ByVal Web As String, _
                                       ByVal Username As String, _
                                       ByVal Password As String, _
                                       ByVal PartitaIva As String, _
                                       ByVal CodiceFiscale As String) As String
        Dim strDati, URL As String
        Cursor.Current = Cursors.WaitCursor
        ' IdCliente and IdAgente are appended exactly as given, while every personal field after
        ' them is percent-encoded with Uri.EscapeDataString.
        URL = SitoWeb + "p_AggUtente.asp?IdCliente=" + Cliente + "&IdAgente=" + IdAgente

        URL = URL + "&DescCliente=" + Uri.EscapeDataString(DescCliente) + _
                    "&Indirizzo=" + Uri.EscapeDataString(Indirizzo) + _
                    "&Cap=" + Uri.EscapeDataString(Cap) + _
                    "&Citta=" + Uri.EscapeDataString(Citta) + _
                    "&Provincia=" + Uri.EscapeDataString(Provincia) + _
                    "&Telefono=" & Uri.EscapeDataString(Telefono) & _
                    "&Fax=" & Uri.EscapeDataString(Fax) & _
                    "&Mail=" & Uri.EscapeDataString(Mail) & _
                    "&Web=" & Uri.EscapeDataString(Web) & _
                    "&Username=" & Uri.EscapeDataString(Username) & _
                    "&Password=" & Uri.EscapeDataString(Password) & _
                    "&PartitaIva=" & Uri.EscapeDataString(PartitaIva) & _
                    "&CodiceFiscale=" & Uri.EscapeDataString(CodiceFiscale) & _
                    "&ConUserName=" & Uri.EscapeDataString(User)

        strDati = GetUrl2(URL)
        Cursor.Current = Cursors.Default

        Return strDati
    End Function

    Public Function Servizio_getTestoPrivacy() As String
        Dim strDati, URL As String
        Cursor.Current = Cursors.WaitCursor
        URL = SitoWeb + "p_getTestoPrivacy.asp"
        strDati = GetUrl2(URL)
        Cursor.Current = Cursors.Default

        Return strDati
    End Function

    Public Function GetServizio_Versione() As String
        Dim URL As String
        Cursor.Current = Cursors.WaitCursor
        URL = "http://www.valtedex.it/servizio/palm_getVersioneAgg.asp?pcpass=" + pcpass
        GetServizio_Versione = GetUrl2(URL)
        Cursor.Current = Cursors.Default
    End Function

    Public Function GetServizio_DataAggExe() As String
        Dim URL As String
        Cursor.Current = Cursors.WaitCursor
        URL = "http://www.valtedex.it/servizio/palm_getDataAgg.asp?pcpass=" + pcpass
        GetServizio_DataAggExe = GetUrl2(URL)
        Cursor.Current = Cursors.Default
    End Function

    Public Function GetServizio_Licenza(ByVal User As String, _
                                        ByVal Pass As String, _
                                        Optional ByVal LeggiData As Boolean = False) As String
        Dim URL, Sito As String

        Cursor.Current = Cursors.WaitCursor
        ' The site comes from the "Sito" registry setting rather than Sito_http. The User and Pass
        ' parameters shadow the module fields of the same name and are appended unencoded.
        Sito = GetImpostazione("Sito")
        URL = "http://www.valtedex.it/servizio/licenzapalm.asp?pcpass=" + pcpass + "&sito=" + Sito + _
              "&user=" & User & "&pass=" & Pass & IIf(LeggiData, "&LeggiData=True", "") & _
              "&seriale=" & GetSeriale()
        GetServizio_Licenza = GetUrl2(URL)
        Cursor.Current = Cursors.Default
    End Function

    Public Function GetServizio_Attivazione(ByVal User As String, _
                                            ByVal Pass As String) As String
        Dim URL, Sito As String

        Cursor.Current = Cursors.WaitCursor
        Sito = GetImpostazione("Sito")
        URL = "http://www.valtedex.it/servizio/s_Attivazione.asp?pcpass=" + pcpass + "&seriale=" & GetSeriale() & _
              "&user=" & User & "&pass=" & Pass
        GetServizio_Attivazione = GetUrl2(URL)

        Cursor.Current = Cursors.Default
    End Function


    ''' <summary>
    ''' Accepts text with at least one space, whose first part splits into three or more pieces on
    ''' "/", "\" or "-", tried in that order. It does not check that the pieces are numeric.
    ''' "12/05/2020 10.30" passes, while "12/05/2020" alone fails because there is no time part.
    ''' </summary>
    Public Function DataValida(ByVal Data As String) As Boolean
        Dim Buf() As String
        Dim BufData() As String

        Buf = Split(Trim(Data), " ")
        If UBound(Buf) > 0 Then
            BufData = Split(Buf(0), "/")
            If UBound(BufData) < 2 Then BufData = Split(Buf(0), "\")
            If UBound(BufData) < 2 Then BufData = Split(Buf(0), "-")
            If UBound(BufData) < 2 Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Parses day/month/year followed by a space and a time with "." separators. Missing minutes or
    ''' seconds default to 0. Malformed layouts, day above 31 or month above 12 give Date.MinValue.
    ''' For example, "05/11/2021 14.30" gives 5 November 2021 at 14:30:00.
    ''' </summary>
    Public Function GetData(ByVal Data As String) As Date
        Dim Buf(), TmpBuf(), BufData() As String
        Dim Giorno, Mese, Anno As Integer
        Dim Ora, Minuto, Secondi As Integer

        Buf = Split(Trim(Data), " ")
        If UBound(Buf) > 0 Then
            BufData = Split(Buf(0), "/")
            If UBound(BufData) < 2 Then BufData = Split(Buf(0), "\")
            If UBound(BufData) < 2 Then BufData = Split(Buf(0), "-")
            If UBound(BufData) < 2 Then
                Return Date.MinValue
            End If


            ' With a string compared to a number, the string is converted to a number, so a
            ' non-numeric day throws rather than returning MinValue.
            If BufData(0) > 31 Then
                Return Date.MinValue
            End If

            If BufData(1) > 12 Then
                Return Date.MinValue
            End If

            Giorno = BufData(0)
            Mese = BufData(1)
            Anno = BufData(2)

            ' The time part is cut at the first carriage return first, because strings read from
            ' server responses can carry a trailing vbCr.
            TmpBuf = Split(Split(Buf(1), vbCr)(0), ".")

            If TmpBuf.Length > 0 Then
                Ora = TmpBuf(0)
            End If

            If TmpBuf.Length > 1 Then
                Minuto = TmpBuf(1)
            End If

            If TmpBuf.Length > 2 Then
                Secondi = TmpBuf(2)
            End If

            ' The Date constructor throws ArgumentOutOfRangeException for combinations that pass
            ' the checks above but do not exist, such as 31/02.
            Dim myDate = New Date(Anno, Mese, Giorno, Ora, Minuto, Secondi)

            Return myDate
        Else
            Return Date.MinValue
        End If
    End Function

    ''' <summary>
    ''' Compares the integer version stored in the "Versione" registry setting with the server's
    ''' reply. The reply is expected as the version number, then vbCr, then a download link. It
    ''' returns True and tells the user where to download only when the server version is greater.
    ''' An empty reply, or an "err:" reply without a second line, returns False.
    ''' </summary>
    Public Function CheckAggiornamenti() As Boolean
        Dim VersioneExe, VersioneFromWeb As String
        Dim Buf() As String
        Dim NewVersione As Integer
        Dim LinkExe As String

        ' Lettura Versione Exe
        VersioneExe = GetImpostazione("Versione")

        ' Conversione Versione da String a Integer
        NewVersione = CInt(VersioneExe)

        ' *** Controllo Aggiornamenti ***
        ' Versione WEB
        VersioneFromWeb = GetServizio_Versione()  ' Legge da Server
        If VersioneFromWeb = "" Then Return False

        Buf = Split(VersioneFromWeb, vbCr)
        If UBound(Buf) < 1 Then Return False
        Dim VersioneWEB As Integer
        VersioneWEB = Buf(0)
        LinkExe = Buf(1)

        If VersioneWEB > NewVersione Then
            Dim NewExe As String
            NewExe = AppPath() + "\" + System.IO.Path.GetFileName(LinkExe)
            MsgBox("E' stato rilevato un aggiornamento. Scaricarlo da pc desktop al link " & LinkExe & " e copiarlo sul Palmare, successivamente avviare il file scaricato dal palmare.!", MsgBoxStyle.Information)
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Reads the response into a buffer sized from ContentLength, looping because a single Read may
    ''' return fewer bytes than requested. Any existing destination file is deleted first. Any
    ''' exception along the way yields False.
    ''' </summary>
    Public Function DownloadFile(ByVal URL As String, ByVal FileDest As String) As Boolean
        Try
            Dim myHttpWebRequest = DirectCast(WebRequest.Create(URL), HttpWebRequest)
            Dim myHttpWebResponse = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)
            Dim myStream As System.IO.Stream = myHttpWebResponse.GetResponseStream()

            Dim myData(CInt(myHttpWebResponse.ContentLength) - 1) As Byte
            Dim Scaricati As Integer = 0
            Do While Scaricati < myData.Length
                Dim letti As Integer = myStream.Read(myData, Scaricati, myData.Length - Scaricati)
                ' A read of zero bytes means the stream ended, which stops the loop even if the
                ' buffer is not yet full.
                If letti <= 0 Then Exit Do
                Scaricati += letti
            Loop

            If System.IO.File.Exists(FileDest) Then
                System.IO.File.Delete(FileDest)
            End If

            Dim fstream As New System.IO.FileStream(FileDest, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            fstream.Write(myData, 0, myData.Length)


            myStream.Close()
            fstream.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ModMD5.InitMD5 is called before every ModMD5.MD5 call on the device ID, so each serial is
    ''' computed from a freshly initialised state.
    ''' </summary>
    Public Function GetSeriale() As String
        ModMD5.InitMD5()
        Return ModMD5.MD5(ModSerial.GetDeviceID)
    End Function

End Module
