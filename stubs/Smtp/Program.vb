' Stand-in for the SMTP server the feedback screen (oneriform.mailgonder) sends through: an SMTP server on
' 127.0.0.1 with what that client needs. EHLO offers STARTTLS and AUTH LOGIN/PLAIN; STARTTLS switches to TLS
' (1.0 to 1.2) with the --cert .pfx; AUTH is checked against --user and --password (535 otherwise); MAIL FROM,
' RCPT TO and DATA (dot-unstuffed) take a message only after AUTH, and each accepted message is written as one
' .eml file into --data.
Module Program
    ReadOnly Ayar As New Dictionary(Of String, String) From {
        {"port", "587"}, {"cert", Nothing}, {"data", "."}, {"user", Nothing}, {"password", Nothing}}
    Dim sertifika As X509Certificate2
    Dim sayac As Integer

    Function Main(args As String()) As Integer
        For i = 0 To args.Length - 1 Step 2
            Dim anahtar = args(i).TrimStart("-"c).ToLowerInvariant()
            If Not Ayar.ContainsKey(anahtar) OrElse i + 1 >= args.Length Then Ayar("user") = Nothing : Exit For
            Ayar(anahtar) = args(i + 1)
        Next
        If Ayar("user") Is Nothing OrElse Ayar("password") Is Nothing OrElse Ayar("cert") Is Nothing Then
            Console.Error.WriteLine("usage: mono Smtp.exe [--port 587] [--data folder] --cert cert.pfx --user U --password P")
            Return 2
        End If
        sertifika = New X509Certificate2(Ayar("cert"), "")
        Directory.CreateDirectory(Ayar("data"))
        Dim dinleyici As New TcpListener(IPAddress.Loopback, Integer.Parse(Ayar("port")))
        dinleyici.Start()
        Console.WriteLine("SMTP stand-in listening on 127.0.0.1:{0} (data {1})", Ayar("port"), Ayar("data"))
        Do
            Dim istemci = dinleyici.AcceptTcpClient()
            Dim t As New Thread(Sub() Oturum(istemci))
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    ' One client connection, command by command.
    Sub Oturum(istemci As TcpClient)
        Using istemci
            Dim akim As Stream = istemci.GetStream()
            Dim tls = False, yetkili = False
            Dim gonderen As String = Nothing
            Dim alicilar As New List(Of String)
            Try
                Yaz(akim, "220 127.0.0.1 SMTP stand-in ready")
                Do
                    Dim satir = Oku(akim)
                    If satir Is Nothing Then Return
                    Dim bosluk = satir.IndexOf(" "c)
                    Dim komut = If(bosluk < 0, satir, satir.Substring(0, bosluk)).ToUpperInvariant()
                    Dim arguman = If(bosluk < 0, "", satir.Substring(bosluk + 1).Trim())
                    Select Case komut
                        Case "EHLO"
                            Yaz(akim, "250-127.0.0.1" & If(tls, "", vbCrLf & "250-STARTTLS") & vbCrLf & "250 AUTH LOGIN PLAIN")
                        Case "STARTTLS"
                            Yaz(akim, "220 Ready to start TLS")
                            Dim ssl As New SslStream(akim, False)
                            ssl.AuthenticateAsServer(sertifika, False, SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12, False)
                            akim = ssl
                            tls = True : yetkili = False : gonderen = Nothing : alicilar.Clear()
                        Case "AUTH"
                            ' A later AUTH is taken and checked again, and a failed one clears the
                            ' earlier success, whereas a standard SMTP server answers 503 to any
                            ' AUTH once one has succeeded.
                            yetkili = Dogrula(akim, arguman)
                            Yaz(akim, If(yetkili, "235 Authentication succeeded", "535 Authentication failed"))
                        Case "MAIL"
                            If Not yetkili Then Yaz(akim, "530 Authentication required") : Continue Do
                            gonderen = Adres(arguman) : alicilar.Clear()
                            Yaz(akim, "250 OK")
                        Case "RCPT"
                            If gonderen Is Nothing Then Yaz(akim, "503 MAIL first") : Continue Do
                            alicilar.Add(Adres(arguman))
                            Yaz(akim, "250 OK")
                        Case "DATA"
                            If alicilar.Count = 0 Then Yaz(akim, "503 RCPT first") : Continue Do
                            Yaz(akim, "354 End data with <CR><LF>.<CR><LF>")
                            Dim dosya = Kaydet(akim)
                            Console.WriteLine("message from {0} to {1}: {2}", gonderen, String.Join(", ", alicilar), dosya)
                            gonderen = Nothing : alicilar.Clear()
                            Yaz(akim, "250 OK queued as " & Path.GetFileName(dosya))
                        Case "QUIT"
                            Yaz(akim, "221 Bye")
                            Return
                        ' HELO, RSET and NOOP also land here with 502, though a standard SMTP
                        ' server must accept each of them.
                        Case Else
                            Yaz(akim, "502 Command not implemented")
                    End Select
                Loop
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        End Using
    End Sub

    ' AUTH LOGIN (user and password asked one by one) or AUTH PLAIN (authzid NUL user NUL password).
    Function Dogrula(akim As Stream, arguman As String) As Boolean
        Dim parcalar = arguman.Split({" "c}, 2, StringSplitOptions.RemoveEmptyEntries)
        If parcalar.Length = 0 Then Return False
        Dim ilk = If(parcalar.Length > 1, parcalar(1), Nothing)
        Dim kullanici, sifre As String
        Try
            Select Case parcalar(0).ToUpperInvariant()
                Case "LOGIN"
                    If ilk Is Nothing Then Yaz(akim, "334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Username:"))) : ilk = Oku(akim)
                    kullanici = Coz(ilk)
                    Yaz(akim, "334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Password:")))
                    sifre = Coz(Oku(akim))
                Case "PLAIN"
                    If ilk Is Nothing Then Yaz(akim, "334 ") : ilk = Oku(akim)
                    Dim alanlar = Coz(ilk).Split(ChrW(0))
                    If alanlar.Length <> 3 Then Return False
                    kullanici = alanlar(1) : sifre = alanlar(2)
                Case Else
                    Return False
            End Select
        Catch ex As FormatException
            Return False
        End Try
        Return kullanici = Ayar("user") AndAlso sifre = Ayar("password")
    End Function

    Function Coz(base64 As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(If(base64, "").Trim()))
    End Function

    ' "FROM:<a@b>" or "TO:<a@b> ..." gives a@b.
    Function Adres(arguman As String) As String
        Dim bas = arguman.IndexOf("<"c), son = arguman.IndexOf(">"c)
        If bas >= 0 AndAlso son > bas Then Return arguman.Substring(bas + 1, son - bas - 1)
        Return arguman.Substring(arguman.IndexOf(":"c) + 1).Trim()
    End Function

    ' Reads the message up to the line holding a single dot, removes the dot that stuffs lines starting with
    ' one, and writes it as it came (bytes unchanged) to a new .eml file.
    Function Kaydet(akim As Stream) As String
        Dim ileti As New MemoryStream()
        Do
            Dim satir = OkuBayt(akim)
            If satir Is Nothing Then Throw New IOException("connection closed in DATA")
            If satir.Length = 1 AndAlso satir(0) = AscW("."c) Then Exit Do
            Dim bas = If(satir.Length > 0 AndAlso satir(0) = AscW("."c), 1, 0)
            ileti.Write(satir, bas, satir.Length - bas)
            ileti.Write({13, 10}, 0, 2)
        Loop
        ' The message is stored without the Received trace line that a standard SMTP server adds
        ' at the top of each message it accepts.
        Dim dosya = Path.Combine(Ayar("data"), Date.Now.ToString("yyyyMMddHHmmssfff") & "-" & Interlocked.Increment(sayac) & ".eml")
        File.WriteAllBytes(dosya, ileti.ToArray())
        Return dosya
    End Function

    Function Oku(akim As Stream) As String
        Dim bayt = OkuBayt(akim)
        Return If(bayt Is Nothing, Nothing, Encoding.UTF8.GetString(bayt))
    End Function

    ' One line without its CR LF; Nothing when the client has closed the connection.
    Function OkuBayt(akim As Stream) As Byte()
        Dim satir As New List(Of Byte)
        Do
            Dim b = akim.ReadByte()
            If b < 0 Then Return If(satir.Count = 0, Nothing, satir.ToArray())
            If b = 10 Then Exit Do
            satir.Add(CByte(b))
        Loop
        If satir.Count > 0 AndAlso satir(satir.Count - 1) = 13 Then satir.RemoveAt(satir.Count - 1)
        Return satir.ToArray()
    End Function

    Sub Yaz(akim As Stream, cevap As String)
        Dim bayt = Encoding.ASCII.GetBytes(cevap & vbCrLf)
        akim.Write(bayt, 0, bayt.Length)
        akim.Flush()
    End Sub
End Module
