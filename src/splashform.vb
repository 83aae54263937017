Imports System.Data.SqlClient
Imports System.Management
Imports System.Net
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
''' <summary>
''' Startup splash that applies a skin stored in a local SQLite file, refuses to run while another
''' process of the same name exists, picks the license web-service endpoint, and derives a machine
''' serial from hardware IDs. After the form loads, a one-shot timer runs the license check and
''' either shows an error and quits or hides the splash and calls sqlbaglantiyap. The check fetches
''' a license from the service into License.dat, or creates a local trial one, then decrypts it into
''' a temporary INI file "Appl" and validates the serial and the term. It may offer an update
''' download, reports the license fields back to the service, and forces registration when FIRMA is
''' empty. serinobul must be set in Load before the timer fires, and lsnerrtex collects the error
''' text that the tick shows on failure.
''' </summary>
Public Class splashform
    ''' <summary>
    ''' Hex hash produced by seriyap; shown in the error boxes and stays empty if hashing fails.
    ''' </summary>
    Dim programserinumarasi As String = ""
    ''' <summary>
    ''' Appended to the hardware string and used as the hash key in seriyap, so changing it changes
    ''' every generated serial and existing licenses stop matching at the SERINO check.
    ''' </summary>
    Dim serinoicinprogram As String = "rstlogojaguaraktarim"
    ''' <summary>
    ''' The decrypted license is written to "Appl" under this folder so ReadINI and WriteINI can
    ''' work on a file; each reader blanks it afterwards.
    ''' </summary>
    Dim tempath As String = System.IO.Path.GetTempPath
    ''' <summary>
    ''' Error text for the failure box: ftplisans appends codes "100" or "200", while an expired
    ''' term or an exception replaces the whole value.
    ''' </summary>
    Dim lsnerrtex As String = ""
    ''' <summary>
    ''' Machine serial computed once in Load; compared with SERINO in the license and sent to the
    ''' service when fetching one.
    ''' </summary>
    Dim serinobul As String = ""

    ''' <summary>
    ''' 0 while a download runs; client_DownloadCompleted sets 1, which ends the wait loop in
    ''' guncellemeal.
    ''' </summary>
    Dim downbitis As Integer = 0
    ''' <summary>
    ''' When 1, the service fetch is skipped, creating a new license is refused and a serial
    ''' mismatch is tolerated; it starts at 0 and nothing here assigns it.
    ''' </summary>
    Dim agustundencalisir As Integer = 0

    ''' <summary>
    ''' Skins are set up before InitializeComponent so the controls are created with the chosen skin
    ''' already active.
    ''' </summary>
    Sub New()
        InitSkins()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' A default skin is set first, so if the tema table has no rows that default stays in effect.
    ''' </summary>
    Public Sub InitSkins()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle("London Liquid Sky")
        skinoku()
    End Sub
    ''' <summary>
    ''' Reads every row of tema, so the last row's value wins; with New=False the data.dbs file must
    ''' already exist in the startup folder or Open throws.
    ''' </summary>
    Sub skinoku()
        SQLliteconnect.ConnectionString = "Data Source=" & Application.StartupPath & "\data.dbs;Version=3;New=False;Compress=True;"
        SQLliteconnect.Open()
        SQLlitecommand = SQLliteconnect.CreateCommand
        SQLlitecommand.CommandText = "select * from tema"
        SQLlitereader = SQLlitecommand.ExecuteReader
        While SQLlitereader.Read
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = SQLlitereader.Item("tema")
        End While
        SQLlitereader.Close()
        SQLliteconnect.Close()
    End Sub
    ''' <summary>
    ''' The process list includes the current process, so one instance gives an array of length 1
    ''' with UBound 0 (False), and a second copy gives UBound 1 (True).
    ''' </summary>
    Public Function PrevInstance() As Boolean
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub splashform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If PrevInstance() = True Then
            MsgBox("Program Sistemde Çalışıyor...", MsgBoxStyle.Critical, "JALLEREN v2.0")
            System.Windows.Forms.Application.ExitThread()
            System.Windows.Forms.Application.Exit()
            programkapat()
        End If
        ' A file named "local" in the startup folder selects the local-network service host; the
        ' chosen host is also stored in guncellemeipadresi so updates download from the same
        ' machine.
        If File.Exists(Application.StartupPath & "\local") Then
            servis.Url = "http://192.168.1.99:55/Service1.asmx"
            guncellemeipadresi = "192.168.1.99"
        Else
            servis.Url = "http://203.0.113.10:55/Service1.asmx"
            guncellemeipadresi = "203.0.113.10"
        End If
        Me.labelControl2.Text = "Başlatılıyor..."


        ' The serial must exist before the timer tick, because the license fetch and the SERINO
        ' comparison both use it.
        serinobul = seriyap()

        ' Deferring the checks to the timer lets the splash appear first and show progress text in
        ' labelControl2.
        Me.Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabled first so the license check runs only once.
        Timer1.Enabled = False
        ' A startup path beginning with "\\" is a UNC share, so running from a network location is
        ' refused.
        If Mid(Application.StartupPath, 1, 2) = "\\" Then
            MsgBox("Program Ağ Üzerinden Çalıştırılamaz..." & vbNewLine & lsnerrtex & vbNewLine & "Serino: " & programserinumarasi, MsgBoxStyle.Critical, "JALLEREN v2.0")
            System.Windows.Forms.Application.ExitThread()
            System.Windows.Forms.Application.Exit()
            programkapat()
            Exit Sub
        End If
        ' 0 means the license failed, and the box shows the accumulated lsnerrtex plus the serial;
        ' otherwise the splash is hidden and the database connection step follows.
        If ftplisans() = 0 Then
            System.Windows.Forms.Application.DoEvents()
            MsgBox("Lisans Hatası..." & vbNewLine & lsnerrtex & vbNewLine & "Serino: " & programserinumarasi, MsgBoxStyle.Critical, "JALLEREN 2.0")
            System.Windows.Forms.Application.ExitThread()
            System.Windows.Forms.Application.Exit()
            programkapat()
        Else
            Me.Hide()
            sqlbaglantiyap()
        End If
    End Sub
    ''' <summary>
    ''' Runs the fetch and then the read and validation in order, returning 1 only if both succeed;
    ''' lisansdosyaal as shown returns 1 on every path, so failures normally surface as "200".
    ''' </summary>
    Public Function ftplisans() As Integer
        Dim lisansdurum As Integer = 0
        If lisansdosyaal() = 0 Then
            lsnerrtex = lsnerrtex & "100"
            Return 0
        End If
        If lisansdosyasinioku() = 0 Then
            lsnerrtex = lsnerrtex & "200"
            Return 0
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Returns 1 for a usable license and 0 otherwise; lisesdurum starts at 1 and is only ever
    ''' lowered.
    ''' </summary>
    Public Function lisansdosyasinioku() As Integer
        labelControl2.Text = "Lisans Kontrolü Yapılıyor..."
        Dim lisesdurum As Integer = 1
        Dim updatesays As String = ""
        Dim lsbastarihici As DateTime
        Dim firma As String = ""
        Dim bayi As String = ""
        ' Default module flags, replaced by the first line of ikm.solretor when that file exists.
        Dim modullericinact As String = "1111111111111111111111111"
        ' With no License.dat, a default INI is built with a 15-day term (LSN=15) starting today,
        ' UPT=0 and TRM=1, and written encrypted.
        If File.Exists(Application.StartupPath & "\License.dat") = False Then
            If File.Exists(Application.StartupPath & "\ikm.solretor") = True Then
                modullericinact = System.IO.File.ReadLines(Application.StartupPath & "\ikm.solretor", System.Text.Encoding.Default).First
            End If
            If agustundencalisir = 1 Then
                MsgBox("Lisans Bulunamadı.Lisans İşlemleri İçin Programın Kullanıldığı Ana Bilgisayardan Programı Çalıştırınız...", MsgBoxStyle.Critical, "JALLEREN 2.0")
                System.Windows.Forms.Application.ExitThread()
                System.Windows.Forms.Application.Exit()
                programkapat()
            End If
            Dim readtext As String = ""
            readtext += "[RSTDATA]" + vbNewLine
            readtext += "SERINO=" + serinobul + vbNewLine
            readtext += "UPT=0" + vbNewLine
            readtext += "KK=0" + vbNewLine
            readtext += "LSN=15" + vbNewLine
            ' The date is converted to text with the current culture, and the same culture parses
            ' it back into lsbastarihici below.
            readtext += "TARIH=" + DateTime.Now.Date + vbNewLine
            readtext += "PROGRAMKODU=028" + vbNewLine
            readtext += "PROGRAM=SOLRETOR LOGO AKTARIM" + vbNewLine
            readtext += "VERSIYON=2.0" + vbNewLine
            readtext += "MODUL=" + modullericinact + vbNewLine
            readtext += "BAYIKOD=" + vbNewLine
            readtext += "BAYI=" + vbNewLine
            readtext += "ALTBAYIKOD=" + vbNewLine
            readtext += "ALTBAYI=" + vbNewLine
            readtext += "FIRMA=" + vbNewLine
            readtext += "YETKILI=" + vbNewLine
            readtext += "ADRES=" + vbNewLine
            readtext += "TEL=" + vbNewLine
            readtext += "GSM=" + vbNewLine
            readtext += "FAX=" + vbNewLine
            readtext += "EMAIL=" + vbNewLine
            readtext += "WEB=" + vbNewLine
            readtext += "VERGINO=" + vbNewLine
            readtext += "VERGIDAIRE=" + vbNewLine
            readtext += "IL=" + vbNewLine
            readtext += "ILCE=" + vbNewLine
            readtext += "MSG=" + vbNewLine
            readtext += "TRM=1" + vbNewLine
            System.IO.File.WriteAllText(Application.StartupPath + "\License.dat", sifrele(readtext), System.Text.Encoding.Default)
        End If

        Try
            Dim lisans As String = System.IO.File.ReadAllText(Application.StartupPath & "\License.dat", System.Text.Encoding.Default)
            Dim loadedlisans As String = sifrecoz(lisans)
            ' ReadINI takes a file path, so the decrypted text goes to the temporary "Appl" file;
            ' it is blanked after validation.
            System.IO.File.WriteAllText(tempath & "\Appl", loadedlisans, System.Text.Encoding.Default)
            Dim lssino As String = ReadINI("RSTDATA", "SERINO", tempath & "\Appl")
            sqlprogramserino = lssino
            Dim lstipi As String = ReadINI("RSTDATA", "UPT", tempath & "\Appl")
            Dim lslisanstipi As String = ReadINI("RSTDATA", "LSN", tempath & "\Appl")
            Dim lsbastarihi As String = ReadINI("RSTDATA", "TARIH", tempath & "\Appl")
            Dim lsprogramadi As String = ReadINI("RSTDATA", "PROGRAM", tempath & "\Appl")
            Dim lsprogramversiyonu As String = ReadINI("RSTDATA", "VERSIYON", tempath & "\Appl")
            Dim lisansmesaji As String = ReadINI("RSTDATA", "MSG", tempath & "\Appl")
            firma = ReadINI("RSTDATA", "FIRMA", tempath & "\Appl")
            bayi = ReadINI("RSTDATA", "BAYI", tempath & "\Appl")
            Try
                ' If TRM cannot be converted, terminalsayi falls back to 1.
                terminalsayi = ReadINI("RSTDATA", "TRM", tempath & "\Appl")
            Catch ex As Exception
                terminalsayi = 1
            End Try
            lisansmodul = ReadINI("RSTDATA", "MODUL", tempath & "\Appl")
            programaditex = lsprogramadi
            programverisyontex = lsprogramversiyonu
            updatesays = lstipi
            ' Implicit string-to-DateTime conversion; an unparsable TARIH throws and the outer
            ' Catch turns the result into 0.
            lsbastarihici = lsbastarihi
            ' A serial mismatch deletes License.dat and returns 0 at once, so the next start
            ' rebuilds the license from the service or as a new trial.
            If lssino <> serinobul And agustundencalisir = 0 Then
                MsgBox("Lisans Bu Bilgisayara Ait Değil. Lisans Ayarları Yapıldı.Yeni Lisansın Aktif Olabilmesi İçin Programı Yeniden Başlatınız...", MsgBoxStyle.Critical, "Lisans")
                Kill(Application.StartupPath & "\License.dat")
                lisesdurum = 0
                Return 0
            End If
            If lisansmesaji <> "" Then
                MsgBox(lisansmesaji, MsgBoxStyle.Critical, "Solretor Bilgi Mesajları")
            End If
            ' "Full" and "Full2" never expire, and any other value is a day count from TARIH; a
            ' non-numeric value makes CInt throw and the check fail.
            Select Case lslisanstipi
                Case "Full"
                    lisesdurum = 1
                    lisansbitistarihi = "Sınırsız"
                Case "Full2"
                    lisesdurum = 1
                    lisansbitistarihi = "Bayi Seti"
                Case Else
                    Dim lisansgun As Integer = CInt(lslisanstipi)
                    lisansbitistarihi = DateAdd(DateInterval.Day, lisansgun, lsbastarihici) + " Tarihinde Sona Erecektir."
                    ' Strict comparison: with a start on day 0 and LSN=15 the end is day 15, which
                    ' still passes, and day 16 fails.
                    If DateTime.Now.Date > DateAdd(DateInterval.Day, lisansgun, lsbastarihici) Then
                        lsnerrtex = "Lisans Süreniz Dolmuştur"
                        labelControl2.Text = "Lisans Süresi Doldu..."
                        lisesdurum = 0
                        ' Cleared so an expired license does not go on to offer an update.
                        updatesays = ""
                    End If

            End Select

        Catch ex As Exception
            ' The exception message replaces any earlier error codes in lsnerrtex.
            lsnerrtex = Err.Description
            lisesdurum = 0
        End Try
        ' UPT=1 marks a pending update; accepting it ends the application inside guncellemeal.
        If updatesays = "1" Then
            System.Windows.Forms.Application.DoEvents()
            guncellemeal()
        End If

        ' Blanks the temporary copy so decrypted license text is not left in the temp folder.
        System.IO.File.WriteAllText(tempath & "\Appl", "", System.Text.Encoding.Default)
        ' The license fields are reported to the service after every check that reaches this
        ' point, including expired ones.
        lisansdosyagonder()
        ' An empty FIRMA opens the registration dialog, and the check fails unless
        ' programkayityapildimi is non-zero once the dialog closes.
        If firma = "" Then
            programkayityapildimi = 0
            MsgBox("Program Kayıt Yapılması Gerekiyor...", MsgBoxStyle.Exclamation, "Dikkat")
            programkayit.ShowDialog()
            programkayit.Dispose()
            If programkayityapildimi = 0 Then
                lsnerrtex = "Program Kaydı Yapılmamıştır."
                lisesdurum = 0
            End If
        End If
        Return lisesdurum
    End Function
    ''' <summary>
    ''' Asks the service for this machine's license; a reply other than "" or "err" is encrypted and
    ''' overwrites License.dat, while an exception, "err" or an empty reply leaves the existing file
    ''' unchanged.
    ''' </summary>
    Public Function lisansdosyaal() As Integer
        Dim degerial As String = ""
        labelControl2.Text = "Lisans Kontrolü Yapılıyor..."
        ' With the flag set, the local file is used as is and the service is not contacted.
        If agustundencalisir = 1 Then
            Return 1
        End If
        Dim badeger As String = ""
        Try
            badeger = servis.dosyagondersql("SERVICE_PASSWORD", serinobul)
        Catch ex As Exception
            Return 1
        End Try
        If badeger = "err" Then
            Return 1
        End If
        If badeger <> "" Then
            File.WriteAllText(Application.StartupPath & "\License.dat", sifrele(badeger), System.Text.Encoding.Default)
        End If

        File.WriteAllText(tempath & "\Appl", "", System.Text.Encoding.Default)
        Return 1
    End Function


    ''' <summary>
    ''' Decrypts License.dat into the temporary file and sends its fields to dosyaalsql in a fixed
    ''' positional order, with the fourth argument always "0" where KK would sit; any error is
    ''' swallowed so reporting never blocks startup.
    ''' </summary>
    Public Sub lisansdosyagonder()
        Dim lsupt As String = ""
        Dim lssino As String

        Try
            Dim lisans As String = System.IO.File.ReadAllText(Application.StartupPath & "\License.dat", System.Text.Encoding.Default)
            Dim loadedlisans As String = sifrecoz(lisans)
            System.IO.File.WriteAllText(tempath & "\Appl", loadedlisans, System.Text.Encoding.Default)
            lssino = ReadINI("RSTDATA", "SERINO", tempath & "\Appl")
            lsupt = ReadINI("RSTDATA", "UPT", tempath & "\Appl")

            servis.dosyaalsql("SERVICE_PASSWORD", _
            ReadINI("RSTDATA", "SERINO", tempath & "\Appl"), _
            ReadINI("RSTDATA", "UPT", tempath & "\Appl"), _
            "0", _
            ReadINI("RSTDATA", "LSN", tempath & "\Appl"), _
            ReadINI("RSTDATA", "TARIH", tempath & "\Appl"),
            ReadINI("RSTDATA", "PROGRAMKODU", tempath & "\Appl"), _
            ReadINI("RSTDATA", "PROGRAM", tempath & "\Appl"),
            ReadINI("RSTDATA", "VERSIYON", tempath & "\Appl"),
            ReadINI("RSTDATA", "MODUL", tempath & "\Appl"),
            ReadINI("RSTDATA", "BAYIKOD", tempath & "\Appl"),
            ReadINI("RSTDATA", "BAYI", tempath & "\Appl"),
            ReadINI("RSTDATA", "ALTBAYIKOD", tempath & "\Appl"),
            ReadINI("RSTDATA", "ALTBAYI", tempath & "\Appl"),
            ReadINI("RSTDATA", "FIRMA", tempath & "\Appl"),
            ReadINI("RSTDATA", "YETKILI", tempath & "\Appl"),
            ReadINI("RSTDATA", "ADRES", tempath & "\Appl"),
            ReadINI("RSTDATA", "TEL", tempath & "\Appl"),
            ReadINI("RSTDATA", "GSM", tempath & "\Appl"),
            ReadINI("RSTDATA", "FAX", tempath & "\Appl"),
            ReadINI("RSTDATA", "EMAIL", tempath & "\Appl"),
            ReadINI("RSTDATA", "WEB", tempath & "\Appl"),
            ReadINI("RSTDATA", "VERGINO", tempath & "\Appl"),
            ReadINI("RSTDATA", "VERGIDAIRE", tempath & "\Appl"),
            ReadINI("RSTDATA", "IL", tempath & "\Appl"),
            ReadINI("RSTDATA", "ILCE", tempath & "\Appl"),
            ReadINI("RSTDATA", "MSG", tempath & "\Appl"),
            ReadINI("RSTDATA", "TRM", tempath & "\Appl"))
            ' Blanks the temporary copy once the fields have been sent.
            System.IO.File.WriteAllText(tempath & "\Appl", "", System.Text.Encoding.Default)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' On confirmation, downloads update.exe into the startup folder and waits for it, then
    ''' rewrites UPT=0 in the license so the prompt is not repeated. It then reports the license
    ''' again, starts update.exe and exits the application.
    ''' </summary>
    Public Sub guncellemeal()
        If XtraMessageBox.Show("Program Güncellemesi Var.Şimdi Yapılsınmı?", "Güncelleme", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Built on the host chosen in Load, so the update comes from the same server as the
        ' license service.
        Dim myadres1 As String = "http://" & guncellemeipadresi & ":55/download/logoaktarim2/"
        Dim myWebClient1 As New WebClient()
        Dim myWebClient2 As New WebClient()
        Dim myWebClient3 As New WebClient()
        Dim myWebClient4 As New WebClient()

        ' The shared handlers drive the progress bar and set downbitis when a download finishes.
        AddHandler myWebClient1.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler myWebClient1.DownloadFileCompleted, AddressOf client_DownloadCompleted
        AddHandler myWebClient2.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler myWebClient2.DownloadFileCompleted, AddressOf client_DownloadCompleted
        AddHandler myWebClient3.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler myWebClient3.DownloadFileCompleted, AddressOf client_DownloadCompleted
        AddHandler myWebClient4.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler myWebClient4.DownloadFileCompleted, AddressOf client_DownloadCompleted
        myWebClient1.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
        myWebClient2.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
        myWebClient3.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
        myWebClient4.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")

        downbitis = 0
        ProgressBar1.EditValue = 0
        Me.labelControl2.Text = "İndiriliyor..."
        ProgressBar1.Visible = True

        downbitis = 0
        ProgressBar1.EditValue = 0
        myWebClient2.DownloadFileAsync(New Uri(myadres1 & "update.exe"), Application.StartupPath & "\update.exe")
        ' DoEvents keeps the message loop running so the progress and completion events can fire;
        ' completion is raised on error or cancel as well, so the loop also ends in those cases.
        Do While downbitis = 0
            System.Windows.Forms.Application.DoEvents()
        Loop
        Try
            Dim lisans As String = System.IO.File.ReadAllText(Application.StartupPath & "\License.dat", System.Text.Encoding.Default)
            Dim loadedlisans As String = sifrecoz(lisans)
            System.IO.File.WriteAllText(tempath & "\Appl", loadedlisans, System.Text.Encoding.Default)
            ' Clears the update flag in the decrypted copy, which is then re-encrypted back into
            ' License.dat.
            WriteINI("RSTDATA", "UPT", "0", tempath & "\Appl")
            Dim lisansindi As String = System.IO.File.ReadAllText(tempath & "\Appl", System.Text.Encoding.Default)
            System.IO.File.WriteAllText(Application.StartupPath & "\License.dat", sifrele(lisansindi), System.Text.Encoding.Default)
            lisansdosyagonder()
        Catch
            XtraMessageBox.Show("Güncelleme Yapılamadı...8", "Hata", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End Try
        ProgressBar1.EditValue = 0
        ProgressBar1.Visible = False
        Try
            ' The running program closes right after launching update.exe; if the launch throws,
            ' the error is ignored and the splash continues.
            System.Diagnostics.Process.Start(Application.StartupPath & "\update.exe")
            System.Windows.Forms.Application.ExitThread()
            System.Windows.Forms.Application.Exit()
            programkapat()
        Catch
        End Try
    End Sub
    Private Sub client_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        ' ProgressPercentage runs from 0 to 100, matching the bar's value.
        ProgressBar1.EditValue = e.ProgressPercentage
    End Sub

    Private Sub client_DownloadCompleted(ByVal sender As Object, ByVal e As ComponentModel.AsyncCompletedEventArgs)
        ' Sets the flag whether the download succeeded or not; e.Error is not examined.
        downbitis = 1
    End Sub
    ''' <summary>
    ''' Reads the serials of the disk, baseboard, BIOS and CPU through WMI, concatenates them with
    ''' the constant suffix, and hashes the result as hex using zyzt with MD5 and that constant as
    ''' the key. Each query keeps the value of the last object returned, and a failed query leaves
    ''' its value empty.
    ''' </summary>
    Function seriyap() As String
        Me.labelControl2.Text = "Başlatılıyor......"

        Dim sino As String = ""
        Dim mbserino As String = ""
        Dim ethmacno1 As String = ""
        Dim bioserino As String = ""
        Dim ethmacno2 As String = ""
        Dim ethmacno As String = ""
        Dim canmacno As String = ""
        Dim cpuserino As String = ""
        Dim walmacno As String = ""
        Try
            ' Only the entry whose Tag contains PHYSICALDRIVE0 is used.
            Dim query1 As New ManagementObjectSearcher("select Tag,SerialNumber from Win32_PhysicalMedia Where Tag LIKE '%PHYSICALDRIVE0%'")
            For Each pc As ManagementBaseObject In query1.Get
                mbserino = Trim(CStr(pc.Properties("SerialNumber").Value))
            Next
        Catch
            mbserino = ""
        End Try

        Try
            Dim query2 As New ManagementObjectSearcher("select * from Win32_BaseBoard")
            For Each pc As ManagementBaseObject In query2.Get
                canmacno = Trim(CStr(pc.Properties("SerialNumber").Value))
            Next
        Catch
            canmacno = ""
        End Try
        Try
            Dim query3 As New ManagementObjectSearcher("select * from Win32_BIOS")
            For Each pc As ManagementBaseObject In query3.Get
                bioserino = Trim(CStr(pc.Properties("SerialNumber").Value))
            Next
        Catch
            bioserino = ""
        End Try
        Try
            Dim query4 As New ManagementObjectSearcher("select * from Win32_Processor")
            For Each pc As ManagementBaseObject In query4.Get
                cpuserino = Trim(CStr(pc.Properties("ProcessorId").Value))
            Next
        Catch
            cpuserino = ""
        End Try

        Try
            Dim provider As Algorithm = Algorithm.MD5
            Dim content As String = String.Empty
            Dim key As String = String.Empty
            Dim seed As String = String.Empty
            Dim xa1, xa2, xa3, xa4 As String
            xa1 = ""
            xa2 = ""
            xa3 = ""
            xa4 = ""
            If mbserino <> "" Then
                xa1 = mbserino
            End If
            If bioserino <> "" Then
                xa2 = bioserino
            End If
            If canmacno <> "" Then
                xa3 = canmacno
            End If
            If cpuserino <> "" Then
                xa4 = cpuserino
            End If
            ' The BIOS serial alone is not enough; if the disk, baseboard and CPU values are all
            ' empty, the program closes.
            If xa1 = "" And xa3 = "" And xa4 = "" Then
                sino = ""
                MsgBox("Program Serino Üretilemedi...1")
                programkapat()
            End If
            ' The order is disk, baseboard, CPU, BIOS and then the constant, and any reordering
            ' changes every serial.
            content = Trim(xa1) & Trim(xa3) & Trim(xa4) & Trim(xa2) & serinoicinprogram
            seed = serinoicinprogram
            zyzt.EncryptionAlgorithm = provider
            zyzt.Encoding = zyzt.EncodingType.HEX
            zyzt.Key = seed
            ' sino is set only when GenerateHash succeeds, and otherwise stays empty.
            If zyzt.GenerateHash(content) Then sino = zyzt.Content
            zyzt.Clear()
            programserinumarasi = sino
        Catch
            sino = ""
            MsgBox("Program Serino Üretilemedi...2")
            programkapat()
        End Try

        Return sino
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ' Closes the application through programkapat.
        programkapat()
    End Sub
End Class
