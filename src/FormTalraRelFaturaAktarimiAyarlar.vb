' Edits and stores the settings for the invoice transfer: service user code, password, the
' material and service unit set codes, and two listing switches. Each setting is a shared property
' backed by one key in an INI file section, so other code can read it without opening the form.
' The setters are private, so only this class writes values: Load copies the stored values into
' the controls, and the save button writes them back. The Tamam checks report whether the required
' text settings are non-blank.
Imports DevExpress.XtraEditors
Imports SOLRETOR.Core

Public Class FormTalraRelFaturaAktarimiAyarlar


    ''' <summary>
    ''' The INI file sits next to the executable, and every shared property reads and writes this
    ''' one path.
    ''' </summary>
    Private Shared _path As String = Application.StartupPath & "\Velrenia.BOS.ini"
    ''' <summary>
    ''' Besides naming the INI section, this value is the key passed to Cryptography for the
    ''' password, so changing it makes stored passwords unreadable.
    ''' </summary>
    Private Shared _section As String = "Velrenia.BOSFaturaAyarlar"

    Private Shared _kullaniciKodu As String = "KullaniciAdi"
    Private Shared _parola As String = "Parola"
    Private Shared _birimSetiKoduMalzeme As String = "MalzemeBirimSeti"
    Private Shared _birimSetiKoduHizmet As String = "HizmetBirimSeti"
    Private Shared _satinalmaFaturalariListele As String = "SatinalmaFaturalariListele"
    Private Shared _eFaturalariListele As String = "EFaturalariListele"

    ''' <summary>
    ''' Each property read opens the INI file again; no values are cached between reads.
    ''' </summary>
    Private Sub FormTalraRelFaturaAktarimiAyarlar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tbKullaniciKodu.Text = ServisKullaniciKodu
        tbParola.Text = ServisParola
        tbBirimSetiKoduMalzeme.Text = BirimSetiKoduMalzeme
        tbBirimSetiKoduHizmet.Text = BirimSetiKoduHizmet
        cbSatinalmaFaturalariniListele.Checked = SatinalmaFaturalariListelensinMi
        cbEFaturalariListele.Checked = EFaturalarListelensinMi

    End Sub

    ''' <summary>
    ''' Each assignment writes its key to the file at once, so the values are persisted one by one
    ''' before the message is shown.
    ''' </summary>
    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click

        ServisKullaniciKodu = tbKullaniciKodu.Text
        ServisParola = tbParola.Text
        BirimSetiKoduMalzeme = tbBirimSetiKoduMalzeme.Text
        BirimSetiKoduHizmet = tbBirimSetiKoduHizmet.Text
        SatinalmaFaturalariListelensinMi = cbSatinalmaFaturalariniListele.Checked
        EFaturalarListelensinMi = cbEFaturalariListele.Checked
        XtraMessageBox.Show("Bilgiler kaydedildi.", "Başarılı.")

    End Sub

    Public Shared Property ServisKullaniciKodu As String
        Get
            Return INI.Read(_path, _section, _kullaniciKodu, "")
        End Get
        Private Set(value As String)
            INI.Write(_path, _section, _kullaniciKodu, value)
        End Set
    End Property


    Public Shared Property ServisParola As String
        Get
            ' A blank stored value is returned as it is, without trying to decrypt it.
            Dim s = INI.Read(_path, _section, _parola, "")
            If String.IsNullOrWhiteSpace(s) Then Return s
            Try

                Return Cryptography.Decrypt(s, _section)

            Catch ex As Exception

                ' A value that cannot be decrypted comes back as empty, so ServisBilgileriTamamMi
                ' then reports the service settings as incomplete.
                Return ""

            End Try
        End Get
        Private Set(value As String)
            Dim s = Cryptography.Encrypt(value, _section)
            INI.Write(_path, _section, _parola, s)
        End Set
    End Property

    Public Shared Property BirimSetiKoduMalzeme As String
        Get
            Return INI.Read(_path, _section, _birimSetiKoduMalzeme, "")
        End Get
        Private Set(value As String)
            INI.Write(_path, _section, _birimSetiKoduMalzeme, value)
        End Set
    End Property

    Public Shared Property BirimSetiKoduHizmet As String
        Get
            Return INI.Read(_path, _section, _birimSetiKoduHizmet, "")
        End Get
        Private Set(value As String)
            INI.Write(_path, _section, _birimSetiKoduHizmet, value)
        End Set
    End Property

    Public Shared Property SatinalmaFaturalariListelensinMi As Boolean
        Get
            Dim s = INI.Read(_path, _section, _satinalmaFaturalariListele, "")
            ' A missing or empty key counts as enabled, so the default is true. Only "1" also
            ' gives true: a stored "0" or any other text gives false.
            Return s = "1" Or s = ""
        End Get
        Private Set(value As Boolean)
            INI.Write(_path, _section, _satinalmaFaturalariListele, If(value, "1", "0"))
        End Set
    End Property

    Public Shared Property EFaturalarListelensinMi As Boolean
        Get
            Dim s = INI.Read(_path, _section, _eFaturalariListele, "")
            Return s = "1" Or s = ""
        End Get
        Private Set(value As Boolean)
            INI.Write(_path, _section, _eFaturalariListele, If(value, "1", "0"))
        End Set
    End Property


    ''' <summary>
    ''' Both service values must be non-blank. A password that fails to decrypt reads as empty and
    ''' fails this check.
    ''' </summary>
    Public Shared ReadOnly Property ServisBilgileriTamamMi As Boolean
        Get
            Return Not String.IsNullOrWhiteSpace(ServisKullaniciKodu) And
                Not String.IsNullOrWhiteSpace(ServisParola)
        End Get
    End Property


    Public Shared ReadOnly Property AktarimBilgileriTamamMi As Boolean
        Get
            Return Not String.IsNullOrWhiteSpace(BirimSetiKoduMalzeme) And
                Not String.IsNullOrWhiteSpace(BirimSetiKoduHizmet)
        End Get
    End Property

    ''' <summary>
    ''' Re-reads all four text settings from the INI file on each evaluation, because And does not
    ''' short-circuit.
    ''' </summary>
    Public Shared ReadOnly Property BilgilerTamamMi As Boolean
        Get
            Return ServisBilgileriTamamMi And AktarimBilgileriTamamMi
        End Get
    End Property
End Class
