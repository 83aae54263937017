Imports JALLEREN.My

''' <summary>The start chain behind the licence: SQL settings, login, firm and period, anaform.</summary>
Public Class GirisTestleri
    ''' <summary>
    ''' Returns the first open form of type T that is visible, or Nothing, so a form that exists but
    ''' is hidden counts as not open.
    ''' </summary>
    Private Shared Function Acik(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    <Fact>
    Public Sub GirisYanlisSifreyiReddederDogruSifreyleAnaformuAcar()
        UI(Sub()
               DataDbs(Sunucu)
               ' The licence module is set before the connection step; the Visible checks on
               ' jguargrubu and isisgrup at the end depend on this value.
               degiskenler.lisansmodul = "1"
               sqlservermodul.sqlbaglantiyap()
               Bekle()
               Dim g = Acik(Of kulgiris)()
               Assert.NotNull(g)
               g.kullanicitex.Text = "ADMIN"
               g.sifretex.Text = "yanlis"
               g.girisbuton.PerformClick()
               ' A wrong password leaves the login form open with the error message and no
               ' anaform, so the same form takes the second try.
               Assert.Contains("Kullanıcı Adı veya Şifre Hatalı...", Mesajlar)
               Assert.Null(Acik(Of anaform)())
               g.sifretex.Text = "ADMIN"
               g.girisbuton.PerformClick()
               Bekle()
               Dim f = Acik(Of anaform)()
               Assert.NotNull(f)
               ' A successful login fills the shared globals; the table prefixes follow the
               ' captions, firm 001 giving LG_001 and period 01 adding _01.
               Assert.Equal("1", degiskenler.kullaniciref)
               Assert.Equal("ADMIN", degiskenler.girisyapankullanici)
               Assert.Equal("LG_001", sqlservermodul.sorgufirmalı)
               Assert.Equal("LG_001_01", sqlservermodul.sorgufirmalıdonemlı)
               Assert.Equal(New Date(2026, 1, 1), degiskenler.donemtarihi1)
               Assert.True(f.jguargrubu.Visible)
               Assert.False(f.isisgrup.Visible)
               Assert.Equal("001-DEMO", f.BarStaticItem7.Caption)
               Assert.Equal("01-2026(01.01.2026-31.12.2026)", f.BarStaticItem8.Caption)
           End Sub)
    End Sub

    <Fact>
    Public Sub SunucusuzAcilistaSqlAyarlariKaydedilipGiriseGecilir()
        UI(Sub()
               ' An empty server name makes sqlbaglantiyap open the SQL settings form instead of
               ' the login form.
               DataDbs("")
               sqlservermodul.sqlbaglantiyap()
               Bekle()
               Dim s = Acik(Of sqlbaglantiform)()
               Assert.NotNull(s)
               ' Saving before any field is filled is rejected with the empty-server message, and
               ' the form stays open for the real values.
               s.kaydetbuton.PerformClick()
               Assert.Contains("Sql Server Boş Bırakılamaz.", Mesajlar)
               s.servertex.Text = Sunucu
               s.databasetex.Text = "LOGO"
               s.rstdatabasetex.Text = "JALLEREN"
               s.usertex.Text = "sa"
               s.sifretex.Text = "standin"
               s.firmatex.Text = "002-IKINCI"
               s.donemtex.Text = "03-2025(01.01.2025-31.12.2025)"
               s.kaydetbuton.PerformClick()
               Bekle()
               Assert.NotNull(Acik(Of kulgiris)())
               ' Clearing firma before oku shows that the value comes back from the saved
               ' settings.
               sqlservermodul.firma = ""
               sqlservermodul.oku()
               Assert.Equal("002-IKINCI", sqlservermodul.firma)
               Assert.Equal("JALLEREN", sqlservermodul.rstSqldatabase)
               ' firmadonemayarla derives the prefix from the stored firm and period: firm 002 and
               ' period 03 give LG_002_03.
               sqlservermodul.firmadonemayarla()
               Assert.Equal("LG_002_03", sqlservermodul.sorgufirmalıdonemlı)
           End Sub)
    End Sub

    <Fact>
    Public Sub AnaformdanVeritabaniAyarlariDegisirHakkindaAcilir()
        UI(Sub()
               Baglan()
               Dim f = MyProject.Forms.anaform
               f.Show()
               Bekle()
               Diyalogda(Of sqlbaglantiform)(Sub(s)
                                                  s.firmatex.Text = "002-IKINCI"
                                                  s.donemtex.Text = "03-2025(01.01.2025-31.12.2025)"
                                                  s.kaydetbuton.PerformClick()
                                              End Sub)
               f.BarButtonItem12.PerformClick()
               Assert.Equal("002-IKINCI", f.BarStaticItem7.Caption)
               Assert.Equal("LG_002_03", sqlservermodul.sorgufirmalıdonemlı)
               ' The about form shows this global as its serial; seri is filled by the callback
               ' while that form is open.
               degiskenler.sqlprogramserino = "ABC123"
               Dim seri = ""
               Diyalogda(Of hakkindaform)(Sub(h) seri = h.serinotex.Text)
               f.BarButtonItem10.PerformClick()
               Assert.Equal("ABC123", seri)
           End Sub)
    End Sub

    <Fact>
    Public Sub ProgramKaydiLisansSunucusuYokkenReddedilir()
        UI(Sub()
               Dim k As New programkayit
               k.Show()
               k.firmatex.Text = "DEMO"
               k.verginotex.Text = "1234567890"
               k.kaydetbuton.PerformClick()
               ' With no licence server reachable, the registration flag stays 0 and the failure
               ' message is shown.
               Assert.Equal(0, degiskenler.programkayityapildimi)
               Assert.Contains(Mesajlar, Function(m) m.StartsWith("Program Kaydı Yapılamadı."))
           End Sub)
    End Sub
End Class
