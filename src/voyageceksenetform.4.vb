' Loads cheque and promissory-note records from an XML file into the in-memory CEKSENET table and
' shows them in GridControl1. Each loaded row gets a short hashed FISNO and has its salesman and
' account names looked up in the database through the shared con/cmd/rs objects. The user then
' ticks rows through the SEC column and exports the ticked rows as a new XML document.
' GridControl1.Tag records which kind of list is loaded ("CEKSENET" or "HAVALE"), and xmlkaydetme
' uses it to pick the file name and the writer routine. Both open buttons and the save routine
' share ceksenetxmlyolu, xmladi and two small files under \liste that remember the last folders
' used.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Data.SQLite
Imports System.Data.SqlClient
Imports System.Threading
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports SOLRETOR.LOGOEslestirme
Imports SOLRETOR.Transfer
Partial Public Class voyageceksenetform
  Inherits DevExpress.XtraEditors.XtraForm

  Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
    ' Any row whose HATA cell holds non-empty text is drawn in red, so problem rows stand out in
    ' the grid.
    If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then e.Appearance.ForeColor = Color.Red
  End Sub
  Private Sub xmlac_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick
    Dim acilacakyol As String = ""
    Try
      ' This file holds only the last folder the user opened from, not XML; if it is missing or
      ' unreadable, the dialog keeps its default start folder.
      acilacakyol = File.ReadAllText(Application.StartupPath & "\liste\voyageceksenetreadpath.xml", System.Text.Encoding.Default)
      File1.InitialDirectory = acilacakyol
    Catch
    End Try
    File1.Title = "Çek/Senet Fişleri"
    File1.DefaultExt = "xml"
    File1.Filter = "Tüm Dosyalar|*.xml;*.txt"

    If File1.ShowDialog = DialogResult.OK Then
      ceksenetxmlyolu = File1.FileName
    Else
      Exit Sub
    End If
    ' A dialog confirmed with OK can still hand back an empty name, so this check keeps an empty
    ' path from reaching the loader.
    If ceksenetxmlyolu = "" Then Exit Sub
    Try
      ' Only the folder is saved, so the next open dialog for either list type starts there; a
      ' failed write is ignored.
      File.WriteAllText(Application.StartupPath & "\liste\voyageceksenetreadpath.xml", Path.GetDirectoryName(ceksenetxmlyolu), System.Text.Encoding.Default)
    Catch
    End Try
    ceksenetxmloku()

  End Sub
  ''' <summary>
  ''' Builds a short record number from the given text: an MD5 hex digest made through zyzt,
  ''' upper-cased, of which only the last seven characters are kept after an "R" prefix. A
  ''' 32-character digest gives Substring(25, 7), so the result is 8 characters long. Equal input
  ''' text always gives the same number. If hashing fails, the upper-cased error message is returned
  ''' in place of a number.
  ''' </summary>
  Public Function bordrnosifrele(ByVal tex As Object) As String
    Dim msg As String = String.Empty
    Dim fsm As String = String.Empty
    Dim eskifirma As String = String.Empty
    msg = tex
    zyzt.EncryptionAlgorithm = zyzt.Algorithm.MD5
    zyzt.Encoding = zyzt.EncodingType.HEX
    zyzt.Key = "<HASH_KEY>"
    If zyzt.GenerateHash(msg) Then
      Return "R" & UCase(zyzt.Content).ToString.Substring(UCase(zyzt.Content).ToString.Length - 7, 7)
    Else
      Return UCase(zyzt.CryptoException.Message)
    End If

  End Function
  Public Sub ceksenetxmloku()
    ' Columns and rows are rebuilt on every load, so columns added by an earlier file do not carry
    ' over into this one.
    CEKSENET.Columns.Clear()
    CEKSENET.Columns.Add("SEC").DefaultValue = "0"
    CEKSENET.Columns.Add("TUR")
    CEKSENET.Columns.Add("FISNO")
    CEKSENET.Columns.Add("CARIKODU")
    CEKSENET.Columns.Add("CARI")
    CEKSENET.Columns.Add("STKODU")
    CEKSENET.Columns.Add("SATICI")
    CEKSENET.Columns.Add("DAGKODU")
    CEKSENET.Columns.Add("TARIH")
    CEKSENET.Columns.Add("TUTAR")
    CEKSENET.Columns.Add("ACIKLAMA")
    CEKSENET.Columns.Add("NO")
    CEKSENET.Columns.Add("BANKA")
    CEKSENET.Columns.Add("SUBE")
    CEKSENET.Columns.Add("BORCLU")
    CEKSENET.Columns.Add("VADETARIHI")
    CEKSENET.Rows.Clear()
    ' The grid is detached while the table is refilled and only bound again at the end of the
    ' method.
    GridControl1.DataSource = Nothing
    Dim xmlsatir As DataRow
    Dim xmldizi As XmlDocument
    'Xml okuma istisnai durumu baslangic
    Try
      xmldizi = New XmlDocument
      xmldizi.XmlResolver = Nothing
      xmldizi.Load(ceksenetxmlyolu)
      ' A root element with any other name leaves the table empty, and the user gets no message
      ' about it.
      If xmldizi.DocumentElement.Name = "CEKSENETLER" Then
        Application.DoEvents()
        ' The double-slash path matches CEKSENET elements at any depth below a CEKSENETLER
        ' element, not only its direct children.
        For Each xmlnode As XmlElement In xmldizi.SelectNodes("//CEKSENETLER//CEKSENET")
          xmlsatir = CEKSENET.NewRow
          For Each cocuknodes As XmlNode In xmlnode.ChildNodes

            ' Any child element without a matching column gets a new column, so extra fields in
            ' the file show up in the grid. When a record repeats a child name, the last value
            ' wins.
            If CEKSENET.Columns.Contains(cocuknodes.Name) = False Then CEKSENET.Columns.Add(cocuknodes.Name)
            xmlsatir(cocuknodes.Name) = cocuknodes.InnerText
          Next
          CEKSENET.Rows.Add(xmlsatir)
        Next
      End If
    Catch
      GridControl1.DataSource = Nothing
      XtraMessageBox.Show("Xml Okuma Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Try
      ' Runs only if the XML was read: if loading failed, the table has no rows and this loop does
      ' nothing.
      For i = 0 To CEKSENET.Rows.Count - 1
        Thread.Sleep(10)
        ' FISNO is derived from seven fields joined without separators. Two records that agree on
        ' all seven fields get the same FISNO, and that number is later written as NUMBER and
        ' DOC_NUMBER.
        Dim ffisno As String = bordrnosifrele(CEKSENET.Rows(i)("TUR") & CEKSENET.Rows(i)("CARIKODU") & CEKSENET.Rows(i)("STKODU") & CEKSENET.Rows(i)("DAGKODU") & CEKSENET.Rows(i)("TARIH") & CEKSENET.Rows(i)("TUTAR") & CEKSENET.Rows(i)("VADETARIHI"))
        CEKSENET.Rows(i)("FISNO") = ffisno
        cmd.Connection = con
        cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE=@kod"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@kod", CEKSENET.Rows(i)("STKODU").ToString)
        ' If no salesman matches STKODU, SATICI stays empty; if several match, the last row read
        ' wins.
        rs = cmd.ExecuteReader
        Do While rs.Read
          CEKSENET.Rows(i)("SATICI") = rs("DEFINITION_").ToString
        Loop
        rs.Close()

        cmd.Connection = con
        ' The table name starts with the firm prefix in sorgufirmalı, while the code itself is
        ' passed as a parameter. Cards with CARDTYPE 22 are skipped, so such a code leaves CARI
        ' empty.
        cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE=@kod"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@kod", CEKSENET.Rows(i)("CARIKODU").ToString)
        rs = cmd.ExecuteReader
        Do While rs.Read
          CEKSENET.Rows(i)("CARI") = rs("DEFINITION_").ToString
        Loop
        rs.Close()
      Next
    Catch
      ' Any failure ends the whole loop, so the rows after it get no FISNO and no names; the
      ' message says so before the rows are shown.
      rs.Close()
      XtraMessageBox.Show("Xml Yükleme Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    GridColumn15.OptionsColumn.AllowEdit = False
    GridControl1.DataSource = CEKSENET
    ' The tag marks the grid as a cheque/note list, and xmlkaydetme uses it to choose both the
    ' file name and ceksenetkaydet.
    GridControl1.Tag = "CEKSENET"
  End Sub
  ''' <summary>
  ''' Looks up jkodu in the jkod column of bankalist and returns the lkod of the first match. It
  ''' returns an empty string when nothing matches, when the table cannot be read, or when a cell
  ''' comparison throws.
  ''' </summary>
  Public Function bankakodubul(ByVal jkodu As String) As String
    Dim a As String = ""
    Try
      For i = 0 To bankalist.Rows.Count - 1
        If bankalist.Rows(i)("jkod") = jkodu Then
          a = bankalist.Rows(i)("lkod")
          bankakodubul = a
          Exit Function
        End If
      Next
    Catch
    End Try
    bankakodubul = ""
  End Function
  Private Sub BarLargeButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
    If GridView1.RowCount = 0 Then
      XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If
    ' Deleting selected grid rows also removes them from the bound table, so they are not
    ' exported; this menu path asks for confirmation first.
    If XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
      GridView1.DeleteSelectedRows()
      GridView1.RefreshData()
    End If
  End Sub
  Private Sub carimenusec_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusec.ItemClick
    ' SEC holds the strings "1" and "0", the exact values that xmlkaydetme and ceksenetkaydet
    ' compare against.
    GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
  End Sub
  Private Sub carimenutumsec_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumsec.ItemClick
    For i = 0 To GridView1.RowCount - 1
      GridView1.SetRowCellValue(i, "SEC", "1")
    Next
    GridView1.RefreshData()
  End Sub
  Private Sub carimanuseckaldir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimanuseckaldir.ItemClick
    GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
  End Sub
  Private Sub carimenutumseckaldir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumseckaldir.ItemClick
    For i = 0 To GridView1.RowCount - 1
      GridView1.SetRowCellValue(i, "SEC", "0")
    Next
    GridView1.RefreshData()
  End Sub
  Private Sub carimenusil_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusil.ItemClick
    If GridView1.RowCount = 0 Then
      XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If
    ' Unlike the toolbar delete, this menu entry removes the selected rows without asking for
    ' confirmation.
    GridView1.DeleteSelectedRows()
    GridView1.RefreshData()
  End Sub
  Private Sub xmlkaydetbuton_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
    xmlkaydetme()
  End Sub
  Private Sub carimenulogoxmlkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenulogoxmlkaydet.ItemClick
    xmlkaydetme()
  End Sub
  ''' <summary>
  ''' Checks run in this order: a file must have been loaded, the grid must hold data rows, and at
  ''' least one row must be ticked. For a HAVALE list, every data row, ticked or not, also needs a
  ''' BANKA value. Only then is the save dialog shown and the writer chosen by the grid's tag.
  ''' </summary>
  Public Sub xmlkaydetme()

    If ceksenetxmlyolu = "" Then
      XtraMessageBox.Show("Çek/Senet/Havale Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If
    If GridView1.DataRowCount = 0 Then
      XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If
    Dim secim As Integer = 0
    Dim secimkontrol As Integer
    Dim kayityoluacilacak As String
    For i = 0 To GridView1.DataRowCount - 1
      If GridView1.GetRowCellValue(i, "SEC") = "1" Then
        secim = 1
      End If
    Next
    If secim = 0 Then
      XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If
    secimkontrol = 1
    ' This check applies only to HAVALE lists; cheque/note lists need no bank account.
    If GridControl1.Tag = "HAVALE" Then
      For i = 0 To GridView1.DataRowCount - 1
        If GridView1.GetRowCellValue(i, "BANKA") = "" Then
          secimkontrol = 0
        End If
      Next
      If secimkontrol = 0 Then
        XtraMessageBox.Show("Satırlara Banka Hesabı Seçiniz.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
      End If
    End If
    kayityoluacilacak = ""
    Try
      kayityoluacilacak = File.ReadAllText(Application.StartupPath & "\liste\voyageceksenetsavepath.xml", System.Text.Encoding.Default)
      SaveFileDialog1.InitialDirectory = kayityoluacilacak
    Catch
    End Try
    SaveFileDialog1.DefaultExt = "xml"
    SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
    If GridControl1.Tag = "CEKSENET" Then
      ' Builds a default name such as "05-03-YYYY 14-07 (ÇekSenet Fişleri)" for day 5, month 3,
      ' 14:07. The "00" format pads day, month, hour and minute to two digits, while the year
      ' keeps all its digits.
      SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (ÇekSenet Fişleri)"
    End If
    If GridControl1.Tag = "HAVALE" Then
      SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (Havale Fişleri)"
    End If
    If SaveFileDialog1.ShowDialog = DialogResult.OK Then
      xmladi = SaveFileDialog1.FileName
    Else
      Exit Sub
    End If
    If xmladi = "" Then Exit Sub
    kayityoluacilacak = Path.GetDirectoryName(xmladi)
    Try
      File.WriteAllText(Application.StartupPath & "\liste\voyageceksenetsavepath.xml", kayityoluacilacak, System.Text.Encoding.Default)
    Catch
    End Try
    ' If the tag holds neither value, the chosen path is stored but no file is written.
    If GridControl1.Tag = "CEKSENET" Then ceksenetkaydet() ' CEK SENET KAYDETME
    If GridControl1.Tag = "HAVALE" Then havalekaydet() 'HAVALE KAYDETME
  End Sub
  ''' <summary>
  ''' Writes one CHQPN_ROLL element under CQPN_ROLLS for each ticked grid row, marked DBOP="INS".
  ''' Each element holds a single TRANSACTION that repeats the type, FISNO, dates and amount,
  ''' followed by empty ARP and bank transaction lists. Grid values are written as they stand,
  ''' without conversion.
  ''' </summary>
  Public Sub ceksenetkaydet()
    Dim writer As XmlTextWriter = Nothing
    Try
      ' The file is written in the system's default ANSI code page; an existing file with the same
      ' name is overwritten.
      writer = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
      ' The document is declared standalone="yes".
      writer.WriteStartDocument(True)
      writer.Formatting = Formatting.Indented
      writer.Indentation = 2
      ''Ana Veririler
      writer.WriteStartElement("CQPN_ROLLS")
      'Çek/Senet Fişleri
      For i = 0 To GridView1.DataRowCount - 1
        If GridView1.GetRowCellValue(i, "SEC") = "1" Then
          writer.WriteStartElement("CHQPN_ROLL")
          writer.WriteAttributeString("DBOP", "INS")
          ' TYPE is 1 for CEK and 2 for SENET; any other TUR value writes no TYPE element for that
          ' record.
          If GridView1.GetRowCellValue(i, "TUR").ToString = "CEK" Then writer.WriteElementString("TYPE", "1")
          If GridView1.GetRowCellValue(i, "TUR").ToString = "SENET" Then writer.WriteElementString("TYPE", "2")
          writer.WriteElementString("NUMBER", GridView1.GetRowCellValue(i, "FISNO").ToString)
          writer.WriteElementString("DOC_NUMBER", GridView1.GetRowCellValue(i, "FISNO").ToString)
          writer.WriteElementString("MASTER_MODULE", "5")
          writer.WriteElementString("MASTER_CODE", GridView1.GetRowCellValue(i, "CARIKODU").ToString)
          writer.WriteElementString("DATE", GridView1.GetRowCellValue(i, "TARIH").ToString)
          writer.WriteElementString("TOTAL", GridView1.GetRowCellValue(i, "TUTAR").ToString)
          writer.WriteElementString("TC_XRATE", "1")
          writer.WriteElementString("NOTES1", "")
          writer.WriteElementString("CREATED_BY", "1")
          ' Now is read again for each creation field, so the date, hour, minute and second values
          ' each come from their own call.
          writer.WriteElementString("DATE_CREATED", tarihduzelt(Now))
          writer.WriteElementString("HOUR_CREATED", Hour(Now))
          writer.WriteElementString("MIN_CREATED", Minute(Now))
          writer.WriteElementString("SEC_CREATED", Second(Now))
          writer.WriteElementString("SALESMAN_CODE", GridView1.GetRowCellValue(i, "STKODU").ToString)

          writer.WriteStartElement("TRANSACTIONS")
          writer.WriteStartElement("TRANSACTION")

          If GridView1.GetRowCellValue(i, "TUR").ToString = "CEK" Then writer.WriteElementString("TYPE", "1")
          If GridView1.GetRowCellValue(i, "TUR").ToString = "SENET" Then writer.WriteElementString("TYPE", "2")
          writer.WriteElementString("CURRENT_STATUS", "1")
          writer.WriteElementString("NUMBER", GridView1.GetRowCellValue(i, "FISNO").ToString)
          writer.WriteElementString("DUE_DATE", GridView1.GetRowCellValue(i, "VADETARIHI").ToString) 'vade tarihi
          writer.WriteElementString("DATE", GridView1.GetRowCellValue(i, "TARIH").ToString) 'verildigi tarih
          ' OWING and DUE_DATE come from the BORCLU and VADETARIHI columns of the loaded XML; the
          ' database lookups do not fill them.
          writer.WriteElementString("OWING", GridView1.GetRowCellValue(i, "BORCLU").ToString) 'borclu
          writer.WriteElementString("AMOUNT", GridView1.GetRowCellValue(i, "TUTAR").ToString) 'voyage tutar
          writer.WriteElementString("DATE_CREATED", tarihduzelt(Now))
          writer.WriteElementString("HOUR_CREATED", Hour(Now))
          writer.WriteElementString("MIN_CREATED", Minute(Now))
          writer.WriteElementString("SEC_CREATED", Second(Now))
          writer.WriteElementString("TRANS_STATUS", "1")
          writer.WriteElementString("STATUS_ORDER", "1")
          writer.WriteEndElement()
          writer.WriteEndElement()
          writer.WriteStartElement("ARP_TRANSACTIONS")
          writer.WriteEndElement()
          writer.WriteStartElement("BANK_TRANSACTIONS")
          writer.WriteEndElement()

          writer.WriteEndElement()

        End If

      Next

      'Çek/Senet Fişleri
      writer.WriteEndElement()
      writer.WriteEndDocument()
      writer.Close()
      XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
    Catch
      ' On failure the writer is closed, and whatever it had already written stays in the file.
      If writer IsNot Nothing Then writer.Close()
      XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub
  ''' <summary>
  ''' Works like the cheque/note open button, but titled for bank transfers and passing the file to
  ''' havalexmloku. It shares ceksenetxmlyolu and the same remembered folder with that button.
  ''' </summary>
  Private Sub BarLargeButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem5.ItemClick
    Dim acilacakyol As String = ""
    Try
      acilacakyol = File.ReadAllText(Application.StartupPath & "\liste\voyageceksenetreadpath.xml", System.Text.Encoding.Default)
      File1.InitialDirectory = acilacakyol
    Catch
    End Try
    File1.Title = "Banka Havale"
    File1.DefaultExt = "xml"
    File1.Filter = "Tüm Dosyalar|*.xml;*.txt"

    If File1.ShowDialog = DialogResult.OK Then
      ceksenetxmlyolu = File1.FileName
    Else
      Exit Sub
    End If
    If ceksenetxmlyolu = "" Then Exit Sub
    Try
      File.WriteAllText(Application.StartupPath & "\liste\voyageceksenetreadpath.xml", Path.GetDirectoryName(ceksenetxmlyolu), System.Text.Encoding.Default)
    Catch
    End Try
    havalexmloku()
  End Sub
  ''' <summary>
  ''' Produces the same "R" plus seven hex characters result as bordrnosifrele, through the same
  ''' zyzt settings, so equal input text gives equal numbers in both.
  ''' </summary>
  Public Function havalesifrele(ByVal tex As Object) As String
    Dim msg As String = String.Empty
    Dim fsm As String = String.Empty
    Dim eskifirma As String = String.Empty
    msg = tex
    zyzt.EncryptionAlgorithm = zyzt.Algorithm.MD5
    zyzt.Encoding = zyzt.EncodingType.HEX
    zyzt.Key = "<HASH_KEY>"
    If zyzt.GenerateHash(msg) Then
      Return "R" & UCase(zyzt.Content).ToString.Substring(UCase(zyzt.Content).ToString.Length - 7, 7)
    Else
      Return UCase(zyzt.CryptoException.Message)
    End If

  End Function
End Class
