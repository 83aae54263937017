''' <summary>
''' Builds a filter expression from this form's search fields and passes it back through shared
''' values on degiskenler. Load clears the completion flag. tamam runs from the Enter key or
''' SimpleButton1: it adds one condition for each filled field, joins them with AND, stores the text
''' in degiskenler.ralvilorfaturabulquery, sets the flag to True and closes the form. Closing with
''' Escape or SimpleButton4 leaves the flag False, so the caller can tell a confirmed search from a
''' cancel. SimpleButton2 only clears the fields.
''' </summary>
Public Class ralvilorfaturabulform
    Private Sub ralvilorfaturabulform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then : Me.Close()
        End If
        If e.KeyCode = Keys.Enter Then : Call tamam()
        End If
    End Sub

    Private Sub ralvilorfaturabulform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag is reset each time the form opens, so a cancel is not mistaken for an earlier
        ' confirmed search.
        degiskenler.ralvilorfaturaaramatamam = False
        tex.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Call tamam()
    End Sub
    Sub tamam()
        Dim qury As String = ""
        ' If only one date is filled, it is matched exactly. If both are filled, they form an
        ' inclusive range: tarih1 "A" and tarih2 "B" give TARIH>='A' And TARIH<='B'.
        If tarih1.Text <> "" And tarih2.Text = "" Then
            qury = qury & "TARIH ='" & tarih1.Text & "'"
        End If
        If tarih1.Text = "" And tarih2.Text <> "" Then
            qury = qury & "TARIH ='" & tarih2.Text & "'"
        End If
        If tarih1.Text <> "" And tarih2.Text <> "" Then
            qury = qury & "TARIH>='" & tarih1.Text & "' And TARIH<='" & tarih2.Text & "'"
        End If

        If fattur.EditValue <> "" Then
            ' Each block checks whether qury already has text. If it does, the condition is
            ' prefixed with AND; if not, it starts the expression. Only one of the two branches
            ' can run.
            If qury <> "" Then
                qury = qury & "AND TUR='" & fattur.EditValue & "'"
            End If
            If qury = "" Then
                qury = qury & "TUR='" & fattur.EditValue & "'"
            End If
        End If
        If fatno.Text <> "" Then
            If qury <> "" Then
                ' Doubling single quotes keeps the typed text inside the literal. Surrounding it
                ' with % lets it match anywhere in the field.
                qury = qury & "AND NO LIKE '%" & fatno.Text.Replace("'", "''") & "%'"
            End If
            If qury = "" Then
                qury = qury & "NO LIKE '%" & fatno.Text.Replace("'", "''") & "%'"
            End If
        End If
        If bno.Text <> "" Then
            If qury <> "" Then
                qury = qury & "AND BNO LIKE '%" & bno.Text.Replace("'", "''") & "%'"
            End If
            If qury = "" Then
                qury = qury & "BNO LIKE '%" & bno.Text.Replace("'", "''") & "%'"
            End If
        End If
        If satel.Text <> "" Then
            If qury <> "" Then
                qury = qury & "AND SATICI LIKE '%" & satel.Text.Replace("'", "''") & "%'"
            End If
            If qury = "" Then
                qury = qury & "SATICI LIKE '%" & satel.Text.Replace("'", "''") & "%'"
            End If
        End If
        If tex.Text <> "" Then
            If qury <> "" Then
                ' The text matches either CRKOD or CARI. The parentheses stop the OR from mixing
                ' with the surrounding AND conditions.
                qury = qury & "AND (CRKOD LIKE '%" & tex.Text.Replace("'", "''") & "%' OR CARI LIKE '%" & tex.Text.Replace("'", "''") & "%')"
            End If
            If qury = "" Then
                qury = qury & "(CRKOD LIKE '%" & tex.Text.Replace("'", "''") & "%' OR CARI LIKE '%" & tex.Text.Replace("'", "''") & "%')"
            End If
        End If
        If efat.CheckState = CheckState.Checked Then
            If qury <> "" Then
                qury = qury & "AND EFAT='1'"
            End If
            If qury = "" Then
                qury = qury & "EFAT='1'"
            End If
        End If
        ' If every field is empty, the stored query is an empty string, but the search is still
        ' flagged as confirmed.
        degiskenler.ralvilorfaturabulquery = qury
        degiskenler.ralvilorfaturaaramatamam = True
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Clears the fields only; it neither closes the form nor changes the shared values.
        tarih1.EditValue = ""
        tarih2.EditValue = ""

        fattur.SelectedIndex = -1
        fatno.Text = ""
        bno.Text = ""
        satel.Text = ""
        tex.Text = ""
        efat.CheckState = CheckState.Unchecked

    End Sub
End Class
