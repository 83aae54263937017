Imports SOLRETOR.degiskenler
Imports JALLEREN.sqlservermodul
Imports DevExpress.XtraEditors
''' <summary>
''' Search dialog shared by three lookup screens; degiskenler.arabulsqltip picks the mode, and the
''' result goes back through degiskenler.arabulsql as a condition fragment.
''' </summary>
Public Class arama

    ''' <summary>
    ''' Runs on every way out (Escape, the close button and each search), so the field selection is
    ''' saved for the current mode.
    ''' </summary>
    Private Sub malzemearama_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mtexokukaydet()
    End Sub

    Private Sub malzemearama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape leaves arabulsql empty before closing, so the caller receives no condition.
        If e.KeyCode = Keys.Escape Then
            degiskenler.arabulsql = ""
            Me.Close()
        End If
    End Sub

    Private Sub malzemearama_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Cleared first so that closing without a search hands back an empty condition, not one
        ' left from an earlier search.
        degiskenler.arabulsql = ""
        If degiskenler.arabulsqltip = "malzeme" Then
            ' mtexkayitno keys the saved selection for this mode; the order in which items are
            ' added here fixes the indexes the matching search method reads, so adding or
            ' reordering items must be mirrored there.
            mtexkayitno = "1"
            ' Prefills the box with the text the previous search stored on the calling form.
            tex.Text = malzemeform.aramatexi
            aramasec.Properties.Items.Clear()
            aramasec.Properties.Items.Add("Malzeme Kodu")
            aramasec.Properties.Items.Add("Malzeme Açıklaması")
            aramasec.Properties.Items.Add("Grup Kodu")
            aramasec.Properties.Items.Add("Özel Kod")
            aramasec.Properties.Items.Add("Özel Kod2")
            aramasec.Properties.Items.Add("Özel Kod3")
            aramasec.Properties.Items.Add("Özel Kod4")
            aramasec.Properties.Items.Add("Özel Kod5")
        End If
        If degiskenler.arabulsqltip = "cari" Then
            mtexkayitno = "2"
            tex.Text = cariform.aramatexi
            aramasec.Properties.Items.Clear()
            aramasec.Properties.Items.Add("Cari Kodu")
            aramasec.Properties.Items.Add("Cari Açıklaması")
            aramasec.Properties.Items.Add("Cari Açıklaması 2")
            aramasec.Properties.Items.Add("Şehir")
            aramasec.Properties.Items.Add("Ülke")
        End If
        If degiskenler.arabulsqltip = "muhasebe" Then
            mtexkayitno = "3"
            tex.Text = muhhesapları.aramatexi
            aramasec.Properties.Items.Clear()
            aramasec.Properties.Items.Add("Muhasebe Hesap Kodu")
            aramasec.Properties.Items.Add("Açıklama")
        End If
        ' Called after the items exist, so the stored selection can be applied to them.
        mtexoku()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button and Enter in the text box dispatch the same way; only the search method for the
    ''' current mode runs.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If degiskenler.arabulsqltip = "malzeme" Then malzemearamayap()
        If degiskenler.arabulsqltip = "cari" Then cariaramayap()
        If degiskenler.arabulsqltip = "muhasebe" Then muhasebearamayap()
    End Sub
    Private Sub tex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tex.KeyDown
        If e.KeyCode = Keys.Enter Then
            If degiskenler.arabulsqltip = "malzeme" Then malzemearamayap()
            If degiskenler.arabulsqltip = "cari" Then cariaramayap()
            If degiskenler.arabulsqltip = "muhasebe" Then muhasebearamayap()
        End If
    End Sub

    ''' <summary>
    ''' Condition built by the search methods; each starts from its current value, which is empty on
    ''' a new form and which they never reset.
    ''' </summary>
    Dim ca As String = ""
    ''' <summary>
    ''' Row key for the mtex table, set in Load from the mode.
    ''' </summary>
    Dim mtexkayitno As String

    Public Sub malzemearamayap()
        ' Makes the check states read below reflect the editor's current value.
        aramasec.RefreshEditValue()
        ' Doubling single quotes keeps the text inside the SQL string literal; the % on both sides
        ' match it anywhere in the field.
        Dim aranan As String = Replace(tex.Text, "'", "''")
        If aramasec.Properties.Items(0).CheckState = CheckState.Checked Then
            ' The non-empty test must come before the empty test: the first checked field opens
            ' the group with AND (, the following test then sees ca non-empty and skips, and later
            ' fields add OR; in the reverse order the first field would be added twice.
            If Not ca = "" Then
                ca += " OR LGMAIN.CODE LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.CODE LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(1).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR LGMAIN.NAME LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.NAME LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(2).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR LGMAIN.STGRPCODE LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.STGRPCODE LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(3).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR LGMAIN.SPECODE LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.SPECODE LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(4).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR LGMAIN.SPECODE2 LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.SPECODE2 LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(5).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR LGMAIN.SPECODE3 LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.SPECODE3 LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(6).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR LGMAIN.SPECODE4 LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.SPECODE4 LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(7).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR LGMAIN.SPECODE5 LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (LGMAIN.SPECODE5 LIKE '%" + aranan + "%'"
            End If
        End If
        ' The group is closed only if a field was checked; with none checked ca stays empty and no
        ' filter is returned. Example: items 0 and 1 checked with text ab'c give  AND (LGMAIN.CODE
        ' LIKE '%ab''c%' OR LGMAIN.NAME LIKE '%ab''c%').
        If Not ca = "" Then
            ca += ")"
        End If
        ' The fragment begins with AND, so it fits only after an existing WHERE condition.
        degiskenler.arabulsql = ca
        ' The raw text, not the escaped one, goes back to the caller so Load can prefill it next
        ' time.
        malzemeform.aramatexi = tex.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' Same scheme as malzemearamayap, over five unqualified columns whose indexes follow the cari
    ''' item list in Load.
    ''' </summary>
    Public Sub cariaramayap()
        aramasec.RefreshEditValue()
        Dim aranan As String = Replace(tex.Text, "'", "''")
        If aramasec.Properties.Items(0).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR CODE LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (CODE LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(1).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR DEFINITION_ LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (DEFINITION_ LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(2).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR DEFINITION2 LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (DEFINITION2 LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(3).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR CITY LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (CITY LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(4).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR COUNTRY LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (COUNTRY LIKE '%" + aranan + "%'"
            End If
        End If
        If Not ca = "" Then
            ca += ")"
        End If
        degiskenler.arabulsql = ca
        cariform.aramatexi = tex.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' Same scheme with two columns, matching the two muhasebe items in Load.
    ''' </summary>
    Public Sub muhasebearamayap()
        aramasec.RefreshEditValue()
        Dim aranan As String = Replace(tex.Text, "'", "''")
        If aramasec.Properties.Items(0).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR CODE LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (CODE LIKE '%" + aranan + "%'"
            End If
        End If
        If aramasec.Properties.Items(1).CheckState = CheckState.Checked Then
            If Not ca = "" Then
                ca += " OR DEFINITION_ LIKE '%" + aranan + "%'"
            End If
            If ca = "" Then
                ca += " AND (DEFINITION_ LIKE '%" + aranan + "%'"
            End If
        End If
        If Not ca = "" Then
            ca += ")"
        End If
        degiskenler.arabulsql = ca
        muhhesapları.aramatexi = tex.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads the saved field selection for this mode from data.dbs in the application folder.
    ''' </summary>
    Public Sub mtexoku()
        Try
            sqlservermodul.SQLliteconnect.ConnectionString = "Data Source=" + Application.StartupPath + "\data.dbs;Version=3;New=False;Compress=True;"
            SQLliteconnect.Open()
            SQLlitecommand = SQLliteconnect.CreateCommand
            SQLlitecommand.CommandText = "select * from mtex Where tip='" + mtexkayitno + "'"
            SQLlitereader = SQLlitecommand.ExecuteReader()
            ' If several rows share the tip, the last one read wins.
            Do While SQLlitereader.Read()
                aramasec.Text = CStr(SQLlitereader.Item("mtex"))
            Loop
            SQLlitereader.Close()
            ' The connection is shared module state, so it is closed on both paths to let the next
            ' Open succeed.
            sqlservermodul.SQLliteconnect.Close()
        Catch
            If SQLlitereader IsNot Nothing Then SQLlitereader.Close()
            sqlservermodul.SQLliteconnect.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the editor's current text as the selection for this mode.
    ''' </summary>
    Public Sub mtexokukaydet()
        Try
            sqlservermodul.SQLliteconnect.ConnectionString = "Data Source=" + Application.StartupPath + "\data.dbs;Version=3;New=False;Compress=True;"
            SQLliteconnect.Open()
            SQLlitecommand = SQLliteconnect.CreateCommand
            ' Only updates an existing row, so a mode with no row in mtex never keeps its
            ' selection; quotes are doubled as in the search.
            SQLlitecommand.CommandText = "Update mtex set mtex='" + Replace(aramasec.Text, "'", "''") + "' Where tip='" + mtexkayitno + "'"
            SQLlitecommand.ExecuteNonQuery()
            sqlservermodul.SQLliteconnect.Close()
        Catch
            ' Unlike mtexoku, failures here are reported to the user.
            MsgBox(Err.Description)
            sqlservermodul.SQLliteconnect.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns focus to the text box when the field dropdown closes, so Enter can start the search
    ''' at once.
    ''' </summary>
    Private Sub aramasec_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles aramasec.Closed
        tex.Select()
    End Sub
End Class
