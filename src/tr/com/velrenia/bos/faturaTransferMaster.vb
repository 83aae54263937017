Namespace tr.com.velrenia.bos
    '''<remarks/>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.faturatransfer.ws.iosisbos.sistek.com.tr/")>  _
    Public Class faturaTransferMaster
        
        ''' <summary>
        ''' Filled by XmlSerializer from one FATURA_MASTER element of the reply. Its XmlType
        ''' namespace has to match the one the service uses exactly, or no element will bind. Every
        ''' member is Unqualified, so child element names carry no namespace. A String whose element
        ''' is absent stays Nothing, so check for it before trimming or comparing.
        ''' </summary>
        Private iNV_DATEField As String
        
        ''' <summary>
        ''' The class declares no constructor, so VB supplies the public parameterless one that
        ''' XmlSerializer needs to create each instance. If a constructor with parameters is ever
        ''' added, a parameterless one must be kept beside it, or reading the reply fails.
        ''' </summary>
        Private iNV_NOField As String
        
        ''' <summary>
        ''' Nothing here limits which texts INV_TYPE may hold. Whatever the reply carries is stored
        ''' unchanged, so any branching on its values belongs to the calling code, and that code
        ''' must also cope with values it does not expect.
        ''' </summary>
        Private iNV_TYPEField As String
        
        ''' <summary>
        ''' None of the XmlElement attributes gives an ElementName, so each element is bound by the
        ''' public property's own name. Renaming the KAPALILIK property would quietly stop the
        ''' KAPALILIK element from binding. Renaming this private field changes nothing for XML, but
        ''' formatters that work on fields, which the Serializable attribute allows, do record these
        ''' names.
        ''' </summary>
        Private kAPALILIKField As String
        
        ''' <summary>
        ''' DUE_DATE and INV_DATE are two separate strings. Nothing here compares them, so a reply
        ''' whose due date comes before its invoice date is stored as it was sent.
        ''' </summary>
        Private dUE_DATEField As String
        
        ''' <summary>
        ''' An element that is present but empty, such as &lt;IPTAL_FATURA/&gt;, is read as a
        ''' zero-length string rather than Nothing. A sent-but-empty value therefore stays
        ''' distinguishable from a missing one.
        ''' </summary>
        Private iPTAL_FATURAField As String
        
        ''' <summary>
        ''' Element names are matched case-sensitively. A reply carrying cusven_code instead of
        ''' CUSVEN_CODE leaves this member Nothing with no error, because XmlSerializer skips
        ''' elements it does not recognise by default.
        ''' </summary>
        Private cUSVEN_CODEField As String
        
        ''' <summary>
        ''' Values are stored without trimming and without any length limit. Code that writes
        ''' CUSVEN_NAME or the address lines into storage of fixed width has to shorten or reject
        ''' long text itself.
        ''' </summary>
        Private cUSVEN_NAMEField As String
        
        ''' <summary>
        ''' The three address lines are separate elements, so any of them may be missing while the
        ''' others are present. Joining them needs a check on each one for Nothing.
        ''' </summary>
        Private aDRESS1Field As String
        
        Private aDRESS2Field As String
        
        Private aDRESS3Field As String
        
        Private tAX_OFFICEField As String
        
        ''' <summary>
        ''' Like the other codes in this class, KIMLIK_NO is plain text. Neither its length nor
        ''' whether it holds only digits is checked here.
        ''' </summary>
        Private kIMLIK_NOField As String
        
        ''' <summary>
        ''' Each Double from here on has a matching ...Specified flag. XmlSerializer sets the flag
        ''' to True only when the element was present in the reply; otherwise the Double keeps its
        ''' default of 0. A 0 with the flag False means nothing was sent, while a 0 with the flag
        ''' True is a real zero. Read the flag before using the amount.
        ''' </summary>
        Private tOPLAM_TUTARField As Double
        
        ''' <summary>
        ''' When this object is serialized back out, TOPLAM_TUTAR is written only if this flag is
        ''' True.
        ''' </summary>
        Private tOPLAM_TUTARFieldSpecified As Boolean
        
        ''' <summary>
        ''' KALEM_ISK follows the same flag rule as the other amounts. After a read,
        ''' KALEM_ISKSpecified False with KALEM_ISK 0 means the element was missing from the reply.
        ''' </summary>
        Private kALEM_ISKField As Double
        
        ''' <summary>
        ''' XmlSerializer links this flag to KALEM_ISK only through the name KALEM_ISKSpecified,
        ''' which is the value's property name followed by Specified. If either public property is
        ''' renamed on its own, the pairing is lost: the element is then always written, and the
        ''' flag is ignored.
        ''' </summary>
        Private kALEM_ISKFieldSpecified As Boolean
        
        ''' <summary>
        ''' DIP_ISK_TUTAR1 and DIP_ISK_ORAN1 are separate elements with separate flags. Nothing here
        ''' derives one from the other, so either one can arrive without the other. The same holds
        ''' for the pair ending in 2.
        ''' </summary>
        Private dIP_ISK_TUTAR1Field As Double
        
        ''' <summary>
        ''' Amounts are parsed in the invariant XML number format, so a decimal point is expected
        ''' whatever the machine's culture. For example, 12.5 reads as 12.5, while the text 12,5
        ''' makes the whole Deserialize call fail, not just this member.
        ''' </summary>
        Private dIP_ISK_TUTAR1FieldSpecified As Boolean
        
        ''' <summary>
        ''' An element sent with no text, such as &lt;DIP_ISK_ORAN1/&gt;, cannot be parsed as a
        ''' Double and also makes the whole read fail. The Specified flags only cover the case where
        ''' the element is missing altogether.
        ''' </summary>
        Private dIP_ISK_ORAN1Field As Double
        
        Private dIP_ISK_ORAN1FieldSpecified As Boolean
        
        Private dIP_ISK_TUTAR2Field As Double
        
        Private dIP_ISK_TUTAR2FieldSpecified As Boolean
        
        ''' <summary>
        ''' The setters put no bounds on these values. A negative figure, or an ORAN larger than any
        ''' expected range, is stored exactly as given.
        ''' </summary>
        Private dIP_ISK_ORAN2Field As Double
        
        Private dIP_ISK_ORAN2FieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing in this class keeps ARA_TOPLAM, KDV and GENEL_TOPLAM consistent with each other.
        ''' Each is read from its own element, and changing one through its setter leaves the others
        ''' as they were.
        ''' </summary>
        Private aRA_TOPLAMField As Double
        
        ''' <summary>
        ''' When you build an object to send, both the value and this flag must be set, in either
        ''' order. The serializer only reads them at the moment Serialize runs.
        ''' </summary>
        Private aRA_TOPLAMFieldSpecified As Boolean
        
        ''' <summary>
        ''' KDV_DAHILMI is a String with no Specified flag. An absent element shows up as Nothing
        ''' rather than as a default, and its content is not checked here.
        ''' </summary>
        Private kDV_DAHILMIField As String
        
        ''' <summary>
        ''' KDV is flagged independently of KDV_DAHILMI. A reply may carry the text without the
        ''' amount, or the amount without the text, so check KDVSpecified and check KDV_DAHILMI for
        ''' Nothing separately.
        ''' </summary>
        Private kDVField As Double
        
        Private kDVFieldSpecified As Boolean
        
        ''' <summary>
        ''' Amounts are Double, a binary floating type, so 0.1 + 0.2 gives 0.30000000000000004.
        ''' Summing the detail lines can therefore miss this total by a tiny fraction, so round or
        ''' use a tolerance before comparing.
        ''' </summary>
        Private gENEL_TOPLAMField As Double
        
        ''' <summary>
        ''' On output, Doubles are written with enough digits to round-trip. A sum computed in code,
        ''' such as 0.30000000000000004, goes out with its full tail rather than as 0.3, so round
        ''' the value before assigning it if the receiver expects short figures.
        ''' </summary>
        Private gENEL_TOPLAMFieldSpecified As Boolean
        
        ''' <summary>
        ''' CARI_FLAG is free text, and no set of allowed values is enforced here.
        ''' </summary>
        Private cARI_FLAGField As String
        
        Private cARI_FREC_NOField As String
        
        Private sT_KAYNAKField As String
        
        ''' <summary>
        ''' The phone and fax members are stored as text. Separators, spaces, a leading plus sign
        ''' and leading zeros all survive unchanged, which would not be true if they were numbers.
        ''' </summary>
        Private tEL1Field As String
        
        Private tEL2Field As String
        
        Private tEL3Field As String
        
        Private fAX1Field As String
        
        Private fAX2Field As String
        
        ''' <summary>
        ''' Because PAYMENT_TYPE is a String, an unfamiliar value from the service is read without
        ''' error. An Enum type here would make XmlSerializer reject every value not listed in it.
        ''' </summary>
        Private pAYMENT_TYPEField As String
        
        Private oRD_REF_GOSTERField As String
        
        Private cITY_CODEField As String
        
        Private rEPR_CODEField As String
        
        Private iS_EMRI_TIPIField As String
        
        Private cMP_CUSVEN_CODEField As String
        
        ''' <summary>
        ''' CMP_MARK, like every String member above, has no Specified flag. On output, the presence
        ''' of its element depends only on whether the value is Nothing.
        ''' </summary>
        Private cMP_MARKField As String
        
        ''' <summary>
        ''' Lines arrive inside a FATURA_DETAYLARI wrapper element, with one FATURA_DETAY child per
        ''' line. If the wrapper is missing, this stays Nothing, so check it before looping.
        ''' </summary>
        Private fATURA_DETAYLARIField() As faturaTransferDetay
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property INV_DATE() As String
            Get
                ' This returns the text exactly as the service wrote it. This class never parses
                ' or checks the date format, and DUE_DATE is treated the same way.
                Return Me.iNV_DATEField
            End Get
            Set
                ' Any text is accepted here, including Nothing. Setting Nothing means the INV_DATE
                ' element is left out when this object is serialized, because these elements are
                ' not nullable.
                Me.iNV_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property INV_NO() As String
            Get
                ' INV_NO is held as text, so a value such as 00012 keeps its leading zeros.
                ' Converting it to a number before comparing or storing would make 00012 and 12
                ' look equal.
                Return Me.iNV_NOField
            End Get
            Set
                ' The setter keeps no history and raises no change event. Code that copied values
                ' out of this object will not learn about later assignments.
                Me.iNV_NOField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property INV_TYPE() As String
            Get
                Return Me.iNV_TYPEField
            End Get
            Set
                Me.iNV_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property KAPALILIK() As String
            Get
                Return Me.kAPALILIKField
            End Get
            Set
                Me.kAPALILIKField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUE_DATE() As String
            Get
                Return Me.dUE_DATEField
            End Get
            Set
                Me.dUE_DATEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IPTAL_FATURA() As String
            Get
                Return Me.iPTAL_FATURAField
            End Get
            Set
                Me.iPTAL_FATURAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CUSVEN_CODE() As String
            Get
                Return Me.cUSVEN_CODEField
            End Get
            Set
                Me.cUSVEN_CODEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CUSVEN_NAME() As String
            Get
                Return Me.cUSVEN_NAMEField
            End Get
            Set
                Me.cUSVEN_NAMEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ADRESS1() As String
            Get
                Return Me.aDRESS1Field
            End Get
            Set
                Me.aDRESS1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ADRESS2() As String
            Get
                Return Me.aDRESS2Field
            End Get
            Set
                Me.aDRESS2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ADRESS3() As String
            Get
                Return Me.aDRESS3Field
            End Get
            Set
                Me.aDRESS3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TAX_OFFICE() As String
            Get
                Return Me.tAX_OFFICEField
            End Get
            Set
                Me.tAX_OFFICEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property KIMLIK_NO() As String
            Get
                Return Me.kIMLIK_NOField
            End Get
            Set
                Me.kIMLIK_NOField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TOPLAM_TUTAR() As Double
            Get
                ' The getter does no rounding or conversion, so it returns the exact Double that
                ' was parsed from the reply or last assigned.
                Return Me.tOPLAM_TUTARField
            End Get
            Set
                ' Setting the value does not set TOPLAM_TUTARSpecified. Both must be set for the
                ' element to be written.
                Me.tOPLAM_TUTARField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TOPLAM_TUTARSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; it only records or controls
                ' whether TOPLAM_TUTAR appears.
                Return Me.tOPLAM_TUTARFieldSpecified
            End Get
            Set
                ' Setting this flag to True without assigning TOPLAM_TUTAR writes TOPLAM_TUTAR as
                ' 0 on output. Setting it to False keeps an assigned amount out of the XML while
                ' the value stays in the object.
                Me.tOPLAM_TUTARFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property KALEM_ISK() As Double
            Get
                Return Me.kALEM_ISKField
            End Get
            Set
                ' The setter also accepts NaN and the infinities. On output these are written as
                ' NaN, INF or -INF, not as ordinary digits.
                Me.kALEM_ISKField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KALEM_ISKSpecified() As Boolean
            Get
                Return Me.kALEM_ISKFieldSpecified
            End Get
            Set
                ' After a read, clearing KALEM_ISKSpecified drops KALEM_ISK from any later
                ' Serialize output, even though the number itself is still held.
                Me.kALEM_ISKFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DIP_ISK_TUTAR1() As Double
            Get
                Return Me.dIP_ISK_TUTAR1Field
            End Get
            Set
                Me.dIP_ISK_TUTAR1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DIP_ISK_TUTAR1Specified() As Boolean
            Get
                Return Me.dIP_ISK_TUTAR1FieldSpecified
            End Get
            Set
                ' DIP_ISK_TUTAR1Specified says nothing about DIP_ISK_ORAN1Specified. Each flag is
                ' set only by its own element's presence.
                Me.dIP_ISK_TUTAR1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DIP_ISK_ORAN1() As Double
            Get
                Return Me.dIP_ISK_ORAN1Field
            End Get
            Set
                Me.dIP_ISK_ORAN1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DIP_ISK_ORAN1Specified() As Boolean
            Get
                Return Me.dIP_ISK_ORAN1FieldSpecified
            End Get
            Set
                Me.dIP_ISK_ORAN1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DIP_ISK_TUTAR2() As Double
            Get
                Return Me.dIP_ISK_TUTAR2Field
            End Get
            Set
                Me.dIP_ISK_TUTAR2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DIP_ISK_TUTAR2Specified() As Boolean
            Get
                Return Me.dIP_ISK_TUTAR2FieldSpecified
            End Get
            Set
                Me.dIP_ISK_TUTAR2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DIP_ISK_ORAN2() As Double
            Get
                Return Me.dIP_ISK_ORAN2Field
            End Get
            Set
                Me.dIP_ISK_ORAN2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DIP_ISK_ORAN2Specified() As Boolean
            Get
                Return Me.dIP_ISK_ORAN2FieldSpecified
            End Get
            Set
                Me.dIP_ISK_ORAN2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ARA_TOPLAM() As Double
            Get
                ' ARA_TOPLAM returns the figure from the reply, not a total worked out here from
                ' the detail lines or the other amounts.
                Return Me.aRA_TOPLAMField
            End Get
            Set
                Me.aRA_TOPLAMField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ARA_TOPLAMSpecified() As Boolean
            Get
                Return Me.aRA_TOPLAMFieldSpecified
            End Get
            Set
                Me.aRA_TOPLAMFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property KDV_DAHILMI() As String
            Get
                ' The text comes back with its letter case exactly as sent. Comparisons against
                ' fixed values must therefore choose their case rule on purpose.
                Return Me.kDV_DAHILMIField
            End Get
            Set
                Me.kDV_DAHILMIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property KDV() As Double
            Get
                Return Me.kDVField
            End Get
            Set
                Me.kDVField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KDVSpecified() As Boolean
            Get
                Return Me.kDVFieldSpecified
            End Get
            Set
                Me.kDVFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property GENEL_TOPLAM() As Double
            Get
                ' GENEL_TOPLAM, like ARA_TOPLAM, is only the value the reply carried. The
                ' Specified flag tells whether the reply carried one at all.
                Return Me.gENEL_TOPLAMField
            End Get
            Set
                Me.gENEL_TOPLAMField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GENEL_TOPLAMSpecified() As Boolean
            Get
                Return Me.gENEL_TOPLAMFieldSpecified
            End Get
            Set
                Me.gENEL_TOPLAMFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CARI_FLAG() As String
            Get
                Return Me.cARI_FLAGField
            End Get
            Set
                Me.cARI_FLAGField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CARI_FREC_NO() As String
            Get
                ' CARI_FREC_NO is stored as text, so its leading zeros and any non-digit
                ' characters are kept.
                Return Me.cARI_FREC_NOField
            End Get
            Set
                Me.cARI_FREC_NOField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ST_KAYNAK() As String
            Get
                Return Me.sT_KAYNAKField
            End Get
            Set
                Me.sT_KAYNAKField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TEL1() As String
            Get
                Return Me.tEL1Field
            End Get
            Set
                Me.tEL1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TEL2() As String
            Get
                Return Me.tEL2Field
            End Get
            Set
                Me.tEL2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TEL3() As String
            Get
                Return Me.tEL3Field
            End Get
            Set
                Me.tEL3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property FAX1() As String
            Get
                Return Me.fAX1Field
            End Get
            Set
                Me.fAX1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property FAX2() As String
            Get
                Return Me.fAX2Field
            End Get
            Set
                Me.fAX2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PAYMENT_TYPE() As String
            Get
                ' Setting a new PAYMENT_TYPE value is not checked against any list, so whatever is
                ' assigned here is what gets serialized.
                Return Me.pAYMENT_TYPEField
            End Get
            Set
                Me.pAYMENT_TYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ORD_REF_GOSTER() As String
            Get
                Return Me.oRD_REF_GOSTERField
            End Get
            Set
                Me.oRD_REF_GOSTERField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CITY_CODE() As String
            Get
                Return Me.cITY_CODEField
            End Get
            Set
                Me.cITY_CODEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property REPR_CODE() As String
            Get
                Return Me.rEPR_CODEField
            End Get
            Set
                Me.rEPR_CODEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property IS_EMRI_TIPI() As String
            Get
                Return Me.iS_EMRI_TIPIField
            End Get
            Set
                Me.iS_EMRI_TIPIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CMP_CUSVEN_CODE() As String
            Get
                ' CMP_CUSVEN_CODE is a separate element from CUSVEN_CODE. Nothing here copies one
                ' into the other or checks that they match.
                Return Me.cMP_CUSVEN_CODEField
            End Get
            Set
                Me.cMP_CUSVEN_CODEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CMP_MARK() As String
            Get
                Return Me.cMP_MARKField
            End Get
            Set
                ' Like every setter in this class, this one only stores the value: it does no
                ' validation and does not touch any other member.
                Me.cMP_MARKField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("FATURA_DETAY", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property FATURA_DETAYLARI() As faturaTransferDetay()
            Get
                ' This returns the stored array itself, not a copy, so changes made by a caller
                ' show up in this object.
                Return Me.fATURA_DETAYLARIField
            End Get
            Set
                ' Nothing is accepted here; on output the FATURA_DETAYLARI wrapper is then left
                ' out entirely.
                Me.fATURA_DETAYLARIField = value
            End Set
        End Property
    End Class
    
End Namespace
