' Keeps the grid and splitter layout of this invoice screen between sessions, maps material type
' codes to captions, and starts XML processing behind a progress dialog. Loading restores the
' layout from files under the "liste" folder, and closing writes it back. Opening an XML file
' remembers the chosen folder, clears the cancel flag, stores a key in progresformu.yer and shows
' the progress form modally. The progress form calls progresgeidonusu_ProgressGeridonus with a
' key, and that method runs the matching routine.
Imports SOLRETOR.ENUMS
Imports DevExpress.XtraGrid.Columns
Imports System.Globalization
Imports System.Threading
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Partial Public Class ralvilorfatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saving here is what lets gridayar(1) in Load restore the same columns and splitter position
    ''' next time.
    ''' </summary>
    Private Sub ralvilorfatura_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        gridayar(2)
    End Sub
    Private Sub ralvilorfatura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And e.KeyCode = Keys.F Then
            arabul()
        End If
    End Sub
    ''' <summary>
    ''' The mask is "n" followed by the decimal count, so an ondalikno of 2 gives "n2", a numeric
    ''' format with two decimal places.
    ''' </summary>
    Sub maskayarla()

        RepositoryItemTextEdit1.Mask.EditMask = "n" & degiskenler.ondalikno
        RepositoryItemTextEdit2.Mask.EditMask = "n" & degiskenler.ondalikno
    End Sub
    ''' <summary>
    ''' A tip of 1 restores the layout and 2 saves it, and any other value does nothing. Each file
    ''' step has its own Try, so a missing or unreadable file skips only that step, with no error
    ''' shown.
    ''' </summary>
    Sub gridayar(ByVal tip As Integer)
        Try
            If tip = 1 Then
                GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\ralvilorfaturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
        Try
            If tip = 1 Then
                GridView2.RestoreLayoutFromXml(Application.StartupPath & "\liste\ralvilorfaturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\ralvilorfaturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
        Try
            If tip = 2 Then
                GridView2.SaveLayoutToXml(Application.StartupPath & "\liste\ralvilorfaturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try


        Try
            If tip = 1 Then
                ' The splitter position is stored as a plain integer text even though the file
                ' ends in .xml. If the content does not parse, CInt throws, the exception is
                ' swallowed and the designer position stays.
                Dim spltpos As String = System.IO.File.ReadAllText(Application.StartupPath & "\liste\ralvilorspltpos.xml", System.Text.Encoding.Default)
                SplitContainerControl1.SplitterPosition = CInt(spltpos)
            End If
        Catch
        End Try
        Try
            If tip = 2 Then
                System.IO.File.WriteAllText(Application.StartupPath & "\liste\ralvilorspltpos.xml", CStr(SplitContainerControl1.SplitterPosition), System.Text.Encoding.Default)
            End If
        Catch

        End Try
    End Sub
    Private Sub ralvilorfatura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' With the Turkish culture, number masks and conversions on this thread use Turkish
            ' separators.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")
        Catch

        End Try

        Control.CheckForIllegalCrossThreadCalls = False

        ' The layout is restored before the combo items are filled, so this happens before any
        ' data is loaded into the grids.
        gridayar(1)

        malzemeturuyukle()
    End Sub
    ''' <summary>
    ''' The item values are type codes stored as strings. Both "" and "0" show "Malzeme", so a row
    ''' with no code looks like code 0. Codes 7 and 17 use image index 1, and every other code uses
    ''' -1, which means no image.
    ''' </summary>
    Sub malzemeturuyukle()
        RepositoryItemImageComboBox3.Items.Clear()
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Malzeme", "", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Malzeme", "0", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Promosyon", "1", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("İndirim", "2", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Masraf", "3", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Hizmet", "4", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Depozito", "5", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma koli", "6", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma koli kalemi", "7", 1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Sabit Kıymet", "8", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Ek malzeme", "9", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Malzeme Sınıfı", "10", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Fason", "11", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma Koli", "16", -1))
        RepositoryItemImageComboBox3.Items.Add(New ImageComboBoxItem("Karma Koli Kalemi", "17", 1))
    End Sub
    ''' <summary>
    ''' This gives the same code-to-caption mapping as the combo, for use outside the grid. Every If
    ''' is checked, but at most one can match. An unlisted code such as "12" returns "".
    ''' </summary>
    Function malzemetipibul(ByVal tipno As String) As String
        Dim mlztipi As String = ""
        If tipno = "" Then
            mlztipi = "Malzeme"
        End If
        If tipno = "0" Then

            mlztipi = "Malzeme"
        End If
        If tipno = "1" Then

            mlztipi = "Promosyon"
        End If
        If tipno = "2" Then

            mlztipi = "İndirim"
        End If
        If tipno = "3" Then

            mlztipi = "Masraf"
        End If
        If tipno = "4" Then

            mlztipi = "Hizmet"
        End If
        If tipno = "5" Then

            mlztipi = "Depozito"
        End If
        If tipno = "6" Then

            mlztipi = "Karma koli"
        End If
        If tipno = "7" Then

            mlztipi = "Karma koli kalemi"
        End If
        If tipno = "8" Then

            mlztipi = "Sabit Kıymet"
        End If
        If tipno = "9" Then

            mlztipi = "Ek malzeme"
        End If
        If tipno = "10" Then

            mlztipi = "Malzeme Sınıfı"
        End If
        If tipno = "11" Then

            mlztipi = "Fason"
        End If
        If tipno = "16" Then

            mlztipi = "Karma Koli"
        End If
        If tipno = "17" Then

            mlztipi = "Karma Koli Kalemi"
        End If
        Return mlztipi
    End Function
    ''' <summary>
    ''' This turns a CARDTYPE into one of the material type codes listed in the combo. For example,
    ''' "2" becomes "6" (Karma koli), "3" becomes "5", "4" becomes "8", "20" and "21" become "10",
    ''' and "30" becomes "4". The other listed values become "0", and an unlisted value such as "5"
    ''' returns "".
    ''' </summary>
    Function stoktanfaturamalzemetipibul(ByVal CARDTYPE As String) As String
        Dim mlztipi As String = ""
        If CARDTYPE = "" Then
            mlztipi = "0"
        End If
        If CARDTYPE = "0" Then

            mlztipi = "0"
        End If
        If CARDTYPE = "1" Then

            mlztipi = "0"
        End If
        If CARDTYPE = "2" Then

            mlztipi = "6"
        End If
        If CARDTYPE = "3" Then

            mlztipi = "5"
        End If
        If CARDTYPE = "4" Then

            mlztipi = "8"
        End If
        If CARDTYPE = "10" Then

            mlztipi = "0"
        End If
        If CARDTYPE = "11" Then

            mlztipi = "0"
        End If
        If CARDTYPE = "12" Then

            mlztipi = "0"
        End If
        If CARDTYPE = "13" Then

            mlztipi = "0"
        End If
        If CARDTYPE = "15" Then

            mlztipi = "0"
        End If
        If CARDTYPE = "20" Then

            mlztipi = "10"
        End If
        If CARDTYPE = "21" Then

            mlztipi = "10"
        End If
        If CARDTYPE = "30" Then

            mlztipi = "4"
        End If
        Return mlztipi
    End Function
    ''' <summary>
    ''' The row indicator shows 1-based row numbers, so handle 0 shows "1". The width is the
    ''' measured text plus 16 pixels and only ever grows. It is applied through BeginInvoke so that
    ''' it changes after the current paint and not during it.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' An ImageIndex of -1 removes the default indicator glyph, so only the number is drawn.
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = (CInt(e.RowHandle.ToString()) + 1).ToString()
            Dim sizef As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim width = Convert.ToInt32(sizef.Width) + 16
            BeginInvoke(New MethodInvoker(Sub() GridView1.IndicatorWidth = If(GridView1.IndicatorWidth < width, width, GridView1.IndicatorWidth)))

        End If
    End Sub
    ''' <summary>
    ''' This mirrors GridView1's handler for the detail grid, so both grids number their rows the
    ''' same way.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = (CInt(e.RowHandle.ToString()) + 1).ToString()
            Dim sizef As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim width = Convert.ToInt32(sizef.Width) + 16
            BeginInvoke(New MethodInvoker(Sub() GridView2.IndicatorWidth = If(GridView2.IndicatorWidth < width, width, GridView2.IndicatorWidth)))
        End If
    End Sub


    Private Sub xmlac_ItemClick(sender As Object, e As ItemClickEventArgs) Handles xmlac.ItemClick
        Dim okunanyol As String = ""
        Try
            ' The last folder used becomes the starting folder. If the file is missing or
            ' unreadable, the dialog opens at its default location.
            okunanyol = System.IO.File.ReadAllText(Application.StartupPath & "\liste\ralvilorfaturareadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = okunanyol
        Catch
        End Try

        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"

        ' When the dialog is cancelled, faturaxmlyolu keeps its previous value and nothing is
        ' started.
        If File1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            faturaxmlyolu = File1.FileName
        Else
            Exit Sub
        End If

        Try
            ' Only the folder is stored, not the file name, so the next dialog opens there.
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\ralvilorfaturareadpath.xml", System.IO.Path.GetDirectoryName(faturaxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try
        ' The flag is cleared first, because a cancel from an earlier run would otherwise leave it
        ' True for this one.
        yuklemeiptal = False

        ' progresAc blocks on ShowDialog, so yer has to be set before the call.
        progresformu.yer = "ralvilorfaturaokubasla"
        progresAc()
    End Sub
    Sub progresAc()
        ' When a progress form is already open, nothing happens: no handler is added and no dialog
        ' is shown. Otherwise ShowDialog blocks until the form closes, and the form is disposed
        ' right after.
        If Not (Application.OpenForms.OfType(Of progresformu).Any) Then
            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()

            progresformu.Dispose()
        End If

    End Sub
    Sub progresTex(ByRef tex As String)

        progresformu.Progrestex.Text = tex

    End Sub
    Sub progresMax(ByRef Deger As Integer)

        progresformu.ProgressBarControl1.Properties.Maximum = Deger

    End Sub
    Sub progresValue(ByRef deger As Integer)


        progresformu.ProgressBarControl1.Position = deger

    End Sub


    ''' <summary>
    ''' yer, the text and the bar are reset before closing, so the next opening does not start with
    ''' old values.
    ''' </summary>
    Sub progresKapat()
        progresformu.yer = ""
        Dim tex As String = ""
        progresTex(tex)
        Dim val As Integer = 0
        progresValue(val)
        progresformu.Close()
    End Sub
    ''' <summary>
    ''' The keys must match the values set in progresformu.yer. "iptal" only sets a flag, so
    ''' loading stops only where that code checks yuklemeiptal.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)
        ' Each key is compared separately, and a value that matches none of them is ignored.
        If value = "ralvilorfaturaokubasla" Then
            faturaxmloku()
        End If
        If value = "ralvilorfaturayukle" Then
            faturayukle()
        End If
        If value = "ralvilorxmlyaz" Then
            logoxmlkaydet()
        End If
        If value = "iptal" Then
            yuklemeiptal = True
        End If
    End Sub
End Class
