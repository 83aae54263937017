' Main ribbon window that starts and ends the program and opens its tabbed transfer screens. On
' load it sets the Turkish culture, fills the title and status bar, shows navigation groups
' according to the lisansmodul flag string, reads the decimal-place setting from the AYAR table
' and makes itself the parent of tabbed MDI children. Each navigation link allows one open form
' per type; the new tab's tooltip is set to a fixed key, and a later click on that link looks up
' the key to select the existing tab instead of opening a second one. A timer keeps the clock,
' firma and donem captions current. On close, the chosen skin name is written to the local SQLite
' file before the application exits.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Console
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports System.Globalization


Partial Public Class anaform
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Navigation group that modulayarla shows from the sixth license flag and HepsiniGizle hides.
    ''' </summary>
    Friend WithEvents hayakimyagrup As DevExpress.XtraNavBar.NavBarGroup


    ''' <summary>
    ''' Saves the active skin when the main window closes, then ends the whole application. The
    ''' connection string points at data.dbs in the startup folder, and New=False means an existing
    ''' file is opened rather than created.
    ''' </summary>
    Private Sub anaform_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SQLliteconnect.ConnectionString = "Data Source=" & Application.StartupPath & "\data.dbs;Version=3;New=False;Compress=True;"
        SQLliteconnect.Open()
        SQLlitecommand = SQLliteconnect.CreateCommand
        ' The update has no WHERE clause, so every row of the tema table receives the current skin
        ' name.
        SQLlitecommand.CommandText = "Update tema set tema=@tema"
        SQLlitecommand.Parameters.AddWithValue("@tema", DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
        SQLlitecommand.ExecuteNonQuery()
        SQLliteconnect.Close()
        ' ExitThread ends this thread's message loop and Exit then closes any forms still open, so
        ' closing this window ends the program.
        Application.ExitThread()
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Hides all six navigation groups. modulayarla can only make groups visible, so this is the
    ''' way to take them all away again before the flags are applied.
    ''' </summary>
    Public Sub HepsiniGizle()
        jguargrubu.Visible = False
        jalvirogrup.Visible = False
        hayakimyagrup.Visible = False
        isisgrup.Visible = False
        kkbgrup.Visible = False
        talrarelgrup.Visible = False


    End Sub
    ''' <summary>
    ''' Start-up sequence for the main window. The called steps run in a fixed order, and
    ''' mdiformyukle comes last so the tab manager is attached once the status bar and settings are
    ''' in place.
    ''' </summary>
    Private Sub anaform_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Lets pending window messages run before the rest of the start-up work.
        Application.DoEvents()

        ' Sets both formatting and UI culture to Turkish for this thread. If the culture cannot be
        ' created, the error is ignored and the thread keeps its previous culture.
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")
        Catch

        End Try

        Me.Text = programaditex + " " + programverisyontex
        ' Date.Now is turned into text using the culture set just above, so the clock shows dates
        ' and times in Turkish format.
        BarStaticItem5.Caption = Date.Now
        ' altbaryaz sets these two captions again later in this method; the timer also refreshes
        ' them.
        BarStaticItem7.Caption = firma
        BarStaticItem8.Caption = donem

        listeklasoruyoksaac()
        modulayarla()
        altbaryaz()
        kurushanesiyukle()
        mdiformyukle()
    End Sub
    Public Sub skinyukle()
    End Sub
    Public Sub mdiformyukle()

        ' Attaching the tabbed MDI manager to this form makes each MDI child appear as a tab page.
        ' The link handlers below rely on this through the manager's Pages collection.
        XtraTabbedMdiManager1.MdiParent = Me

    End Sub
    ''' <summary>
    ''' Turns on the navigation groups whose license flags are set.
    ''' </summary>
    Public Sub modulayarla()
        ' lisansmodul is read as a string of one-character flags, 1-based through Mid: 1 J-guar, 5
        ' JalviRo, 6 RalviLor, 7 DRAVIRIO, 8 PELRELIX. For "10001100" the J-guar, JalviRo and Hayat
        ' Kimya groups show. A string shorter than a position gives "" there, so that group is not
        ' shown. This only ever turns groups on.
        If Mid(lisansmodul, 1, 1) = "1" Then
            jguargrubu.Visible = True
        End If
        If Mid(lisansmodul, 5, 1) = "1" Then
            jalvirogrup.Visible = True
        End If
        If Mid(lisansmodul, 6, 1) = "1" Then
            hayakimyagrup.Visible = True
        End If
        If Mid(lisansmodul, 7, 1) = "1" Then
            isisgrup.Visible = True
        End If
        If Mid(lisansmodul, 8, 1) = "1" Then
            kkbgrup.Visible = True
        End If
        ' talrarelgrup reads the same first flag as the J-guar group, so the two always show or
        ' stay hidden together.
        If Mid(lisansmodul, 1, 1) = "1" Then
            talrarelgrup.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' Loads the decimal-place count ondalikno from the TON column of AYAR, using the shared
    ''' command and connection rcmd and rcon.
    ''' </summary>
    Public Sub kurushanesiyukle()
        Try
            rcmd.Connection = rcon
            rcmd.CommandText = "SELECT * FROM AYAR"
            rs = rcmd.ExecuteReader()
            ' Each row overwrites ondalikno, so with several rows the last one read wins. With no
            ' rows, the earlier value stays.
            While rs.Read
                ondalikno = rs("TON")
            End While
            rs.Close()
        Catch
            ' On any error the reader is closed if it exists and the decimal count falls back to
            ' 2. For example, a missing TON column gives 2 places.
            If rs IsNot Nothing Then rs.Close()
            ondalikno = 2
        End Try
    End Sub
    ''' <summary>
    ''' Copies the current firma and donem values into the status bar captions.
    ''' </summary>
    Public Sub altbaryaz()
        BarStaticItem7.Caption = firma
        BarStaticItem8.Caption = donem
    End Sub
    ''' <summary>
    ''' Refresh used after the SQL settings change: it re-shows firma and donem and re-reads the
    ''' decimal count from the AYAR table.
    ''' </summary>
    Public Sub sqlayardansonraacilankullaniciyukle()


        altbaryaz()
        kurushanesiyukle()

    End Sub

    ''' <summary>
    ''' Runs on each timer tick. It updates the clock and re-reads firma and donem, so changes made
    ''' by other forms appear without a restart. Any error during the update is swallowed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Application.DoEvents()
        Try
            BarStaticItem5.Caption = Date.Now
            BarStaticItem7.Caption = firma
            BarStaticItem8.Caption = donem
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Shows the about dialog modally. Once it closes, the dialog is disposed.
    ''' </summary>
    Private Sub BarButtonItem10_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        hakkindaform.ShowDialog()
        hakkindaform.Dispose()
    End Sub



    ''' <summary>
    ''' Shows the program registration dialog modally, then disposes it after it closes.
    ''' </summary>
    Private Sub BarButtonItem8_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        programkayit.ShowDialog()
        programkayit.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the skin selection dialog modally. The skin chosen there is what the FormClosed
    ''' handler later stores.
    ''' </summary>
    Private Sub BarButtonItem25_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        temalar.ShowDialog()
        temalar.Dispose()
    End Sub



    Private Sub BarButtonItem12_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        ' The flag is set before ShowDialog so it is already in place while the connection dialog
        ' runs.
        sqlayardegistir = 1
        sqlbaglantiform.ShowDialog()
        sqlbaglantiform.Dispose()
    End Sub
    ''' <summary>
    ''' Creates a "liste" folder under the startup path if it does not exist. A failure to create it
    ''' is ignored.
    ''' </summary>
    Public Sub listeklasoruyoksaac()
        Try
            If Not IO.Directory.Exists(Application.StartupPath & "\liste") Then IO.Directory.CreateDirectory(Application.StartupPath & "\liste")
        Catch

        End Try
    End Sub



    Private Sub BarButtonItem24_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem24.ItemClick

    End Sub


    ''' <summary>
    ''' Opens a fixed web page in the default browser through the shell. A failure to launch it is
    ''' ignored, so the click never raises an error.
    ''' </summary>
    Private Sub BarButtonItem30_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem30.ItemClick
        Try
            Dim url As String = "http://www.softwarevendor.example/"
            System.Diagnostics.Process.Start(url)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Opens the J-guar invoice transfer form, or switches to it if one is already open. The open
    ''' check is by form type, and the tab is then found by its tooltip key among pages 0 to 50. The
    ''' first match is selected and the handler returns; if no page matches, nothing happens.
    ''' </summary>
    Private Sub NavBarItem1_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        If Application.OpenForms().OfType(Of jgfaturaaktarimform).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "JFAT" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            ' A new form is created only when no form of this type is open, so there is never more
            ' than one.
            Dim jfaturaform As New jgfaturaaktarimform
            jfaturaform.Text = "  FATURA AKTARIM(J-guar)  "
            ' Setting MdiParent makes the tab manager add a page for the form, and Show displays
            ' it.
            jfaturaform.MdiParent = Me
            jfaturaform.Show()


            ' ShowToolTips lets the key appear when the tab is hovered. The key is also the marker
            ' that the search above looks for.
            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            ' The new page is taken to be the last one in Pages. For example, with two tabs
            ' already open the new form's page is index 2, which is Count - 1, and it gets the key
            ' "JFAT".
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "JFAT"
        End If


    End Sub

    ''' <summary>
    ''' Same open-or-select pattern for the J-guar account transfer form, keyed "JCAR".
    ''' </summary>
    Private Sub NavBarItem2_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        If Application.OpenForms().OfType(Of jgcariaktarimform).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "JCAR" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim jcariform As New jgcariaktarimform
            jcariform.Text = "  CARİ AKTARIM(J-guar)  "
            jcariform.MdiParent = Me
            jcariform.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "JCAR"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the J-guar stock transfer form, keyed "JSTOK".
    ''' </summary>
    Private Sub NavBarItem3_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem3.LinkClicked
        If Application.OpenForms().OfType(Of jgstokaktarimform).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "JSTOK" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim js As New jgstokaktarimform
            js.Text = "  STOK AKTARIM(J-guar)  "
            js.MdiParent = Me
            js.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "JSTOK"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the J-guar account voucher form, keyed "JCARFIS".
    ''' </summary>
    Private Sub NavBarItem4_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem4.LinkClicked
        If Application.OpenForms().OfType(Of jgcarifisform).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "JCARFIS" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim jg As New jgcarifisform
            jg.Text = "  CARİ HESAP FİŞ AKTARIM(J-guar)  "
            jg.MdiParent = Me
            jg.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "JCARFIS"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the J-guar cash voucher form, keyed "JKASAFIS".
    ''' </summary>
    Private Sub NavBarItem5_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem5.LinkClicked
        If Application.OpenForms().OfType(Of jgkasafisform).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "JKASAFIS" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim jgk As New jgkasafisform
            jgk.Text = "  KASA CARİ HESAP FİŞ AKTARIM(J-guar)  "
            jgk.MdiParent = Me
            jgk.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "JKASAFIS"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the J-guar cheque and bond form, keyed "JCEKSENET".
    ''' </summary>
    Private Sub NavBarItem6_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem6.LinkClicked
        If Application.OpenForms().OfType(Of jgceksenetform).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "JCEKSENET" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim jges As New jgceksenetform
            jges.Text = "  ÇEK/SENET AKTARIM(J-guar)  "
            jges.MdiParent = Me
            jges.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "JCEKSENET"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for DRAVIRIOForm from the CsWinFormsBlackApp namespace, keyed "DRAVIRIO". The
    ''' open check uses the fully qualified type.
    ''' </summary>
    Private Sub NavBarItem7_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem7.LinkClicked
        If Application.OpenForms().OfType(Of CsWinFormsBlackApp.DRAVIRIOForm).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "DRAVIRIO" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim ii As New CsWinFormsBlackApp.DRAVIRIOForm
            ii.Text = "  FATURA AKTARIMI  "
            ii.MdiParent = Me
            ii.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "DRAVIRIO"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for DRAVIRIOCari, keyed "DRAVIRIOCari". Keys must differ between forms, because
    ''' the search selects the first page whose tooltip matches.
    ''' </summary>
    Private Sub NavBarItem8_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem8.LinkClicked
        If Application.OpenForms().OfType(Of DRAVIRIOCari).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "DRAVIRIOCari" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim ic As New DRAVIRIOCari
            ic.Text = "  CARİ AKTARIM  "
            ic.MdiParent = Me
            ic.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "DRAVIRIOCari"
        End If

    End Sub

    ''' <summary>
    ''' Shows the oneriform dialog modally, then disposes it after it closes.
    ''' </summary>
    Private Sub BarButtonItem26_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem26.ItemClick
        oneriform.ShowDialog()
        oneriform.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern for the JalviRo invoice form, using the tooltip key "COCAFAT" as it stands.
    ''' </summary>
    Private Sub jalvirofatura_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles jalvirofatura.LinkClicked
        If Application.OpenForms().OfType(Of jalvirofatura).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "COCAFAT" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim jfaturaform As New jalvirofatura
            jfaturaform.Text = "  FATURA AKTARIM Voyage(JalviRo)  "
            jfaturaform.MdiParent = Me
            jfaturaform.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "COCAFAT"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the JalviRo account voucher form, keyed "COCACARFIS".
    ''' </summary>
    Private Sub jalvirocarifis_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles jalvirocarifis.LinkClicked
        If Application.OpenForms().OfType(Of jalvirocarihesapfisform).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "COCACARFIS" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim jfaturaform As New jalvirocarihesapfisform
            jfaturaform.Text = "  CARİ HESAP FİŞ AKTARIM Voyage(JalviRo)  "
            jfaturaform.MdiParent = Me
            jfaturaform.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "COCACARFIS"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the RalviLor invoice form, keyed "HAYATFAT".
    ''' </summary>
    Private Sub ralvilorfatura_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles ralvilorfatura.LinkClicked
        If Application.OpenForms().OfType(Of ralvilorfatura).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "HAYATFAT" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim jfaturaform As New ralvilorfatura
            jfaturaform.Text = "  FATURA AKTARIM (RalviLor)  "
            jfaturaform.MdiParent = Me
            jfaturaform.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "HAYATFAT"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the service and material card transfer, keyed "DRAVIRIOHizmetMalzeme".
    ''' </summary>
    Private Sub NavBarItem9_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem9.LinkClicked
        If Application.OpenForms().OfType(Of DRAVIRIOHizmetMalzeme).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "DRAVIRIOHizmetMalzeme" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim ic As New DRAVIRIOHizmetMalzeme
            ic.Text = "  HİZMET VE MALZEME KARTI AKTARIMI  "
            ic.MdiParent = Me
            ic.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "DRAVIRIOHizmetMalzeme"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the producer receipt transfer, keyed "PELRELIXMustahsilMakbuzu". This link
    ''' sits in a group that modulayarla shows only when the eighth license flag is "1".
    ''' </summary>
    Private Sub NavBarItem10_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem10.LinkClicked
        If Application.OpenForms().OfType(Of PELRELIXMustahsilMakbuzu).Any Then
            For sayac As Integer = 0 To 50


                If XtraTabbedMdiManager1.Pages(sayac).Tooltip = "PELRELIXMustahsilMakbuzu" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(sayac)

                    Exit Sub

                End If

            Next

        Else
            Dim ic As New PELRELIXMustahsilMakbuzu
            ic.Text = "  MÜSTAHSİL MAKBUZU AKTARIMI  "
            ic.MdiParent = Me
            ic.Show()


            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.True
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "PELRELIXMustahsilMakbuzu"
        End If

    End Sub
End Class
