' Holds the reply of an invoice-transfer SOAP operation as XmlSerializer maps it: a numeric result
' code, its text explanation and an array of invoice master records. Each property reads and
' writes its own backing field with no checks. Every element is unqualified, so it is written with
' no namespace prefix under the type's namespace.
Namespace tr.com.velrenia.bos
    '''<remarks/>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.faturatransfer.ws.iosisbos.sistek.com.tr/")>  _
    Public Class invoiceResponse
        
        ''' <summary>
        ''' Filled from the SONUC_KODU element and stays 0 when that element is absent.
        ''' </summary>
        Private sONUC_KODUField As Integer
        
        Private sONUC_ACIKLAMASIField As String
        
        ''' <summary>
        ''' Each repeated FATURA_MASTER element sits directly in the response, with no wrapper
        ''' element, and becomes one array entry.
        ''' </summary>
        Private fATURA_MASTERField() As faturaTransferMaster
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SONUC_KODU() As Integer
            Get
                Return Me.sONUC_KODUField
            End Get
            Set
                Me.sONUC_KODUField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property SONUC_ACIKLAMASI() As String
            Get
                Return Me.sONUC_ACIKLAMASIField
            End Get
            Set
                Me.sONUC_ACIKLAMASIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FATURA_MASTER", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property FATURA_MASTER() As faturaTransferMaster()
            Get
                Return Me.fATURA_MASTERField
            End Get
            Set
                Me.fATURA_MASTERField = value
            End Set
        End Property
    End Class
    
End Namespace
