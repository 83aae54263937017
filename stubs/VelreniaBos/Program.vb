' Stand-in for the VELRENIA.BOS SOAP service: FaturaTransferWsImplService.getInvoiceList (SOAP 1.1, document/literal,
' wrapped) as the proxy in src/tr/com/velrenia/bos calls it. Users come in by HTTP Basic (the caller's NetworkCredential):
' no or wrong credentials get 401 with a Basic challenge. The answer holds the data file's FATURA_MASTER elements whose
' INV_DATE (dd/MM/yyyy) lies in START_DATE..END_DATE and, when the request names a BAYI_KODU, whose BAYI_KODU attribute
' matches it. The data file is read on every call.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

Module Program
    ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly Ws As XNamespace = "http://ws.faturatransfer.ws.iosisbos.sistek.com.tr/"
    ReadOnly Ayar As New Dictionary(Of String, String) From {
        {"port", "8089"}, {"path", "/FaturaTransferWs"},
        {"data", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "invoices.xml")}, {"user", Nothing}, {"password", Nothing}}

    Function Main(args As String()) As Integer
        For i = 0 To args.Length - 1 Step 2
            Dim anahtar = args(i).TrimStart("-"c).ToLowerInvariant()
            If Not Ayar.ContainsKey(anahtar) OrElse i + 1 >= args.Length Then Ayar("user") = Nothing : Exit For
            Ayar(anahtar) = args(i + 1)
        Next
        If Ayar("user") Is Nothing OrElse Ayar("password") Is Nothing Then
            Console.Error.WriteLine("usage: mono VelreniaBos.exe [--port 8089] [--path /FaturaTransferWs] [--data invoices.xml] --user U --password P")
            Return 2
        End If
        Dim dinleyici As New HttpListener()
        dinleyici.Prefixes.Add("http://127.0.0.1:" & Ayar("port") & "/")
        dinleyici.Start()
        Console.WriteLine("VELRENIA.BOS stand-in listening on http://127.0.0.1:{0}{1} (data {2})", Ayar("port"), Ayar("path"), Ayar("data"))
        Do
            Yanitla(dinleyici.GetContext())
        Loop
    End Function

    Sub Yanitla(ctx As HttpListenerContext)
        Dim res = ctx.Response
        Try
            Dim govde As String
            Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                govde = r.ReadToEnd()
            End Using
            If ctx.Request.Url.AbsolutePath <> Ayar("path") Then Gonder(res, 404, Nothing) : Return
            If ctx.Request.HttpMethod <> "POST" Then Gonder(res, 405, Nothing) : Return
            If Not Yetkili(ctx.Request.Headers("Authorization")) Then
                res.AddHeader("WWW-Authenticate", "Basic realm=""FaturaTransferWs""")
                Gonder(res, 401, Nothing)
                Console.WriteLine("getInvoiceList: 401 (credentials missing or wrong)")
                Return
            End If
            Dim istek = XDocument.Parse(govde).Root.Element(Soap + "Body")?.Element(Ws + "getInvoiceList")?.Element("arg0")
            If istek Is Nothing Then Gonder(res, 500, Hata("soap:Client", "Body must hold getInvoiceList/arg0")) : Return
            Gonder(res, 200, Zarf(New XElement(Ws + "getInvoiceListResponse", New XAttribute(XNamespace.Xmlns + "ns2", Ws), Faturalar(istek))))
        Catch ex As Exception
            Console.Error.WriteLine(ex)
            Gonder(res, 500, Hata("soap:Server", ex.Message))
        End Try
    End Sub

    ' Builds FATURATRANSFER (invoiceResponse): SONUC_KODU 0 with the matching masters, or 1 with the reason.
    Function Faturalar(istek As XElement) As XElement
        Dim cevap As New XElement("FATURATRANSFER")
        Dim bas, bit As Date
        If Not (Tarih(CStr(istek.Element("START_DATE")), bas) And Tarih(CStr(istek.Element("END_DATE")), bit)) Then
            cevap.Add(New XElement("SONUC_KODU", 1), New XElement("SONUC_ACIKLAMASI", "START_DATE ve END_DATE dd/MM/yyyy olmalıdır."))
            Return cevap
        End If
        Dim bayi = If(CStr(istek.Element("BAYI_KODU")), "")
        Dim secilen = XDocument.Load(Ayar("data")).Root.Elements("FATURA_MASTER").Where(
            Function(m) (bayi = "" OrElse CStr(m.Attribute("BAYI_KODU")) = bayi) AndAlso
                        Date.ParseExact(CStr(m.Element("INV_DATE")), "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture) >= bas AndAlso
                        Date.ParseExact(CStr(m.Element("INV_DATE")), "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture) <= bit).ToList()
        cevap.Add(New XElement("SONUC_KODU", 0), New XElement("SONUC_ACIKLAMASI", secilen.Count & " fatura bulundu."))
        For Each m In secilen
            Dim kopya As New XElement(m)
            kopya.RemoveAttributes()
            cevap.Add(kopya)
        Next
        Console.WriteLine("getInvoiceList {0:dd/MM/yyyy}-{1:dd/MM/yyyy} bayi '{2}': {3} invoice(s)", bas, bit, bayi, secilen.Count)
        Return cevap
    End Function

    Function Tarih(metin As String, ByRef deger As Date) As Boolean
        Return Date.TryParseExact(If(metin, "").Trim(), "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, deger)
    End Function

    Function Yetkili(baslik As String) As Boolean
        If baslik Is Nothing OrElse Not baslik.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then Return False
        Dim bayt = Convert.FromBase64String(baslik.Substring(6).Trim())
        Dim beklenen = Ayar("user") & ":" & Ayar("password")
        Return Encoding.UTF8.GetString(bayt) = beklenen OrElse Encoding.GetEncoding(28591).GetString(bayt) = beklenen
    End Function

    Function Hata(kod As String, metin As String) As XElement
        Return Zarf(New XElement(Soap + "Fault", New XElement("faultcode", kod), New XElement("faultstring", metin)))
    End Function

    Function Zarf(icerik As XElement) As XElement
        Return New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", icerik))
    End Function

    Sub Gonder(res As HttpListenerResponse, durum As Integer, zarf As XElement)
        res.StatusCode = durum
        If zarf IsNot Nothing Then
            Dim bayt = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & zarf.ToString(SaveOptions.DisableFormatting))
            res.ContentType = "text/xml; charset=utf-8"
            res.ContentLength64 = bayt.Length
            res.OutputStream.Write(bayt, 0, bayt.Length)
        End If
        res.Close()
    End Sub
End Module
