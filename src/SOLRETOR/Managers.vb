Imports System.Data.SqlClient
Imports SOLRETOR.Core
Imports SOLRETOR.Data
Imports SOLRETOR.LOGO.Models

Namespace Global.SOLRETOR.LOGO.Managers

    ''' <summary>
    ''' The rows of one Logo table as models; the given columns are read and inserted by name.
    ''' </summary>
    Public MustInherit Class LogoManager(Of T As {LogoKayit, New})
        ''' <summary>
        ''' The firm and period that built _tablo. Read and InsertToDatabase each open their own
        ''' connection through Baglan and close it with Using.
        ''' </summary>
        Private ReadOnly _sql As LogoSql
        Private ReadOnly _tablo As String
        ''' <summary>
        ''' Used by both the SELECT and the INSERT. Each entry must equal a property name of T
        ''' exactly, because InsertToDatabase looks it up with GetProperty. A space after a comma in
        ''' the list would become part of the name.
        ''' </summary>
        Private ReadOnly _kolonlar As String()

        ''' <summary>
        ''' One list serves both ways: Read fills it from the table, and InsertToDatabase sends only
        ''' the entries whose Selected is True.
        ''' </summary>
        Public ReadOnly Property List As New Generic.List(Of T)

        Protected Sub New(sql As LogoSql, tablo As String, kolonlar As String)
            _sql = sql
            _tablo = tablo
            _kolonlar = kolonlar.Split(","c)
        End Sub

        ''' <summary>
        ''' Loads the whole table into List, in place of what it held.
        ''' </summary>
        Public Sub Read()
            ' LOGICALREF is added in front of the configured columns and is never in the INSERT.
            ' For example, with firm 1 and period 1 the invoice manager reads "SELECT LOGICALREF,
            ' TRCODE, FICHENO, ... FROM LG_001_01_INVOICE".
            Using con = _sql.Baglan(), cmd As New SqlCommand("SELECT LOGICALREF, " & String.Join(", ", _kolonlar) & " FROM " & _tablo, con)
                ' Clearing after Baglan means a failed connection leaves List as it was. A query
                ' that fails after this point leaves it empty.
                List.Clear()
                List.AddRange(Oku(cmd))
            End Using
        End Sub

        ''' <summary>
        ''' Inserts the Selected models of List and gives each the LOGICALREF of its new row. Texts
        ''' left Nothing go in as "", enums as their numbers.
        ''' </summary>
        Public Sub InsertToDatabase()
            ' One parameterised text serves every row, e.g. "INSERT INTO LG_001_EMUHACC (CODE,
            ' DEFINITION_) VALUES (@CODE, @DEFINITION_); SELECT CAST(SCOPE_IDENTITY() AS INT)".
            ' The trailing SELECT returns the identity made by this insert.
            Dim sorgu = "INSERT INTO " & _tablo & " (" & String.Join(", ", _kolonlar) & ") VALUES (" &
                        String.Join(", ", _kolonlar.Select(Function(k) "@" & k)) & "); SELECT CAST(SCOPE_IDENTITY() AS INT)"
            Using con = _sql.Baglan()
                ' Each row is its own statement with no transaction around them. If one row
                ' throws, the rows before it stay inserted and keep their new LOGICALREF.
                For Each m In List.Where(Function(x) x.Selected)
                    Using cmd As New SqlCommand(sorgu, con)
                        For Each k In _kolonlar
                            ' If a column name has no matching property, GetProperty returns
                            ' Nothing and this call throws.
                            Dim v = GetType(T).GetProperty(k).GetValue(m, Nothing)
                            ' Enum values are sent as Int32 and Nothing as "". Booleans, numbers
                            ' and dates go as their own types, which AddWithValue maps to SQL
                            ' types.
                            cmd.Parameters.AddWithValue("@" & k, If(TypeOf v Is [Enum], Convert.ToInt32(v), If(v, "")))
                        Next
                        ' The scalar is the identity from the trailing SELECT, written back so the
                        ' model points to its new row.
                        m.LOGICALREF = CInt(cmd.ExecuteScalar())
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>
        ''' One model per row, each column set on the property of its name; NULLs are skipped.
        ''' </summary>
        Friend Shared Function Oku(cmd As SqlCommand) As Generic.List(Of T)
            ' Shared and taking a ready command, so CariKod can run its own filtered query and
            ' still get typed models.
            Dim sonuc As New Generic.List(Of T)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    ' Property initialisers run here, so each model gets a fresh Id. An XXX_CLCARD
                    ' starts with CARDTYPE 3 until a column sets it.
                    Dim m As New T
                    For i = 0 To r.FieldCount - 1
                        ' Columns are matched to properties by their exact name. A column with no
                        ' such property, such as ACCEPTEINV on a model without it, is ignored.
                        Dim p = GetType(T).GetProperty(r.GetName(i))
                        ' A NULL leaves the initial value in place: Nothing for text, 0 for
                        ' numbers.
                        If p Is Nothing OrElse r.IsDBNull(i) Then Continue For
                        ' ChangeType cannot produce an enum, so enums go through Enum.ToObject.
                        ' For example, SRVCARD CARDTYPE 2 becomes SRVCARDType value 2.
                        p.SetValue(m, If(p.PropertyType.IsEnum, [Enum].ToObject(p.PropertyType, r.GetValue(i)), Convert.ChangeType(r.GetValue(i), p.PropertyType)), Nothing)
                    Next
                    sonuc.Add(m)
                End While
            End Using
            Return sonuc
        End Function
    End Class

    Public Class XXX_XX_INVOICEManager
        Inherits LogoManager(Of XXX_XX_INVOICE)

        Public Sub New(sql As LogoSql)
            ' The invoice table is per period: firm 5, period 2 gives LG_005_02_INVOICE.
            MyBase.New(sql, sql.DonemTablo("INVOICE"), "TRCODE,FICHENO,DOCODE,DATE_,CLIENTREF,GROSSTOTAL,TOTALDISCOUNTS,TOTALVAT,NETTOTAL")
        End Sub

        ''' <summary>
        ''' Writes List as a Logo invoice import file; a line discount (GLOBTRANS 0) follows the
        ''' line it belongs to.
        ''' </summary>
        Public Sub SaveAsXML(fileName As String)
            ' The root element comes from the first invoice's TRCODE. An empty List falls back to
            ' 8, which writes an empty SALES_INVOICES root.
            LogoXml.Kaydet(New XElement(LogoXml.FaturaKoku(If(List.Count = 0, 8, List(0).TRCODE)), List.Select(AddressOf Fatura)), fileName)
        End Sub

        Private Shared Function Fatura(f As XXX_XX_INVOICE) As XElement
            ' ARP_CODE is taken from CLIENT, and TRANSACTIONS and EINVOICE are written too, but
            ' Read fills none of these. Invoices loaded only by Read therefore get an empty
            ' ARP_CODE and no lines.
            Return New XElement("INVOICE", New XAttribute("DBOP", "INS"),
                                New XElement("TYPE", f.TRCODE),
                                New XElement("NUMBER", f.FICHENO),
                                LogoXml.Eleman("DOC_NUMBER", f.DOCODE),
                                New XElement("DATE", LogoXml.Tarih(f.DATE_)),
                                New XElement("ARP_CODE", If(f.CLIENT Is Nothing, "", f.CLIENT.CODE)),
                                New XElement("TOTAL_DISCOUNTS", f.TOTALDISCOUNTS),
                                New XElement("TOTAL_VAT", f.TOTALVAT),
                                New XElement("TOTAL_GROSS", f.GROSSTOTAL),
                                New XElement("TOTAL_NET", f.NETTOTAL),
                                If(f.EINVOICE = 1, New XElement("EINVOICE", 1), Nothing),
                                New XElement("TRANSACTIONS", f.TRANSACTIONS.Select(AddressOf Satir)))
        End Function

        Private Shared Function Satir(s As XXX_XX_STLINE) As XElement
            ' Discount lines carry only their type, rate and total. GLOBTRANS 0 adds DETAIL_LEVEL
            ' 1, tying the discount to the preceding line; any other GLOBTRANS leaves it applying
            ' to the invoice as a whole.
            If s.LINETYPE = STLINEType.DiscountOrSurcharge Then
                Return New XElement("TRANSACTION", New XElement("TYPE", CInt(s.LINETYPE)),
                                    If(s.GLOBTRANS = 0, New XElement("DETAIL_LEVEL", 1), Nothing),
                                    New XElement("DISCOUNT_RATE", s.DISCPER), New XElement("TOTAL", s.TOTAL))
            End If
            ' TOTAL is computed as AMOUNT × PRICE instead of taken from s.TOTAL, e.g. 3 × 12.5
            ' gives 37.5. DISCPER of a material line is not written.
            Return New XElement("TRANSACTION", New XElement("TYPE", CInt(s.LINETYPE)),
                                New XElement("MASTER_CODE", s.STOCKCODE),
                                New XElement("QUANTITY", s.AMOUNT),
                                New XElement("PRICE", s.PRICE),
                                New XElement("TOTAL", s.AMOUNT * s.PRICE),
                                New XElement("UNIT_CODE", s.UNIT_CODE),
                                New XElement("VAT_RATE", s.VAT),
                                New XElement("VAT_AMOUNT", s.VATAMNT),
                                LogoXml.Eleman("DESCRIPTION", s.STOCKNAME))
        End Function
    End Class

    Public Class XXX_CLCARDManager
        Inherits LogoManager(Of XXX_CLCARD)

        Public Sub New(sql As LogoSql)
            ' Column order only sets the INSERT and SELECT order. CARDTYPE defaults to 3 in the
            ' model, so new cards insert as 3 unless it is changed.
            MyBase.New(sql, sql.Tablo("CLCARD"), "CARDTYPE,CODE,DEFINITION_,DEFINITION2,ADDR1,ADDR2,CITYCODE,COUNTRYCODE,COUNTRY,TELNRS1,TELNRS2,TAXOFFICE,TAXNR,TCKNO,ISPERSCOMP,ACCEPTEINV")
        End Sub
    End Class

    Public Class XXX_ITEMSManager
        Inherits LogoManager(Of XXX_ITEMS)

        Public Sub New(sql As LogoSql)
            ' Material cards are firm-level, so the table has no period part: LG_001_ITEMS for
            ' firm 1.
            MyBase.New(sql, sql.Tablo("ITEMS"), "CARDTYPE,CODE,NAME,NAME3,UNITSETREF,VAT,MTRLBRWS,PURCHBRWS,SALESBRWS")
        End Sub
    End Class

    Public Class XXX_SRVCARDManager
        Inherits LogoManager(Of XXX_SRVCARD)

        Public Sub New(sql As LogoSql)
            ' CARDTYPE is a SRVCARDType here, so it is read through Enum.ToObject and inserted as
            ' its number.
            MyBase.New(sql, sql.Tablo("SRVCARD"), "CARDTYPE,CODE,DEFINITION_,DEFINITION2,UNITSETREF,VAT")
        End Sub
    End Class

    Public Class XXX_EMUHACCManager
        Inherits LogoManager(Of XXX_EMUHACC)

        Public Sub New(sql As LogoSql)
            ' Only the code and definition are read or inserted, besides LOGICALREF.
            MyBase.New(sql, sql.Tablo("EMUHACC"), "CODE,DEFINITION_")
        End Sub
    End Class

    Public Class XXX_CRDACREFManager
        Inherits LogoManager(Of XXX_CRDACREF)

        Public Sub New(sql As LogoSql)
            ' Both references hold the LOGICALREF values of the linked rows, so those rows need
            ' their LOGICALREF before a link row is inserted.
            MyBase.New(sql, sql.Tablo("CRDACREF"), "TRCODE,CARDREF,ACCOUNTREF,TYP,RECSTATUS")
        End Sub
    End Class

End Namespace
