' Hands the outcome of an asynchronous invoice-list call to its completion handler, storing the
' raw result array and passing error, cancellation and user state to the base class.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace tr.com.velrenia.bos
    

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getInvoiceListCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As invoiceResponse
        Get
            ' Rethrows the call's error, or signals cancellation, before the result array is
            ' touched.
            Me.RaiseExceptionIfNecessary
            ' Only the first element is read, cast to invoiceResponse.
            Return CType(Me.results(0),invoiceResponse)
        End Get
    End Property
End Class
End Namespace
