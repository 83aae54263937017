Partial Public Class FATURA
    Inherits Global.System.Data.DataSet
    
    Private tableBASLIK As BASLIKDataTable
    
    Private tableSATIR As SATIRDataTable
    
    Private tableCARI As CARIDataTable
    
    Private tableSTOK As STOKDataTable
    
    Private tableCARIFIS As CARIFISDataTable
    
    Private tableCARIFISSATIR As CARIFISSATIRDataTable
    
    Private tableKASAFIS As KASAFISDataTable
    
    Private tableKASAFISSATIR As KASAFISSATIRDataTable
    
    Private tableCEKSENET As CEKSENETDataTable
    
    Private tableCEKSENETSATIR As CEKSENETSATIRDataTable
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BASLIK() As BASLIKDataTable
        Get
            Return Me.tableBASLIK
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SATIR() As SATIRDataTable
        Get
            Return Me.tableSATIR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CARI() As CARIDataTable
        Get
            Return Me.tableCARI
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property STOK() As STOKDataTable
        Get
            Return Me.tableSTOK
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CARIFIS() As CARIFISDataTable
        Get
            Return Me.tableCARIFIS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CARIFISSATIR() As CARIFISSATIRDataTable
        Get
            Return Me.tableCARIFISSATIR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property KASAFIS() As KASAFISDataTable
        Get
            Return Me.tableKASAFIS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property KASAFISSATIR() As KASAFISSATIRDataTable
        Get
            Return Me.tableKASAFISSATIR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CEKSENET() As CEKSENETDataTable
        Get
            Return Me.tableCEKSENET
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CEKSENETSATIR() As CEKSENETSATIRDataTable
        Get
            Return Me.tableCEKSENETSATIR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "FATURA"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/FATURA.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBASLIK = New BASLIKDataTable()
        MyBase.Tables.Add(Me.tableBASLIK)
        Me.tableSATIR = New SATIRDataTable()
        MyBase.Tables.Add(Me.tableSATIR)
        Me.tableCARI = New CARIDataTable()
        MyBase.Tables.Add(Me.tableCARI)
        Me.tableSTOK = New STOKDataTable()
        MyBase.Tables.Add(Me.tableSTOK)
        Me.tableCARIFIS = New CARIFISDataTable()
        MyBase.Tables.Add(Me.tableCARIFIS)
        Me.tableCARIFISSATIR = New CARIFISSATIRDataTable()
        MyBase.Tables.Add(Me.tableCARIFISSATIR)
        Me.tableKASAFIS = New KASAFISDataTable()
        MyBase.Tables.Add(Me.tableKASAFIS)
        Me.tableKASAFISSATIR = New KASAFISSATIRDataTable()
        MyBase.Tables.Add(Me.tableKASAFISSATIR)
        Me.tableCEKSENET = New CEKSENETDataTable()
        MyBase.Tables.Add(Me.tableCEKSENET)
        Me.tableCEKSENETSATIR = New CEKSENETSATIRDataTable()
        MyBase.Tables.Add(Me.tableCEKSENETSATIR)
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Delegate Sub BASLIKRowChangeEventHandler(ByVal sender As Object, ByVal e As BASLIKRowChangeEvent)
    
    Partial Public Class BASLIKDataTable
        Inherits Global.System.Data.TypedTableBase(Of BASLIKRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSEC As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnEFAT As Global.System.Data.DataColumn
        
        Private columnTUR As Global.System.Data.DataColumn
        
        Private columnCRKOD As Global.System.Data.DataColumn
        
        Private columnCARI As Global.System.Data.DataColumn
        
        Private columnNO As Global.System.Data.DataColumn
        
        Private columnTARIH As Global.System.Data.DataColumn
        
        Private columnBNO As Global.System.Data.DataColumn
        
        Private columnBNOTARIH As Global.System.Data.DataColumn
        
        Private columnMASRAF As Global.System.Data.DataColumn
        
        Private columnIND As Global.System.Data.DataColumn
        
        Private columnTOP As Global.System.Data.DataColumn
        
        Private columnEKVERGI As Global.System.Data.DataColumn
        
        Private columnKDV As Global.System.Data.DataColumn
        
        Private columnNET As Global.System.Data.DataColumn
        
        Private columnISYERI As Global.System.Data.DataColumn
        
        Private columnAMBAR As Global.System.Data.DataColumn
        
        Private columnODPLN As Global.System.Data.DataColumn
        
        Private columnTICISLGRP As Global.System.Data.DataColumn
        
        Private columnSATICI As Global.System.Data.DataColumn
        
        Private columnODMDRM As Global.System.Data.DataColumn
        
        Private columnIRSNO As Global.System.Data.DataColumn
        
        Private columnSEVKCARINO As Global.System.Data.DataColumn
        
        Private columnSEVKCARI As Global.System.Data.DataColumn
        
        Private columnSEVKHESAPKOD As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnISLEM As Global.System.Data.DataColumn
        
        Private columnVAR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BASLIK"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property NOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property TARIHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTARIH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property BNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property BNOTARIHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBNOTARIH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property MASRAFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMASRAF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property INDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property TOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property EKVERGIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEKVERGI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property KDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property NETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property ISYERIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISYERI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property AMBARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAMBAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property ODPLNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnODPLN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property TICISLGRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTICISLGRP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SATICIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSATICI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property ODMDRMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnODMDRM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property IRSNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIRSNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SEVKCARINOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEVKCARINO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SEVKCARIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEVKCARI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SEVKHESAPKODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEVKHESAPKOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property HATAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHATA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property ISLEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISLEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property VARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BASLIKRow
            Get
                Return CType(Me.Rows(index),BASLIKRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event BASLIKRowChanging As BASLIKRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event BASLIKRowChanged As BASLIKRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event BASLIKRowDeleting As BASLIKRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event BASLIKRowDeleted As BASLIKRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddBASLIKRow(ByVal row As BASLIKRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddBASLIKRow( _
                    ByVal ID As String,  _
                    ByVal SEC As String,  _
                    ByVal REF As String,  _
                    ByVal EFAT As String,  _
                    ByVal TUR As String,  _
                    ByVal CRKOD As String,  _
                    ByVal CARI As String,  _
                    ByVal NO As String,  _
                    ByVal TARIH As Date,  _
                    ByVal BNO As String,  _
                    ByVal BNOTARIH As Date,  _
                    ByVal MASRAF As String,  _
                    ByVal IND As String,  _
                    ByVal TOP As String,  _
                    ByVal EKVERGI As String,  _
                    ByVal KDV As String,  _
                    ByVal NET As String,  _
                    ByVal ISYERI As String,  _
                    ByVal AMBAR As String,  _
                    ByVal ODPLN As String,  _
                    ByVal TICISLGRP As String,  _
                    ByVal SATICI As String,  _
                    ByVal ODMDRM As String,  _
                    ByVal IRSNO As String,  _
                    ByVal SEVKCARINO As String,  _
                    ByVal SEVKCARI As String,  _
                    ByVal SEVKHESAPKOD As String,  _
                    ByVal HATA As String,  _
                    ByVal ISLEM As String,  _
                    ByVal VAR As String) As BASLIKRow
            Dim rowBASLIKRow As BASLIKRow = CType(Me.NewRow,BASLIKRow)
            Dim columnValuesArray() As Object = New Object() {ID, SEC, REF, EFAT, TUR, CRKOD, CARI, NO, TARIH, BNO, BNOTARIH, MASRAF, IND, TOP, EKVERGI, KDV, NET, ISYERI, AMBAR, ODPLN, TICISLGRP, SATICI, ODMDRM, IRSNO, SEVKCARINO, SEVKCARI, SEVKHESAPKOD, HATA, ISLEM, VAR}
            rowBASLIKRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBASLIKRow)
            Return rowBASLIKRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BASLIKDataTable = CType(MyBase.Clone,BASLIKDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BASLIKDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEC = MyBase.Columns("SEC")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnEFAT = MyBase.Columns("EFAT")
            Me.columnTUR = MyBase.Columns("TUR")
            Me.columnCRKOD = MyBase.Columns("CRKOD")
            Me.columnCARI = MyBase.Columns("CARI")
            Me.columnNO = MyBase.Columns("NO")
            Me.columnTARIH = MyBase.Columns("TARIH")
            Me.columnBNO = MyBase.Columns("BNO")
            Me.columnBNOTARIH = MyBase.Columns("BNOTARIH")
            Me.columnMASRAF = MyBase.Columns("MASRAF")
            Me.columnIND = MyBase.Columns("IND")
            Me.columnTOP = MyBase.Columns("TOP")
            Me.columnEKVERGI = MyBase.Columns("EKVERGI")
            Me.columnKDV = MyBase.Columns("KDV")
            Me.columnNET = MyBase.Columns("NET")
            Me.columnISYERI = MyBase.Columns("ISYERI")
            Me.columnAMBAR = MyBase.Columns("AMBAR")
            Me.columnODPLN = MyBase.Columns("ODPLN")
            Me.columnTICISLGRP = MyBase.Columns("TICISLGRP")
            Me.columnSATICI = MyBase.Columns("SATICI")
            Me.columnODMDRM = MyBase.Columns("ODMDRM")
            Me.columnIRSNO = MyBase.Columns("IRSNO")
            Me.columnSEVKCARINO = MyBase.Columns("SEVKCARINO")
            Me.columnSEVKCARI = MyBase.Columns("SEVKCARI")
            Me.columnSEVKHESAPKOD = MyBase.Columns("SEVKHESAPKOD")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnISLEM = MyBase.Columns("ISLEM")
            Me.columnVAR = MyBase.Columns("VAR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEC = New Global.System.Data.DataColumn("SEC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEC)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnEFAT = New Global.System.Data.DataColumn("EFAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEFAT)
            Me.columnTUR = New Global.System.Data.DataColumn("TUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUR)
            Me.columnCRKOD = New Global.System.Data.DataColumn("CRKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRKOD)
            Me.columnCARI = New Global.System.Data.DataColumn("CARI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCARI)
            Me.columnNO = New Global.System.Data.DataColumn("NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNO)
            Me.columnTARIH = New Global.System.Data.DataColumn("TARIH", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTARIH)
            Me.columnBNO = New Global.System.Data.DataColumn("BNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBNO)
            Me.columnBNOTARIH = New Global.System.Data.DataColumn("BNOTARIH", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBNOTARIH)
            Me.columnMASRAF = New Global.System.Data.DataColumn("MASRAF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMASRAF)
            Me.columnIND = New Global.System.Data.DataColumn("IND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIND)
            Me.columnTOP = New Global.System.Data.DataColumn("TOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOP)
            Me.columnEKVERGI = New Global.System.Data.DataColumn("EKVERGI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEKVERGI)
            Me.columnKDV = New Global.System.Data.DataColumn("KDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKDV)
            Me.columnNET = New Global.System.Data.DataColumn("NET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNET)
            Me.columnISYERI = New Global.System.Data.DataColumn("ISYERI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISYERI)
            Me.columnAMBAR = New Global.System.Data.DataColumn("AMBAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMBAR)
            Me.columnODPLN = New Global.System.Data.DataColumn("ODPLN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODPLN)
            Me.columnTICISLGRP = New Global.System.Data.DataColumn("TICISLGRP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTICISLGRP)
            Me.columnSATICI = New Global.System.Data.DataColumn("SATICI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSATICI)
            Me.columnODMDRM = New Global.System.Data.DataColumn("ODMDRM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODMDRM)
            Me.columnIRSNO = New Global.System.Data.DataColumn("IRSNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIRSNO)
            Me.columnSEVKCARINO = New Global.System.Data.DataColumn("SEVKCARINO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEVKCARINO)
            Me.columnSEVKCARI = New Global.System.Data.DataColumn("SEVKCARI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEVKCARI)
            Me.columnSEVKHESAPKOD = New Global.System.Data.DataColumn("SEVKHESAPKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEVKHESAPKOD)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnISLEM = New Global.System.Data.DataColumn("ISLEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISLEM)
            Me.columnVAR = New Global.System.Data.DataColumn("VAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAR)
            Me.columnSEC.DefaultValue = CType("",String)
            Me.columnREF.DefaultValue = CType("",String)
            Me.columnEFAT.DefaultValue = CType("",String)
            Me.columnTUR.DefaultValue = CType("",String)
            Me.columnCRKOD.DefaultValue = CType("",String)
            Me.columnCARI.DefaultValue = CType("",String)
            Me.columnNO.DefaultValue = CType("",String)
            Me.columnBNO.DefaultValue = CType("",String)
            Me.columnMASRAF.DefaultValue = CType("",String)
            Me.columnIND.DefaultValue = CType("",String)
            Me.columnTOP.DefaultValue = CType("",String)
            Me.columnEKVERGI.DefaultValue = CType("",String)
            Me.columnKDV.DefaultValue = CType("",String)
            Me.columnNET.DefaultValue = CType("",String)
            Me.columnISYERI.DefaultValue = CType("",String)
            Me.columnAMBAR.DefaultValue = CType("",String)
            Me.columnODPLN.DefaultValue = CType("",String)
            Me.columnTICISLGRP.DefaultValue = CType("",String)
            Me.columnSATICI.DefaultValue = CType("",String)
            Me.columnODMDRM.DefaultValue = CType("",String)
            Me.columnIRSNO.DefaultValue = CType("",String)
            Me.columnSEVKCARINO.DefaultValue = CType("",String)
            Me.columnSEVKCARI.DefaultValue = CType("",String)
            Me.columnHATA.DefaultValue = CType("",String)
            Me.columnISLEM.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewBASLIKRow() As BASLIKRow
            Return CType(Me.NewRow,BASLIKRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BASLIKRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BASLIKRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BASLIKRowChangedEvent) Is Nothing) Then
                RaiseEvent BASLIKRowChanged(Me, New BASLIKRowChangeEvent(CType(e.Row,BASLIKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BASLIKRowChangingEvent) Is Nothing) Then
                RaiseEvent BASLIKRowChanging(Me, New BASLIKRowChangeEvent(CType(e.Row,BASLIKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BASLIKRowDeletedEvent) Is Nothing) Then
                RaiseEvent BASLIKRowDeleted(Me, New BASLIKRowChangeEvent(CType(e.Row,BASLIKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BASLIKRowDeletingEvent) Is Nothing) Then
                RaiseEvent BASLIKRowDeleting(Me, New BASLIKRowChangeEvent(CType(e.Row,BASLIKRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveBASLIKRow(ByVal row As BASLIKRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As FATURA = New FATURA()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BASLIKDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SATIRDataTable
        Inherits Global.System.Data.TypedTableBase(Of SATIRRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnTUR As Global.System.Data.DataColumn
        
        Private columnKODU As Global.System.Data.DataColumn
        
        Private columnACK As Global.System.Data.DataColumn
        
        Private columnACK2 As Global.System.Data.DataColumn
        
        Private columnMIKTAR As Global.System.Data.DataColumn
        
        Private columnBIRIM As Global.System.Data.DataColumn
        
        Private columnBFIYAT As Global.System.Data.DataColumn
        
        Private columnYUZDE As Global.System.Data.DataColumn
        
        Private columnKDVORAN As Global.System.Data.DataColumn
        
        Private columnTUTAR As Global.System.Data.DataColumn
        
        Private columnKDVTUTAR As Global.System.Data.DataColumn
        
        Private columnAMBAR As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SATIR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SATIRRow
            Get
                Return CType(Me.Rows(index),SATIRRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnTUR = MyBase.Columns("TUR")
            Me.columnKODU = MyBase.Columns("KODU")
            Me.columnACK = MyBase.Columns("ACK")
            Me.columnACK2 = MyBase.Columns("ACK2")
            Me.columnMIKTAR = MyBase.Columns("MIKTAR")
            Me.columnBIRIM = MyBase.Columns("BIRIM")
            Me.columnBFIYAT = MyBase.Columns("BFIYAT")
            Me.columnYUZDE = MyBase.Columns("YUZDE")
            Me.columnKDVORAN = MyBase.Columns("KDVORAN")
            Me.columnTUTAR = MyBase.Columns("TUTAR")
            Me.columnKDVTUTAR = MyBase.Columns("KDVTUTAR")
            Me.columnAMBAR = MyBase.Columns("AMBAR")
            Me.columnHATA = MyBase.Columns("HATA")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnTUR = New Global.System.Data.DataColumn("TUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUR)
            Me.columnKODU = New Global.System.Data.DataColumn("KODU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODU)
            Me.columnACK = New Global.System.Data.DataColumn("ACK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACK)
            Me.columnACK2 = New Global.System.Data.DataColumn("ACK2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACK2)
            Me.columnMIKTAR = New Global.System.Data.DataColumn("MIKTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIKTAR)
            Me.columnBIRIM = New Global.System.Data.DataColumn("BIRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBIRIM)
            Me.columnBFIYAT = New Global.System.Data.DataColumn("BFIYAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBFIYAT)
            Me.columnYUZDE = New Global.System.Data.DataColumn("YUZDE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYUZDE)
            Me.columnKDVORAN = New Global.System.Data.DataColumn("KDVORAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKDVORAN)
            Me.columnTUTAR = New Global.System.Data.DataColumn("TUTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUTAR)
            Me.columnKDVTUTAR = New Global.System.Data.DataColumn("KDVTUTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKDVTUTAR)
            Me.columnAMBAR = New Global.System.Data.DataColumn("AMBAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMBAR)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SATIRRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SATIRRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class CARIDataTable
        Inherits Global.System.Data.TypedTableBase(Of CARIRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSEC As Global.System.Data.DataColumn
        
        Private columnVAR As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnTIP As Global.System.Data.DataColumn
        
        Private columnKODU As Global.System.Data.DataColumn
        
        Private columnUNVAN As Global.System.Data.DataColumn
        
        Private columnOZELKOD As Global.System.Data.DataColumn
        
        Private columnADRES1 As Global.System.Data.DataColumn
        
        Private columnADRES2 As Global.System.Data.DataColumn
        
        Private columnSEHIR As Global.System.Data.DataColumn
        
        Private columnILCE As Global.System.Data.DataColumn
        
        Private columnSEMT As Global.System.Data.DataColumn
        
        Private columnULKE As Global.System.Data.DataColumn
        
        Private columnTEL As Global.System.Data.DataColumn
        
        Private columnVNO As Global.System.Data.DataColumn
        
        Private columnVD As Global.System.Data.DataColumn
        
        Private columnILGILI As Global.System.Data.DataColumn
        
        Private columnTICISLMGRP As Global.System.Data.DataColumn
        
        Private columnTCNO As Global.System.Data.DataColumn
        
        Private columnPROFILID As Global.System.Data.DataColumn
        
        Private columnMUHHESAP As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CARI"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CARIRow
            Get
                Return CType(Me.Rows(index),CARIRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEC = MyBase.Columns("SEC")
            Me.columnVAR = MyBase.Columns("VAR")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnTIP = MyBase.Columns("TIP")
            Me.columnKODU = MyBase.Columns("KODU")
            Me.columnUNVAN = MyBase.Columns("UNVAN")
            Me.columnOZELKOD = MyBase.Columns("OZELKOD")
            Me.columnADRES1 = MyBase.Columns("ADRES1")
            Me.columnADRES2 = MyBase.Columns("ADRES2")
            Me.columnSEHIR = MyBase.Columns("SEHIR")
            Me.columnILCE = MyBase.Columns("ILCE")
            Me.columnSEMT = MyBase.Columns("SEMT")
            Me.columnULKE = MyBase.Columns("ULKE")
            Me.columnTEL = MyBase.Columns("TEL")
            Me.columnVNO = MyBase.Columns("VNO")
            Me.columnVD = MyBase.Columns("VD")
            Me.columnILGILI = MyBase.Columns("ILGILI")
            Me.columnTICISLMGRP = MyBase.Columns("TICISLMGRP")
            Me.columnTCNO = MyBase.Columns("TCNO")
            Me.columnPROFILID = MyBase.Columns("PROFILID")
            Me.columnMUHHESAP = MyBase.Columns("MUHHESAP")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEC = New Global.System.Data.DataColumn("SEC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEC)
            Me.columnVAR = New Global.System.Data.DataColumn("VAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAR)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnTIP = New Global.System.Data.DataColumn("TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIP)
            Me.columnKODU = New Global.System.Data.DataColumn("KODU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODU)
            Me.columnUNVAN = New Global.System.Data.DataColumn("UNVAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNVAN)
            Me.columnOZELKOD = New Global.System.Data.DataColumn("OZELKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOZELKOD)
            Me.columnADRES1 = New Global.System.Data.DataColumn("ADRES1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRES1)
            Me.columnADRES2 = New Global.System.Data.DataColumn("ADRES2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRES2)
            Me.columnSEHIR = New Global.System.Data.DataColumn("SEHIR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEHIR)
            Me.columnILCE = New Global.System.Data.DataColumn("ILCE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnILCE)
            Me.columnSEMT = New Global.System.Data.DataColumn("SEMT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEMT)
            Me.columnULKE = New Global.System.Data.DataColumn("ULKE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnULKE)
            Me.columnTEL = New Global.System.Data.DataColumn("TEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEL)
            Me.columnVNO = New Global.System.Data.DataColumn("VNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVNO)
            Me.columnVD = New Global.System.Data.DataColumn("VD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD)
            Me.columnILGILI = New Global.System.Data.DataColumn("ILGILI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnILGILI)
            Me.columnTICISLMGRP = New Global.System.Data.DataColumn("TICISLMGRP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTICISLMGRP)
            Me.columnTCNO = New Global.System.Data.DataColumn("TCNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCNO)
            Me.columnPROFILID = New Global.System.Data.DataColumn("PROFILID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROFILID)
            Me.columnMUHHESAP = New Global.System.Data.DataColumn("MUHHESAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMUHHESAP)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CARIRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CARIRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class STOKDataTable
        Inherits Global.System.Data.TypedTableBase(Of STOKRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSEC As Global.System.Data.DataColumn
        
        Private columnVAR As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnMLZHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnTIP As Global.System.Data.DataColumn
        
        Private columnKODU As Global.System.Data.DataColumn
        
        Private columnACK As Global.System.Data.DataColumn
        
        Private columnGRUPKOD As Global.System.Data.DataColumn
        
        Private columnKDV As Global.System.Data.DataColumn
        
        Private columnSATKDV As Global.System.Data.DataColumn
        
        Private columnIADKDV As Global.System.Data.DataColumn
        
        Private columnBIRIMSET As Global.System.Data.DataColumn
        
        Private columnBIRIM As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "STOK"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As STOKRow
            Get
                Return CType(Me.Rows(index),STOKRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEC = MyBase.Columns("SEC")
            Me.columnVAR = MyBase.Columns("VAR")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnMLZHATA = MyBase.Columns("MLZHATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnTIP = MyBase.Columns("TIP")
            Me.columnKODU = MyBase.Columns("KODU")
            Me.columnACK = MyBase.Columns("ACK")
            Me.columnGRUPKOD = MyBase.Columns("GRUPKOD")
            Me.columnKDV = MyBase.Columns("KDV")
            Me.columnSATKDV = MyBase.Columns("SATKDV")
            Me.columnIADKDV = MyBase.Columns("IADKDV")
            Me.columnBIRIMSET = MyBase.Columns("BIRIMSET")
            Me.columnBIRIM = MyBase.Columns("BIRIM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEC = New Global.System.Data.DataColumn("SEC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEC)
            Me.columnVAR = New Global.System.Data.DataColumn("VAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAR)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnMLZHATA = New Global.System.Data.DataColumn("MLZHATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMLZHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnTIP = New Global.System.Data.DataColumn("TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIP)
            Me.columnKODU = New Global.System.Data.DataColumn("KODU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODU)
            Me.columnACK = New Global.System.Data.DataColumn("ACK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACK)
            Me.columnGRUPKOD = New Global.System.Data.DataColumn("GRUPKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRUPKOD)
            Me.columnKDV = New Global.System.Data.DataColumn("KDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKDV)
            Me.columnSATKDV = New Global.System.Data.DataColumn("SATKDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSATKDV)
            Me.columnIADKDV = New Global.System.Data.DataColumn("IADKDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIADKDV)
            Me.columnBIRIMSET = New Global.System.Data.DataColumn("BIRIMSET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBIRIMSET)
            Me.columnBIRIM = New Global.System.Data.DataColumn("BIRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBIRIM)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STOKRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STOKRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class CARIFISDataTable
        Inherits Global.System.Data.TypedTableBase(Of CARIFISRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSEC As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnTIP As Global.System.Data.DataColumn
        
        Private columnFISNO As Global.System.Data.DataColumn
        
        Private columnTARIH As Global.System.Data.DataColumn
        
        Private columnBORC As Global.System.Data.DataColumn
        
        Private columnALACAK As Global.System.Data.DataColumn
        
        Private columnGENACK As Global.System.Data.DataColumn
        
        Private columnISYERI As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CARIFIS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CARIFISRow
            Get
                Return CType(Me.Rows(index),CARIFISRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEC = MyBase.Columns("SEC")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnTIP = MyBase.Columns("TIP")
            Me.columnFISNO = MyBase.Columns("FISNO")
            Me.columnTARIH = MyBase.Columns("TARIH")
            Me.columnBORC = MyBase.Columns("BORC")
            Me.columnALACAK = MyBase.Columns("ALACAK")
            Me.columnGENACK = MyBase.Columns("GENACK")
            Me.columnISYERI = MyBase.Columns("ISYERI")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEC = New Global.System.Data.DataColumn("SEC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEC)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnTIP = New Global.System.Data.DataColumn("TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIP)
            Me.columnFISNO = New Global.System.Data.DataColumn("FISNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFISNO)
            Me.columnTARIH = New Global.System.Data.DataColumn("TARIH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTARIH)
            Me.columnBORC = New Global.System.Data.DataColumn("BORC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORC)
            Me.columnALACAK = New Global.System.Data.DataColumn("ALACAK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALACAK)
            Me.columnGENACK = New Global.System.Data.DataColumn("GENACK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENACK)
            Me.columnISYERI = New Global.System.Data.DataColumn("ISYERI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISYERI)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CARIFISRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CARIFISRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class CARIFISSATIRDataTable
        Inherits Global.System.Data.TypedTableBase(Of CARIFISSATIRRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnCRKOD As Global.System.Data.DataColumn
        
        Private columnUNVAN As Global.System.Data.DataColumn
        
        Private columnJBNKHSPKOD As Global.System.Data.DataColumn
        
        Private columnBNKHSPKOD As Global.System.Data.DataColumn
        
        Private columnBORC As Global.System.Data.DataColumn
        
        Private columnALACAK As Global.System.Data.DataColumn
        
        Private columnTUTAR As Global.System.Data.DataColumn
        
        Private columnMAKBUZNO As Global.System.Data.DataColumn
        
        Private columnSATEL As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CARIFISSATIR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CARIFISSATIRRow
            Get
                Return CType(Me.Rows(index),CARIFISSATIRRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnCRKOD = MyBase.Columns("CRKOD")
            Me.columnUNVAN = MyBase.Columns("UNVAN")
            Me.columnJBNKHSPKOD = MyBase.Columns("JBNKHSPKOD")
            Me.columnBNKHSPKOD = MyBase.Columns("BNKHSPKOD")
            Me.columnBORC = MyBase.Columns("BORC")
            Me.columnALACAK = MyBase.Columns("ALACAK")
            Me.columnTUTAR = MyBase.Columns("TUTAR")
            Me.columnMAKBUZNO = MyBase.Columns("MAKBUZNO")
            Me.columnSATEL = MyBase.Columns("SATEL")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnCRKOD = New Global.System.Data.DataColumn("CRKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRKOD)
            Me.columnUNVAN = New Global.System.Data.DataColumn("UNVAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNVAN)
            Me.columnJBNKHSPKOD = New Global.System.Data.DataColumn("JBNKHSPKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJBNKHSPKOD)
            Me.columnBNKHSPKOD = New Global.System.Data.DataColumn("BNKHSPKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBNKHSPKOD)
            Me.columnBORC = New Global.System.Data.DataColumn("BORC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORC)
            Me.columnALACAK = New Global.System.Data.DataColumn("ALACAK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALACAK)
            Me.columnTUTAR = New Global.System.Data.DataColumn("TUTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUTAR)
            Me.columnMAKBUZNO = New Global.System.Data.DataColumn("MAKBUZNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAKBUZNO)
            Me.columnSATEL = New Global.System.Data.DataColumn("SATEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSATEL)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CARIFISSATIRRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CARIFISSATIRRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class KASAFISDataTable
        Inherits Global.System.Data.TypedTableBase(Of KASAFISRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSEC As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnTIP As Global.System.Data.DataColumn
        
        Private columnFISNO As Global.System.Data.DataColumn
        
        Private columnTARIH As Global.System.Data.DataColumn
        
        Private columnTUTAR As Global.System.Data.DataColumn
        
        Private columnGENACK As Global.System.Data.DataColumn
        
        Private columnJKASAKOD As Global.System.Data.DataColumn
        
        Private columnKASAKOD As Global.System.Data.DataColumn
        
        Private columnISYERI As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "KASAFIS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As KASAFISRow
            Get
                Return CType(Me.Rows(index),KASAFISRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEC = MyBase.Columns("SEC")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnTIP = MyBase.Columns("TIP")
            Me.columnFISNO = MyBase.Columns("FISNO")
            Me.columnTARIH = MyBase.Columns("TARIH")
            Me.columnTUTAR = MyBase.Columns("TUTAR")
            Me.columnGENACK = MyBase.Columns("GENACK")
            Me.columnJKASAKOD = MyBase.Columns("JKASAKOD")
            Me.columnKASAKOD = MyBase.Columns("KASAKOD")
            Me.columnISYERI = MyBase.Columns("ISYERI")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEC = New Global.System.Data.DataColumn("SEC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEC)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnTIP = New Global.System.Data.DataColumn("TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIP)
            Me.columnFISNO = New Global.System.Data.DataColumn("FISNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFISNO)
            Me.columnTARIH = New Global.System.Data.DataColumn("TARIH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTARIH)
            Me.columnTUTAR = New Global.System.Data.DataColumn("TUTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUTAR)
            Me.columnGENACK = New Global.System.Data.DataColumn("GENACK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENACK)
            Me.columnJKASAKOD = New Global.System.Data.DataColumn("JKASAKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJKASAKOD)
            Me.columnKASAKOD = New Global.System.Data.DataColumn("KASAKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKASAKOD)
            Me.columnISYERI = New Global.System.Data.DataColumn("ISYERI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISYERI)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KASAFISRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KASAFISRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class KASAFISSATIRDataTable
        Inherits Global.System.Data.TypedTableBase(Of KASAFISSATIRRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnTIP As Global.System.Data.DataColumn
        
        Private columnCRKOD As Global.System.Data.DataColumn
        
        Private columnFISNO As Global.System.Data.DataColumn
        
        Private columnUNVAN As Global.System.Data.DataColumn
        
        Private columnJKASAKOD As Global.System.Data.DataColumn
        
        Private columnKASAKOD As Global.System.Data.DataColumn
        
        Private columnTUTAR As Global.System.Data.DataColumn
        
        Private columnMAKBUZNO As Global.System.Data.DataColumn
        
        Private columnSATEL As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "KASAFISSATIR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As KASAFISSATIRRow
            Get
                Return CType(Me.Rows(index),KASAFISSATIRRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnTIP = MyBase.Columns("TIP")
            Me.columnCRKOD = MyBase.Columns("CRKOD")
            Me.columnFISNO = MyBase.Columns("FISNO")
            Me.columnUNVAN = MyBase.Columns("UNVAN")
            Me.columnJKASAKOD = MyBase.Columns("JKASAKOD")
            Me.columnKASAKOD = MyBase.Columns("KASAKOD")
            Me.columnTUTAR = MyBase.Columns("TUTAR")
            Me.columnMAKBUZNO = MyBase.Columns("MAKBUZNO")
            Me.columnSATEL = MyBase.Columns("SATEL")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnTIP = New Global.System.Data.DataColumn("TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIP)
            Me.columnCRKOD = New Global.System.Data.DataColumn("CRKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRKOD)
            Me.columnFISNO = New Global.System.Data.DataColumn("FISNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFISNO)
            Me.columnUNVAN = New Global.System.Data.DataColumn("UNVAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNVAN)
            Me.columnJKASAKOD = New Global.System.Data.DataColumn("JKASAKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJKASAKOD)
            Me.columnKASAKOD = New Global.System.Data.DataColumn("KASAKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKASAKOD)
            Me.columnTUTAR = New Global.System.Data.DataColumn("TUTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUTAR)
            Me.columnMAKBUZNO = New Global.System.Data.DataColumn("MAKBUZNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAKBUZNO)
            Me.columnSATEL = New Global.System.Data.DataColumn("SATEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSATEL)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KASAFISSATIRRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KASAFISSATIRRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class CEKSENETDataTable
        Inherits Global.System.Data.TypedTableBase(Of CEKSENETRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSEC As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnMODUL As Global.System.Data.DataColumn
        
        Private columnTIP As Global.System.Data.DataColumn
        
        Private columnBORDNO As Global.System.Data.DataColumn
        
        Private columnTARIH As Global.System.Data.DataColumn
        
        Private columnJHESAP As Global.System.Data.DataColumn
        
        Private columnLHESAP As Global.System.Data.DataColumn
        
        Private columnHESAPACK As Global.System.Data.DataColumn
        
        Private columnGENACK As Global.System.Data.DataColumn
        
        Private columnTUTAR As Global.System.Data.DataColumn
        
        Private columnOZKOD As Global.System.Data.DataColumn
        
        Private columnISYERI As Global.System.Data.DataColumn
        
        Private columnSATELEMAN As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CEKSENET"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CEKSENETRow
            Get
                Return CType(Me.Rows(index),CEKSENETRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEC = MyBase.Columns("SEC")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnMODUL = MyBase.Columns("MODUL")
            Me.columnTIP = MyBase.Columns("TIP")
            Me.columnBORDNO = MyBase.Columns("BORDNO")
            Me.columnTARIH = MyBase.Columns("TARIH")
            Me.columnJHESAP = MyBase.Columns("JHESAP")
            Me.columnLHESAP = MyBase.Columns("LHESAP")
            Me.columnHESAPACK = MyBase.Columns("HESAPACK")
            Me.columnGENACK = MyBase.Columns("GENACK")
            Me.columnTUTAR = MyBase.Columns("TUTAR")
            Me.columnOZKOD = MyBase.Columns("OZKOD")
            Me.columnISYERI = MyBase.Columns("ISYERI")
            Me.columnSATELEMAN = MyBase.Columns("SATELEMAN")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEC = New Global.System.Data.DataColumn("SEC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEC)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnMODUL = New Global.System.Data.DataColumn("MODUL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODUL)
            Me.columnTIP = New Global.System.Data.DataColumn("TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIP)
            Me.columnBORDNO = New Global.System.Data.DataColumn("BORDNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORDNO)
            Me.columnTARIH = New Global.System.Data.DataColumn("TARIH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTARIH)
            Me.columnJHESAP = New Global.System.Data.DataColumn("JHESAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJHESAP)
            Me.columnLHESAP = New Global.System.Data.DataColumn("LHESAP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLHESAP)
            Me.columnHESAPACK = New Global.System.Data.DataColumn("HESAPACK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHESAPACK)
            Me.columnGENACK = New Global.System.Data.DataColumn("GENACK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENACK)
            Me.columnTUTAR = New Global.System.Data.DataColumn("TUTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUTAR)
            Me.columnOZKOD = New Global.System.Data.DataColumn("OZKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOZKOD)
            Me.columnISYERI = New Global.System.Data.DataColumn("ISYERI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISYERI)
            Me.columnSATELEMAN = New Global.System.Data.DataColumn("SATELEMAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSATELEMAN)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CEKSENETRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CEKSENETRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class CEKSENETSATIRDataTable
        Inherits Global.System.Data.TypedTableBase(Of CEKSENETSATIRRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnHATA As Global.System.Data.DataColumn
        
        Private columnREF As Global.System.Data.DataColumn
        
        Private columnTIP As Global.System.Data.DataColumn
        
        Private columnPORTFOY As Global.System.Data.DataColumn
        
        Private columnVADE As Global.System.Data.DataColumn
        
        Private columnOZELKOD As Global.System.Data.DataColumn
        
        Private columnBORCLU As Global.System.Data.DataColumn
        
        Private columnODEMEYERI As Global.System.Data.DataColumn
        
        Private columnTUTAR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CEKSENETSATIR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CEKSENETSATIRRow
            Get
                Return CType(Me.Rows(index),CEKSENETSATIRRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnHATA = MyBase.Columns("HATA")
            Me.columnREF = MyBase.Columns("REF")
            Me.columnTIP = MyBase.Columns("TIP")
            Me.columnPORTFOY = MyBase.Columns("PORTFOY")
            Me.columnVADE = MyBase.Columns("VADE")
            Me.columnOZELKOD = MyBase.Columns("OZELKOD")
            Me.columnBORCLU = MyBase.Columns("BORCLU")
            Me.columnODEMEYERI = MyBase.Columns("ODEMEYERI")
            Me.columnTUTAR = MyBase.Columns("TUTAR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnHATA = New Global.System.Data.DataColumn("HATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHATA)
            Me.columnREF = New Global.System.Data.DataColumn("REF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREF)
            Me.columnTIP = New Global.System.Data.DataColumn("TIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIP)
            Me.columnPORTFOY = New Global.System.Data.DataColumn("PORTFOY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORTFOY)
            Me.columnVADE = New Global.System.Data.DataColumn("VADE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVADE)
            Me.columnOZELKOD = New Global.System.Data.DataColumn("OZELKOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOZELKOD)
            Me.columnBORCLU = New Global.System.Data.DataColumn("BORCLU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORCLU)
            Me.columnODEMEYERI = New Global.System.Data.DataColumn("ODEMEYERI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODEMEYERI)
            Me.columnTUTAR = New Global.System.Data.DataColumn("TUTAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTUTAR)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CEKSENETSATIRRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CEKSENETSATIRRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BASLIKRow
        Inherits Global.System.Data.DataRow
        
        Private tableBASLIK As BASLIKDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBASLIK = CType(Me.Table,BASLIKDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SATIRRow
        Inherits Global.System.Data.DataRow
        
        Private tableSATIR As SATIRDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSATIR = CType(Me.Table,SATIRDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CARIRow
        Inherits Global.System.Data.DataRow
        
        Private tableCARI As CARIDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCARI = CType(Me.Table,CARIDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class STOKRow
        Inherits Global.System.Data.DataRow
        
        Private tableSTOK As STOKDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTOK = CType(Me.Table,STOKDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CARIFISRow
        Inherits Global.System.Data.DataRow
        
        Private tableCARIFIS As CARIFISDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCARIFIS = CType(Me.Table,CARIFISDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CARIFISSATIRRow
        Inherits Global.System.Data.DataRow
        
        Private tableCARIFISSATIR As CARIFISSATIRDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCARIFISSATIR = CType(Me.Table,CARIFISSATIRDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class KASAFISRow
        Inherits Global.System.Data.DataRow
        
        Private tableKASAFIS As KASAFISDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKASAFIS = CType(Me.Table,KASAFISDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class KASAFISSATIRRow
        Inherits Global.System.Data.DataRow
        
        Private tableKASAFISSATIR As KASAFISSATIRDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKASAFISSATIR = CType(Me.Table,KASAFISSATIRDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CEKSENETRow
        Inherits Global.System.Data.DataRow
        
        Private tableCEKSENET As CEKSENETDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCEKSENET = CType(Me.Table,CEKSENETDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CEKSENETSATIRRow
        Inherits Global.System.Data.DataRow
        
        Private tableCEKSENETSATIR As CEKSENETSATIRDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCEKSENETSATIR = CType(Me.Table,CEKSENETSATIRDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Class BASLIKRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BASLIKRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New(ByVal row As BASLIKRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Row() As BASLIKRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
