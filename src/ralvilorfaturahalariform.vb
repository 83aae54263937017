''' <summary>
''' Shows the error messages gathered in eleven shared lists on degiskenler, spread over a tabbed
''' view. On load it either shows every entry or, when degiskenler.ralvilorfatselectid holds an id,
''' only the entries tagged with that id. Each entry is split on "&lt;1&gt;", and its field 2 is
''' appended to MemoEdit1 and, for every list but ralvilorFATKONHATALIST, also to one topic memo
''' among MemoEdit2 to MemoEdit8. After the lists are read, each topic tab page is shown when its
''' memo received text. Escape or SimpleButton4 closes the form.
''' </summary>
Public Class ralvilorfaturahalariform

    Private Sub ralvilorfaturahalariform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form whichever tab is active; other keys are ignored here.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ralvilorfaturahalariform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty id selects the unfiltered view. In Visual Basic, Nothing = "" is True, so an id
        ' that was never assigned also takes the tumhatalar path.
        If degiskenler.ralvilorfatselectid = "" Then
            tumhatalar()
        Else
            secilensatirhatalari()
        End If
    End Sub

    ''' <summary>
    ''' Appends field 2 of every entry in every list, with no filter. Each entry needs at least
    ''' three "&lt;1&gt;"-separated fields, or Split(...)(2) throws IndexOutOfRangeException and the
    ''' load stops partway. For example, "a&lt;1&gt;b&lt;1&gt;Missing code&lt;1&gt;42" splits into
    ''' "a", "b", "Missing code", "42" and contributes "Missing code". Memos are appended to and
    ''' never cleared, so a second call on the same form would duplicate every line.
    ''' </summary>
    Sub tumhatalar()
        ' ralvilorFATKONHATALIST feeds only MemoEdit1 and has no topic tab, so its messages appear
        ' only in the combined memo.
        For i As Integer = 0 To degiskenler.ralvilorFATKONHATALIST.Count - 1
            ' Each message is followed by vbNewLine, so the memo ends with a trailing line break.
            ' MemoEdit1 lists messages grouped by list in the order of these loops, not
            ' interleaved by entry.
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorFATKONHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To degiskenler.ralvilorCARIHATALIST.Count - 1
            ' The same field is split a second time for the topic memo; both memos get the
            ' identical text.
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorCARIHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit3.Text = MemoEdit3.Text & Split(degiskenler.ralvilorCARIHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To degiskenler.ralvilorODMPLANHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorODMPLANHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit4.Text = MemoEdit4.Text & Split(degiskenler.ralvilorODMPLANHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To degiskenler.ralvilorTICISLGRPHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorTICISLGRPHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit5.Text = MemoEdit5.Text & Split(degiskenler.ralvilorTICISLGRPHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To degiskenler.ralvilorSATELHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorSATELHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit6.Text = MemoEdit6.Text & Split(degiskenler.ralvilorSATELHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        ' This loop and the next both write to MemoEdit7, so one tab shows the messages of both
        ' lists, with this list's messages first.
        For i As Integer = 0 To degiskenler.ralvilorMLZHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorMLZHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit7.Text = MemoEdit7.Text & Split(degiskenler.ralvilorMLZHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To degiskenler.ralvilorSATIRAMBARHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorSATIRAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit7.Text = MemoEdit7.Text & Split(degiskenler.ralvilorSATIRAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        ' This loop and the next share MemoEdit8 the same way.
        For i As Integer = 0 To degiskenler.ralvilorBIRIMSETHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorBIRIMSETHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit8.Text = MemoEdit8.Text & Split(degiskenler.ralvilorBIRIMSETHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To degiskenler.ralvilorBIRIMHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorBIRIMHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit8.Text = MemoEdit8.Text & Split(degiskenler.ralvilorBIRIMHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        ' This loop and the next share MemoEdit2, although they are the last two lists read.
        For i As Integer = 0 To degiskenler.ralvilorISYERIHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorISYERIHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit2.Text = MemoEdit2.Text & Split(degiskenler.ralvilorISYERIHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To degiskenler.ralvilorAMBARHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
            MemoEdit2.Text = MemoEdit2.Text & Split(degiskenler.ralvilorAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        ' Pages are only ever switched to visible here, never hidden. A tab whose memo stayed
        ' empty keeps whatever visibility it had before the form loaded. A single whitespace-only
        ' message still counts as text, because a vbNewLine is appended to it.
        If MemoEdit2.Text <> "" Then XtraTabPage2.PageVisible = True
        If MemoEdit3.Text <> "" Then XtraTabPage3.PageVisible = True
        If MemoEdit4.Text <> "" Then XtraTabPage4.PageVisible = True
        If MemoEdit5.Text <> "" Then XtraTabPage5.PageVisible = True
        If MemoEdit6.Text <> "" Then XtraTabPage6.PageVisible = True
        If MemoEdit7.Text <> "" Then XtraTabPage7.PageVisible = True
        If MemoEdit8.Text <> "" Then XtraTabPage8.PageVisible = True
    End Sub

    ''' <summary>
    ''' Same loops and tab mapping as tumhatalar, but only entries whose field 3 equals
    ''' ralvilorfatselectid. If no entry matches, every topic tab stays hidden and "All errors" is
    ''' empty.
    ''' </summary>
    Sub secilensatirhatalari()
        ' Field 3 is read for every entry, matching or not, so in this view each entry needs at
        ' least four fields or the loop throws. The match is a plain string equality. For example,
        ' with id "42", "x<1>y<1>Bad unit<1>42" adds "Bad unit", while "x<1>y<1>Bad unit<1>7" is
        ' skipped. An entry with extra fields, such as "...<1>42<1>z", still matches, because only
        ' field 3 is compared.
        For i As Integer = 0 To degiskenler.ralvilorFATKONHATALIST.Count - 1
            ' Each entry is split up to three times, once for the test and once per memo. Because
            ' each Split yields a new array, the fields read are consistent as long as the list
            ' item does not change during the loop.
            If Split(degiskenler.ralvilorFATKONHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorFATKONHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorCARIHATALIST.Count - 1
            If Split(degiskenler.ralvilorCARIHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorCARIHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit3.Text = MemoEdit3.Text & Split(degiskenler.ralvilorCARIHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorODMPLANHATALIST.Count - 1
            If Split(degiskenler.ralvilorODMPLANHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorODMPLANHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit4.Text = MemoEdit4.Text & Split(degiskenler.ralvilorODMPLANHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorTICISLGRPHATALIST.Count - 1
            If Split(degiskenler.ralvilorTICISLGRPHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorTICISLGRPHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit5.Text = MemoEdit5.Text & Split(degiskenler.ralvilorTICISLGRPHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        ' The test is repeated inside each loop rather than done once, so the filter applies
        ' separately to each list. An id can therefore match entries in several lists, and all of
        ' them are shown.
        For i As Integer = 0 To degiskenler.ralvilorSATELHATALIST.Count - 1
            If Split(degiskenler.ralvilorSATELHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorSATELHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit6.Text = MemoEdit6.Text & Split(degiskenler.ralvilorSATELHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorMLZHATALIST.Count - 1
            If Split(degiskenler.ralvilorMLZHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorMLZHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit7.Text = MemoEdit7.Text & Split(degiskenler.ralvilorMLZHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorSATIRAMBARHATALIST.Count - 1
            If Split(degiskenler.ralvilorSATIRAMBARHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorSATIRAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit7.Text = MemoEdit7.Text & Split(degiskenler.ralvilorSATIRAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorBIRIMSETHATALIST.Count - 1
            If Split(degiskenler.ralvilorBIRIMSETHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorBIRIMSETHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit8.Text = MemoEdit8.Text & Split(degiskenler.ralvilorBIRIMSETHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorBIRIMHATALIST.Count - 1
            If Split(degiskenler.ralvilorBIRIMHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorBIRIMHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit8.Text = MemoEdit8.Text & Split(degiskenler.ralvilorBIRIMHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorISYERIHATALIST.Count - 1
            If Split(degiskenler.ralvilorISYERIHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorISYERIHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit2.Text = MemoEdit2.Text & Split(degiskenler.ralvilorISYERIHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        For i As Integer = 0 To degiskenler.ralvilorAMBARHATALIST.Count - 1
            If Split(degiskenler.ralvilorAMBARHATALIST.Item(i), "<1>")(3) = degiskenler.ralvilorfatselectid Then
                MemoEdit1.Text = MemoEdit1.Text & Split(degiskenler.ralvilorAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
                MemoEdit2.Text = MemoEdit2.Text & Split(degiskenler.ralvilorAMBARHATALIST.Item(i), "<1>")(2) & vbNewLine
            End If
        Next

        ' The same visibility rule as the unfiltered view, applied to the filtered memos. A topic
        ' page appears only if at least one of its lists had an entry for the selected id.
        If MemoEdit2.Text <> "" Then XtraTabPage2.PageVisible = True
        If MemoEdit3.Text <> "" Then XtraTabPage3.PageVisible = True
        If MemoEdit4.Text <> "" Then XtraTabPage4.PageVisible = True
        If MemoEdit5.Text <> "" Then XtraTabPage5.PageVisible = True
        If MemoEdit6.Text <> "" Then XtraTabPage6.PageVisible = True
        If MemoEdit7.Text <> "" Then XtraTabPage7.PageVisible = True
        If MemoEdit8.Text <> "" Then XtraTabPage8.PageVisible = True
    End Sub

    ''' <summary>
    ''' Closes without changing any degiskenler list, so the same messages are available the next
    ''' time the form opens.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
