Imports System.Data.SqlClient
Imports System.Net.Mail
Imports DevExpress.XtraBars.Ribbon
Imports JALLEREN.sqlservermodul
Imports JALLEREN.degiskenler
Imports System.Data.OleDb
Imports SOLRETOR.kod
Imports System.IO.File
Imports SOLRETOR.VytrackstokAktarim

Partial Public Class anaform
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Only one instance is kept: if the form is already open, its tab is found by the tooltip tag
    ''' set below and brought forward instead of opening a second copy.
    ''' </summary>
    Private Sub talrarelfaturaaktarimi_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles talrarelfaturaaktarimi.LinkClicked
        If System.Windows.Forms.Application.OpenForms().OfType(Of FormTalraRelFautraAktarimi)().Any Then
            For intcik As Integer = 0 To 50
                If XtraTabbedMdiManager1.Pages(intcik).Tooltip = "TALRARELFaturaAktarimi" Then
                    XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(intcik)
                    Exit Sub
                End If
            Next
        Else
            Dim f As New FormTalraRelFautraAktarimi()
            f.Text = "  VELRENIA.BOS Fatura Aktaırmı  "
            f.MdiParent = Me
            f.Show()
            ' Tooltips are switched off so the tooltip can serve as a hidden tag; the tab just
            ' added by Show is the last page, and it receives the tag that the lookup above
            ' searches for.
            XtraTabbedMdiManager1.ShowToolTips = DevExpress.Utils.DefaultBoolean.False
            XtraTabbedMdiManager1.Pages(XtraTabbedMdiManager1.Pages.Count - 1).Tooltip = "TALRARELFaturaAktarimi"
        End If
    End Sub
End Class
