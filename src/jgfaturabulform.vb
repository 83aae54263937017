''' <summary>
''' Search of jgfaturaaktarimform: jalvirofaturabulform's fields and filter, which name the same
''' columns in FATURA.BASLIK (TARIH, TUR, NO, BNO, SATICI, CRKOD, CARI, EFAT). The result goes to
''' faturabulquery and faturaaramatamam; the jalviro values are put back as they were.
''' </summary>
Public Class jgfaturabulform
    Inherits jalvirofaturabulform

    Dim eskiquery As String, eskitamam As Boolean

    Protected Overrides Sub OnLoad(e As EventArgs)
        eskiquery = jalvirofaturabulquery : eskitamam = jalvirofaturaaramatamam
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        faturabulquery = jalvirofaturabulquery : faturaaramatamam = jalvirofaturaaramatamam
        jalvirofaturabulquery = eskiquery : jalvirofaturaaramatamam = eskitamam
        MyBase.OnFormClosed(e)
    End Sub
End Class
