''' <summary>
''' Options of jgceksenetform: jgcarifisparametreform writing StartupPath\&lt;Rstfirma&gt;ceksenetSetting,
''' [ceksenetSetting] Ozkod, Yetkod, Isyeri, Isyrflag and [ceksenetBnk] hspcount, jkodN, lkodN.
''' </summary>
Public Class jgceksenetparametreform
    Inherits jgcarifisparametreform

    Public Sub New()
        dosya = "ceksenetSetting" : bolum = "ceksenetSetting" : hspbolum = "ceksenetBnk" : fisotovar = False
    End Sub

    Protected Overrides Sub tamam(deger As Boolean)
        ceksenetparametretamam = deger
    End Sub
End Class
