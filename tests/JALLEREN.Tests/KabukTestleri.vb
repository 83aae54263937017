Imports JALLEREN.My

''' <summary>The shell: anaform, the settings it keeps, and the helpers in degiskenler every screen uses.</summary>
Public Class KabukTestleri
    <Fact>
    Public Sub AnaformAcilirVeTemaKapanirkenKaydedilir()
        UI(Sub()
               Baglan()
               ' Both values are set before Show because the title check below expects them joined
               ' with one space: "JALLEREN" and "2.0" give "JALLEREN 2.0".
               degiskenler.programaditex = "JALLEREN"
               degiskenler.programverisyontex = "2.0"
               Dim f = MyProject.Forms.anaform
               f.Show()
               Bekle()
               Assert.Equal("JALLEREN 2.0", f.Text)
               ' The liste folder is looked for beside the runner only after Bekle, which lets the
               ' form's load handlers run first.
               Assert.True(Directory.Exists(Path.Combine(Klasor, "liste")))
               Assert.Same(f, f.XtraTabbedMdiManager1.MdiParent)
               ' "Program Tema": the second theme picked and applied, its item marked.
               DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Black"
               ' Diyalogda only arms a timer here. The dialog opens when BarButtonItem25 is
               ' clicked below, and this handler runs from inside that dialog's own message loop.
               Diyalogda(Of temalar)(Sub(t)
                                         t.l1.SelectedIndex = 1
                                         t.SimpleButton1.PerformClick()
                                         ' This is checked inside the handler, before Diyalogda
                                         ' closes the form: ImageIndex 0 on the chosen item marks
                                         ' it as the current theme.
                                         Assert.Equal(0, t.l1.Items.Item(1).ImageIndex)
                                     End Sub)
               f.BarButtonItem25.PerformClick()
               ' The theme is read from data.dbs only after Close, because the test expects
               ' closing anaform to store it.
               f.Close()
               Using c As New System.Data.SQLite.SQLiteConnection("Data Source=" & Path.Combine(Klasor, "data.dbs"))
                   c.Open()
                   Assert.Equal("Office 2013", New System.Data.SQLite.SQLiteCommand("select tema from tema", c).ExecuteScalar())
               End Using
           End Sub)
    End Sub

    <Fact>
    Public Sub GorusVeOneriPostaylaGonderilir()
        Directory.CreateDirectory(SmtpKlasoru)
        ' This is a snapshot of the messages already in the folder. Except below leaves only the
        ' one sent by this test, and Assert.Single fails if none or more than one arrived.
        Dim onceki = Directory.GetFiles(SmtpKlasoru, "*.eml")
        UI(Sub()
               Baglan()
               Dim f = MyProject.Forms.anaform
               f.Show()
               Bekle()
               ' The first click has an empty subject and must give exactly one warning. The form
               ' stays open for the second try.
               Diyalogda(Of oneriform)(Sub(o)
                                           o.SimpleButton1.PerformClick()
                                           Assert.Equal({"Konu Boş Bırakılamaz."}, Mesajlar)
                                           o.TextEdit1.Text = "Kur farkı"
                                           o.MemoEdit1.Text = "Döviz çeki İŞĞÜ kurla gelsin."
                                           ' Cleared so that the next assertion sees only the send
                                           ' result and not the earlier warning.
                                           Mesajlar.Clear()
                                           o.SimpleButton1.PerformClick()
                                           Assert.Equal({"Gönderim Tamamlandı." & vbNewLine & "Görüş Ve Önerileriniz En Kısa Zamanda Değerlendirilecektir. Teşekkür Ederiz."}, Mesajlar)
                                           Assert.False(o.Visible)
                                       End Sub)
               f.BarButtonItem26.PerformClick()
           End Sub)
        ' The message the stand-in took: both recipients, the fixed subject, the subject and description as body.
        Dim eml = File.ReadAllText(Assert.Single(Directory.GetFiles(SmtpKlasoru, "*.eml").Except(onceki)))
        ' The headers end at the first blank line (CRLF CRLF), so the body starts four characters
        ' after the header block.
        Dim baslik = eml.Substring(0, eml.IndexOf(vbCrLf & vbCrLf))
        Assert.Contains("To: destek@vendor.example, gelistirici@vendor.example" & vbCrLf, baslik)
        ' The subject is an encoded word. Group 1 is the B or Q marker and group 2 is the encoded
        ' text, matched regardless of case.
        Dim konu = Text.RegularExpressions.Regex.Match(baslik, "Subject: =\?utf-8\?([BQ])\?(.*)\?=", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Assert.Equal("GÖRÜŞ/ÖNERİ(SOLRETOR LOGO AKTARIM)", MimeCoz(konu.Groups(2).Value, konu.Groups(1).Value.ToUpper()))
        ' This header picks the path MimeCoz takes for the body. Any value not starting with "B"
        ' is read as quoted-printable.
        Dim kodlama = Text.RegularExpressions.Regex.Match(baslik, "Content-Transfer-Encoding: (\S+)").Groups(1).Value
        ' The body is the subject text, a blank line, then the description, with CRLF breaks.
        Assert.Equal("Kur farkı" & vbCrLf & vbCrLf & "Döviz çeki İŞĞÜ kurla gelsin.", MimeCoz(eml.Substring(baslik.Length + 4).Trim(), kodlama))
    End Sub

    ''' <summary>UTF-8 text from base64 ("B"), or from quoted-printable and an encoded word's "Q".</summary>
    Private Shared Function MimeCoz(metin As String, kodlama As String) As String
        ' Only "B" is read as base64. Every other value goes through the escape loop below.
        If kodlama.StartsWith("B", StringComparison.OrdinalIgnoreCase) Then Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(metin))
        Dim bayt As New List(Of Byte)
        Dim i = 0
        While i < metin.Length
            ' A soft line break ("=" then CRLF) adds no byte and skips three characters.
            If metin(i) = "="c AndAlso metin.Substring(i + 1).StartsWith(vbCrLf) Then
                i += 3
            ElseIf metin(i) = "="c Then
                ' An escape becomes one byte: "=C3=BC" adds two bytes, which GetString later joins
                ' into one character.
                bayt.Add(Convert.ToByte(metin.Substring(i + 1, 2), 16)) : i += 3
            Else
                ' "_" becomes a space only for an encoded word's "Q", and the body's encoding name
                ' never equals "Q". A character above 255 makes CByte throw an OverflowException.
                bayt.Add(CByte(AscW(If(metin(i) = "_"c AndAlso kodlama = "Q", " "c, metin(i))))) : i += 1
            End If
        End While
        ' All bytes are decoded in one pass, so multi-byte characters split across several escapes
        ' come out whole.
        Return Text.Encoding.UTF8.GetString(bayt.ToArray())
    End Function

    <Fact>
    Public Sub YalnizLisansliModulGruplariGorunur()
        UI(Sub()
               Baglan()
               degiskenler.lisansmodul = "00000011"
               Dim f = MyProject.Forms.anaform
               ' anaform is the shared default instance, so hiding every group before Show keeps
               ' an earlier test's groups from showing here.
               f.HepsiniGizle()
               f.Show()
               Bekle()
               Assert.False(f.jguargrubu.Visible)
               Assert.False(f.talrarelgrup.Visible)
               Assert.False(f.jalvirogrup.Visible)
               Assert.True(f.isisgrup.Visible)
               Assert.True(f.kkbgrup.Visible)
               ' Group captions appear as plain Labels and links as LinkLabels. Leaving out
               ' LinkLabel keeps only the headers, in display order.
               Dim basliklar = f.NavBarControl1.Controls.OfType(Of Label).Where(Function(l) Not TypeOf l Is LinkLabel).Select(Function(l) l.Text)
               Assert.Equal({f.isisgrup.Caption, f.kkbgrup.Caption}, basliklar)
           End Sub)
    End Sub

    <Fact>
    Public Sub IniDosyalariYazilipOkunur()
        Dim dosya = Path.Combine(Path.GetTempPath(), "jalleren_test.ini")
        ' Deleted first, so each read sees only what this test wrote.
        File.Delete(dosya)
        INI.Write(dosya, "Bolum", "Anahtar", "Değer 1")
        Assert.Equal("Değer 1", INI.Read(dosya, "Bolum", "Anahtar", "yok"))
        Assert.Equal("yok", INI.Read(dosya, "Bolum", "Eksik", "yok"))
        ' INI and degiskenler write the same file, and each reads back what the other wrote.
        degiskenler.WriteINI("Diger", "Anahtar", "2", dosya)
        degiskenler.WriteINI("Bolum", "Anahtar", "3", dosya)
        Assert.Equal("2", degiskenler.ReadINI("Diger", "Anahtar", dosya))
        Assert.Equal("3", INI.Read(dosya, "Bolum", "Anahtar", ""))
        ' Unlike INI.Read, ReadINI takes no default and gives "" for a missing key.
        Assert.Equal("", degiskenler.ReadINI("Diger", "Eksik", dosya))
    End Sub

    <Fact>
    Public Sub SifrelenenMetinGeriCozulur()
        Dim sifreli = degiskenler.sifrele("LSN=Full" & vbNewLine & "FIRMA=DEMO")
        Assert.NotEqual("LSN=Full" & vbNewLine & "FIRMA=DEMO", sifreli)
        ' The round trip keeps the line break inside the text.
        Assert.Equal("LSN=Full" & vbNewLine & "FIRMA=DEMO", degiskenler.sifrecoz(sifreli))
        ' Decrypting with a key other than the one used to encrypt returns the text "hataliokuma"
        ' instead of throwing.
        Assert.Equal("hataliokuma", degiskenler.decryptkey(degiskenler.cryptkey("x", "a"), "b"))
    End Sub

    <Fact>
    Public Sub SunucuYoksaSqlBaglanFalseDoner()
        UI(Sub()
               ' An empty server name makes SqlBaglan return False rather than throw.
               DataDbs("")
               Assert.False(sqlservermodul.SqlBaglan())
           End Sub)
    End Sub

    <Fact>
    Public Sub SayiVeTarihYardimcilari()
        ' Runs on the UI thread, where the tr-TR culture gives a comma for decimals and a dot for
        ' thousands.
        UI(Sub()
               ' 12.3456 rounded to 2 places prints as "12,34". A whole number keeps no decimal
               ' part.
               Assert.Equal("12,34", degiskenler.CRound(12.3456, 2))
               Assert.Equal("12", degiskenler.CRound(12, 2))
               ' CVn turns tr-TR "1.234,56" into "1234.56", and CNv turns "1,234.56" into
               ' "1234,56".
               Assert.Equal("1234.56", degiskenler.CVn("1.234,56"))
               Assert.Equal("1234,56", degiskenler.CNv("1,234.56"))
               Assert.Equal("05.03.2026", degiskenler.tarihduzelt("5.3.2026"))
               ' Text that is not a date yields "01.01.1" rather than an error, and a non-time
               ' yields "0".
               Assert.Equal("01.01.1", degiskenler.tarihduzelt("tarih değil"))
               Assert.Equal("236850944", degiskenler.saathesaplama("14:30:15"))
               Assert.Equal("0", degiskenler.saathesaplama("saat değil"))
           End Sub)
    End Sub
End Class
