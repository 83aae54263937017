''' <summary>
''' A search dialog that turns its filled-in fields into a SQL WHERE-clause fragment and returns it
''' through jalvirofaturabulquery and jalvirofaturaaramatamam. Load resets the flag to False. tamam
''' builds the filter, stores it, sets the flag True and closes the form. The caller can therefore
''' tell a confirmed search from a close by Escape or SimpleButton4, which leave the flag False.
''' </summary>
Public Class jalvirofaturabulform
    Private Sub jalvirofaturabulform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' Enter runs the same search as SimpleButton1.
        If e.KeyCode = Keys.Enter Then
            tamam()
        End If
    End Sub

    Private Sub jalvirofaturabulform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Cleared on every load, so it reads True after closing only if tamam ran this time.
        jalvirofaturaaramatamam = False
        tex.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        tamam()
    End Sub

    Sub tamam()
        Dim queryara As String = ""

        ' One filled date gives an exact match on it; both give an inclusive range, e.g. A and B
        ' yields TARIH>='A' And TARIH<='B'.
        If tarih1.Text <> "" And tarih2.Text = "" Then
            queryara = queryara & "TARIH ='" & tarih1.Text & "'"
        End If
        If tarih1.Text = "" And tarih2.Text <> "" Then
            queryara = queryara & "TARIH ='" & tarih2.Text & "'"
        End If
        If tarih1.Text <> "" And tarih2.Text <> "" Then
            queryara = queryara & "TARIH>='" & tarih1.Text & "' And TARIH<='" & tarih2.Text & "'"
        End If

        If fattur.EditValue <> "" Then
            ' Every later criterion follows this pattern: prefix AND when text already exists,
            ' otherwise start the string.
            If queryara <> "" Then
                queryara = queryara & "AND TUR='" & fattur.EditValue & "'"
            End If
            If queryara = "" Then
                queryara = queryara & "TUR='" & fattur.EditValue & "'"
            End If
        End If


        If fatno.Text <> "" Then
            If queryara <> "" Then
                ' Quotes are doubled before entering the LIKE literal, and % on both sides matches
                ' the text anywhere in NO.
                queryara = queryara & "AND NO LIKE '%" & fatno.Text.Replace("'", "''") & "%'"
            End If
            If queryara = "" Then
                queryara = queryara & "NO LIKE '%" & fatno.Text.Replace("'", "''") & "%'"
            End If
        End If


        If bno.Text <> "" Then
            If queryara <> "" Then
                queryara = queryara & "AND BNO LIKE '%" & bno.Text.Replace("'", "''") & "%'"
            End If
            If queryara = "" Then
                queryara = queryara & "BNO LIKE '%" & bno.Text.Replace("'", "''") & "%'"
            End If
        End If


        If satel.Text <> "" Then
            If queryara <> "" Then
                queryara = queryara & "AND SATICI LIKE '%" & satel.Text.Replace("'", "''") & "%'"
            End If
            If queryara = "" Then
                queryara = queryara & "SATICI LIKE '%" & satel.Text.Replace("'", "''") & "%'"
            End If
        End If


        If tex.Text <> "" Then
            If queryara <> "" Then
                ' The parentheses keep the OR between CRKOD and CARI inside the surrounding AND
                ' chain.
                queryara = queryara & "AND (CRKOD LIKE '%" & tex.Text.Replace("'", "''") & "%' OR CARI LIKE '%" & tex.Text.Replace("'", "''") & "%')"
            End If
            If queryara = "" Then
                queryara = queryara & "(CRKOD LIKE '%" & tex.Text.Replace("'", "''") & "%' OR CARI LIKE '%" & tex.Text.Replace("'", "''") & "%')"
            End If
        End If

        ' An unchecked box adds no condition rather than excluding EFAT='1' rows.
        If efat.CheckState = CheckState.Checked Then
            If queryara <> "" Then
                queryara = queryara + "AND EFAT='1'"
            End If
            If queryara = "" Then
                queryara = queryara + "EFAT='1'"
            End If
        End If

        ' Stays empty when no criterion was filled.
        jalvirofaturabulquery = queryara
        jalvirofaturaaramatamam = True
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Resets all criteria but keeps the form open; nothing is stored until tamam runs.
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
