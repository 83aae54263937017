''' <summary>
''' Options of jgkasafisform: jgcarifisparametreform writing StartupPath\&lt;Rstfirma&gt;KasafisSetting,
''' [KasafisSetting] Ozkod, Yetkod, Isyeri, Isyrflag and [KasafisKasa] hspcount, jkodN, lkodN (cash boxes).
''' </summary>
Public Class jgkasafisparametreform
    Inherits jgcarifisparametreform

    Public Sub New()
        dosya = "KasafisSetting" : bolum = "KasafisSetting" : hspbolum = "KasafisKasa" : fisotovar = False
        LabelControl5.Text = "Kasa Eşleştirme (her satıra bir: Dosyadaki Kasa Kodu=Logo Kasa Kodu)"
    End Sub

    Protected Overrides Sub tamam(deger As Boolean)
        kasafisparametretamam = deger
    End Sub
End Class
