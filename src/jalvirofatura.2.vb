' Keeps grid layouts and the splitter position in files under the startup folder's liste
' directory, restoring them on load and saving them on close. It fills the material-type combo and
' maps type codes to display names. It numbers the row indicators of both grids. It drives an XML
' invoice import through a modal progress form: the menu click picks a file, stores faturaxmlyolu,
' sets the form's yer key and opens it, and the handler registered for its progresgeridonus event
' dispatches on the string it receives to faturaxmloku, faturayukle or logoxmlkaydet, or sets the
' cancel flag.
Imports System.Linq
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports SOLRETOR

Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Mode 2 saves both grid layouts and the splitter position, so column setup carries over to
    ''' the next session.
    ''' </summary>
    Private Sub jalvirofatura_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        gridayar(2)
    End Sub

    Private Sub jalvirofatura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+F opens the search through arabul.
        If e.Control = True And e.KeyCode = Keys.F Then
            arabul()
        End If

    End Sub

    Public Sub maskayarla()
        ' The mask is "n" plus the decimal count from degiskenler.ondalikno; for example, an
        ' ondalikno of 2 gives "n2", a numeric mask with two decimals.
        RepositoryItemTextEdit1.Mask.EditMask = "n" & degiskenler.ondalikno
        RepositoryItemTextEdit2.Mask.EditMask = "n" & degiskenler.ondalikno
    End Sub

    ''' <summary>
    ''' A tip of 1 restores and a tip of 2 saves; any other value does nothing. Each of the six
    ''' steps has its own empty Try, so a missing or unreadable file skips only that step. For
    ''' example, an absent splitter file keeps the designer position while both grids are still
    ''' restored.
    ''' </summary>
    Public Sub gridayar(ByVal tip As Integer)

        Try

            If tip = 1 Then

                Me.GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\jalvirofaturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)

            End If

        Catch

        End Try


        Try

            If tip = 1 Then

                Me.GridView2.RestoreLayoutFromXml(Application.StartupPath & "\liste\jalvirofaturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)


            End If

        Catch

        End Try

        Try

            If tip = 2 Then

                Me.GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\jalvirofaturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)


            End If

        Catch

        End Try

        Try

            If tip = 2 Then

                Me.GridView2.SaveLayoutToXml(Application.StartupPath & "\liste\jalvirofaturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)

            End If

        Catch

        End Try

        Try

            If tip = 1 Then
                ' The splitter position is stored as plain integer text despite the .xml
                ' extension, and a CInt failure on bad content is swallowed.
                Dim text As String = System.IO.File.ReadAllText(Application.StartupPath & "\liste\jalvirospltpos.xml", System.Text.Encoding.Default)
                Me.SplitContainerControl1.SplitterPosition = CInt(text)

            End If

        Catch

        End Try

        Try
            If tip = 2 Then

                System.IO.File.WriteAllText(Application.StartupPath & "\liste\jalvirospltpos.xml", CStr(Me.SplitContainerControl1.SplitterPosition), System.Text.Encoding.Default)

            End If

        Catch


        End Try


    End Sub

    Private Sub jalvirofatura_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Try
            ' Setting the Turkish culture on this thread makes number formatting and parsing use
            ' Turkish conventions, such as a comma as the decimal separator.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")
        Catch

        End Try

        CheckForIllegalCrossThreadCalls = False

        ' Layouts are restored before the combo items are filled.
        gridayar(1)
        malzemeturuyukle()

    End Sub

    Public Sub malzemeturuyukle()

        ' Clearing first keeps repeated calls from duplicating items.
        RepositoryItemImageComboBox3.Items.Clear()
        ' Both an empty string and "0" map to Malzeme, so rows with no type code still show a
        ' caption.
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Malzeme", "", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Malzeme", "0", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Promosyon", "1", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("İndirim", "2", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Masraf", "3", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Hizmet", "4", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Depozito", "5", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma koli", "6", -1))
        ' Items 7 and 17 use image index 1, and all the others use -1, which means no image.
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma koli kalemi", "7", 1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Sabit Kıymet", "8", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Ek malzeme", "9", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Malzeme Sınıfı", "10", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Fason", "11", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma Koli", "16", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma Koli Kalemi", "17", 1))

    End Sub

    ''' <summary>
    ''' This is a text lookup that matches the combo item list. At most one If can match because the
    ''' codes are distinct, and an unknown code returns "".
    ''' </summary>
    Public Function malzemetipibul(ByVal tipno As String) As String

        Dim geridonus As String = ""

        If tipno = "" Then geridonus = "Malzeme"
        If tipno = "0" Then geridonus = "Malzeme"
        If tipno = "1" Then geridonus = "Promosyon"
        If tipno = "2" Then geridonus = "İndirim"
        If tipno = "3" Then geridonus = "Masraf"
        If tipno = "4" Then geridonus = "Hizmet"
        If tipno = "5" Then geridonus = "Depozito"
        If tipno = "6" Then geridonus = "Karma koli"
        If tipno = "7" Then geridonus = "Karma koli kalemi"
        If tipno = "8" Then geridonus = "Sabit Kıymet"
        If tipno = "9" Then geridonus = "Ek malzeme"
        If tipno = "10" Then geridonus = "Malzeme Sınıfı"
        If tipno = "11" Then geridonus = "Fason"
        If tipno = "16" Then geridonus = "Karma Koli"
        If tipno = "17" Then geridonus = "Karma Koli Kalemi"

        Return geridonus

    End Function

    ''' <summary>
    ''' Translates a stock card type into the invoice material type code that malzemetipibul reads.
    ''' For example, "2" gives "6", which shows as "Karma koli", and "30" gives "4", which shows as
    ''' "Hizmet". Unlisted codes such as "5" return "".
    ''' </summary>
    Public Function stoktanfaturamalzemetipibul(ByVal CARDTYPE As String) As String

        Dim geridonustipi As String = ""

        If CARDTYPE = "" Then geridonustipi = "0"
        If CARDTYPE = "0" Then geridonustipi = "0"
        If CARDTYPE = "1" Then geridonustipi = "0"
        If CARDTYPE = "2" Then geridonustipi = "6"
        If CARDTYPE = "3" Then geridonustipi = "5"
        If CARDTYPE = "4" Then geridonustipi = "8"
        If CARDTYPE = "10" Then geridonustipi = "0"
        If CARDTYPE = "11" Then geridonustipi = "0"
        If CARDTYPE = "12" Then geridonustipi = "0"
        If CARDTYPE = "13" Then geridonustipi = "0"
        If CARDTYPE = "15" Then geridonustipi = "0"
        If CARDTYPE = "20" Then geridonustipi = "10"
        If CARDTYPE = "21" Then geridonustipi = "10"
        If CARDTYPE = "30" Then geridonustipi = "4"

        Return geridonustipi

    End Function

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, _
        ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim View As GridView = TryCast(sender, GridView)
        ' An ImageIndex of -1 drops the indicator glyph so only the number is drawn.
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then

            ' Row handles start at zero, so handle 0 shows "1". Negative handles fail the check
            ' above and keep their default text.
            e.Info.DisplayText = CStr(CInt(e.RowHandle.ToString) + 1)

            Dim _size As System.Drawing.SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            ' The width is the measured text width plus 16 pixels of padding; for example, "100"
            ' measuring 20 pixels gives 36.
            Dim width As Integer = Convert.ToInt32(_size.Width) + 16

            ' The width change is posted with BeginInvoke rather than set during painting. It only
            ' grows, so the indicator stays as wide as the widest number drawn so far.
            Me.BeginInvoke(New MethodInvoker(Function()
                                                 Me.GridView1.IndicatorWidth = If(Me.GridView1.IndicatorWidth < width, width, Me.GridView1.IndicatorWidth)
                                                 Return True
                                             End Function))
        End If

    End Sub

    ''' <summary>
    ''' Same indicator numbering and widening as GridView1, applied to GridView2.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As System.Object, _
        ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim View As GridView = TryCast(sender, GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then

            e.Info.DisplayText = CStr(CInt(e.RowHandle.ToString) + 1)

            Dim _size As System.Drawing.SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim width As Integer = Convert.ToInt32(_size.Width) + 16

            Me.BeginInvoke(New MethodInvoker(Function()
                                                 Me.GridView2.IndicatorWidth = If(Me.GridView2.IndicatorWidth < width, width, Me.GridView2.IndicatorWidth)
                                                 Return True
                                             End Function))
        End If

    End Sub

    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick

        Dim xmlyol As String = ""

        Try

            ' The last used folder is kept as text in jalvirofaturareadpath.xml. If the file is
            ' missing, the dialog opens in its default folder.
            xmlyol = System.IO.File.ReadAllText(Application.StartupPath & "\liste\jalvirofaturareadpath.xml", System.Text.Encoding.Default)

            File1.InitialDirectory = xmlyol

        Catch

        End Try

        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"

        ' Cancelling the dialog exits before any state changes.
        If File1.ShowDialog() = DialogResult.OK Then

            faturaxmlyolu = File1.FileName

        Else
            Exit Sub
        End If

        Try
            ' Saves the folder of the chosen file for the next dialog.
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\jalvirofaturareadpath.xml", System.IO.Path.GetDirectoryName(faturaxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try

        ' Clears any cancel flag left by an "iptal" from an earlier run.
        yuklemeiptal = False

        ' This key matches "jalvirofaturaokubasla" in progresgeidonusu_ProgressGeridonus, which
        ' calls faturaxmloku.
        My.Forms.progresformu.yer = "jalvirofaturaokubasla"

        progresAc()

    End Sub

    Public Sub progresAc()
        ' The form opens only when no progresformu is already open. ShowDialog blocks until it
        ' closes, and Dispose then lets the next My.Forms.progresformu access create a fresh
        ' instance.
        If Not Application.OpenForms.OfType(Of progresformu).Any Then
            AddHandler My.Forms.progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus


            My.Forms.progresformu.ShowDialog()
            My.Forms.progresformu.Dispose()

        End If
    End Sub

    Public Sub progresTex(ByRef tex As String)
        ' These helpers write directly to controls on the default progresformu instance.
        My.Forms.progresformu.Progrestex.Text = tex
    End Sub

    Public Sub progresMax(ByRef Deger As Integer)
        My.Forms.progresformu.ProgressBarControl1.Properties.Maximum = Deger
    End Sub

    Public Sub progresValue(ByRef deger As Integer)
        My.Forms.progresformu.ProgressBarControl1.Position = deger
    End Sub

    ''' <summary>
    ''' Resets yer, the label and the bar position, then closes the form, which returns control to
    ''' progresAc after its ShowDialog.
    ''' </summary>
    Public Sub progresKapat()
        My.Forms.progresformu.yer = ""

        Dim text As String = ""

        progresTex(text)

        Dim max As Integer = 0

        progresValue(max)
        My.Forms.progresformu.Close()
    End Sub

    ''' <summary>
    ''' Values not listed are ignored. "iptal" sets yuklemeiptal, which the menu handler resets
    ''' before each new import.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)

        If value = "jalvirofaturaokubasla" Then faturaxmloku()
        If value = "jalvirofaturayukle" Then faturayukle()
        If value = "jalviroxmlyaz" Then logoxmlkaydet()
        If value = "iptal" Then yuklemeiptal = True

    End Sub

End Class
