' Declares part of a DevExpress form class, with its component container, three grid columns and
' form-level fields.
Imports DevExpress.XtraTreeList.Columns
Imports SOLRETOR.GenelIslemler.RSTKASATABLO.KASATABLOClient
Imports SOLRETOR.GenelIslemler.RSTCEKSENET.CEKSENETClient
Imports SOLRETOR.GenelIslemler.RSTSUBELER.SUBELERClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports JALLEREN.SOLRETOR

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class jgceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these columns' events through Handles clauses.
    ''' </summary>
    Friend WithEvents colODEMEYERI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTUTAR1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHATA1 As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Dim at class level makes these fields Private; strings start as Nothing and ntfisnobul as
    ''' zero until assigned.
    ''' </summary>
    Dim ceksenetxmlyolu As String
    Dim fisozkod As String
    Dim fisyetkod As String
    Dim fisisyeri As String
    Dim fisisyeriflag As String
    Dim ntfisnobul As Long

End Class
