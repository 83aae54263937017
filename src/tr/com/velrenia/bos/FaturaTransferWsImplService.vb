' Calls a SOAP invoice-transfer service and models its XML payloads. FaturaTransferWsImplService
' takes an invoiceRequest and sends it as a document/literal wrapped getInvoiceList call through
' the SoapHttpClientProtocol base. It returns the invoiceResponse directly, or, for the Async
' overloads, through the getInvoiceListCompleted event. Its shadowed Url and UseDefaultCredentials
' properties share a flag, so default credentials switched on implicitly for a localhost endpoint
' are dropped when the URL moves elsewhere. invoiceRequest and faturaTransferDetay are plain
' XmlSerializer classes whose Double fields carry companion Specified flags.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace tr.com.velrenia.bos
    
    ''' <summary>
    ''' The binding name and namespace here must match the service's WSDL binding; building the SOAP
    ''' envelope, the HTTP transport and XML serialization all come from the SoapHttpClientProtocol
    ''' base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="FaturaTransferWsImplPortBinding", [Namespace]:="http://impl.ws.faturatransfer.ws.iosisbos.sistek.com.tr/")> _
    Public Class FaturaTransferWsImplService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate created on the first getInvoiceListAsync call and reused by every
        ''' later call, so all async calls report back through OngetInvoiceListOperationCompleted.
        ''' </summary>
        Private getInvoiceListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were turned on implicitly by the constructor for a
        ''' localhost URL. The shadowed UseDefaultCredentials setter and the non-local branch of the
        ''' constructor set it true, and the Url setter reads it to decide whether to clear
        ''' credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings and is assigned through the shadowed
            ' Url setter below, not straight to the base property.
            Me.Url = My.MySettings.Default.JALLEREN_tr_com_velrenia_bos_FaturaTransferWsImplService
            ' A localhost endpoint on port 1024 or above gets default credentials. Any other
            ' endpoint keeps the base default and is marked as an explicit choice, so the Url
            ' setter will never clear credentials later.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the previous line: assigning through the shadowed
                ' UseDefaultCredentials setter sets the flag true, and this resets it to mark the
                ' credentials as implicit. Swapping the two lines would leave the flag true and
                ' stop the Url setter from clearing them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url only to add the credential rule in the setter; reads return the
        ''' base value unchanged.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above looks at the old base URL, so this assignment has to come after
                ' it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, true or false, counts as an explicit choice that later Url changes
        ''' will not override.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once for each finished async call, whether it succeeded, failed or was cancelled,
        ''' and only if a handler is attached at that moment.
        ''' </summary>
        Public Event getInvoiceListCompleted As getInvoiceListCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the reply arrives. The empty SOAPAction, the request and response
        ''' namespaces and the wrapped parameter style fix the XML shape. arg0 is written as an
        ''' unqualified child element, and the reply is read from an unqualified FATURATRANSFER
        ''' element. A SOAP fault from the service surfaces as a SoapException thrown by Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ws.faturatransfer.ws.iosisbos.sistek.com.tr/", ResponseNamespace:="http://ws.faturatransfer.ws.iosisbos.sistek.com.tr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInvoiceList(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As invoiceRequest) As <System.Xml.Serialization.XmlElementAttribute("FATURATRANSFER", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> invoiceResponse
            ' Invoke returns the deserialized return value at index 0 of the array; this operation
            ' has no other outputs.
            Dim results() As Object = Me.Invoke("getInvoiceList", New Object() {arg0})
            Return CType(results(0),invoiceResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the handler gets Nothing back in UserState and cannot
        ''' tell this call apart from others started without state.
        ''' </summary>
        Public Overloads Sub getInvoiceListAsync(ByVal arg0 As invoiceRequest)
            Me.getInvoiceListAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub getInvoiceListAsync(ByVal arg0 As invoiceRequest, ByVal userState As Object)
            ' Checked on every call, but the delegate is built only once per client instance.
            If (Me.getInvoiceListOperationCompleted Is Nothing) Then
                Me.getInvoiceListOperationCompleted = AddressOf Me.OngetInvoiceListOperationCompleted
            End If
            ' Returns at once. The base class runs the request and later hands an
            ' InvokeCompletedEventArgs to the callback, with userState echoed back so callers can
            ' match results to requests.
            Me.InvokeAsync("getInvoiceList", New Object() {arg0}, Me.getInvoiceListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs that the base class produces for a call started in
        ''' getInvoiceListAsync, which is what the cast below relies on.
        ''' </summary>
        Private Sub OngetInvoiceListOperationCompleted(ByVal arg As Object)
            ' getInvoiceListCompletedEvent is the backing delegate field Visual Basic creates for
            ' the event. With no subscribers, nothing is built or raised and the result is
            ' dropped.
            If (Not (Me.getInvoiceListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw Results array together with Error, Cancelled and UserState, so
                ' a handler sees failures through these values rather than as a thrown exception.
                RaiseEvent getInvoiceListCompleted(Me, New getInvoiceListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the base class to cancel the pending call that was started with the same userState
        ''' object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal address As String) As Boolean
            ' A Nothing address counts as not local and never reaches the Uri constructor.
            If ((address Is Nothing)  _
                        OrElse (address Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed address. A
            ' bad URL therefore fails here, in the constructor or the Url setter, before any
            ' request is sent.
            Dim wsUri As System.Uri = New System.Uri(address)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for getInvoiceList. Every property is a string written as an unqualified child
    ''' element of the same name. The class does no parsing or validation, so START_DATE and
    ''' END_DATE go out exactly as the caller formatted them. A property left as Nothing is left out
    ''' of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.faturatransfer.ws.iosisbos.sistek.com.tr/")>  _
    Public Class invoiceRequest
        
        ''' <summary>
        ''' Backing fields start as Nothing; only the public properties below are serialized.
        ''' </summary>
        Private iNV_TYPEField As String
        
        Private sTART_DATEField As String
        
        Private eND_DATEField As String
        
        Private cUSVEN_FLAGField As String
        
        Private bAYI_KODUField As String
        
        ''' <summary>
        ''' Each getter and setter only stores or returns its backing field; no value is trimmed or
        ''' checked.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property INV_TYPE() As String
            Get
                Return Me.iNV_TYPEField
            End Get
            Set
                Me.iNV_TYPEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with END_DATE as a range; nothing here checks their order or format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property START_DATE() As String
            Get
                Return Me.sTART_DATEField
            End Get
            Set
                Me.sTART_DATEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property END_DATE() As String
            Get
                Return Me.eND_DATEField
            End Get
            Set
                Me.eND_DATEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CUSVEN_FLAG() As String
            Get
                Return Me.cUSVEN_FLAGField
            End Get
            Set
                Me.cUSVEN_FLAGField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property BAYI_KODU() As String
            Get
                Return Me.bAYI_KODUField
            End Get
            Set
                Me.bAYI_KODUField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One invoice line as exchanged with the service. String properties map to unqualified
    ''' elements of the same name and are left out when Nothing. Each Double is paired with an
    ''' XmlIgnore Specified flag, because a value type cannot be Nothing and the flag is how
    ''' XmlSerializer records whether the element is present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.faturatransfer.ws.iosisbos.sistek.com.tr/")>  _
    Public Class faturaTransferDetay
        
        Private sKUField As String
        
        Private sKU_NAMEField As String
        
        Private gC_FLACField As String
        
        ''' <summary>
        ''' Stays 0 when the element is absent; read LINE_MIKTARSpecified to tell a real zero from a
        ''' missing quantity.
        ''' </summary>
        Private lINE_MIKTARField As Double
        
        ''' <summary>
        ''' XmlSerializer sets this true when it reads a LINE_MIKTAR element, and when writing it
        ''' emits LINE_MIKTAR only if this is true.
        ''' </summary>
        Private lINE_MIKTARFieldSpecified As Boolean
        
        Private lINE_FIYATField As Double
        
        Private lINE_FIYATFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as received, not derived from LINE_MIKTAR and LINE_FIYAT. For example, quantity 2
        ''' and price 50 do not make this 100 unless the sender put 100 there.
        ''' </summary>
        Private lINE_TUTARField As Double
        
        Private lINE_TUTARFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same Specified pairing as the other Doubles: a rate of 0 with TAX_RATESpecified false
        ''' means the rate was not sent.
        ''' </summary>
        Private tAX_RATEField As Double
        
        Private tAX_RATEFieldSpecified As Boolean
        
        Private lINE_ISKField As Double
        
        Private lINE_ISKFieldSpecified As Boolean
        
        Private sTNT_FLAGField As String
        
        Private sTNT_REC_NOField As String
        
        Private sUB_GRPField As String
        
        Private sUB_GRP_EXPField As String
        
        Private sRV_SKUField As String
        
        Private wH_CODEField As String
        
        Private pRICE_GRPField As String
        
        Private mAIN_GRPField As String
        
        Private mAIN_GRP_EXPField As String
        
        Private mARK_EXPField As String
        
        Private mODEL_EXPField As String
        
        Private mODEL_YEARField As String
        
        Private tYPE_CODE_EXPField As String
        
        Private cOLOR_CODE_EXPField As String
        
        Private oPT_CODE_EXPField As String
        
        Private mOTOR_TYPE_EXPField As String
        
        Private cYLINDER_VOLField As String
        
        Private cHS_TYPE_EXPField As String
        
        ''' <summary>
        ''' OTV_ORAN and OTV_TUTAR follow the same pattern as the line amounts: independent Doubles
        ''' with their own Specified flags, neither derived from the other.
        ''' </summary>
        Private oTV_ORANField As Double
        
        Private oTV_ORANFieldSpecified As Boolean
        
        Private oTV_TUTARField As Double
        
        Private oTV_TUTARFieldSpecified As Boolean
        
        ''' <summary>
        ''' The seven DUMMY fields are ordinary optional strings that this class gives no meaning
        ''' to.
        ''' </summary>
        Private dUMMY1Field As String
        
        Private dUMMY2Field As String
        
        Private dUMMY3Field As String
        
        Private dUMMY4Field As String
        
        Private dUMMY5Field As String
        
        Private dUMMY6Field As String
        
        Private dUMMY7Field As String
        
        ''' <summary>
        ''' Unqualified form means the element is written without a namespace prefix, the same as
        ''' every other child in these classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SKU() As String
            Get
                Return Me.sKUField
            End Get
            Set
                Me.sKUField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SKU_NAME() As String
            Get
                Return Me.sKU_NAMEField
            End Get
            Set
                Me.sKU_NAMEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property GC_FLAC() As String
            Get
                Return Me.gC_FLACField
            End Get
            Set
                Me.gC_FLACField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property LINE_MIKTAR() As Double
            Get
                Return Me.lINE_MIKTARField
            End Get
            Set
                ' Setting the value does not touch LINE_MIKTARSpecified. A caller building a line
                ' to send must set that flag too, or XmlSerializer leaves the element out.
                Me.lINE_MIKTARField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer links it to LINE_MIKTAR
        ''' purely by the name pattern of the property name plus Specified, so renaming either side
        ''' breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LINE_MIKTARSpecified() As Boolean
            Get
                Return Me.lINE_MIKTARFieldSpecified
            End Get
            Set
                Me.lINE_MIKTARFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property LINE_FIYAT() As Double
            Get
                Return Me.lINE_FIYATField
            End Get
            Set
                Me.lINE_FIYATField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LINE_FIYATSpecified() As Boolean
            Get
                Return Me.lINE_FIYATFieldSpecified
            End Get
            Set
                Me.lINE_FIYATFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property LINE_TUTAR() As Double
            Get
                Return Me.lINE_TUTARField
            End Get
            Set
                Me.lINE_TUTARField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LINE_TUTARSpecified() As Boolean
            Get
                Return Me.lINE_TUTARFieldSpecified
            End Get
            Set
                Me.lINE_TUTARFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TAX_RATE() As Double
            Get
                Return Me.tAX_RATEField
            End Get
            Set
                Me.tAX_RATEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TAX_RATESpecified() As Boolean
            Get
                Return Me.tAX_RATEFieldSpecified
            End Get
            Set
                Me.tAX_RATEFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read independently of LINE_TUTAR; this class applies no discount to any amount.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property LINE_ISK() As Double
            Get
                Return Me.lINE_ISKField
            End Get
            Set
                Me.lINE_ISKField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LINE_ISKSpecified() As Boolean
            Get
                Return Me.lINE_ISKFieldSpecified
            End Get
            Set
                Me.lINE_ISKFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a string like the other codes below, so leading zeros or mixed characters come
        ''' through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property STNT_FLAG() As String
            Get
                Return Me.sTNT_FLAGField
            End Get
            Set
                Me.sTNT_FLAGField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property STNT_REC_NO() As String
            Get
                Return Me.sTNT_REC_NOField
            End Get
            Set
                Me.sTNT_REC_NOField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SUB_GRP() As String
            Get
                Return Me.sUB_GRPField
            End Get
            Set
                Me.sUB_GRPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SUB_GRP_EXP() As String
            Get
                Return Me.sUB_GRP_EXPField
            End Get
            Set
                Me.sUB_GRP_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SRV_SKU() As String
            Get
                Return Me.sRV_SKUField
            End Get
            Set
                Me.sRV_SKUField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property WH_CODE() As String
            Get
                Return Me.wH_CODEField
            End Get
            Set
                Me.wH_CODEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property PRICE_GRP() As String
            Get
                Return Me.pRICE_GRPField
            End Get
            Set
                Me.pRICE_GRPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MAIN_GRP() As String
            Get
                Return Me.mAIN_GRPField
            End Get
            Set
                Me.mAIN_GRPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MAIN_GRP_EXP() As String
            Get
                Return Me.mAIN_GRP_EXPField
            End Get
            Set
                Me.mAIN_GRP_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MARK_EXP() As String
            Get
                Return Me.mARK_EXPField
            End Get
            Set
                Me.mARK_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MODEL_EXP() As String
            Get
                Return Me.mODEL_EXPField
            End Get
            Set
                Me.mODEL_EXPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string here, so no numeric range is enforced.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MODEL_YEAR() As String
            Get
                Return Me.mODEL_YEARField
            End Get
            Set
                Me.mODEL_YEARField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property TYPE_CODE_EXP() As String
            Get
                Return Me.tYPE_CODE_EXPField
            End Get
            Set
                Me.tYPE_CODE_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property COLOR_CODE_EXP() As String
            Get
                Return Me.cOLOR_CODE_EXPField
            End Get
            Set
                Me.cOLOR_CODE_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OPT_CODE_EXP() As String
            Get
                Return Me.oPT_CODE_EXPField
            End Get
            Set
                Me.oPT_CODE_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property MOTOR_TYPE_EXP() As String
            Get
                Return Me.mOTOR_TYPE_EXPField
            End Get
            Set
                Me.mOTOR_TYPE_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CYLINDER_VOL() As String
            Get
                Return Me.cYLINDER_VOLField
            End Get
            Set
                Me.cYLINDER_VOLField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CHS_TYPE_EXP() As String
            Get
                Return Me.cHS_TYPE_EXPField
            End Get
            Set
                Me.cHS_TYPE_EXPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OTV_ORAN() As Double
            Get
                Return Me.oTV_ORANField
            End Get
            Set
                Me.oTV_ORANField = value
            End Set
        End Property
        
        ''' <summary>
        ''' True means the OTV_ORAN element was in the XML; a rate of 0 sent explicitly still sets
        ''' this true.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OTV_ORANSpecified() As Boolean
            Get
                Return Me.oTV_ORANFieldSpecified
            End Get
            Set
                Me.oTV_ORANFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property OTV_TUTAR() As Double
            Get
                Return Me.oTV_TUTARField
            End Get
            Set
                Me.oTV_TUTARField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with the other flags, must be set alongside OTV_TUTAR when sending, or the amount is
        ''' omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OTV_TUTARSpecified() As Boolean
            Get
                Return Me.oTV_TUTARFieldSpecified
            End Get
            Set
                Me.oTV_TUTARFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUMMY1() As String
            Get
                Return Me.dUMMY1Field
            End Get
            Set
                Me.dUMMY1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUMMY2() As String
            Get
                Return Me.dUMMY2Field
            End Get
            Set
                Me.dUMMY2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUMMY3() As String
            Get
                Return Me.dUMMY3Field
            End Get
            Set
                Me.dUMMY3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUMMY4() As String
            Get
                Return Me.dUMMY4Field
            End Get
            Set
                Me.dUMMY4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUMMY5() As String
            Get
                Return Me.dUMMY5Field
            End Get
            Set
                Me.dUMMY5Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUMMY6() As String
            Get
                Return Me.dUMMY6Field
            End Get
            Set
                Me.dUMMY6Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property DUMMY7() As String
            Get
                Return Me.dUMMY7Field
            End Get
            Set
                Me.dUMMY7Field = value
            End Set
        End Property
    End Class
    
End Namespace
