''' <summary>
''' Options of jalvirocarihesapfisform: jgcarifisparametreform writing
''' StartupPath\&lt;Rstfirma&gt;jalviroCarifisSetting, [CarifisSetting] Ozkod, Yetkod, KasaKod, Isyeri,
''' Isyrflag, Fisoto and [CarifisBnk] hspcount, xkodN, lkodN.
''' </summary>
Public Class jalvirocarifisparametreform
    Inherits jgcarifisparametreform

    Public Sub New()
        dosya = "jalviroCarifisSetting" : kodad = "xkod" : kasavar = True
    End Sub

    Protected Overrides Sub tamam(deger As Boolean)
        jalvirocarifisparametretamam = deger
    End Sub
End Class
