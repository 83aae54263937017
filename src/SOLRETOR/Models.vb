Namespace Global.SOLRETOR.LOGO.Models

    ''' <summary>
    ''' Logo STLINE LINETYPE.
    ''' </summary>
    Public Enum STLINEType
        ''' <summary>
        ''' These numbers go straight into the TYPE element that Satir writes.
        ''' </summary>
        Mal = 0
        ''' <summary>
        ''' Satir writes lines of this type as discounts, using only DISCPER and TOTAL.
        ''' </summary>
        DiscountOrSurcharge = 2
        Service = 4
    End Enum

    ''' <summary>
    ''' Logo SRVCARD CARDTYPE: 1 purchased, 2 sold service. Hizmet is the sold service the
    ''' VELRENIA.BOS invoice lines need.
    ''' </summary>
    Public Enum SRVCARDType
        Alim_Hizmeti = 1
        Satis_Hizmeti = 2
        ''' <summary>
        ''' Hizmet and Satis_Hizmeti are the same value, 2, so they compare equal. A value of 2 read
        ''' from the table may print as either name.
        ''' </summary>
        Hizmet = 2
    End Enum

    ''' <summary>
    ''' A row of a Logo table (LG_XXX_... / LG_XXX_XX_...); property names are column names. Id
    ''' tells the grid rows apart, Selected marks the rows to insert or write.
    ''' </summary>
    Public MustInherit Class LogoKayit
        ''' <summary>
        ''' The initialiser runs for every instance, including those made by Oku, so each one gets
        ''' its own Id without touching the database.
        ''' </summary>
        Public Property Id As String = Guid.NewGuid().ToString()
        ''' <summary>
        ''' No table column has this name, so Oku leaves it False. Only True rows are inserted by
        ''' InsertToDatabase.
        ''' </summary>
        Public Property Selected As Boolean
        ''' <summary>
        ''' Filled by Oku from the SELECT and by InsertToDatabase from SCOPE_IDENTITY. It is never
        ''' in a column list, so it is never inserted.
        ''' </summary>
        Public Property LOGICALREF As Integer
    End Class

    Public Class XXX_XX_INVOICE
        Inherits LogoKayit
        ''' <summary>
        ''' No column list includes it, so Read leaves it False.
        ''' </summary>
        Public Property Exists As Boolean
        Public Property TRCODE As Short
        Public Property FICHENO As String
        Public Property DOCODE As String
        Public Property DATE_ As Date
        Public Property CLIENTREF As Integer
        ''' <summary>
        ''' Not a column; Oku never fills it. The invoice writer takes ARP_CODE from it and writes
        ''' "" when it is Nothing.
        ''' </summary>
        Public Property CLIENT As XXX_CLCARD
        ''' <summary>
        ''' Only the value 1 adds an EINVOICE element; 0 or any other value omits it.
        ''' </summary>
        Public Property EINVOICE As Short
        Public Property GROSSTOTAL As Double
        Public Property TOTALDISCOUNTS As Double
        Public Property TOTALVAT As Double
        Public Property NETTOTAL As Double
        ''' <summary>
        ''' Starts as an empty list, so the writer's Select over it never meets Nothing.
        ''' </summary>
        Public Property TRANSACTIONS As New List(Of XXX_XX_STLINE)
    End Class

    Public Class XXX_XX_STLINE
        Inherits LogoKayit
        Public Property Exists As Boolean
        Public Property LINETYPE As STLINEType
        Public Property INVOICELNNO As Short
        ''' <summary>
        ''' 0 marks a discount that belongs to the line before it; the writer adds DETAIL_LEVEL 1
        ''' for it.
        ''' </summary>
        Public Property GLOBTRANS As Integer
        Public Property STOCKCODE As String
        Public Property STOCKNAME As String
        Public Property AMOUNT As Double
        Public Property UNIT_CODE As String
        Public Property PRICE As Double
        Public Property DISCPER As Double
        ''' <summary>
        ''' Written as-is only for discount lines; for other lines the writer recomputes TOTAL from
        ''' AMOUNT and PRICE.
        ''' </summary>
        Public Property TOTAL As Double
        Public Property VAT As Double
        Public Property VATAMNT As Double
    End Class

    Public Class XXX_CLCARD
        Inherits LogoKayit
        ''' <summary>3: buyer and seller.</summary>
        Public Property CARDTYPE As Short = 3
        Public Property CODE As String
        Public Property DEFINITION_ As String
        Public Property DEFINITION2 As String
        Public Property ADDR1 As String
        Public Property ADDR2 As String
        Public Property CITYCODE As String
        Public Property COUNTRYCODE As String
        Public Property COUNTRY As String
        Public Property TELNRS1 As String
        Public Property TELNRS2 As String
        Public Property TAXOFFICE As String
        Public Property TAXNR As String
        Public Property TCKNO As String
        ''' <summary>
        ''' Boolean, so the bit column converts through ChangeType on read and goes back as a bit on
        ''' insert.
        ''' </summary>
        Public Property ISPERSCOMP As Boolean
        Public Property ACCEPTEINV As Short
    End Class

    Public Class XXX_ITEMS
        Inherits LogoKayit
        Public Property CARDTYPE As Short
        Public Property CODE As String
        Public Property NAME As String
        Public Property NAME3 As String
        Public Property UNITSETREF As Integer
        Public Property VAT As Double
        Public Property MTRLBRWS As Short
        Public Property PURCHBRWS As Short
        Public Property SALESBRWS As Short
    End Class

    Public Class XXX_SRVCARD
        Inherits LogoKayit
        ''' <summary>
        ''' Enum-typed, so reading uses Enum.ToObject and inserting sends Convert.ToInt32 of it.
        ''' </summary>
        Public Property CARDTYPE As SRVCARDType
        Public Property CODE As String
        Public Property DEFINITION_ As String
        Public Property DEFINITION2 As String
        Public Property UNITSETREF As Integer
        Public Property VAT As Double
    End Class

    Public Class XXX_EMUHACC
        Inherits LogoKayit
        Public Property CODE As String
        Public Property DEFINITION_ As String
    End Class

    ''' <summary>
    ''' Links a card (CARDREF) to an account (ACCOUNTREF); TRCODE tells the card kind, TYP the use.
    ''' </summary>
    Public Class XXX_CRDACREF
        Inherits LogoKayit
        ''' <summary>
        ''' Stored as a number. TYP and RECSTATUS are passed through unchanged on read and insert.
        ''' </summary>
        Public Property TRCODE As Short
        Public Property CARDREF As Integer
        Public Property ACCOUNTREF As Integer
        Public Property TYP As Short
        Public Property RECSTATUS As Short
    End Class

End Namespace
