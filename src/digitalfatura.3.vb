' Persists and restores this form's two grid layouts and its splitter position in files under the
' application's liste folder, restoring them on load and saving them on close. It turns material
' type codes into Turkish labels, both for a combo editor and for direct lookup, and maps stock
' card type codes onto those material type codes. Both grids number their rows in the indicator
' column and widen it to fit. Picking a text file stores its folder, resets the cancel flag, sets
' the progress dialog's yer field and shows that dialog modally. The dialog's callback passes a
' tag string that the handler dispatches to a job.
Imports DevExpress.XtraEditors

Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub digitalfatura_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Mode 2 writes both grid layouts and the splitter position, so the next load restores
        ' them.
        gridayar(2)
    End Sub

    Public Sub maskayarla()
        ' Builds a .NET numeric mask, so if ondalikno is 2 both editors use "n2" and show two
        ' decimal places.
        RepositoryItemTextEdit1.Mask.EditMask = "n" & ondalikno
        RepositoryItemTextEdit2.Mask.EditMask = "n" & ondalikno
    End Sub

    ''' <summary>
    ''' tip 1 restores and tip 2 saves; any other value does nothing. Each file step has its own
    ''' Try, so a missing or unreadable file for one step is ignored and the other steps still run.
    ''' </summary>
    Sub gridayar(ByVal tip As Integer)

        Try
            If tip = 1 Then
                GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\digitalfaturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
        Try
            If tip = 1 Then
                GridView2.RestoreLayoutFromXml(Application.StartupPath & "\liste\digitalfaturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\digitalfaturabaslik.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                GridView2.SaveLayoutToXml(Application.StartupPath & "\liste\digitalfaturadetay.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try

            If tip = 1 Then
                ' The position is stored as plain text. Assigning it converts it to an integer, so
                ' a non-numeric file throws, is swallowed, and leaves the designer's position in
                ' place.
                Dim aciklama As String = System.IO.File.ReadAllText(Application.StartupPath & "\liste\digitalfaturadetaypos.xml", System.Text.Encoding.Default)
                SplitContainerControl1.SplitterPosition = aciklama
            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                ' The integer position is implicitly converted to text before it is written.
                System.IO.File.WriteAllText(Application.StartupPath & "\liste\digitalfaturadetaypos.xml", SplitContainerControl1.SplitterPosition, System.Text.Encoding.Default)
            End If
        Catch
        End Try

    End Sub

    Private Sub digitalfatura_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

            Try
                ' Turkish culture changes number and date formatting and parsing on this thread,
                ' for example a comma as the decimal separator.
                Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
                Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")
            Catch
            End Try
            System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
            ' Layouts are restored before the combo items are loaded.
            gridayar(1)
        malzemeturuyukle()
    End Sub

    Sub malzemeturuyukle()
        ' Clearing first keeps repeated calls from duplicating items.
        RepositoryItemImageComboBox3.Items.Clear()
        ' Both the empty value and "0" show "Malzeme", so a blank stored type displays as a plain
        ' material. Only the two "kalemi" items, "7" and "17", use image index 1; all the others
        ' show no image.
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Malzeme", .Value = "", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Malzeme", .Value = "0", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Promosyon", .Value = "1", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "İndirim", .Value = "2", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Masraf", .Value = "3", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Hizmet", .Value = "4", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Depozito", .Value = "5", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Karma koli", .Value = "6", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Karma koli kalemi", .Value = "7", .ImageIndex = 1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Sabit Kıymet", .Value = "8", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Ek malzeme", .Value = "9", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Malzeme Sınıfı", .Value = "10", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Fason", .Value = "11", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Karma Koli", .Value = "16", .ImageIndex = -1})
        RepositoryItemImageComboBox3.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem With {.Description = "Karma Koli Kalemi", .Value = "17", .ImageIndex = 1})
    End Sub

    ''' <summary>
    ''' Uses the same code-to-label table as the combo editor, so a change to one must be made in
    ''' the other. An unlisted code returns an empty string.
    ''' </summary>
    Public Function malzemetipibul(ByVal tipno As String) As String
        Dim deg As String = ""
        If tipno = "" Then deg = "Malzeme"
        If tipno = "0" Then deg = "Malzeme"
        If tipno = "1" Then deg = "Promosyon"
        If tipno = "2" Then deg = "İndirim"
        If tipno = "3" Then deg = "Masraf"
        If tipno = "4" Then deg = "Hizmet"
        If tipno = "5" Then deg = "Depozito"
        If tipno = "6" Then deg = "Karma koli"
        If tipno = "7" Then deg = "Karma koli kalemi"
        If tipno = "8" Then deg = "Sabit Kıymet"
        If tipno = "9" Then deg = "Ek malzeme"
        If tipno = "10" Then deg = "Malzeme Sınıfı"
        If tipno = "11" Then deg = "Fason"
        If tipno = "16" Then deg = "Karma Koli"
        If tipno = "17" Then deg = "Karma Koli Kalemi"

        Return deg
    End Function


    ''' <summary>
    ''' Turns a stock card type into a material type code that malzemetipibul can label. For
    ''' example, "2" becomes "6" (Karma koli), "20" becomes "10" (Malzeme Sınıfı) and "30" becomes
    ''' "4" (Hizmet). An unlisted type returns an empty string.
    ''' </summary>
    Public Function stoktanfaturamalzemetipibul(ByVal CARDTYPE As String) As String
        Dim deg As String = ""
        If CARDTYPE = "" Then deg = "0"
        If CARDTYPE = "0" Then deg = "0"
        If CARDTYPE = "1" Then deg = "0"
        If CARDTYPE = "2" Then deg = "6"
        If CARDTYPE = "3" Then deg = "5"
        If CARDTYPE = "4" Then deg = "8"
        If CARDTYPE = "10" Then deg = "0"
        If CARDTYPE = "11" Then deg = "0"
        If CARDTYPE = "12" Then deg = "0"
        If CARDTYPE = "13" Then deg = "0"
        If CARDTYPE = "15" Then deg = "0"
        If CARDTYPE = "20" Then deg = "10"
        If CARDTYPE = "21" Then deg = "10"
        If CARDTYPE = "30" Then deg = "4"

        Return deg
    End Function


    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim g = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Setting ImageIndex to -1 removes the indicator's default glyph from every row.
        e.Info.ImageIndex = -1
        ' Negative row handles, such as group rows, keep an empty indicator.
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then

            ' Row handles start at zero, so handle 0 shows "1".
            e.Info.DisplayText = CInt(e.RowHandle.ToString()) + 1
            Dim sizeF As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)

            ' Adds 16 pixels of padding to the measured text width.
            Dim requiredWidth As Integer = Convert.ToInt32(sizeF.Width) + 16
            ' The width change is posted to run after the current paint has finished. Because the
            ' width is only ever increased, the column keeps the width of the widest number drawn
            ' so far.
            BeginInvoke(New MethodInvoker(Function()
                                              GridView1.IndicatorWidth = If((GridView1.IndicatorWidth < requiredWidth), requiredWidth, GridView1.IndicatorWidth)
                                              Return True
                                          End Function))
        End If
    End Sub


    ''' <summary>
    ''' Same numbering and widening as GridView1, applied to the detail grid.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim g = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then

            e.Info.DisplayText = CInt(e.RowHandle.ToString()) + 1
            Dim sizeF As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)

            Dim requiredWidth As Integer = Convert.ToInt32(sizeF.Width) + 16
            BeginInvoke(New MethodInvoker(Function()
                                              GridView2.IndicatorWidth = If((GridView2.IndicatorWidth < requiredWidth), requiredWidth, GridView2.IndicatorWidth)
                                              Return True
                                          End Function))
        End If
    End Sub

    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick

        Dim aciklamae As String = ""
        Try
            ' Starts the dialog in the last folder used. If the stored file is missing, the
            ' dialog's default folder is used.
            aciklamae = System.IO.File.ReadAllText(Application.StartupPath & "\liste\digitalfaturareadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = aciklamae
        Catch

        End Try

        File1.DefaultExt = "txt"
        File1.Filter = "txt Dosyaları (*.txt)|*.txt"

        If File1.ShowDialog = Windows.Forms.DialogResult.OK Then
            faturaxmlyolu = File1.FileName
        Else
            ' On cancel the stored path, the cancel flag and the progress dialog are all left as
            ' they were.
            Exit Sub
        End If

        Try
            ' Stores the chosen file's folder for the next time the dialog opens.
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\digitalfaturareadpath.xml", System.IO.Path.GetDirectoryName(faturaxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try

        ' The flag is cleared so that a cancel from an earlier run does not affect this one.
        yuklemeiptal = False
        progresformu.yer = "digitalfaturaokubasla"
        progresAc()
        Exit Sub

    End Sub

    Sub progresAc()
        ' The dialog opens only if no progresformu is already open. ShowDialog blocks until it is
        ' closed, and the dialog is then disposed.
        If Application.OpenForms.OfType(Of progresformu).Any = False Then
            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()
            progresformu.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The parameter is ByRef but is only read here.
    ''' </summary>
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
    ''' Clears the tag, the text and the bar position before closing, so the next run starts blank.
    ''' Closing ends the ShowDialog wait in progresAc.
    ''' </summary>
    Sub progresKapat()
        progresformu.yer = ""
        Dim bosalt As String = ""
        progresTex(bosalt)
        progresValue(0)
        progresformu.Close()
    End Sub

    ''' <summary>
    ''' Dispatches on the tag string the progress dialog sends back. Each tag runs one job,
    ''' "iptal" only raises the cancel flag, and an unknown tag does nothing.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As System.String)

        If value = "digitalfaturaokubasla" Then
            faturaxmloku()
        End If
        If value = "digitalfaturayukle" Then
            faturayukle()
        End If
        If value = "digitalfaturayaz" Then
            logofaturakaydet()
        End If

        If value = "digitalfaturairsaliyeyaz" Then
            logoirsaliyekaydet()
        End If

        ' This only sets the flag; stopping the running job is left to whichever code reads
        ' yuklemeiptal.
        If value = "iptal" Then
            yuklemeiptal = True
        End If
    End Sub


End Class
