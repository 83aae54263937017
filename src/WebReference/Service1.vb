Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebReference
    
    ''' <summary>
    ''' Client for the Service1Soap binding. Each operation has one blocking method and two async
    ''' overloads, and all of them share this instance's Url, credentials and timeout. Every
    ''' operation except ydk_log takes Pasword as its first argument. With the Wrapped, Literal
    ''' style used throughout, each parameter name becomes an XML element name on the wire. Renaming
    ''' a VB parameter therefore changes the request the server receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation, created on the first async call and shared by
        ''' later calls on this instance.
        ''' </summary>
        Private sehirlistesiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like each cached callback field here, this stays Nothing until the matching Async
        ''' overload first runs. The blocking method for the same operation never reads it.
        ''' </summary>
        Private ilcelistesiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private bayiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private firmaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private firmavb6OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves the log operation only. ydk_log has its own field below, and the two operations
        ''' never share a callback or an event.
        ''' </summary>
        Private logOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dosyagonderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dosyaalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dosyagondersqlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dosyaalsqlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves dosyagonderbinary, the one operation whose blocking form returns a byte array
        ''' rather than a String, a DataTable or a Boolean.
        ''' </summary>
        Private dosyagonderbinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dosyaalbinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private dosyagondervb6OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dosyaalvb6OperationCompleted As System.Threading.SendOrPostCallback
        
        Private lisanslistesiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lisansOperationCompleted As System.Threading.SendOrPostCallback
        
        Private girisOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ydk_logOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BayiXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FirmaXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LisansAlXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Adding an operation means adding a field like this one, an event, a blocking method, two
        ''' Async overloads and a completion handler. The same operation name string passed to
        ''' Invoke and InvokeAsync ties them together.
        ''' </summary>
        Private LisansVerXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice should survive Url changes, either because a caller set
        ''' it or because the starting address was not local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The address comes from application settings, so a changed setting redirects every call
        ''' made by new instances.
        ''' </summary>
        Public Sub New()
            ' The base SoapHttpClientProtocol constructor runs first. The Url and
            ' UseDefaultCredentials members that the next lines assign are set up on the base
            ' before this class's setters forward to them.
            MyBase.New
            ' Me.Url binds to the shadowing property declared below, so this assignment runs its
            ' credential test. The flag still holds its default False here. That test reads the
            ' address the base held before this line, so the setter turns default credentials off
            ' only if that earlier address already counted as a localhost one on port 1024 or
            ' above.
            Me.Url = My.MySettings.Default.RSTLOGOURETIM_WebReference_Service1
            ' For a localhost address on port 1024 or above, the current Windows credentials are
            ' sent automatically, and the flag records that nobody chose this. For any other
            ' address the flag is set to True even though nothing was assigned, so later Url
            ' changes never touch UseDefaultCredentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing setter below, which sets
                ' useDefaultCredentialsSetExplicitly to True. The next line must come after it to
                ' put the flag back to False. Otherwise a later move to a remote Url would keep
                ' sending default credentials.
                Me.UseDefaultCredentials = true
                ' Example: a settings address on localhost port 8080 passes the port and host
                ' tests, so this branch runs and the flag ends False. If the Url is later set to a
                ' remote host, the setter sees a local old address, a False flag and a non-local
                ' new one, and switches default credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Example: localhost on the default port 80 fails the port test and lands here,
                ' exactly like a remote host. UseDefaultCredentials then keeps the base value, and
                ' the Url setter will never change it for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this object as SoapHttpClientProtocol or a
        ''' further base type sets the base Url directly and skips the credential reset in this
        ''' setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base. Only the setter adds behaviour, so reading Url
                ' never parses the address.
                Return MyBase.Url
            End Get
            Set
                ' This test reads MyBase.Url, the address before the change, so it has to run
                ' before MyBase.Url = value. Default credentials are switched off only when moving
                ' from an automatically credentialed localhost address to a non-local one. A value
                ' the caller set through UseDefaultCredentials is left as it is.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase, not Me, so this automatic switch-off skips the
                    ' shadowing UseDefaultCredentials setter and the flag stays False. Moving back
                    ' to a localhost address later does not turn default credentials on again,
                    ' because nothing in this setter ever sets them to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso stops at the first False test, so value is parsed only when the old
                ' address was an automatically credentialed localhost one. In every other case the
                ' new address is stored here without being parsed.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. A set through this property marks the choice as explicit, so Url changes
        ''' leave it alone afterwards. A set made through a base-type reference does not mark it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Can read False after the constructor set it to True, because the Url setter
                ' writes the base value directly when it leaves a localhost address.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set after the base write. Only the constructor clears it, directly after its own
                ' assignment. One explicit assignment, even of the value already in effect,
                ' therefore stops the Url setter from changing credentials for the rest of this
                ' instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events are raised only for calls started through the Async overloads. The blocking
        ''' methods never raise them.
        ''' </summary>
        Public Event sehirlistesiCompleted As sehirlistesiCompletedEventHandler
        
        Public Event ilcelistesiCompleted As ilcelistesiCompletedEventHandler
        
        Public Event bayiCompleted As bayiCompletedEventHandler
        
        Public Event firmaCompleted As firmaCompletedEventHandler
        
        Public Event firmavb6Completed As firmavb6CompletedEventHandler
        
        Public Event logCompleted As logCompletedEventHandler
        
        ''' <summary>
        ''' dosyagonderCompleted, dosyagondersqlCompleted and dosyagondervb6Completed are separate
        ''' events. A handler on one never sees completions of the others, even though all three
        ''' requests carry the same two values.
        ''' </summary>
        Public Event dosyagonderCompleted As dosyagonderCompletedEventHandler
        
        Public Event dosyaalCompleted As dosyaalCompletedEventHandler
        
        Public Event dosyagondersqlCompleted As dosyagondersqlCompletedEventHandler
        
        Public Event dosyaalsqlCompleted As dosyaalsqlCompletedEventHandler
        
        Public Event dosyagonderbinaryCompleted As dosyagonderbinaryCompletedEventHandler
        
        Public Event dosyaalbinaryCompleted As dosyaalbinaryCompletedEventHandler
        
        Public Event dosyagondervb6Completed As dosyagondervb6CompletedEventHandler
        
        Public Event dosyaalvb6Completed As dosyaalvb6CompletedEventHandler
        
        Public Event lisanslistesiCompleted As lisanslistesiCompletedEventHandler
        
        Public Event lisansCompleted As lisansCompletedEventHandler
        
        Public Event girisCompleted As girisCompletedEventHandler
        
        ''' <summary>
        ''' Its handler type has to accept the AsyncCompletedEventArgs raised in
        ''' Onydk_logOperationCompleted, since that is the only args object built for this
        ''' operation.
        ''' </summary>
        Public Event ydk_logCompleted As ydk_logCompletedEventHandler
        
        Public Event BayiXmlCompleted As BayiXmlCompletedEventHandler
        
        Public Event FirmaXmlCompleted As FirmaXmlCompletedEventHandler
        
        Public Event LisansAlXmlCompleted As LisansAlXmlCompletedEventHandler
        
        ''' <summary>
        ''' A handler attached after a call has completed misses that call. Nothing here keeps
        ''' finished results for handlers added later.
        ''' </summary>
        Public Event LisansVerXmlCompleted As LisansVerXmlCompletedEventHandler
        
        ''' <summary>
        ''' The action string and the request and response namespaces must equal what the service
        ''' declares. The server dispatches on them, so any mismatch fails the call even when the
        ''' parameters are correct.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sehirlistesi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sehirlistesi(ByVal Pasword As String) As System.Data.DataTable
            ' Blocks the calling thread until the response arrives or the Timeout property
            ' expires, 100 seconds unless changed. A SOAP fault from the server surfaces as
            ' SoapException, and a network failure or timeout as WebException. results(0) holds
            ' the operation's return value.
            Dim results() As Object = Me.Invoke("sehirlistesi", New Object() {Pasword})
            ' The service's DataTable travels with its schema in the response and is rebuilt here.
            ' An incompatible returned type fails at this cast with InvalidCastException.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion args carry Nothing. Handlers cannot tell
        ''' this call apart from other sehirlistesi calls started the same way.
        ''' </summary>
        Public Overloads Sub sehirlistesiAsync(ByVal Pasword As String)
            Me.sehirlistesiAsync(Pasword, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the completion event args and is the key CancelAsync uses to
        ''' find this call. A value that is still in use by a pending call on this instance is
        ''' rejected.
        ''' </summary>
        Public Overloads Sub sehirlistesiAsync(ByVal Pasword As String, ByVal userState As Object)
            ' The callback delegate is created on first use and then reused. Every concurrent call
            ' of this operation completes through the same event, so handlers tell the calls apart
            ' by UserState.
            If (Me.sehirlistesiOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the delegate to this proxy instance, so the cached delegate
                ' only ever raises this instance's sehirlistesiCompleted event.
                Me.sehirlistesiOperationCompleted = AddressOf Me.OnsehirlistesiOperationCompleted
            End If
            ' Returns once the request is started, and the outcome arrives later through
            ' OnsehirlistesiOperationCompleted. InvokeAsync looks up the blocking sehirlistesi by
            ' its name string, so that method's attribute and parameter names shape this request
            ' too. Renaming or removing the blocking method breaks these overloads as well.
            Me.InvokeAsync("sehirlistesi", New Object() {Pasword}, Me.sehirlistesiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the synchronization context captured when InvokeAsync started. For a call
        ''' made from the Windows Forms UI thread, handlers therefore run on that thread. A failure
        ''' is passed on in Error instead of being thrown.
        ''' </summary>
        Private Sub OnsehirlistesiOperationCompleted(ByVal arg As Object)
            ' sehirlistesiCompletedEvent is the delegate field VB keeps behind the event, and it
            ' is Nothing while no handler is attached. In that case the result is dropped without
            ' building event args. Not applies to the whole Is test here.
            If (Not (Me.sehirlistesiCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast matches
                ' for every call started by sehirlistesiAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Me is passed as sender, so a handler attached to several proxies can tell which
                ' instance finished. The four values from invokeArgs are passed on unchanged.
                RaiseEvent sehirlistesiCompleted(Me, New sehirlistesiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ilkodu goes out as a second element after Pasword. Only the element name and order are
        ''' fixed here, and nothing checks the content of ilkodu before sending.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ilcelistesi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ilcelistesi(ByVal Pasword As String, ByVal ilkodu As String) As System.Data.DataTable
            ' Two values in parameter order, Pasword then ilkodu. This array and the one in
            ' ilcelistesiAsync below have to list the same values in the same order.
            Dim results() As Object = Me.Invoke("ilcelistesi", New Object() {Pasword, ilkodu})
            ' If results(0) is Nothing, CType gives a Nothing DataTable rather than an exception,
            ' so callers that read Rows should test for it first.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Forwards to the three-argument overload with userState Nothing. The request it sends is
        ''' the same.
        ''' </summary>
        Public Overloads Sub ilcelistesiAsync(ByVal Pasword As String, ByVal ilkodu As String)
            Me.ilcelistesiAsync(Pasword, ilkodu, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the sehirlistesiAsync pattern. It creates the callback once, then starts the
        ''' call with the same values the blocking ilcelistesi sends.
        ''' </summary>
        Public Overloads Sub ilcelistesiAsync(ByVal Pasword As String, ByVal ilkodu As String, ByVal userState As Object)
            If (Me.ilcelistesiOperationCompleted Is Nothing) Then
                Me.ilcelistesiOperationCompleted = AddressOf Me.OnilcelistesiOperationCompleted
            End If
            Me.InvokeAsync("ilcelistesi", New Object() {Pasword, ilkodu}, Me.ilcelistesiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors OnsehirlistesiOperationCompleted. Only the event raised and the args type
        ''' differ.
        ''' </summary>
        Private Sub OnilcelistesiOperationCompleted(ByVal arg As Object)
            If (Not (Me.ilcelistesiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ilcelistesiCompleted(Me, New ilcelistesiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' bayi and BayiXml send the same Pasword and kod elements, and both return String. Only
        ''' the action and operation name differ, so swapping one method for the other changes which
        ''' server operation runs, not the shape of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/bayi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bayi(ByVal Pasword As String, ByVal kod As String) As String
            ' Both values travel as strings, so any leading zeros or spaces the caller passes are
            ' sent exactly as they are. No number conversion happens on this side.
            Dim results() As Object = Me.Invoke("bayi", New Object() {Pasword, kod})
            ' If results(0) is Nothing, CType returns Nothing rather than raising an error.
            ' Callers that test the reply with Is Nothing see that case.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub bayiAsync(ByVal Pasword As String, ByVal kod As String)
            Me.bayiAsync(Pasword, kod, Nothing)
        End Sub
        
        Public Overloads Sub bayiAsync(ByVal Pasword As String, ByVal kod As String, ByVal userState As Object)
            If (Me.bayiOperationCompleted Is Nothing) Then
                Me.bayiOperationCompleted = AddressOf Me.OnbayiOperationCompleted
            End If
            ' Sends the same two values as bayi, in the same order. bayiCompleted fires once for
            ' this call, whether it succeeds, fails or is cancelled.
            Me.InvokeAsync("bayi", New Object() {Pasword, kod}, Me.bayiOperationCompleted, userState)
        End Sub
        
        Private Sub OnbayiOperationCompleted(ByVal arg As Object)
            If (Not (Me.bayiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When Error is set, it holds what the blocking bayi would have thrown, such as a
                ' SoapException for a server fault.
                RaiseEvent bayiCompleted(Me, New bayiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' firma, firmavb6 and FirmaXml send the same two values. They differ only in the operation
        ''' named and the returned type: a DataTable here and a String for the other two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/firma", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function firma(ByVal Pasword As String, ByVal vergino As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("firma", New Object() {Pasword, vergino})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub firmaAsync(ByVal Pasword As String, ByVal vergino As String)
            Me.firmaAsync(Pasword, vergino, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts firma on its own callback and event. A firmavb6Async or FirmaXmlAsync call with
        ''' the same values completes through a different event.
        ''' </summary>
        Public Overloads Sub firmaAsync(ByVal Pasword As String, ByVal vergino As String, ByVal userState As Object)
            If (Me.firmaOperationCompleted Is Nothing) Then
                Me.firmaOperationCompleted = AddressOf Me.OnfirmaOperationCompleted
            End If
            Me.InvokeAsync("firma", New Object() {Pasword, vergino}, Me.firmaOperationCompleted, userState)
        End Sub
        
        Private Sub OnfirmaOperationCompleted(ByVal arg As Object)
            If (Not (Me.firmaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent firmaCompleted(Me, New firmaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as firma, but the reply is read as a String. Code moving from firma
        ''' to firmavb6 works with text instead of table rows.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/firmavb6", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function firmavb6(ByVal Pasword As String, ByVal vergino As String) As String
            Dim results() As Object = Me.Invoke("firmavb6", New Object() {Pasword, vergino})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub firmavb6Async(ByVal Pasword As String, ByVal vergino As String)
            Me.firmavb6Async(Pasword, vergino, Nothing)
        End Sub
        
        Public Overloads Sub firmavb6Async(ByVal Pasword As String, ByVal vergino As String, ByVal userState As Object)
            If (Me.firmavb6OperationCompleted Is Nothing) Then
                Me.firmavb6OperationCompleted = AddressOf Me.Onfirmavb6OperationCompleted
            End If
            Me.InvokeAsync("firmavb6", New Object() {Pasword, vergino}, Me.firmavb6OperationCompleted, userState)
        End Sub
        
        Private Sub Onfirmavb6OperationCompleted(ByVal arg As Object)
            If (Not (Me.firmavb6CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent firmavb6Completed(Me, New firmavb6CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' log sends five strings, with program, serino and cevap following vergino in that order.
        ''' The returned String is handed back untouched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/log", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function log(ByVal Pasword As String, ByVal vergino As String, ByVal program As String, ByVal serino As String, ByVal cevap As String) As String
            ' Five values in the order of the signature: Pasword, vergino, program, serino, cevap.
            ' logAsync below repeats the same array, and the two must change together.
            Dim results() As Object = Me.Invoke("log", New Object() {Pasword, vergino, program, serino, cevap})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all five values with userState Nothing.
        ''' </summary>
        Public Overloads Sub logAsync(ByVal Pasword As String, ByVal vergino As String, ByVal program As String, ByVal serino As String, ByVal cevap As String)
            Me.logAsync(Pasword, vergino, program, serino, cevap, Nothing)
        End Sub
        
        Public Overloads Sub logAsync(ByVal Pasword As String, ByVal vergino As String, ByVal program As String, ByVal serino As String, ByVal cevap As String, ByVal userState As Object)
            If (Me.logOperationCompleted Is Nothing) Then
                Me.logOperationCompleted = AddressOf Me.OnlogOperationCompleted
            End If
            Me.InvokeAsync("log", New Object() {Pasword, vergino, program, serino, cevap}, Me.logOperationCompleted, userState)
        End Sub
        
        Private Sub OnlogOperationCompleted(ByVal arg As Object)
            If (Not (Me.logCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent logCompleted(Me, New logCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dosyagonder, dosyagondersql and dosyagondervb6 all take Pasword and serino and return
        ''' String. Each targets a different action, so the server, not this class, decides how
        ''' their replies differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyagonder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyagonder(ByVal Pasword As String, ByVal serino As String) As String
            ' The request carries only these two values. Whatever the reply holds comes back as
            ' one String.
            Dim results() As Object = Me.Invoke("dosyagonder", New Object() {Pasword, serino})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub dosyagonderAsync(ByVal Pasword As String, ByVal serino As String)
            Me.dosyagonderAsync(Pasword, serino, Nothing)
        End Sub
        
        Public Overloads Sub dosyagonderAsync(ByVal Pasword As String, ByVal serino As String, ByVal userState As Object)
            If (Me.dosyagonderOperationCompleted Is Nothing) Then
                Me.dosyagonderOperationCompleted = AddressOf Me.OndosyagonderOperationCompleted
            End If
            Me.InvokeAsync("dosyagonder", New Object() {Pasword, serino}, Me.dosyagonderOperationCompleted, userState)
        End Sub
        
        Private Sub OndosyagonderOperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyagonderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyagonderCompleted(Me, New dosyagonderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' data is sent as a single String element. Its content and encoding are up to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyaal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyaal(ByVal Pasword As String, ByVal serino As String, ByVal data As String) As String
            ' Three values in the order Pasword, serino, data. A long data string goes into one
            ' element, and the blocking call waits for the whole exchange within a single Timeout.
            Dim results() As Object = Me.Invoke("dosyaal", New Object() {Pasword, serino, data})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub dosyaalAsync(ByVal Pasword As String, ByVal serino As String, ByVal data As String)
            Me.dosyaalAsync(Pasword, serino, data, Nothing)
        End Sub
        
        ''' <summary>
        ''' Strings are immutable, so assigning a new value to the caller's variable after this
        ''' returns does not alter what is sent.
        ''' </summary>
        Public Overloads Sub dosyaalAsync(ByVal Pasword As String, ByVal serino As String, ByVal data As String, ByVal userState As Object)
            If (Me.dosyaalOperationCompleted Is Nothing) Then
                Me.dosyaalOperationCompleted = AddressOf Me.OndosyaalOperationCompleted
            End If
            Me.InvokeAsync("dosyaal", New Object() {Pasword, serino, data}, Me.dosyaalOperationCompleted, userState)
        End Sub
        
        Private Sub OndosyaalOperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyaalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyaalCompleted(Me, New dosyaalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only Pasword and serino, the same as dosyagonder, but under the dosyagondersql
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyagondersql", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyagondersql(ByVal Pasword As String, ByVal serino As String) As String
            Dim results() As Object = Me.Invoke("dosyagondersql", New Object() {Pasword, serino})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub dosyagondersqlAsync(ByVal Pasword As String, ByVal serino As String)
            Me.dosyagondersqlAsync(Pasword, serino, Nothing)
        End Sub
        
        Public Overloads Sub dosyagondersqlAsync(ByVal Pasword As String, ByVal serino As String, ByVal userState As Object)
            If (Me.dosyagondersqlOperationCompleted Is Nothing) Then
                Me.dosyagondersqlOperationCompleted = AddressOf Me.OndosyagondersqlOperationCompleted
            End If
            Me.InvokeAsync("dosyagondersql", New Object() {Pasword, serino}, Me.dosyagondersqlOperationCompleted, userState)
        End Sub
        
        Private Sub OndosyagondersqlOperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyagondersqlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyagondersqlCompleted(Me, New dosyagondersqlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Every field is sent as a String, so dates, codes and numbers are formatted by the
        ''' caller. Nothing here converts or checks them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyaalsql", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyaalsql(ByVal Pasword As String, ByVal SERINO As String, ByVal UPT As String, ByVal KK As String, ByVal LSN As String, ByVal TARIH As String, ByVal PROGRAMKODU As String, ByVal PROGRAM As String, ByVal VERSIYON As String, ByVal MODUL As String, ByVal BAYIKOD As String, ByVal BAYI As String, ByVal ALTBAYIKOD As String, ByVal ALTBAYI As String, ByVal FIRMA As String, ByVal YETKILI As String, ByVal ADRES As String, ByVal TEL As String, ByVal GSM As String, ByVal FAX As String, ByVal EMAIL As String, ByVal WEB As String, ByVal VERGINO As String, ByVal VERGIDAIRE As String, ByVal IL As String, ByVal ILCE As String, ByVal MSG As String, ByVal TRM As String) As String
            ' The order of this array must match the order of the parameters in the signature
            ' above. Invoke finds this method by the name string and pairs the 28 values with its
            ' parameters by position, each going out under that parameter's element name. Swapping
            ' two entries, such as TEL and GSM, sends each value under the wrong element with no
            ' error on this side.
            Dim results() As Object = Me.Invoke("dosyaalsql", New Object() {Pasword, SERINO, UPT, KK, LSN, TARIH, PROGRAMKODU, PROGRAM, VERSIYON, MODUL, BAYIKOD, BAYI, ALTBAYIKOD, ALTBAYI, FIRMA, YETKILI, ADRES, TEL, GSM, FAX, EMAIL, WEB, VERGINO, VERGIDAIRE, IL, ILCE, MSG, TRM})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the 28 values with userState Nothing. This argument list is a third place where
        ''' the order has to match the signature.
        ''' </summary>
        Public Overloads Sub dosyaalsqlAsync(ByVal Pasword As String, ByVal SERINO As String, ByVal UPT As String, ByVal KK As String, ByVal LSN As String, ByVal TARIH As String, ByVal PROGRAMKODU As String, ByVal PROGRAM As String, ByVal VERSIYON As String, ByVal MODUL As String, ByVal BAYIKOD As String, ByVal BAYI As String, ByVal ALTBAYIKOD As String, ByVal ALTBAYI As String, ByVal FIRMA As String, ByVal YETKILI As String, ByVal ADRES As String, ByVal TEL As String, ByVal GSM As String, ByVal FAX As String, ByVal EMAIL As String, ByVal WEB As String, ByVal VERGINO As String, ByVal VERGIDAIRE As String, ByVal IL As String, ByVal ILCE As String, ByVal MSG As String, ByVal TRM As String)
            Me.dosyaalsqlAsync(Pasword, SERINO, UPT, KK, LSN, TARIH, PROGRAMKODU, PROGRAM, VERSIYON, MODUL, BAYIKOD, BAYI, ALTBAYIKOD, ALTBAYI, FIRMA, YETKILI, ADRES, TEL, GSM, FAX, EMAIL, WEB, VERGINO, VERGIDAIRE, IL, ILCE, MSG, TRM, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the 29th argument, after TRM.
        ''' </summary>
        Public Overloads Sub dosyaalsqlAsync(ByVal Pasword As String, ByVal SERINO As String, ByVal UPT As String, ByVal KK As String, ByVal LSN As String, ByVal TARIH As String, ByVal PROGRAMKODU As String, ByVal PROGRAM As String, ByVal VERSIYON As String, ByVal MODUL As String, ByVal BAYIKOD As String, ByVal BAYI As String, ByVal ALTBAYIKOD As String, ByVal ALTBAYI As String, ByVal FIRMA As String, ByVal YETKILI As String, ByVal ADRES As String, ByVal TEL As String, ByVal GSM As String, ByVal FAX As String, ByVal EMAIL As String, ByVal WEB As String, ByVal VERGINO As String, ByVal VERGIDAIRE As String, ByVal IL As String, ByVal ILCE As String, ByVal MSG As String, ByVal TRM As String, ByVal userState As Object)
            If (Me.dosyaalsqlOperationCompleted Is Nothing) Then
                Me.dosyaalsqlOperationCompleted = AddressOf Me.OndosyaalsqlOperationCompleted
            End If
            ' Same 28 values in the same order as the blocking call. Keep the two lists and both
            ' signatures in step.
            Me.InvokeAsync("dosyaalsql", New Object() {Pasword, SERINO, UPT, KK, LSN, TARIH, PROGRAMKODU, PROGRAM, VERSIYON, MODUL, BAYIKOD, BAYI, ALTBAYIKOD, ALTBAYI, FIRMA, YETKILI, ADRES, TEL, GSM, FAX, EMAIL, WEB, VERGINO, VERGIDAIRE, IL, ILCE, MSG, TRM}, Me.dosyaalsqlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises dosyaalsqlCompleted with the same four values that every other handler passes on.
        ''' None of the 28 sent values are included in the args, so a handler that needs any of them
        ''' has to carry them in userState.
        ''' </summary>
        Private Sub OndosyaalsqlOperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyaalsqlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyaalsqlCompleted(Me, New dosyaalsqlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElementAttribute on the return type marks the reply element as base64Binary. The
        ''' server's text is decoded back into bytes before Invoke returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyagonderbinary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyagonderbinary(ByVal Pasword As String, ByVal dosyaadi As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' dosyaadi is sent as text, and nothing here checks it against the local file system.
            Dim results() As Object = Me.Invoke("dosyagonderbinary", New Object() {Pasword, dosyaadi})
            ' CType only casts the already decoded array. If results(0) is Nothing, the caller
            ' gets Nothing, not a zero-length array.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub dosyagonderbinaryAsync(ByVal Pasword As String, ByVal dosyaadi As String)
            Me.dosyagonderbinaryAsync(Pasword, dosyaadi, Nothing)
        End Sub
        
        Public Overloads Sub dosyagonderbinaryAsync(ByVal Pasword As String, ByVal dosyaadi As String, ByVal userState As Object)
            If (Me.dosyagonderbinaryOperationCompleted Is Nothing) Then
                Me.dosyagonderbinaryOperationCompleted = AddressOf Me.OndosyagonderbinaryOperationCompleted
            End If
            Me.InvokeAsync("dosyagonderbinary", New Object() {Pasword, dosyaadi}, Me.dosyagonderbinaryOperationCompleted, userState)
        End Sub
        
        Private Sub OndosyagonderbinaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyagonderbinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyagonderbinaryCompleted(Me, New dosyagonderbinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' data is base64-encoded into the request, so the XML grows by 4 characters for every 3
        ''' bytes, rounded up. For example, 3,000 bytes become 4,000 characters, and 10 bytes become
        ''' 16.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyaalbinary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyaalbinary(ByVal Pasword As String, ByVal dosyaadi As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal data() As Byte) As String
            Dim results() As Object = Me.Invoke("dosyaalbinary", New Object() {Pasword, dosyaadi, data})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Async overloads carry no XmlElementAttribute. The encoding comes from the attribute
        ''' on the blocking dosyaalbinary, which InvokeAsync finds by its name string.
        ''' </summary>
        Public Overloads Sub dosyaalbinaryAsync(ByVal Pasword As String, ByVal dosyaadi As String, ByVal data() As Byte)
            Me.dosyaalbinaryAsync(Pasword, dosyaadi, data, Nothing)
        End Sub
        
        Public Overloads Sub dosyaalbinaryAsync(ByVal Pasword As String, ByVal dosyaadi As String, ByVal data() As Byte, ByVal userState As Object)
            If (Me.dosyaalbinaryOperationCompleted Is Nothing) Then
                Me.dosyaalbinaryOperationCompleted = AddressOf Me.OndosyaalbinaryOperationCompleted
            End If
            Me.InvokeAsync("dosyaalbinary", New Object() {Pasword, dosyaadi, data}, Me.dosyaalbinaryOperationCompleted, userState)
        End Sub
        
        Private Sub OndosyaalbinaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyaalbinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyaalbinaryCompleted(Me, New dosyaalbinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request as dosyagonder, sent under the dosyagondervb6 action, and both return
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyagondervb6", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyagondervb6(ByVal Pasword As String, ByVal serino As String) As String
            Dim results() As Object = Me.Invoke("dosyagondervb6", New Object() {Pasword, serino})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub dosyagondervb6Async(ByVal Pasword As String, ByVal serino As String)
            Me.dosyagondervb6Async(Pasword, serino, Nothing)
        End Sub
        
        Public Overloads Sub dosyagondervb6Async(ByVal Pasword As String, ByVal serino As String, ByVal userState As Object)
            If (Me.dosyagondervb6OperationCompleted Is Nothing) Then
                Me.dosyagondervb6OperationCompleted = AddressOf Me.Ondosyagondervb6OperationCompleted
            End If
            Me.InvokeAsync("dosyagondervb6", New Object() {Pasword, serino}, Me.dosyagondervb6OperationCompleted, userState)
        End Sub
        
        Private Sub Ondosyagondervb6OperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyagondervb6CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyagondervb6Completed(Me, New dosyagondervb6CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three values and types as dosyaal, under a different action. Code switching between
        ''' the two changes only which server operation runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/dosyaalvb6", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dosyaalvb6(ByVal Pasword As String, ByVal serino As String, ByVal data As String) As String
            Dim results() As Object = Me.Invoke("dosyaalvb6", New Object() {Pasword, serino, data})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub dosyaalvb6Async(ByVal Pasword As String, ByVal serino As String, ByVal data As String)
            Me.dosyaalvb6Async(Pasword, serino, data, Nothing)
        End Sub
        
        Public Overloads Sub dosyaalvb6Async(ByVal Pasword As String, ByVal serino As String, ByVal data As String, ByVal userState As Object)
            If (Me.dosyaalvb6OperationCompleted Is Nothing) Then
                Me.dosyaalvb6OperationCompleted = AddressOf Me.Ondosyaalvb6OperationCompleted
            End If
            Me.InvokeAsync("dosyaalvb6", New Object() {Pasword, serino, data}, Me.dosyaalvb6OperationCompleted, userState)
        End Sub
        
        Private Sub Ondosyaalvb6OperationCompleted(ByVal arg As Object)
            If (Not (Me.dosyaalvb6CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dosyaalvb6Completed(Me, New dosyaalvb6CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only Pasword. The whole result is loaded into one DataTable before the call
        ''' returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/lisanslistesi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lisanslistesi(ByVal Pasword As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("lisanslistesi", New Object() {Pasword})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub lisanslistesiAsync(ByVal Pasword As String)
            Me.lisanslistesiAsync(Pasword, Nothing)
        End Sub
        
        Public Overloads Sub lisanslistesiAsync(ByVal Pasword As String, ByVal userState As Object)
            If (Me.lisanslistesiOperationCompleted Is Nothing) Then
                Me.lisanslistesiOperationCompleted = AddressOf Me.OnlisanslistesiOperationCompleted
            End If
            ' Sends the same single value as the blocking call. The table reaches handlers through
            ' lisanslistesiCompletedEventArgs, built from the Results array.
            Me.InvokeAsync("lisanslistesi", New Object() {Pasword}, Me.lisanslistesiOperationCompleted, userState)
        End Sub
        
        Private Sub OnlisanslistesiOperationCompleted(ByVal arg As Object)
            If (Not (Me.lisanslistesiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lisanslistesiCompleted(Me, New lisanslistesiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' lisans and LisansAlXml take the same Pasword and serino, and both read the reply back as
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/lisans", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lisans(ByVal Pasword As String, ByVal serino As String) As String
            Dim results() As Object = Me.Invoke("lisans", New Object() {Pasword, serino})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub lisansAsync(ByVal Pasword As String, ByVal serino As String)
            Me.lisansAsync(Pasword, serino, Nothing)
        End Sub
        
        Public Overloads Sub lisansAsync(ByVal Pasword As String, ByVal serino As String, ByVal userState As Object)
            If (Me.lisansOperationCompleted Is Nothing) Then
                Me.lisansOperationCompleted = AddressOf Me.OnlisansOperationCompleted
            End If
            Me.InvokeAsync("lisans", New Object() {Pasword, serino}, Me.lisansOperationCompleted, userState)
        End Sub
        
        Private Sub OnlisansOperationCompleted(ByVal arg As Object)
            If (Not (Me.lisansCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lisansCompleted(Me, New lisansCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' giris is the only operation here that returns Boolean. Like sehirlistesi and
        ''' lisanslistesi, it takes Pasword alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/giris", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function giris(ByVal Pasword As String) As Boolean
            ' A server fault or network failure throws here, before the Boolean cast is reached. A
            ' False result therefore comes from a reply, whether a false answer or no value.
            Dim results() As Object = Me.Invoke("giris", New Object() {Pasword})
            ' In VB, CType of Nothing to Boolean gives False. An empty result would therefore read
            ' as a refused giris rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub girisAsync(ByVal Pasword As String)
            Me.girisAsync(Pasword, Nothing)
        End Sub
        
        Public Overloads Sub girisAsync(ByVal Pasword As String, ByVal userState As Object)
            If (Me.girisOperationCompleted Is Nothing) Then
                Me.girisOperationCompleted = AddressOf Me.OngirisOperationCompleted
            End If
            ' Unlike the blocking call, a failed girisAsync does not throw. Handlers have to check
            ' Error before treating the result as a refusal.
            Me.InvokeAsync("giris", New Object() {Pasword}, Me.girisOperationCompleted, userState)
        End Sub
        
        Private Sub OngirisOperationCompleted(ByVal arg As Object)
            If (Not (Me.girisCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent girisCompleted(Me, New girisCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ydk_log is the one operation whose first element is serino rather than Pasword. The
        ''' XmlElementAttribute on firma1 puts its value on the wire as an element named firma.
        ''' While the attribute stays, firma1 can be renamed freely; removing the attribute would
        ''' send an element named firma1 instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ydk_log", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ydk_log(ByVal serino As String, <System.Xml.Serialization.XmlElementAttribute("firma")> ByVal firma1 As String, ByVal tarih As String, ByVal durum As String, ByVal ack As String)
            ' The operation has no return value, so the results array is not read. Server faults
            ' and network errors still throw here, just as for the other operations.
            Me.Invoke("ydk_log", New Object() {serino, firma1, tarih, durum, ack})
        End Sub
        
        ''' <summary>
        ''' The element name firma comes from the attribute on the blocking ydk_log. These overloads
        ''' therefore send firma as well, even though their parameter is called firma1.
        ''' </summary>
        Public Overloads Sub ydk_logAsync(ByVal serino As String, ByVal firma1 As String, ByVal tarih As String, ByVal durum As String, ByVal ack As String)
            Me.ydk_logAsync(serino, firma1, tarih, durum, ack, Nothing)
        End Sub
        
        Public Overloads Sub ydk_logAsync(ByVal serino As String, ByVal firma1 As String, ByVal tarih As String, ByVal durum As String, ByVal ack As String, ByVal userState As Object)
            If (Me.ydk_logOperationCompleted Is Nothing) Then
                Me.ydk_logOperationCompleted = AddressOf Me.Onydk_logOperationCompleted
            End If
            ' The order is serino, firma1, tarih, durum, ack, with no Pasword. Reordering this
            ' array relative to the blocking call sends values under the wrong elements.
            Me.InvokeAsync("ydk_log", New Object() {serino, firma1, tarih, durum, ack}, Me.ydk_logOperationCompleted, userState)
        End Sub
        
        Private Sub Onydk_logOperationCompleted(ByVal arg As Object)
            If (Not (Me.ydk_logCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, plain AsyncCompletedEventArgs is used. Callers check
                ' Error and Cancelled only.
                RaiseEvent ydk_logCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BayiXml", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BayiXml(ByVal Pasword As String, ByVal kod As String) As String
            ' Sends the same two values as bayi, and the reply is read as one String here as well.
            Dim results() As Object = Me.Invoke("BayiXml", New Object() {Pasword, kod})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BayiXmlAsync(ByVal Pasword As String, ByVal kod As String)
            Me.BayiXmlAsync(Pasword, kod, Nothing)
        End Sub
        
        Public Overloads Sub BayiXmlAsync(ByVal Pasword As String, ByVal kod As String, ByVal userState As Object)
            If (Me.BayiXmlOperationCompleted Is Nothing) Then
                Me.BayiXmlOperationCompleted = AddressOf Me.OnBayiXmlOperationCompleted
            End If
            Me.InvokeAsync("BayiXml", New Object() {Pasword, kod}, Me.BayiXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OnBayiXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.BayiXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BayiXmlCompleted(Me, New BayiXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FirmaXml", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FirmaXml(ByVal Pasword As String, ByVal vergino As String) As String
            Dim results() As Object = Me.Invoke("FirmaXml", New Object() {Pasword, vergino})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FirmaXmlAsync(ByVal Pasword As String, ByVal vergino As String)
            Me.FirmaXmlAsync(Pasword, vergino, Nothing)
        End Sub
        
        Public Overloads Sub FirmaXmlAsync(ByVal Pasword As String, ByVal vergino As String, ByVal userState As Object)
            If (Me.FirmaXmlOperationCompleted Is Nothing) Then
                Me.FirmaXmlOperationCompleted = AddressOf Me.OnFirmaXmlOperationCompleted
            End If
            Me.InvokeAsync("FirmaXml", New Object() {Pasword, vergino}, Me.FirmaXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OnFirmaXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.FirmaXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FirmaXmlCompleted(Me, New FirmaXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as lisans, sent under the LisansAlXml action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LisansAlXml", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LisansAlXml(ByVal Pasword As String, ByVal serino As String) As String
            Dim results() As Object = Me.Invoke("LisansAlXml", New Object() {Pasword, serino})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LisansAlXmlAsync(ByVal Pasword As String, ByVal serino As String)
            Me.LisansAlXmlAsync(Pasword, serino, Nothing)
        End Sub
        
        Public Overloads Sub LisansAlXmlAsync(ByVal Pasword As String, ByVal serino As String, ByVal userState As Object)
            If (Me.LisansAlXmlOperationCompleted Is Nothing) Then
                Me.LisansAlXmlOperationCompleted = AddressOf Me.OnLisansAlXmlOperationCompleted
            End If
            Me.InvokeAsync("LisansAlXml", New Object() {Pasword, serino}, Me.LisansAlXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OnLisansAlXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.LisansAlXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LisansAlXmlCompleted(Me, New LisansAlXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lisans is sent as text exactly as passed, with no checking on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LisansVerXml", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LisansVerXml(ByVal Pasword As String, ByVal Lisans As String) As String
            ' Two values, Pasword then Lisans. Unlike lisans and LisansAlXml, the second element
            ' is named Lisans rather than serino.
            Dim results() As Object = Me.Invoke("LisansVerXml", New Object() {Pasword, Lisans})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LisansVerXmlAsync(ByVal Pasword As String, ByVal Lisans As String)
            Me.LisansVerXmlAsync(Pasword, Lisans, Nothing)
        End Sub
        
        Public Overloads Sub LisansVerXmlAsync(ByVal Pasword As String, ByVal Lisans As String, ByVal userState As Object)
            If (Me.LisansVerXmlOperationCompleted Is Nothing) Then
                Me.LisansVerXmlOperationCompleted = AddressOf Me.OnLisansVerXmlOperationCompleted
            End If
            Me.InvokeAsync("LisansVerXml", New Object() {Pasword, Lisans}, Me.LisansVerXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OnLisansVerXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.LisansVerXmlCompletedEvent) Is Nothing) Then
                ' Last of the completion handlers, each built the same way. Only
                ' Onydk_logOperationCompleted uses a different args type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LisansVerXmlCompleted(Me, New LisansVerXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows only to pass the call through to the base class. Only a pending call started
        ''' with this same userState is cancelled, and its completion handler then sees Cancelled
        ''' set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' CancelAsync is Protected on the base HttpWebClientProtocol. This public method is
            ' what lets callers outside the class cancel a pending call.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute address whose host is localhost, in any letter case,
        ''' on port 1024 or above. The constructor and the Url setter use it to decide about default
        ''' credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False here without being parsed, so an unset address counts as
            ' non-local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes New Uri throw UriFormatException. That
            ' exception then escapes from the constructor or the Url setter, before the address is
            ' stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
