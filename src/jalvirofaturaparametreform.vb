''' <summary>
''' Options of jalvirofatura: ralvilorfaturaparametreform (same keys and choices) writing
''' StartupPath\&lt;Rstfirma&gt;JalviRoFatSetting, which jalvirofatura's faturaayaroku reads.
''' </summary>
Public Class jalvirofaturaparametreform
    Inherits ralvilorfaturaparametreform

    Public Sub New()
        ayardosya = "JalviRoFatSetting"
    End Sub

    ''' <summary>
    ''' The base form sets ralvilorfaturaparametretamam False on open and True after a save; the
    ''' caller reads jalvirofaturaparametretamam.
    ''' </summary>
    Private Sub jalvirofaturaparametreform_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        jalvirofaturaparametretamam = ralvilorfaturaparametretamam
    End Sub
End Class
