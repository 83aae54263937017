''' <summary>
''' The list whose search text arama hands back: arama reads aramatexi when it opens and writes the
''' chosen filter into it when it closes.
''' </summary>
Public Class muhhesapları
    Inherits DevExpress.XtraEditors.XtraForm
    Public aramatexi As String = ""
End Class
