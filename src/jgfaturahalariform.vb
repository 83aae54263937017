' Shows validation messages gathered in shared lists, either all of them or only those tied to one
' selected record. On load, the shared value jgfatselectid picks the path: empty runs tumhatalar,
' anything else runs secimhatasi. Each list entry is a string split on "<1>", where field 2 is the
' message text and field 3 is the record key compared with jgfatselectid. Every message is
' appended to MemoEdit1, and entries from all lists but FATKONHATALIST also go to one category
' memo (MemoEdit2 to MemoEdit8). A category tab is made visible once its memo is non-empty, so the
' lists and jgfatselectid must be filled before the form loads.
Imports SOLRETOR
Imports SOLRETOR.Transfer
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Data.Common
Imports DevExpress.XtraReports.UI
Imports System.Linq
Imports System.Security.Cryptography
Public Class jgfaturahalariform

    ''' <summary>
    ''' Escape closes the form, the same as SimpleButton4.
    ''' </summary>
    Private Sub jgfaturahalariform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub jgfaturahalariform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty selection key means no record is chosen, so every message is shown unfiltered.
        If jgfatselectid = "" Then

            tumhatalar()

        Else
            secimhatasi()
        End If

    End Sub

    ''' <summary>
    ''' Copies every entry's message with no key check, so each entry needs at least three
    ''' "&lt;1&gt;" fields or Split(...)(2) throws. For example, "a&lt;1&gt;b&lt;1&gt;Missing
    ''' code&lt;1&gt;42" splits into four parts, and part 2, "Missing code", is appended.
    ''' </summary>
    Sub tumhatalar()

        ' FATKONHATALIST entries go only to the general memo and have no category tab of their
        ' own.
        For i As Integer = 0 To FATKONHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(FATKONHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        ' From here on, each list writes to MemoEdit1 and to one category memo, so MemoEdit1 ends
        ' up holding the union of all categories.
        For i As Integer = 0 To CARIHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(CARIHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit3.Text += Split(CARIHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        For i As Integer = 0 To ODMPLANHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(ODMPLANHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit4.Text += Split(ODMPLANHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        For i As Integer = 0 To TICISLGRPHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(TICISLGRPHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit5.Text += Split(TICISLGRPHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        For i As Integer = 0 To SATELHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(SATELHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit6.Text += Split(SATELHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        ' MLZHATALIST and the next list both feed MemoEdit7, so tab 7 combines the two.
        For i As Integer = 0 To MLZHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(MLZHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit7.Text += Split(MLZHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        For i As Integer = 0 To SATIRAMBARHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(SATIRAMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit7.Text += Split(SATIRAMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        ' BIRIMSETHATALIST and BIRIMHATALIST share MemoEdit8.
        For i As Integer = 0 To BIRIMSETHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(BIRIMSETHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit8.Text += Split(BIRIMSETHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        For i As Integer = 0 To BIRIMHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(BIRIMHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit8.Text += Split(BIRIMHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        ' ISYERIHATALIST and AMBARHATALIST share MemoEdit2.
        For i As Integer = 0 To ISYERIHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(ISYERIHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit2.Text += Split(ISYERIHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        For i As Integer = 0 To AMBARHATALIST.Count - 1 Step +1
            MemoEdit1.Text += Split(AMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
            MemoEdit2.Text += Split(AMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next

        ' Runs after all loops because several lists can feed one memo. Memos only grow here, so
        ' non-empty text means at least one message landed. Tabs are only switched on, never off.
        If MemoEdit2.Text <> "" Then
            XtraTabPage2.PageVisible = True
        End If

        If MemoEdit3.Text <> "" Then
            XtraTabPage3.PageVisible = True
        End If

        If MemoEdit4.Text <> "" Then
            XtraTabPage4.PageVisible = True
        End If

        If MemoEdit5.Text <> "" Then
            XtraTabPage5.PageVisible = True
        End If

        If MemoEdit6.Text <> "" Then
            XtraTabPage6.PageVisible = True
        End If

        If MemoEdit7.Text <> "" Then
            XtraTabPage7.PageVisible = True
        End If

        If MemoEdit8.Text <> "" Then
            XtraTabPage8.PageVisible = True
        End If

    End Sub


    ''' <summary>
    ''' Uses the same list-to-memo routing as tumhatalar, but keeps only entries whose field 3
    ''' equals jgfatselectid. Each entry therefore needs at least four "&lt;1&gt;" fields, or
    ''' Split(...)(3) throws.
    ''' </summary>
    Sub secimhatasi()

        For i As Integer = 0 To FATKONHATALIST.Count - 1 Step +1
            ' This is a whole-string comparison, so key "42" matches an entry ending in "<1>42"
            ' but not one ending in "<1>420".
            If Split(FATKONHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(FATKONHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        ' As in tumhatalar, a matching entry goes to MemoEdit1 and to its category memo.
        For i As Integer = 0 To CARIHATALIST.Count - 1 Step +1
            If Split(CARIHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(CARIHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit3.Text += Split(CARIHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        For i As Integer = 0 To ODMPLANHATALIST.Count - 1 Step +1
            If Split(ODMPLANHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(ODMPLANHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit4.Text += Split(ODMPLANHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        For i As Integer = 0 To TICISLGRPHATALIST.Count - 1 Step +1
            If Split(TICISLGRPHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(TICISLGRPHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit5.Text += Split(TICISLGRPHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        For i As Integer = 0 To SATELHATALIST.Count - 1 Step +1
            If Split(SATELHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(SATELHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit6.Text += Split(SATELHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        ' Matching entries from this list and the next both land in MemoEdit7.
        For i As Integer = 0 To MLZHATALIST.Count - 1 Step +1
            If Split(MLZHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(MLZHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit7.Text += Split(MLZHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        For i As Integer = 0 To SATIRAMBARHATALIST.Count - 1 Step +1
            If Split(SATIRAMBARHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(SATIRAMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit7.Text += Split(SATIRAMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        ' Matching entries from this list and the next both land in MemoEdit8.
        For i As Integer = 0 To BIRIMSETHATALIST.Count - 1 Step +1
            If Split(BIRIMSETHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(BIRIMSETHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit8.Text += Split(BIRIMSETHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        For i As Integer = 0 To BIRIMHATALIST.Count - 1 Step +1
            If Split(BIRIMHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(BIRIMHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit8.Text += Split(BIRIMHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        ' Matching entries from this list and the next both land in MemoEdit2.
        For i As Integer = 0 To ISYERIHATALIST.Count - 1 Step +1
            If Split(ISYERIHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(ISYERIHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit2.Text += Split(ISYERIHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        For i As Integer = 0 To AMBARHATALIST.Count - 1 Step +1
            If Split(AMBARHATALIST.Item(i), "<1>")(3) = jgfatselectid Then
                MemoEdit1.Text += Split(AMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
                MemoEdit2.Text += Split(AMBARHATALIST.Item(i), "<1>")(2) + vbNewLine
            End If
        Next

        ' Tab visibility depends only on the filtered messages, so categories with no entry for
        ' the selected record are not switched on.
        If MemoEdit2.Text <> "" Then
            XtraTabPage2.PageVisible = True
        End If

        If MemoEdit3.Text <> "" Then
            XtraTabPage3.PageVisible = True
        End If

        If MemoEdit4.Text <> "" Then
            XtraTabPage4.PageVisible = True
        End If

        If MemoEdit5.Text <> "" Then
            XtraTabPage5.PageVisible = True
        End If

        If MemoEdit6.Text <> "" Then
            XtraTabPage6.PageVisible = True
        End If

        If MemoEdit7.Text <> "" Then
            XtraTabPage7.PageVisible = True
        End If

        If MemoEdit8.Text <> "" Then
            XtraTabPage8.PageVisible = True
        End If

    End Sub

    ''' <summary>
    ''' Closes the form and does nothing else. The shared lists and jgfatselectid are left
    ''' unchanged.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click

        Me.Close()

    End Sub

End Class
