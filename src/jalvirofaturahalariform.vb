''' <summary>
''' Shows recorded validation messages, held in shared lists of "&lt;1&gt;"-delimited entries, in a
''' tabbed set of memo boxes. On load the form picks one of two fill routines based on
''' jalvirofatselectid: tumhatalar copies every entry, and secilensatirhatalari copies only entries
''' whose fourth field matches the id. Both routines append the third field of each entry to
''' MemoEdit1, which collects everything. For every list except jalviroFATKONHATALIST they also
''' append it to one category memo, and several lists share a memo. A category tab is switched on
''' only after its memo has received text, and Escape or SimpleButton4 closes the form.
''' </summary>
Public Class jalvirofaturahalariform
    Private Sub jalvirofaturahalariform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape is the keyboard equivalent of SimpleButton4, and both simply call Close.
        If (e.KeyCode = Keys.Escape) Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' An empty jalvirofatselectid means no invoice is selected, so every recorded error is listed.
    ''' Otherwise only the entries for that invoice are listed.
    ''' </summary>
    Private Sub jalvirofaturahalariform_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' In VB a Nothing string also compares equal to "", so an unset id takes the full-list
        ' path as well.
        If jalvirofatselectid = "" Then
            tumhatalar()
        Else
            secilensatirhatalari()
        End If
    End Sub
    ''' <summary>
    ''' Fills the memos from every list with no filtering. Each entry is split on "&lt;1&gt;" and
    ''' only element 2 is shown, so every entry needs at least three fields or the index throws
    ''' IndexOutOfRangeException. Example: "A&lt;1&gt;B&lt;1&gt;Stock code missing&lt;1&gt;17"
    ''' splits into four parts and adds "Stock code missing" plus a line break.
    ''' </summary>
    Sub tumhatalar()
        ' Entries from this list go only to the combined MemoEdit1 and have no category tab of
        ' their own.
        For x = 0 To jalviroFATKONHATALIST.Count - 1
            ' + binds tighter than &, so the message is joined to the existing text first and the
            ' CRLF is appended after it. Each message therefore ends its own line, including the
            ' last one.
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroFATKONHATALIST.Item(x), "<1>")(2) & vbCrLf
        Next
        ' Each following loop writes the same message twice, once to MemoEdit1 and once to its
        ' category memo. MemoEdit1 thus ends up holding every category memo's messages plus the
        ' jalviroFATKONHATALIST ones.
        For i = 0 To jalviroCARIHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroCARIHATALIST.Item(i), "<1>")(2) & vbCrLf
            MemoEdit3.Text = MemoEdit3.Text + Split(jalviroCARIHATALIST.Item(i), "<1>")(2) & vbCrLf
        Next
        For y = 0 To jalviroODMPLANHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroODMPLANHATALIST.Item(y), "<1>")(2) & vbCrLf
            MemoEdit4.Text = MemoEdit4.Text + Split(jalviroODMPLANHATALIST.Item(y), "<1>")(2) & vbCrLf
        Next
        For z = 0 To jalviroTICISLGRPHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroTICISLGRPHATALIST.Item(z), "<1>")(2) & vbCrLf
            MemoEdit5.Text = MemoEdit5.Text + Split(jalviroTICISLGRPHATALIST.Item(z), "<1>")(2) & vbCrLf
        Next
        For a = 0 To jalviroSATELHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroSATELHATALIST.Item(a), "<1>")(2) & vbCrLf
            MemoEdit6.Text = MemoEdit6.Text + Split(jalviroSATELHATALIST.Item(a), "<1>")(2) & vbCrLf
        Next
        ' MemoEdit7 collects both this list and jalviroSATIRAMBARHATALIST, so its tab appears if
        ' either list has entries. Messages keep list order, with this list's messages first.
        For m = 0 To jalviroMLZHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroMLZHATALIST.Item(m), "<1>")(2) & vbCrLf
            MemoEdit7.Text = MemoEdit7.Text + Split(jalviroMLZHATALIST.Item(m), "<1>")(2) & vbCrLf
        Next
        For s = 0 To jalviroSATIRAMBARHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroSATIRAMBARHATALIST.Item(s), "<1>")(2) & vbCrLf
            MemoEdit7.Text = MemoEdit7.Text + Split(jalviroSATIRAMBARHATALIST.Item(s), "<1>")(2) & vbCrLf
        Next
        ' MemoEdit8 likewise merges jalviroBIRIMSETHATALIST and jalviroBIRIMHATALIST, in that
        ' order.
        For t = 0 To jalviroBIRIMSETHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroBIRIMSETHATALIST.Item(t), "<1>")(2) & vbCrLf
            MemoEdit8.Text = MemoEdit8.Text + Split(jalviroBIRIMSETHATALIST.Item(t), "<1>")(2) & vbCrLf
        Next
        For p = 0 To jalviroBIRIMHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroBIRIMHATALIST.Item(p), "<1>")(2) & vbCrLf
            MemoEdit8.Text = MemoEdit8.Text + Split(jalviroBIRIMHATALIST.Item(p), "<1>")(2) & vbCrLf
        Next
        ' MemoEdit2 merges jalviroISYERIHATALIST and jalviroAMBARHATALIST, and is filled last even
        ' though its tab has the lowest number.
        For k = 0 To jalviroISYERIHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroISYERIHATALIST.Item(k), "<1>")(2) & vbCrLf
            MemoEdit2.Text = MemoEdit2.Text + Split(jalviroISYERIHATALIST.Item(k), "<1>")(2) & vbCrLf
        Next
        For r = 0 To jalviroAMBARHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text + Split(jalviroAMBARHATALIST.Item(r), "<1>")(2) & vbCrLf
            MemoEdit2.Text = MemoEdit2.Text + Split(jalviroAMBARHATALIST.Item(r), "<1>")(2) & vbCrLf
        Next
        ' Tab visibility is derived from the memo text only after all loops finish. The code only
        ' ever sets PageVisible to True, so a tab with no messages keeps whatever state it already
        ' had. The memos are appended to rather than cleared, so running a fill routine twice on
        ' the same form would list each message twice.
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
    ''' Same routing as tumhatalar, but an entry is kept only when its fourth "&lt;1&gt;"-separated
    ''' field exactly equals jalvirofatselectid. Every entry needs at least four fields, even a
    ''' non-matching one, or Split(...)(3) throws IndexOutOfRangeException.
    ''' </summary>
    Sub secilensatirhatalari()
        ' Each entry is split twice, once to test element 3 against the id and once to read
        ' element 2. The routing of messages to memos is identical to tumhatalar.
        For x = 0 To jalviroFATKONHATALIST.Count - 1
            ' For id "17", the entry "A<1>B<1>Stock code missing<1>17" is shown. "...<1>170" and
            ' "...<1> 17" are skipped, because the test is a plain string equality with no
            ' trimming or partial match.
            If Split(jalviroFATKONHATALIST.Item(x), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroFATKONHATALIST.Item(x), "<1>")(2) & vbCrLf
            End If
        Next
        For i = 0 To jalviroCARIHATALIST.Count - 1
            If Split(jalviroCARIHATALIST.Item(i), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroCARIHATALIST.Item(i), "<1>")(2) & vbCrLf
                MemoEdit3.Text = MemoEdit3.Text + Split(jalviroCARIHATALIST.Item(i), "<1>")(2) & vbCrLf
            End If
        Next
        For y = 0 To jalviroODMPLANHATALIST.Count - 1
            If Split(jalviroODMPLANHATALIST.Item(y), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroODMPLANHATALIST.Item(y), "<1>")(2) & vbCrLf
                MemoEdit4.Text = MemoEdit4.Text + Split(jalviroODMPLANHATALIST.Item(y), "<1>")(2) & vbCrLf
            End If
        Next
        For z = 0 To jalviroTICISLGRPHATALIST.Count - 1
            If Split(jalviroTICISLGRPHATALIST.Item(z), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroTICISLGRPHATALIST.Item(z), "<1>")(2) & vbCrLf
                MemoEdit5.Text = MemoEdit5.Text + Split(jalviroTICISLGRPHATALIST.Item(z), "<1>")(2) & vbCrLf
            End If
        Next
        For a = 0 To jalviroSATELHATALIST.Count - 1
            If Split(jalviroSATELHATALIST.Item(a), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroSATELHATALIST.Item(a), "<1>")(2) & vbCrLf
                MemoEdit6.Text = MemoEdit6.Text + Split(jalviroSATELHATALIST.Item(a), "<1>")(2) & vbCrLf
            End If
        Next
        For m = 0 To jalviroMLZHATALIST.Count - 1
            If Split(jalviroMLZHATALIST.Item(m), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroMLZHATALIST.Item(m), "<1>")(2) & vbCrLf
                MemoEdit7.Text = MemoEdit7.Text + Split(jalviroMLZHATALIST.Item(m), "<1>")(2) & vbCrLf
            End If
        Next
        For s = 0 To jalviroSATIRAMBARHATALIST.Count - 1
            If Split(jalviroSATIRAMBARHATALIST.Item(s), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroSATIRAMBARHATALIST.Item(s), "<1>")(2) & vbCrLf
                MemoEdit7.Text = MemoEdit7.Text + Split(jalviroSATIRAMBARHATALIST.Item(s), "<1>")(2) & vbCrLf
            End If
        Next
        For t = 0 To jalviroBIRIMSETHATALIST.Count - 1
            If Split(jalviroBIRIMSETHATALIST.Item(t), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroBIRIMSETHATALIST.Item(t), "<1>")(2) & vbCrLf
                MemoEdit8.Text = MemoEdit8.Text + Split(jalviroBIRIMSETHATALIST.Item(t), "<1>")(2) & vbCrLf
            End If
        Next
        For p = 0 To jalviroBIRIMHATALIST.Count - 1
            If Split(jalviroBIRIMHATALIST.Item(p), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroBIRIMHATALIST.Item(p), "<1>")(2) & vbCrLf
                MemoEdit8.Text = MemoEdit8.Text + Split(jalviroBIRIMHATALIST.Item(p), "<1>")(2) & vbCrLf
            End If
        Next
        For k = 0 To jalviroISYERIHATALIST.Count - 1
            If Split(jalviroISYERIHATALIST.Item(k), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroISYERIHATALIST.Item(k), "<1>")(2) & vbCrLf
                MemoEdit2.Text = MemoEdit2.Text + Split(jalviroISYERIHATALIST.Item(k), "<1>")(2) & vbCrLf
            End If
        Next
        For r = 0 To jalviroAMBARHATALIST.Count - 1
            If Split(jalviroAMBARHATALIST.Item(r), "<1>")(3) = jalvirofatselectid Then
                MemoEdit1.Text = MemoEdit1.Text + Split(jalviroAMBARHATALIST.Item(r), "<1>")(2) & vbCrLf
                MemoEdit2.Text = MemoEdit2.Text + Split(jalviroAMBARHATALIST.Item(r), "<1>")(2) & vbCrLf
            End If
        Next
        ' If no entry matches the id, every memo stays empty and this code switches on none of
        ' XtraTabPage2 to XtraTabPage8.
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
    ''' Closes without changing any of the shared lists or the selected id, which this form only
    ''' reads.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Close()
    End Sub
End Class
