' Nests an integer enumeration in the form, naming four categories numbered one through four.
Partial Public Class jgceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    Public Enum CekSenetHatayeri As Integer
        CARIHATA = 1
        ISYERI = 2
        SATEL = 3
        BANKA = 4
    End Enum
End Class
