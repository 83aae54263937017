' Holds the application-wide state that forms share through one module: selection references and
' query strings passed between screens, error lists and completion flags for the jalviro and
' ralvilor groups and the unprefixed group, and the current user's rights. It also provides helper
' routines for number and date text, SQL quoting, logging, permissions, encryption, INI access and
' time conversion. The per-user permission rows must be loaded by fiayyukle, after kullaniciref is
' set, before fiaybul is called, because fiaybul filters only that in-memory table. The SQL
' helpers run on the command and connection imported from sqlservermodul, so that connection must
' already be open.
Imports System.Text
Imports System.Runtime.InteropServices
Imports JALLEREN.sqlservermodul
Imports System.Data.SqlClient

Module degiskenler
    ' Rapor tip ve uzantılarını belirler
    Public programaditex As String
    Public programverisyontex As String
    Public donemtarihi1 As Date
    Public donemtarihi2 As Date
    Public Raporfiletip As String
    Public Raporacfiletip As String
    Public Raporfarklikaydetadi As String
    Public rapordosyaadi As String
    Public rapordosyaadifilename As String
    Public servis As New JALLEREN.WebReference.Service1
    Public lisansbitistarihi As String = ""
    Public recetekopyala As Integer = 0
    Public uretimkopyala As Integer = 0
    Public Recetedenuretimyap As String = "0"
    Public uretimtamamlamak As String = "0"
    ''' <summary>
    ''' The string "0" is converted to the Double 0 when the module initialises.
    ''' </summary>
    Public logomalzemefiyat As Double = "0"
    Public logomalzemeref As String = ""
    Public logomalzemebirimref As String = ""
    Public logomalzemefiyattip As String = ""
    Public logofiyatcariref As String = ""
    Public logofisislemetip As Integer = 0
    Public ozkodyetkikodusec As String = ""
    Public logolistedenfiyatbultipi As Integer = 0
    Public fiyatyeri As String = ""

    'Listeleme işlemlerinde kullanılan sorgu degişkenleri

    Public maskkusur As String = "n2"
    Public recetesecimref As String
    Public recetesecreceteref As String
    Public masrafsecimref As String
    Public masrafsecimkod As String
    Public malzemesecimref As String
    Public malzemesecimbirimset As String
    Public malzemesecimkod As String
    Public muhasebehesapkodu As String
    Public muhasebehesapack As String
    Public muhasebehesapref As String
    Public uretimsecimref As String
    Public uretimcarino As String
    Public uretimcarinuvan As String
    Public uretimcariref As String
    Public siparisno As String
    Public arabulsql As String
    Public arabulsql2 As String
    Public arabulsqltip As String
    Public filtretip As String
    Public filtrearamasql As String
    Public sipfiltrearamasql As String
    Public uretimbakiyebaslatmaonay As Integer
    Public logtip As String
    Public logharref As String
    Public fisislemehata As String
    Public kulhesapref As String = ""
    ''' <summary>
    ''' Holds one character per permission, and yetkiler reads the character at the position given
    ''' by a girisyetki value; "1" at that position grants the right.
    ''' </summary>
    Public kullaniciyekileri As String = ""
    Public kullanicidegistir As Integer = 0
    Public sqlayardegistir As Integer = 0
    Public sqlayardansonraacilankullanici As Integer = 0
    ''' <summary>
    ''' The value "1" makes fiaybul grant access without a lookup; the value is also written into
    ''' each log row and used as the REF filter in fiayyukle.
    ''' </summary>
    Public kullaniciref As String = ""
    Public girisyapankullanici As String = ""
    Public depobakiyemesajonay As Boolean = False

    Public ihtiyaclistesitipi As Integer = 0

    ''' <summary>
    ''' Filled by fiayyukle with the current user's YETKI rows and searched by fiaybul; all seven
    ''' columns are untyped, so they hold strings.
    ''' </summary>
    Public firmaisyeriambardata As New DataTable
    Public ozelyetkikodukodtip As Integer = 0
    Public uretiminceleme As Integer = 0
    Public fiyatisyeri As Integer = 0
    Public ondalikno As Integer = 2
    Public grupilksecimref As String = ""
    ''' <summary>
    ''' Starts at -1, which is not a valid row index.
    ''' </summary>
    Public grupilksecimrow As Integer = -1
    Public uretimgrubusecimref As String = ""
    Public receteacma As Integer = 0
    Public masrafacma As Integer = 0
    Public programkayityapildimi As Integer = 0
    Public uretimyontemi As Integer = 0

    Public siparisrefleri As New List(Of String)
    Public siparisekraniacmayeri As Integer = 0
    Public uretimdensiparissecme As Integer = 0
    ''' <summary>
    ''' The Integer 0 is converted to the string "0" here.
    ''' </summary>
    Public uretimdensiparissecmemamulref As String = 0
    Public uretimdenrecetesecimidata As New DataTable
    Public siparisuretimolusturma As Integer = 0
    Public guncellemeipadresi As String = ""
    ''' <summary>
    ''' When this is 1, fiaybul grants access without looking at the permission table.
    ''' </summary>
    Public servissifregirisi As Integer = 0

    Public alimfaturareferans As Integer = 0
    Public alimfaturalinereferans As Integer = 0
    Public sqlprogramserino As String = ""
    Public terminalsayi As Integer = 0
    Public objectmesaj As String = ""
    Public objectbaglanti As Boolean = False
    Public objectkullanicino As String = ""
    Public mamulunreceteleri As String = ""

    Public lisansmodul As String = ""

    Public jgfatselectid As String = ""
    Public jalvirofatselectid As String = ""
    Public ralvilorfatselectid As String = ""

    ''' <summary>
    ''' A VB bound of 10 gives eleven elements, indexes 0 to 10; the same holds for the other (10)
    ''' arrays below.
    ''' </summary>
    Public faturahatalist(10) As String
    Public birimhataları As String = ""
    Public faturabulquery As String = ""
    Public stokhatalist(10) As String
    Public stokbulquery As String = ""

    Public caribulquery As String = ""
    Public carifisbulquery As String = ""
    Public kasafisbulquery As String = ""
    Public ceksenetbulquery As String = ""

    Public FATKONHATALIST As New List(Of String)
    Public CARIHATALIST As New List(Of String)
    Public ODMPLANHATALIST As New List(Of String)
    Public TICISLGRPHATALIST As New List(Of String)
    Public SATELHATALIST As New List(Of String)
    Public MLZHATALIST As New List(Of String)
    Public BIRIMSETHATALIST As New List(Of String)
    Public BIRIMHATALIST As New List(Of String)
    Public ISYERIHATALIST As New List(Of String)
    Public AMBARHATALIST As New List(Of String)
    Public SATIRAMBARHATALIST As New List(Of String)
    Public STOKMLZHATALIST As New List(Of String)
    Public STOKBIRIMSETHATALIST As New List(Of String)
    Public STOKBIRIMHATALIST As New List(Of String)
    Public CARIHESAPHATALIST As New List(Of String)
    Public CARIMUHASEBEHATALIST As New List(Of String)

    Public CARIFISCARIHATALIST As New List(Of String)
    Public CARIFISISYERIHATALIST As New List(Of String)
    Public CARIFISSATELHATALIST As New List(Of String)
    Public CARIFISBANKAHATALIST As New List(Of String)

    Public KASAFISCARIHATALIST As New List(Of String)
    Public KASAFISISYERIHATALIST As New List(Of String)
    Public KASAFISSATELHATALIST As New List(Of String)
    Public KASAFISKASAHATALIST As New List(Of String)

    Public CEKSENETCARIHATALIST As New List(Of String)
    Public CEKSENETISYERIHATALIST As New List(Of String)
    Public CEKSENETSATELHATALIST As New List(Of String)
    Public CEKSENETBANKAHATALIST As New List(Of String)

    Public jalvirofaturahatalist(10) As String
    Public jalvirobirimhataları As String = ""
    Public jalvirofaturabulquery As String = ""
    Public jalvirostokhatalist(10) As String
    Public jalvirostokbulquery As String = ""
    Public jalvirocaribulquery As String = ""
    Public jalvirocarifisbulquery As String = ""
    ' JALVIRO
    Public jalviroFATKONHATALIST As New List(Of String)
    Public jalviroCARIHATALIST As New List(Of String)
    Public jalviroODMPLANHATALIST As New List(Of String)
    Public jalviroTICISLGRPHATALIST As New List(Of String)
    Public jalviroSATELHATALIST As New List(Of String)
    Public jalviroMLZHATALIST As New List(Of String)
    Public jalviroBIRIMSETHATALIST As New List(Of String)
    Public jalviroBIRIMHATALIST As New List(Of String)
    Public jalviroISYERIHATALIST As New List(Of String)
    Public jalviroAMBARHATALIST As New List(Of String)
    Public jalviroSATIRAMBARHATALIST As New List(Of String)

    Public jalviroSTOKMLZHATALIST As New List(Of String)
    Public jalviroSTOKBIRIMSETHATALIST As New List(Of String)
    Public jalviroSTOKBIRIMHATALIST As New List(Of String)
    Public jalviroCARIHESAPHATALIST As New List(Of String)
    Public jalviroCARIMUHASEBEHATALIST As New List(Of String)
    Public jalviroCARIFISCARIHATALIST As New List(Of String)
    Public jalviroCARIFISISYERIHATALIST As New List(Of String)
    Public jalviroCARIFISSATELHATALIST As New List(Of String)
    Public jalviroCARIFISBANKAHATALIST As New List(Of String)


    Public ralvilorfaturahatalist(10) As String
    Public ralvilorbirimhataları As String = ""
    Public ralvilorfaturabulquery As String = ""
    Public ralvilorstokhatalist(10) As String
    Public ralvilorstokbulquery As String = ""
    Public ralvilorcaribulquery As String = ""
    Public ralvilorcarifisbulquery As String = ""
    Public ralvilorFATKONHATALIST As New List(Of String)
    Public ralvilorCARIHATALIST As New List(Of String)
    Public ralvilorODMPLANHATALIST As New List(Of String)
    Public ralvilorTICISLGRPHATALIST As New List(Of String)
    Public ralvilorSATELHATALIST As New List(Of String)
    Public ralvilorMLZHATALIST As New List(Of String)
    Public ralvilorBIRIMSETHATALIST As New List(Of String)
    Public ralvilorBIRIMHATALIST As New List(Of String)
    Public ralvilorISYERIHATALIST As New List(Of String)
    Public ralvilorAMBARHATALIST As New List(Of String)
    Public ralvilorSATIRAMBARHATALIST As New List(Of String)

    Public ralvilorSTOKMLZHATALIST As New List(Of String)
    Public ralvilorSTOKBIRIMSETHATALIST As New List(Of String)
    Public ralvilorSTOKBIRIMHATALIST As New List(Of String)
    Public ralvilorCARIHESAPHATALIST As New List(Of String)
    Public ralvilorCARIMUHASEBEHATALIST As New List(Of String)
    Public ralvilorCARIFISCARIHATALIST As New List(Of String)
    Public ralvilorCARIFISISYERIHATALIST As New List(Of String)
    Public ralvilorCARIFISSATELHATALIST As New List(Of String)
    Public ralvilorCARIFISBANKAHATALIST As New List(Of String)

    ''' <summary>
    ''' These four fields are declared without a type and are therefore Object; objectbaglan stores
    ''' a late-bound COM object in lg.
    ''' </summary>
    Public logoversiyonmajor
    Public logoversiyonminor
    Public logoversiyonrelease
    Public lg

    Public faturaaramatamam As Boolean
    Public stokaramatamam As Boolean
    Public cariaramatamam As Boolean
    Public carifisaramatamam As Boolean
    Public kasafisaramatamam As Boolean
    Public ceksenetaramatamam As Boolean

    Public faturaparametretamam As Boolean
    Public carifisparametretamam As Boolean
    Public kasafisparametretamam As Boolean
    Public ceksenetparametretamam As Boolean


    Public jalvirofaturaaramatamam As Boolean
    Public jalvirostokaramatamam As Boolean
    Public jalvirocariaramatamam As Boolean
    Public jalvirocarifisaramatamam As Boolean

    Public jalvirofaturaparametretamam As Boolean
    Public jalvirocarifisparametretamam As Boolean


    Public ralvilorfaturaaramatamam As Boolean
    Public ralvilorstokaramatamam As Boolean
    Public ralvilorcariaramatamam As Boolean
    Public ralvilorcarifisaramatamam As Boolean

    Public ralvilorfaturaparametretamam As Boolean
    Public ralvilorcarifisparametretamam As Boolean

    ''' <summary>
    ''' Each value is a 1-based character position in kullaniciyekileri, so changing a number
    ''' changes which flag character is checked.
    ''' </summary>
    Enum girisyetki As Integer
        ReçeteEkle = 1
        ReçeteDeğiştir = 2
        ReçeteSil = 3
        ReçeteÜretimeEkle = 4
        ReçeteYazdır = 5
        ÜretimEkle = 6
        ÜretimDeğiştir = 7
        ÜretimSil = 8
        ÜretimBaşlat = 9
        ÜretimTamamla = 10
        ÜretimGerial = 11
        Üretimİptal = 12
        ÜretimYazdır = 13
        Gruplama = 14
        MasrafEkle = 15
        MasrafDeğiştir = 16
        MasrafSil = 17
        FiyatlarıGörebilir = 18
        LogKayitlari = 19
        Ayarlar = 20
        YazdırmaTasarımı = 21
        KullanıcıHesapları = 22
        ProgramKayıt = 23
    End Enum

    ''' <summary>
    ''' Cuts off decimals instead of rounding, and only when the number's text uses a comma
    ''' separator: in a comma culture 3.14159 with round 2 becomes "3,14159", then "3,14". With no
    ''' comma, index (1) of the split is missing, the exception is caught and the full text is
    ''' returned unchanged.
    ''' </summary>
    Public Function CRound(ByVal rakam As Double, ByVal round As Integer)
        Dim texx As String = rakam
        Dim son, texx1, texx2 As String
        Try
            texx1 = Split(texx, ",")(0)
            texx2 = Split(texx, ",")(1)
            son = texx1 & "," & Mid(texx2, 1, round)
        Catch
            son = texx
        End Try
        Return son
    End Function

    ''' <summary>
    ''' Turns comma-decimal text into dot-decimal text by first removing dots as thousand
    ''' separators: "1.234,56" becomes "1234,56", then "1234.56". On any exception it returns "0".
    ''' </summary>
    Public Function CVn(ByVal rakam) ' virgülden noktaya çevir 
        Dim texx As String = rakam
        Try
            texx = Replace(texx, ".", "")
            texx = Replace(texx, ",", ".")
        Catch
            texx = 0
        End Try
        Return texx
    End Function

    ''' <summary>
    ''' Does the reverse of CVn: commas are removed as thousand separators, then dots become commas,
    ''' so "1,234.56" becomes "1234.56", then "1234,56".
    ''' </summary>
    Public Function CNv(ByVal rakam) ' noktadan virgüle çevir 
        Dim texx As String = rakam
        Try
            texx = Replace(texx, ",", "")
            texx = Replace(texx, ".", ",")
        Catch
            texx = 0
        End Try
        Return texx
    End Function

    ''' <summary>
    ''' Returns only the date part, or Nothing when CDate cannot convert the value, for example
    ''' empty text.
    ''' </summary>
    Public Function datenathing(ByVal data)
        'tarih bos ise bos döndürür
        Dim texx
        Try
            texx = (CDate(data)).Date
        Catch
            texx = Nothing
        End Try
        Return texx
    End Function

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. a'b
    ''' becomes a''b.
    ''' </summary>
    Public Function sqltirnak(ByVal data As String)
        Return Replace(data, "'", "''")
    End Function

    ''' <summary>
    ''' Mid is 1-based. With kullaniciyekileri "1101", ReçeteSil (3) reads "0" and returns False. A
    ''' string shorter than the position gives "" and also returns False.
    ''' </summary>
    Public Function yetkiler(ByVal girisyetki As degiskenler.girisyetki) As Boolean
        Dim texx As String
        texx = Mid(kullaniciyekileri, girisyetki, 1)
        If texx = "1" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes six values into LOG in the table's column order, with the current time in the current
    ''' culture's text format. Any error closes the reader and returns quietly, so a failed log
    ''' write never interrupts the caller.
    ''' </summary>
    Public Sub logkaydet(ByVal tip, ByVal hrref, ByVal hrack, ByVal ack)
        Try
            rcmd.Connection = rcon
            rcmd.CommandText = "INSERT INTO LOG VALUES('" & sqltirnak(tip) & "','" & sqltirnak(hrref) & "','" & sqltirnak(hrack) & "','" & DateTime.Now & "','" & sqltirnak(kullaniciref) & "','" & sqltirnak(ack) & "')"
            rs = rcmd.ExecuteReader
            rs.Close()
        Catch
            rs.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Clears columns and rows before adding them again, so repeated calls do not duplicate them;
    ''' the column order must match the indexes used in the read loop.
    ''' </summary>
    Public Sub fiayyukle()
        firmaisyeriambardata.Columns.Clear()
        firmaisyeriambardata.Rows.Clear()
        firmaisyeriambardata.Columns.Add("ref")
        firmaisyeriambardata.Columns.Add("tip")
        firmaisyeriambardata.Columns.Add("fno")
        firmaisyeriambardata.Columns.Add("ino")
        firmaisyeriambardata.Columns.Add("ano")
        firmaisyeriambardata.Columns.Add("find")
        firmaisyeriambardata.Columns.Add("drm")
        Try
            Dim dr As DataRow
            rcmd.Connection = rcon
            ' Loads only the current user's rows whose TIP is not '0'.
            rcmd.CommandText = "SELECT * FROM YETKI Where REF='" & sqltirnak(kullaniciref) & "' AND TIP<>'0'"
            rs = rcmd.ExecuteReader
            While rs.Read
                dr = firmaisyeriambardata.NewRow
                dr(0) = rs("REF")
                dr(1) = rs("TIP")
                dr(2) = rs("FNO")
                dr(3) = rs("INO")
                dr(4) = rs("ANO")
                dr(5) = rs("FIND")
                dr(6) = rs("DRM")
                firmaisyeriambardata.Rows.Add(dr)
            End While
        Catch
            rs.Close()
        End Try
        rs.Close()
    End Sub

    ''' <summary>
    ''' Returns 1 at once for user "1" or a service-password session. Otherwise it builds a
    ''' DataTable.Select filter from the non-empty arguments and returns the drm of the first
    ''' matching row. It returns 0 when no row matches or when the filter or the conversion fails.
    ''' </summary>
    Public Function fiaybul(ByVal tipara As String, ByVal firmaara As String, ByVal isyeriara As String _
                            , ByVal ambarara As String) As Integer
        Dim texx As String = ""
        Dim drm As Integer = 0

        If kullaniciref = "1" Then
            drm = 1
            Return drm
        End If

        If servissifregirisi = 1 Then
            drm = 1
            Return drm
        End If

        Try

            If tipara <> "" Then
                texx = texx & " tip = '" & tipara & "'"
            End If
            ' When the firm is the first non-empty argument, both Ifs run: firm "5" alone gives "
            ' fno = '5' And fno = '5'", which selects the same rows as one condition. The isyeri
            ' and ambar blocks behave the same way.
            If firmaara <> "" Then
                If texx = "" Then
                    texx = texx & " fno = '" & firmaara & "'"
                End If
                If texx <> "" Then
                    texx = texx & " And fno = '" & firmaara & "'"
                End If
            End If
            If isyeriara <> "" Then
                If texx = "" Then
                    texx = texx & " ino = '" & isyeriara & "'"
                End If
                If texx <> "" Then
                    texx = texx & " And ino = '" & isyeriara & "'"
                End If
            End If
            If ambarara <> "" Then
                If texx = "" Then
                    texx = texx & " ano = '" & ambarara & "'"
                End If
                If texx <> "" Then
                    texx = texx & " And ano = '" & ambarara & "'"
                End If
            End If
            ' An empty filter, with all four arguments blank, makes Select return every row, so
            ' the first row's drm decides. Tip "1" and ambar "3" give " tip = '1' And ano = '3'".
            Dim results As DataRow() = firmaisyeriambardata.Select(texx)
            For Each row As DataRow In results
                drm = row.Item("drm")
                Return drm
            Next
            Return drm
        Catch
            Return drm
        End Try

    End Function

    ''' <summary>
    ''' Sets up the shared zyzt object with Rijndael, Base64 and a fixed key, then encrypts. On
    ''' failure it returns the exception message in place of ciphertext. The key literal must stay
    ''' identical to the one in sifrecoz, or values cannot be decrypted.
    ''' </summary>
    Public Function sifrele(ByVal tex) As String
        Dim tex2, tex3, tex4 As String

        tex2 = String.Empty
        tex3 = String.Empty
        tex4 = String.Empty
        tex2 = tex

        tex4 = "<ENCRYPTION_KEY>" 'BUTUN KONTROLLER BURDAN YAPILIR
        With zyzt
            .EncryptionAlgorithm = .Algorithm.Rijndael
            .Encoding = .EncodingType.BASE_64
            .Key = tex4

            ' On success the encrypted text is read from Content; Clear is called before returning
            ' so that the next caller starts from its own settings.
            If .EncryptString(tex2) Then
                sifrele = .Content
            Else
                sifrele = .CryptoException.Message
            End If

            .Clear()

        End With

    End Function

    ''' <summary>
    ''' Mirrors sifrele: the input goes into Content and DecryptString replaces it with plain text.
    ''' On failure the exception message is returned, which the caller cannot tell apart from a
    ''' decrypted value by type.
    ''' </summary>
    Public Function sifrecoz(ByVal tex) As String
        Dim tex2, tex3, tex4 As String

        tex2 = String.Empty
        tex3 = String.Empty
        tex4 = String.Empty

        tex4 = "<ENCRYPTION_KEY>" 'BUTUN KONTROLLER BURDAN YAPILIR
        With zyzt
            .EncryptionAlgorithm = .Algorithm.Rijndael
            .Encoding = .EncodingType.BASE_64
            .Key = tex4
            .Content = tex

            If .DecryptString() Then
                sifrecoz = .Content
            Else
                sifrecoz = .CryptoException.Message
            End If

            .Clear()

        End With
    End Function

    ''' <summary>
    ''' Uses the caller's key with a fixed suffix appended; decryptkey must append the same suffix
    ''' for a round trip to work.
    ''' </summary>
    Public Function cryptkey(ByVal tex, ByVal key) As String

        Dim tex2, tex3, tex4 As String

        tex2 = String.Empty
        tex3 = String.Empty
        tex4 = String.Empty
        tex2 = tex

        With zyzt
            .EncryptionAlgorithm = .Algorithm.Rijndael
            .Encoding = .EncodingType.BASE_64
            .Key = key & "<KEY_SUFFIX>"

            If .EncryptString(tex2) Then
                cryptkey = .Content
            Else
                cryptkey = .CryptoException.Message
            End If

            .Clear()

        End With
    End Function

    ''' <summary>
    ''' On failure it returns the fixed marker "hataliokuma", which callers can compare against,
    ''' unlike sifrecoz.
    ''' </summary>
    Public Function decryptkey(ByVal tex, ByVal key) As String

        Dim tex3, tex4 As String

        tex3 = String.Empty
        tex4 = String.Empty

        With zyzt
            .EncryptionAlgorithm = .Algorithm.Rijndael
            .Encoding = .EncodingType.BASE_64
            .Key = key & "<KEY_SUFFIX>"
            .Content = tex

            If .DecryptString Then
                decryptkey = .Content
            Else
                decryptkey = "hataliokuma"
            End If

            .Clear()

        End With
    End Function

    ' Sql server da dbdeki ini tipinde sistem değiştirirken kullanılan değişkenler

    Public Function ReadINI(ByVal iSection As String, ByVal iKeyName As String, ByVal iFileName As String)
        ' Reads through a 1024-character buffer, so longer values come back cut to the buffer
        ' size; a missing key yields the empty default. Exceptions show a message box and return
        ' Nothing.
        Try
            Dim iSize As Integer
            Dim iBuffer As StringBuilder = New StringBuilder(1024)
            Dim iDefault As String = ""
            iSize = GetPrivateProfileString(iSection, iKeyName, iDefault, iBuffer, iBuffer.Capacity, iFileName)
            Return iBuffer.ToString
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Errors from the profile write are swallowed, so a failed write is not reported.
    ''' </summary>
    Public Sub WriteINI(ByVal iSection As String, ByVal iKeyName As String, ByVal iNewString As String, ByVal iFileName As String)
        Try
            Dim result As String
            result = WritePrivateProfileString(iSection, iKeyName, iNewString, iFileName)
        Catch
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Finds its own process by id and kills it, which ends the program without normal shutdown or
    ''' form closing events.
    ''' </summary>
    Public Sub programkapat()
        Dim currentProcessId = Process.GetCurrentProcess().Id
        For Each prc As Process In Process.GetProcesses
            If prc.Id = currentProcessId Then
                prc.Kill()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates the COM object by ProgID through late binding and first calls logout and disconnect.
    ''' It then logs in with the given user and password and the firm and period values Rstfirma and
    ''' Rstdonem. Callers read the outcome from objectmesaj and objectbaglanti. Any exception, such
    ''' as an unregistered ProgID, is caught and its description appended to the message.
    ''' </summary>
    Public Sub objectbaglan(ByVal user, ByVal pass)
        Dim rev As String = ""
        Try
            lg = CreateObject("UnityObjects.UnityApplication")
            lg.CompanyLogout()
            lg.UserLogout()
            lg.Disconnect()

            If lg.Login(user, pass, Rstfirma, Rstdonem) = True Then
                objectmesaj = "Object Bağlantısı Tamam"
                objectbaglanti = True
            Else
                objectmesaj = "Object Bağlantısı Yok" & vbNewLine & lg.GetLastErrorString
                objectbaglanti = False
            End If
        Catch
            objectmesaj = "Object Bağlantısı Yok" & vbNewLine & Err.Description
            objectbaglanti = False
        End Try

    End Sub

    ''' <summary>
    ''' Packs the time into one integer: hour shifted 24 bits, minute 16 and second 8. For 14:30:15:
    ''' 14*16777216 = 234881024, 30*65536 = 1966080 and 15*256 = 3840, which sum to 236850944. The
    ''' result is returned as text, or "0" if the value is not a date.
    ''' </summary>
    Public Function saathesaplama(ByVal saatdegeri) As String
        Try
            Dim saat1, saat2, saat3, saat4 As Integer

            saat1 = Hour(CDate(saatdegeri))
            saat2 = Minute(CDate(saatdegeri))
            saat3 = Second(CDate(saatdegeri))

            saat1 = saat1 * 16777216
            saat2 = saat2 * 65536
            saat3 = saat3 * 256

            saat4 = saat1 + saat2 + saat3

            Return saat4

        Catch
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Returns seconds since 1970-01-01 midnight with no time-zone adjustment, so a value one day
    ''' after it gives 86400. On error, Nothing becomes 0 for a Double.
    ''' </summary>
    Public Function jaguartarihinedonustur(ByVal currDate As Date) As Double
        Try
            Return (currDate - #1/1/1970#).TotalSeconds
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Keeps only the first ten digits of the number, so a thirteen-digit millisecond value is read
    ''' as seconds: 1000000000123 becomes 1000000000. Shorter values are used whole, e.g. 86400
    ''' gives one day after 1970-01-01. The DateTime is returned as text in the current culture.
    ''' </summary>
    Public Function jaguartarihinidatedonustur(ByVal timestamp As Long) As String
        Try
            Return New DateTime(1970, 1, 1, 0, 0, 0).AddSeconds(Mid(CStr(timestamp), 1, 10))
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Formats the value as two-digit day, two-digit month and unpadded year, separated by dots. If
    ''' CDate fails, degerx keeps the default Date value and that value is formatted the same way
    ''' instead of returning an empty string.
    ''' </summary>
    Public Function tarihduzelt(ByVal deger As String) As String
        Dim degerx As Date
        Dim cevapx As String = ""
        Try
            degerx = CDate(deger)
        Catch

        End Try
        Try
            cevapx = Format(degerx.Day, "00") & "." & Format(degerx.Month, "00") & "." & degerx.Year
        Catch

        End Try
        Return cevapx
    End Function

End Module
