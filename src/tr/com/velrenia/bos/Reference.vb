' Declares a delegate type for handlers that take a sender object and
' getInvoiceListCompletedEventArgs.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace tr.com.velrenia.bos

    ''' <summary>
    ''' The attribute marks this delegate as produced by System.Web.Services code-generation
    ''' tooling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub getInvoiceListCompletedEventHandler(ByVal sender As Object, ByVal e As getInvoiceListCompletedEventArgs)

End Namespace
