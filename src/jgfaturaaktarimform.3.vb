' Drives the invoice-transfer form's shell: it restores grid layouts and the splitter position on
' load and saves them on close, fills the material-type lookup, and numbers grid rows in the row
' indicator. Opening an invoice XML remembers the last folder, sets the progress form's location
' key and shows that form modally. A string callback from the progress form then routes to
' reading, loading or writing, or sets the cancel flag. The progress helpers act on the shared
' progresformu instance, so they only have an effect while that dialog is showing.
Imports System.IO
Imports System.Text.Encoding
Imports System.Xml
Imports System.Globalization
Imports DevExpress.XtraEditors
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Threading

Partial Public Class jgfaturaaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub jgfaturaaktarimform_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Passing 2 writes the current grid layouts and splitter position to disk, so the next
        ' load with gridayar(1) reopens the form as the user left it.
        gridayar(2)
    End Sub

    Private Sub jgfaturaaktarimform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+F opens the search.
        If e.Control And e.KeyCode = Keys.F Then
            arabul()
        End If
    End Sub

    Public Sub maskayarla()
        ' The mask "n" plus ondalikno sets how many decimals the numeric editors show; for
        ' example, with ondalikno of 2 the mask becomes "n2".
        RepositoryItemTextEdit1.Mask.EditMask = "n" & ondalikno
        RepositoryItemTextEdit2.Mask.EditMask = "n" & ondalikno
    End Sub

    Public Sub gridayar(ByVal tip As Integer)
        '******GRIDLERIN ID, GENISLIK,SIRA VBGI GIBI AYARLARI.
        Try
            ' Each restore or save sits in its own Try, so a missing or damaged file for one grid
            ' does not stop the other grid or the splitter from being handled, and every error is
            ' ignored.
            If tip = 1 Then
                GridView1.RestoreLayoutFromXml(Application.StartupPath + "\liste\faturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch ex As Exception

        End Try

        Try
            If tip = 1 Then
                GridView2.RestoreLayoutFromXml(Application.StartupPath + "\liste\faturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch ex As Exception

        End Try

        Try
            If tip = 2 Then
                GridView1.SaveLayoutToXml(Application.StartupPath + "\liste\faturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch ex As Exception

        End Try

        Try
            If tip = 2 Then
                GridView2.SaveLayoutToXml(Application.StartupPath + "\liste\faturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch ex As Exception

        End Try

        '********SPLITTERIN EN SON KAPATILDIGI POZISYONDAN ACILMASI
        Try
            If tip = 1 Then
                ' The splitter position is stored as plain text despite the .xml extension; if the
                ' text does not parse as an integer, CInt throws and the current position is kept.
                Dim myString As String = File.ReadAllText(Application.StartupPath + "\liste\spltpos.xml", System.Text.Encoding.Default)
                SplitContainerControl1.SplitterPosition = CInt(myString)
            End If
        Catch ex As Exception

        End Try
        Try
            If tip = 2 Then
                File.WriteAllText(Application.StartupPath + "\liste\spltpos.xml", CStr(SplitContainerControl1.SplitterPosition), System.Text.Encoding.Default)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub jgfaturaaktarimform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("tr-tr")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("tr-tr")
        Catch ex As Exception
        End Try
        ' This turns off the WinForms check that raises an error when a control is accessed from a
        ' thread other than the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False
        gridayar(1)
        malzemeturuyukle()
    End Sub

    Public Sub malzemeturuyukle()
        ' The list is cleared first so a repeat call does not add the entries twice; items pair a
        ' caption with a stored string value, and both "" and "0" show as "Malzeme".
        RepositoryItemImageComboBox3.Items.Clear()
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Malzeme", "", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Malzeme", "0", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Promosyon", "1", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("İndirim", "2", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Masraf", "3", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Hizmet", "4", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Depozito", "5", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Karma koli", "6", -1))
        ' Only the two "kalemi" entries use image index 1; every other entry uses -1.
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Karma koli kalemi", "7", 1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Sabit Kıymet", "8", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Ek malzeme", "9", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Malzeme Sınıfı", "10", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Fason", "11", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Karma Koli", "16", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Karma Koli Kalemi", "17", 1))
        ' The "1-1", "3-1" and "2-1" values exist only in this combo list and have no mapping in
        ' malzemetipibul.
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Genel Satır (Promosyon)", "1-1", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Genel Satır (Masraf)", "3-1", -1))
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Genel Satır (İndirim)", "2-1", -1))
    End Sub

    Function malzemetipibul(ByVal tipno As String) As String

        ' Any code not listed, including the "x-1" values, returns an empty string; comparisons
        ' are exact and case-sensitive.
        Dim malzemetuu As String = ""
        If tipno = "" Then malzemetuu = "Malzeme"
        If tipno = "0" Then malzemetuu = "Malzeme"
        If tipno = "1" Then malzemetuu = "Promosyon"
        If tipno = "2" Then malzemetuu = "İndirim"
        If tipno = "3" Then malzemetuu = "Masraf"
        If tipno = "4" Then malzemetuu = "Hizmet"
        If tipno = "5" Then malzemetuu = "Depozito"
        If tipno = "6" Then malzemetuu = "Karma koli"
        If tipno = "7" Then malzemetuu = "Karma koli kalemi"
        If tipno = "8" Then malzemetuu = "Sabit Kıymet"
        If tipno = "9" Then malzemetuu = "Ek malzeme"
        If tipno = "10" Then malzemetuu = "Malzeme Sınıfı"
        If tipno = "11" Then malzemetuu = "Fason"
        If tipno = "16" Then malzemetuu = "Karma Koli"
        If tipno = "17" Then malzemetuu = "Karma Koli Kalemi"

        malzemetipibul = malzemetuu

    End Function

    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, _
 e As RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim view As GridView = TryCast(sender, GridView)



        e.Info.ImageIndex = -1

        If e.Info.IsRowIndicator Then

            ' Negative handles are skipped and keep their default text; only data rows are
            ' numbered, starting at 1, so handle 0 shows "1".
            If e.RowHandle > -1 Then
                e.Info.DisplayText = CInt((e.RowHandle.ToString())) + 1
                Dim _size As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)

                ' The width is the measured text plus 16 pixels of padding; for example, text 14.4
                ' px wide rounds to 14 and needs 30.
                Dim requiredWidth As Integer = System.Convert.ToInt32(_size.Width) + 16
                ' BeginInvoke posts the width change to run after the current paint, so the
                ' indicator layout is not changed while drawing is in progress.
                Me.BeginInvoke(New MethodInvoker(
               Function() CheckIndicatorWidth(requiredWidth)
               ))
            End If
        End If
    End Sub

    Private Function CheckIndicatorWidth(ByVal requiredWidth As Integer) As Boolean
        ' The width only grows and never shrinks, so once row 1000 has widened the column,
        ' scrolling back to short numbers keeps it wide.
        GridView1.IndicatorWidth = (If(GridView1.IndicatorWidth < requiredWidth, requiredWidth, GridView1.IndicatorWidth))
        Return True
    End Function

    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, _
 e As RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim view As GridView = TryCast(sender, GridView)

        e.Info.ImageIndex = -1

        If e.Info.IsRowIndicator Then

            If e.RowHandle > -1 Then
                ' Same numbering as GridView1, but the width check goes to CheckIndicatorWidth2 so
                ' each grid keeps its own indicator width.
                e.Info.DisplayText = CInt((e.RowHandle.ToString())) + 1
                Dim _size As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)

                Dim requiredWidth As Integer = System.Convert.ToInt32(_size.Width) + 16
                Me.BeginInvoke(New MethodInvoker(
               Function() CheckIndicatorWidth2(requiredWidth)
               ))
            End If
        End If
    End Sub

    Private Function CheckIndicatorWidth2(ByVal requiredWidth As Integer) As Boolean
        GridView2.IndicatorWidth = (If(GridView2.IndicatorWidth < requiredWidth, requiredWidth, GridView2.IndicatorWidth))
        Return True
    End Function

    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick

        Dim yol As String = ""
        Try
            ' The folder used last time is read back; on the first run the file is missing, the
            ' error is ignored and the dialog opens at its default folder.
            yol = File.ReadAllText(Application.StartupPath + "\liste\faturareadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = yol
        Catch ex As Exception
        End Try

        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"

        ' Cancelling the dialog leaves the method before any state changes; only a confirmed file
        ' is stored in faturaxmlyolu.
        If File1.ShowDialog = Windows.Forms.DialogResult.OK Then faturaxmlyolu = File1.FileName Else Exit Sub
        Try
            ' Only the folder is saved, not the file name, for the next open dialog.
            File.WriteAllText(Application.StartupPath + "\liste\faturareadpath.xml", Path.GetDirectoryName(faturaxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try
        ' The cancel flag is cleared before each run, because a previous "iptal" callback may have
        ' left it set.
        yuklemeiptal = False
        progresformu.yer = "faturaokubasla"
        progresAc()

    End Sub



    Public Sub progresAc()

        ' A second progress dialog is not opened while one is already showing; ShowDialog blocks
        ' here until progresKapat or the user closes it.
        If Application.OpenForms.OfType(Of progresformu).Any = False Then
            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()
            progresformu.Dispose()
        End If

    End Sub

    Public Sub progresTex(ByRef tex As String)
        progresformu.Progrestex.Text = tex
    End Sub


    Public Sub progresMax(ByRef Deger As Integer)
        progresformu.ProgressBarControl1.Properties.Maximum = Deger
    End Sub

    Public Sub progresValue(ByRef deger As Integer)
        progresformu.ProgressBarControl1.Position = deger
    End Sub

    Public Sub progresKapat()
        ' Location, text and position are reset before closing, so the next run of the shared
        ' dialog starts empty.
        progresformu.yer = ""
        Dim aaa As String = ""
        progresTex(aaa)
        Dim bbb As Integer = 0
        progresValue(bbb)
        progresformu.Close()
    End Sub

    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)
        ' Callback values are exact strings; "faturaokubasla" matches the yer set in
        ' xmlac_ItemClick, and values not listed are ignored.
        If value = "faturaokubasla" Then faturaxmloku()
        If value = "faturayukle" Then faturayukle()
        If value = "xmlyaz" Then logoxmlkaydet()
        If value = "iptal" Then yuklemeiptal = True
    End Sub


End Class
