' Defines a SOAP client for a birthday-reminder web service and the EventBO record it exchanges.
' Service derives from SoapHttpClientProtocol, takes its endpoint from application settings, and
' exposes six operations. Each operation has a blocking call plus a pair of asynchronous overloads
' that raise a matching Completed event. Each event carries a CompletedEventArgs subclass whose
' Result rethrows the call's error or cancellation before casting the first returned value.
' Service keeps two kinds of shared state: completion callbacks created on first asynchronous use,
' and a flag recording whether the default-credentials choice must be preserved when the URL
' changes.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.welnerio.www
    
    ''' <summary>
    ''' Every operation below is sent through the base class's Invoke or InvokeAsync, with the SOAP
    ''' action and namespace given in its SoapDocumentMethod attribute. Parameters travel in the
    ''' order of the Object array built in each method, so that order must match the service's
    ''' message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://www.welnerio.com/birthday_reminder")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks passed to InvokeAsync, one per operation; each is created on the
        ''' first asynchronous call of its operation and the same delegate is reused for every later
        ''' call.
        ''' </summary>
        Private AddEventsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEventsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterCopyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeactivateLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteEventOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' When False, a change of Url from a localhost service to a non-local one turns default
        ''' credentials off; the constructor sets it True for non-local endpoints, and any
        ''' assignment to UseDefaultCredentials also sets it True so that choice is kept.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowing Url property below, so its credential check runs here
            ' as well, while the flag is still at its default of False.
            Me.Url = Global.Birthday_Reminder.My.MySettings.Default.Birthday_Reminder_com_welnerio_www_Service
            ' For a localhost endpoint on port 1024 or above, default credentials are switched on
            ' but the flag stays False, so moving later to a remote URL switches them off again.
            ' For any other endpoint the flag is set True and the credentials are left as the base
            ' class has them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so every assignment first decides whether default credentials must
        ''' be dropped.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL (MyBase.Url) must be tested before it is overwritten below. Example:
                ' with Url on localhost port 8080, the flag False, and a new remote URL,
                ' UseDefaultCredentials becomes False. If the flag were True, or the new URL were
                ' also localhost on a high port, the credentials would stay as they were.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any explicit set is remembered, which stops the Url
        ''' setter from overriding the caller's choice later.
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
        
        '''<remarks/>
        Public Event AddEventsCompleted As AddEventsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEventsCompleted As GetEventsCompletedEventHandler
        
        '''<remarks/>
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        '''<remarks/>
        Public Event RegisterCopyCompleted As RegisterCopyCompletedEventHandler
        
        '''<remarks/>
        Public Event DeactivateLicenseCompleted As DeactivateLicenseCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteEventCompleted As DeleteEventCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.welnerio.com/birthday_reminder/AddEvents", RequestNamespace:="http://www.welnerio.com/birthday_reminder", ResponseNamespace:="http://www.welnerio.com/birthday_reminder", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddEvents(ByVal boList() As EventBO, ByVal UserId As String, ByVal Password As String) As String
            ' Blocking call: Invoke serializes the three arguments, waits for the response and
            ' returns its values in an array whose first element is the service's String reply.
            ' Faults and transport failures surface as exceptions thrown from Invoke.
            Dim results() As Object = Me.Invoke("AddEvents", New Object() {boList, UserId, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddEventsAsync(ByVal boList() As EventBO, ByVal UserId As String, ByVal Password As String)
            ' Passes Nothing as userState, so this call cannot be told apart from others when
            ' cancelling or in the Completed handler.
            Me.AddEventsAsync(boList, UserId, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddEventsAsync(ByVal boList() As EventBO, ByVal UserId As String, ByVal Password As String, ByVal userState As Object)
            ' Creates the callback only once; later calls reuse the stored delegate.
            If (Me.AddEventsOperationCompleted Is Nothing) Then
                Me.AddEventsOperationCompleted = AddressOf Me.OnAddEventsOperationCompleted
            End If
            ' Returns at once; the base class later calls OnAddEventsOperationCompleted with the
            ' outcome. The userState object is also what CancelAsync uses to find this call.
            Me.InvokeAsync("AddEvents", New Object() {boList, UserId, Password}, Me.AddEventsOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddEventsOperationCompleted(ByVal arg As Object)
            ' AddEventsCompletedEvent is the delegate field Visual Basic keeps behind the
            ' AddEventsCompleted event. When no handler is attached, the outcome is dropped and no
            ' event args are built.
            If (Not (Me.AddEventsCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs here, holding the results
                ' array, any error, the cancelled flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here; they are stored in the args and rethrown only when
                ' the handler reads Result.
                RaiseEvent AddEventsCompleted(Me, New AddEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.welnerio.com/birthday_reminder/GetEvents", RequestNamespace:="http://www.welnerio.com/birthday_reminder", ResponseNamespace:="http://www.welnerio.com/birthday_reminder", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEvents(ByVal UserId As String, ByVal Password As String) As EventBO()
            ' The first returned value is the serialized EventBO array, and the cast expects
            ' exactly that type.
            Dim results() As Object = Me.Invoke("GetEvents", New Object() {UserId, Password})
            Return CType(results(0),EventBO())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEventsAsync(ByVal UserId As String, ByVal Password As String)
            ' Same pattern as AddEventsAsync: a Nothing userState, then the shared callback.
            Me.GetEventsAsync(UserId, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEventsAsync(ByVal UserId As String, ByVal Password As String, ByVal userState As Object)
            If (Me.GetEventsOperationCompleted Is Nothing) Then
                Me.GetEventsOperationCompleted = AddressOf Me.OnGetEventsOperationCompleted
            End If
            ' The completion is delivered through OnGetEventsOperationCompleted and the
            ' GetEventsCompleted event.
            Me.InvokeAsync("GetEvents", New Object() {UserId, Password}, Me.GetEventsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventsOperationCompleted(ByVal arg As Object)
            ' If nothing has subscribed to GetEventsCompleted, the fetched array is discarded.
            If (Not (Me.GetEventsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The EventBO array stays boxed in Results until
                ' GetEventsCompletedEventArgs.Result casts it.
                RaiseEvent GetEventsCompleted(Me, New GetEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.welnerio.com/birthday_reminder/SendEmail", RequestNamespace:="http://www.welnerio.com/birthday_reminder", ResponseNamespace:="http://www.welnerio.com/birthday_reminder", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal FromName As String, ByVal FromAddress As String, ByVal ToAddress As String, ByVal Subject As String, ByVal Message As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Attachment() As Byte) As String
            ' The six arguments are sent in this order; Attachment is written as base64Binary in
            ' the XML because of its parameter attribute. The reply's first value is returned as a
            ' String.
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {FromName, FromAddress, ToAddress, Subject, Message, Attachment})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendEmailAsync(ByVal FromName As String, ByVal FromAddress As String, ByVal ToAddress As String, ByVal Subject As String, ByVal Message As String, ByVal Attachment() As Byte)
            ' Forwards with a Nothing userState.
            Me.SendEmailAsync(FromName, FromAddress, ToAddress, Subject, Message, Attachment, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendEmailAsync(ByVal FromName As String, ByVal FromAddress As String, ByVal ToAddress As String, ByVal Subject As String, ByVal Message As String, ByVal Attachment() As Byte, ByVal userState As Object)
            ' Creates the callback only once, on the first asynchronous send.
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            ' The message and attachment go out asynchronously; the outcome arrives through
            ' OnSendEmailOperationCompleted.
            Me.InvokeAsync("SendEmail", New Object() {FromName, FromAddress, ToAddress, Subject, Message, Attachment}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            ' Skips building args when SendEmailCompleted has no handlers.
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any send failure travels in invokeArgs.Error and is raised only when the handler
                ' reads Result.
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.welnerio.com/birthday_reminder/RegisterCopy", RequestNamespace:="http://www.welnerio.com/birthday_reminder", ResponseNamespace:="http://www.welnerio.com/birthday_reminder", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterCopy(ByVal UserName As String, ByVal UserEmail As String, ByVal Key As String, ByVal ProductCode As String) As Boolean
            ' The four arguments are sent in this order, and the first returned value is cast to
            ' Boolean.
            Dim results() As Object = Me.Invoke("RegisterCopy", New Object() {UserName, UserEmail, Key, ProductCode})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RegisterCopyAsync(ByVal UserName As String, ByVal UserEmail As String, ByVal Key As String, ByVal ProductCode As String)
            ' Forwards with a Nothing userState.
            Me.RegisterCopyAsync(UserName, UserEmail, Key, ProductCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegisterCopyAsync(ByVal UserName As String, ByVal UserEmail As String, ByVal Key As String, ByVal ProductCode As String, ByVal userState As Object)
            ' The delegate is stored so later RegisterCopyAsync calls reuse it.
            If (Me.RegisterCopyOperationCompleted Is Nothing) Then
                Me.RegisterCopyOperationCompleted = AddressOf Me.OnRegisterCopyOperationCompleted
            End If
            ' The outcome arrives later through OnRegisterCopyOperationCompleted.
            Me.InvokeAsync("RegisterCopy", New Object() {UserName, UserEmail, Key, ProductCode}, Me.RegisterCopyOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterCopyOperationCompleted(ByVal arg As Object)
            ' Without a RegisterCopyCompleted subscriber, the Boolean outcome is never seen.
            If (Not (Me.RegisterCopyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reading Result on these args rethrows the call's error, if any, before returning
                ' the Boolean.
                RaiseEvent RegisterCopyCompleted(Me, New RegisterCopyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.welnerio.com/birthday_reminder/DeactivateLicense", RequestNamespace:="http://www.welnerio.com/birthday_reminder", ResponseNamespace:="http://www.welnerio.com/birthday_reminder", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeactivateLicense(ByVal UserName As String, ByVal UserEmail As String, ByVal Key As String, ByVal ProductCode As String) As Boolean
            ' Takes the same four arguments in the same order as RegisterCopy and returns the
            ' Boolean reply.
            Dim results() As Object = Me.Invoke("DeactivateLicense", New Object() {UserName, UserEmail, Key, ProductCode})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeactivateLicenseAsync(ByVal UserName As String, ByVal UserEmail As String, ByVal Key As String, ByVal ProductCode As String)
            ' Forwards with a Nothing userState.
            Me.DeactivateLicenseAsync(UserName, UserEmail, Key, ProductCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeactivateLicenseAsync(ByVal UserName As String, ByVal UserEmail As String, ByVal Key As String, ByVal ProductCode As String, ByVal userState As Object)
            ' Creates the callback on first use only.
            If (Me.DeactivateLicenseOperationCompleted Is Nothing) Then
                Me.DeactivateLicenseOperationCompleted = AddressOf Me.OnDeactivateLicenseOperationCompleted
            End If
            ' Sends the request asynchronously; completion is routed to
            ' OnDeactivateLicenseOperationCompleted.
            Me.InvokeAsync("DeactivateLicense", New Object() {UserName, UserEmail, Key, ProductCode}, Me.DeactivateLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeactivateLicenseOperationCompleted(ByVal arg As Object)
            ' Does nothing when DeactivateLicenseCompleted has no handlers.
            If (Not (Me.DeactivateLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancelled flag and userState are handed on unchanged.
                RaiseEvent DeactivateLicenseCompleted(Me, New DeactivateLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.welnerio.com/birthday_reminder/DeleteEvent", RequestNamespace:="http://www.welnerio.com/birthday_reminder", ResponseNamespace:="http://www.welnerio.com/birthday_reminder", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteEvent(ByVal EventType As String, ByVal EventName As String, ByVal UserId As String, ByVal Password As String) As String
            ' EventType, EventName, UserId and Password are sent in this order; the first returned
            ' value is cast to String.
            Dim results() As Object = Me.Invoke("DeleteEvent", New Object() {EventType, EventName, UserId, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteEventAsync(ByVal EventType As String, ByVal EventName As String, ByVal UserId As String, ByVal Password As String)
            ' Forwards with a Nothing userState.
            Me.DeleteEventAsync(EventType, EventName, UserId, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEventAsync(ByVal EventType As String, ByVal EventName As String, ByVal UserId As String, ByVal Password As String, ByVal userState As Object)
            ' Creates the callback on first use only.
            If (Me.DeleteEventOperationCompleted Is Nothing) Then
                Me.DeleteEventOperationCompleted = AddressOf Me.OnDeleteEventOperationCompleted
            End If
            ' Completion is routed to OnDeleteEventOperationCompleted.
            Me.InvokeAsync("DeleteEvent", New Object() {EventType, EventName, UserId, Password}, Me.DeleteEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEventOperationCompleted(ByVal arg As Object)
            ' Without a DeleteEventCompleted subscriber, the reply is discarded.
            If (Not (Me.DeleteEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any error from the delete is deferred until the handler reads Result.
                RaiseEvent DeleteEventCompleted(Me, New DeleteEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with this same userState object; that
            ' call then completes with Cancelled set, and reading Result throws. Calls started
            ' through the overloads without userState pass Nothing.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL targets a service on this machine, which drives the
        ''' default-credentials rules in the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty URL counts as not local. Any other value must be an absolute
            ' URI, or the Uri constructor below throws.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold. Example: localhost on port 8080 gives True; localhost on
            ' port 80 gives False because the port is below 1024. The host name match ignores
            ' case, so LOCALHOST also counts, but a numeric loopback address does not match.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.welnerio.com/birthday_reminder")>  _
    Public Class EventBO
        
        ''' <summary>
        ''' Backing fields for the properties below. XmlSerializer works through the public
        ''' properties, so the XML element names are the property names as written, such as
        ''' eventName and Photo.
        ''' </summary>
        Private personIdField As Integer
        
        Private eventNameField As String
        
        Private eventTypeField As String
        
        Private eventDateField As Date
        
        Private contactNumberField As String
        
        Private emailAddressField As String
        
        Private photoPathField As String
        
        Private remindOnField As Integer
        
        Private useYearField As Boolean
        
        Private showHintField As Boolean
        
        ''' <summary>
        ''' Photo bytes, Nothing until set; they travel as base64 text inside the XML element.
        ''' </summary>
        Private photoField() As Byte
        
        '''<remarks/>
        Public Property personId() As Integer
            Get
                ' Value types such as personId, eventDate, remindOn, useYear and showHint are
                ' always serialized, using their defaults (0, Date.MinValue, False) when never
                ' set.
                Return Me.personIdField
            End Get
            Set
                Me.personIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventName() As String
            Get
                Return Me.eventNameField
            End Get
            Set
                Me.eventNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventType() As String
            Get
                Return Me.eventTypeField
            End Get
            Set
                Me.eventTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventDate() As Date
            Get
                Return Me.eventDateField
            End Get
            Set
                Me.eventDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactNumber() As String
            Get
                Return Me.contactNumberField
            End Get
            Set
                Me.contactNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property emailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property photoPath() As String
            Get
                Return Me.photoPathField
            End Get
            Set
                Me.photoPathField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property remindOn() As Integer
            Get
                Return Me.remindOnField
            End Get
            Set
                Me.remindOnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property useYear() As Boolean
            Get
                Return Me.useYearField
            End Get
            Set
                Me.useYearField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property showHint() As Boolean
            Get
                Return Me.showHintField
            End Get
            Set
                Me.showHintField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Photo() As Byte()
            Get
                ' The XmlElement attribute on this property makes the byte array travel as
                ' base64Binary.
                Return Me.photoField
            End Get
            Set
                Me.photoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub AddEventsCompletedEventHandler(ByVal sender As Object, ByVal e As AddEventsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddEventsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results array from the base class; element 0 holds the service's return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as Service's completion methods, builds
        ''' these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException that wraps the
                ' stored error, or an InvalidOperationException if the call was cancelled, so the
                ' cast below runs only for a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub GetEventsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEventsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEventsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the boxed results; element 0 is the EventBO array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given, with no copy or validation.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As EventBO()
            Get
                ' Same guard as the other args classes: the error or cancellation is thrown before
                ' any cast is attempted.
                Me.RaiseExceptionIfNecessary
                ' The cast expects exactly an EventBO array in element 0.
                Return CType(Me.results(0),EventBO())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub SendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the boxed results; element 0 is the String reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws first if the send failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub RegisterCopyCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterCopyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegisterCopyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the boxed results; element 0 is the Boolean reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws on error or cancellation; otherwise unboxes the Boolean.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub DeactivateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As DeactivateLicenseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeactivateLicenseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the boxed results; element 0 is the Boolean reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws on error or cancellation before unboxing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub DeleteEventCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteEventCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the boxed results; element 0 is the String reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before the String cast below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
