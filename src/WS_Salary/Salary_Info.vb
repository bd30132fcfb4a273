Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WS_Salary
    
    ''' <summary>
    ''' This is the client for the Salary_InfoSoap binding. Every operation comes as a blocking
    ''' function plus two ...Async overloads that raise a matching ...Completed event. Blocking
    ''' calls hold the calling thread until the service answers or the request times out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Salary_InfoSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Salary_Info
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one callback field per operation, created lazily by the matching ...Async
        ''' method and never replaced afterwards.
        ''' </summary>
        Private Check_ClassOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the completion callback for Get_LoginAsync. It stays Nothing until that method
        ''' first runs, and from then on it points at OnGet_LoginOperationCompleted.
        ''' </summary>
        Private Get_LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The same lazy field for Get_List_OstanAsync. A client that only calls the blocking
        ''' Get_List_Ostan never fills it.
        ''' </summary>
        Private Get_List_OstanOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_List_ShobeAsync, routed to OnGet_List_ShobeOperationCompleted once it
        ''' has been created.
        ''' </summary>
        Private Get_List_ShobeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_Active_YearMonthAsync. A single delegate serves every pending
        ''' Get_Active_YearMonth call on this client.
        ''' </summary>
        Private Get_Active_YearMonthOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_TimeCardListAsync, created on the first call and reused for every later
        ''' one.
        ''' </summary>
        Private Get_TimeCardListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_TimeCard_PeopleAsync. It is kept apart from the Set_TimeCard_People
        ''' field so each completion raises its own event.
        ''' </summary>
        Private Get_TimeCard_PeopleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Set_TimeCard_PeopleAsync. The completion it leads to carries a Boolean
        ''' result, not a string.
        ''' </summary>
        Private Set_TimeCard_PeopleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_ReportSalaryAsync, leading to OnGet_ReportSalaryOperationCompleted.
        ''' </summary>
        Private Get_ReportSalaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_Salary_ListAsync, leading to OnGet_Salary_ListOperationCompleted.
        ''' </summary>
        Private Get_Salary_ListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Set_Salary_ComputeAsync. Its handler wraps a Boolean result.
        ''' </summary>
        Private Set_Salary_ComputeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_ACCTarazAsync, leading to OnGet_ACCTarazOperationCompleted.
        ''' </summary>
        Private Get_ACCTarazOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_Shobe_AmarAsync, leading to OnGet_Shobe_AmarOperationCompleted.
        ''' </summary>
        Private Get_Shobe_AmarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_Users_ListAsync, leading to OnGet_Users_ListOperationCompleted.
        ''' </summary>
        Private Get_Users_ListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_User_DataAsync, leading to OnGet_User_DataOperationCompleted.
        ''' </summary>
        Private Get_User_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Get_User_MaxAsync, the one operation whose request carries no parameters at
        ''' all.
        ''' </summary>
        Private Get_User_MaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Save_User_DataAsync, leading to OnSave_User_DataOperationCompleted.
        ''' </summary>
        Private Save_User_DataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Set_User_DeleteAsync. Like Set_TimeCard_People and Set_Salary_Compute, its
        ''' handler wraps a Boolean result.
        ''' </summary>
        Private Set_User_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for Search_MadadAsync, the last of the nineteen per-operation callback fields,
        ''' one for each operation this client exposes.
        ''' </summary>
        Private Search_MadadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is True once a caller has set UseDefaultCredentials, or when the URL was not local
        ''' at construction. While it is False, the Url setter may switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs before any of this class's setup. At this point
            ' useDefaultCredentialsSetExplicitly still holds its Boolean default of False, so the
            ' Url assignment below runs its credential test with the flag clear, against whatever
            ' address the base class starts with.
            MyBase.New
            ' This assignment runs the shadowed Url setter below, so a malformed address in the
            ' settings throws here, inside the constructor.
            Me.Url = My.MySettings.Default.Quadetra_Portal_WS_Salary_Salary_Info
            ' Me.Url reads back through the shadowed getter, which returns MyBase.Url, so this
            ' test sees the address just stored. A localhost address on port 8080 takes the first
            ' branch. A remote host, or localhost on port 80, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' For a local endpoint, the default credentials of the current security context
                ' are sent.
                Me.UseDefaultCredentials = true
                ' The assignment just above runs the shadowed UseDefaultCredentials setter, which
                ' marks the value as set by a caller. This line clears that mark so a later change
                ' of Url to a non-local host can still switch default credentials off. Swapping
                ' these two lines would leave the flag True and the credentials stuck on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, the flag is set so that later Url changes never alter
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides, is used here. Only code holding a Salary_Info reference runs
        ''' this setter, while code using the base type sets MyBase.Url with no credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing. The address lives only in the base class, so reading it
                ' through either type gives the same value.
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url still holds the old address here, so this test must run before the
                ' assignment below. Credentials are dropped only when all three hold: the old URL
                ' was local, no caller set UseDefaultCredentials, and the new URL is not local.
                ' Example: moving from localhost port 8080 to a remote host turns them off. Moving
                ' between two local ports, or moving after any caller assignment, leaves them as
                ' they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit flag stays False.
                    ' Going through Me.UseDefaultCredentials would mark the value as set by a
                    ' caller.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso short-circuits, so IsLocalFileSystemWebService parses the new value only
                ' when the first two tests pass. Otherwise the value arrives here without this
                ' class ever parsing it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even of the current value, counts as a caller's
        ''' choice. After that, the Url setter no longer changes credentials. Code holding the
        ''' object as the base type reaches the base property, and the flag stays unset.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading has no side effect. Only the setter touches the explicit flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value changes first. Once the flag below is set, the Url setter's test
                ' fails at its second condition, so this value stays as assigned through every
                ' later Url change.
                MyBase.UseDefaultCredentials = value
                ' This flag is set after the value so that the Url setter sees both together on
                ' its next run.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Check_ClassCompleted As Check_ClassCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_LoginCompleted As Get_LoginCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_List_OstanCompleted As Get_List_OstanCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_List_ShobeCompleted As Get_List_ShobeCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_Active_YearMonthCompleted As Get_Active_YearMonthCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_TimeCardListCompleted As Get_TimeCardListCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_TimeCard_PeopleCompleted As Get_TimeCard_PeopleCompletedEventHandler
        
        '''<remarks/>
        Public Event Set_TimeCard_PeopleCompleted As Set_TimeCard_PeopleCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_ReportSalaryCompleted As Get_ReportSalaryCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_Salary_ListCompleted As Get_Salary_ListCompletedEventHandler
        
        '''<remarks/>
        Public Event Set_Salary_ComputeCompleted As Set_Salary_ComputeCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_ACCTarazCompleted As Get_ACCTarazCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_Shobe_AmarCompleted As Get_Shobe_AmarCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_Users_ListCompleted As Get_Users_ListCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_User_DataCompleted As Get_User_DataCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_User_MaxCompleted As Get_User_MaxCompletedEventHandler
        
        '''<remarks/>
        Public Event Save_User_DataCompleted As Save_User_DataCompletedEventHandler
        
        '''<remarks/>
        Public Event Set_User_DeleteCompleted As Set_User_DeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event Search_MadadCompleted As Search_MadadCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Check_Class", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Check_Class(ByVal Sync_Data() As Sync_Data) As Object
            ' Invoke finds the method by this string and serializes the array by position against
            ' this function's declared parameters. So the string must equal the function name, and
            ' the array must list the parameters in declaration order. A fault returned by the
            ' server surfaces as a SoapException from this call.
            Dim results() As Object = Me.Invoke("Check_Class", New Object() {Sync_Data})
            ' The first element of the response array holds the return value. It is handed back as
            ' deserialized, with no conversion.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Check_ClassAsync(ByVal Sync_Data() As Sync_Data)
            ' This passes Nothing as userState. CancelAsync picks a call by the userState it
            ' started with, so callers who may cancel should use the other overload with their own
            ' object.
            Me.Check_ClassAsync(Sync_Data, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Check_ClassAsync(ByVal Sync_Data() As Sync_Data, ByVal userState As Object)
            ' The callback delegate is built on the first asynchronous call and reused for every
            ' later one on this instance. Concurrent calls therefore share it and are told apart
            ' only by userState.
            If (Me.Check_ClassOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so a completion raises
                ' Check_ClassCompleted on the same client object that started the call.
                Me.Check_ClassOperationCompleted = AddressOf Me.OnCheck_ClassOperationCompleted
            End If
            ' InvokeAsync reads the SOAP metadata from the synchronous Check_Class named here, so
            ' the async path depends on that function keeping its name and attribute. This method
            ' returns at once, and the result arrives through the callback.
            Me.InvokeAsync("Check_Class", New Object() {Sync_Data}, Me.Check_ClassOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This runs once per finished call, through the synchronization context captured when
        ''' InvokeAsync started. Where no context was captured, it runs on a thread-pool thread.
        ''' </summary>
        Private Sub OnCheck_ClassOperationCompleted(ByVal arg As Object)
            ' Check_ClassCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the Check_ClassCompleted event. When no handler is attached, the results are dropped
            ' and no event args are built.
            If (Not (Me.Check_ClassCompletedEvent) Is Nothing) Then
                ' The completion arguments arrive typed as Object. They are cast back so that
                ' results, error, cancellation and user state can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged. A failed or cancelled call
                ' still raises the event, so handlers must check both before using the result.
                RaiseEvent Check_ClassCompleted(Me, New Check_ClassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Login(ByVal UserName As String, ByVal Pass As String, ByVal IPSender As String) As String
            ' IPSender is supplied by the caller and sent as given; this client never fills it in.
            ' The string reply is returned without interpretation.
            Dim results() As Object = Me.Invoke("Get_Login", New Object() {UserName, Pass, IPSender})
            ' CType of an Object to String returns a string element unchanged. A Nothing element
            ' comes back as Nothing and does not throw.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_LoginAsync(ByVal UserName As String, ByVal Pass As String, ByVal IPSender As String)
            ' Forwards with Nothing as userState. All callback setup happens in the four-argument
            ' overload.
            Me.Get_LoginAsync(UserName, Pass, IPSender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_LoginAsync(ByVal UserName As String, ByVal Pass As String, ByVal IPSender As String, ByVal userState As Object)
            ' The Nothing test keeps one delegate per client for Get_Login instead of building a
            ' new one for each call.
            If (Me.Get_LoginOperationCompleted Is Nothing) Then
                ' The method fits SendOrPostCallback because OnGet_LoginOperationCompleted takes a
                ' single Object argument and returns nothing.
                Me.Get_LoginOperationCompleted = AddressOf Me.OnGet_LoginOperationCompleted
            End If
            ' The array repeats the blocking call's order, UserName, Pass, IPSender. Changing one
            ' list without the other would send values under the wrong element names.
            Me.InvokeAsync("Get_Login", New Object() {UserName, Pass, IPSender}, Me.Get_LoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion data for a Get_LoginAsync call and turns it into the typed
        ''' Get_LoginCompletedEventArgs that subscribers see.
        ''' </summary>
        Private Sub OnGet_LoginOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of Get_LoginCompleted. With no subscriber, the
            ' outcome, including any error, is dropped without a trace.
            If (Not (Me.Get_LoginCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class handing this callback an
                ' InvokeCompletedEventArgs, the type InvokeAsync produces for its callbacks.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across unchanged. Reading
                ' e.Result later rethrows a stored error instead of returning a string.
                RaiseEvent Get_LoginCompleted(Me, New Get_LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_List_Ostan", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_List_Ostan(ByVal Code_User As String) As String
            ' Only Code_User is sent, and the string reply is returned unchanged.
            Dim results() As Object = Me.Invoke("Get_List_Ostan", New Object() {Code_User})
            ' The string reply is handed back as deserialized. Any structure inside it is for the
            ' caller to parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_List_OstanAsync(ByVal Code_User As String)
            ' Forwards to the two-argument overload with Nothing as userState.
            Me.Get_List_OstanAsync(Code_User, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_List_OstanAsync(ByVal Code_User As String, ByVal userState As Object)
            ' The first Get_List_OstanAsync call on this client creates the delegate, and later
            ' calls skip this branch.
            If (Me.Get_List_OstanOperationCompleted Is Nothing) Then
                ' Points the field at OnGet_List_OstanOperationCompleted, bound to this instance.
                Me.Get_List_OstanOperationCompleted = AddressOf Me.OnGet_List_OstanOperationCompleted
            End If
            ' Sends only Code_User. The call returns at once, and completion arrives later through
            ' the stored callback.
            Me.InvokeAsync("Get_List_Ostan", New Object() {Code_User}, Me.Get_List_OstanOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished Get_List_OstanAsync call, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnGet_List_OstanOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to Get_List_OstanCompleted, nothing further happens for
            ' this call.
            If (Not (Me.Get_List_OstanCompletedEvent) Is Nothing) Then
                ' Unwraps the completion data that the base class passed as a plain Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this client, and e.UserState is the object given to
                ' Get_List_OstanAsync, which lets one handler tell overlapping calls apart.
                RaiseEvent Get_List_OstanCompleted(Me, New Get_List_OstanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_List_Shobe", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_List_Shobe(ByVal Code_User As String, ByVal Code_Ostan As String) As String
            ' Code_Ostan is sent after Code_User, and both are strings passed without checks.
            Dim results() As Object = Me.Invoke("Get_List_Shobe", New Object() {Code_User, Code_Ostan})
            ' Returns the first response element cast to String, with no other processing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_List_ShobeAsync(ByVal Code_User As String, ByVal Code_Ostan As String)
            ' Forwards with Nothing as userState and keeps Code_User before Code_Ostan.
            Me.Get_List_ShobeAsync(Code_User, Code_Ostan, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_List_ShobeAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal userState As Object)
            ' Lazy creation of the Get_List_Shobe callback, done once per client.
            If (Me.Get_List_ShobeOperationCompleted Is Nothing) Then
                ' Binds OnGet_List_ShobeOperationCompleted as the SendOrPostCallback.
                Me.Get_List_ShobeOperationCompleted = AddressOf Me.OnGet_List_ShobeOperationCompleted
            End If
            ' Two values are sent, in the same order as the blocking Get_List_Shobe, and the
            ' method returns before any reply.
            Me.InvokeAsync("Get_List_Shobe", New Object() {Code_User, Code_Ostan}, Me.Get_List_ShobeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_List_ShobeAsync.
        ''' </summary>
        Private Sub OnGet_List_ShobeOperationCompleted(ByVal arg As Object)
            ' Skips all work when Get_List_ShobeCompleted has no subscriber.
            If (Not (Me.Get_List_ShobeCompletedEvent) Is Nothing) Then
                ' The cast is needed because SendOrPostCallback passes its argument typed as
                ' Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler that reads e.Result before checking e.Error gets the error rethrown
                ' instead of a string.
                RaiseEvent Get_List_ShobeCompleted(Me, New Get_List_ShobeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Active_YearMonth", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Active_YearMonth(ByVal Code_User As String) As String
            ' The reply is a string that this client does not parse.
            Dim results() As Object = Me.Invoke("Get_Active_YearMonth", New Object() {Code_User})
            ' Nothing in the reply is converted beyond the String cast, and a Nothing element
            ' passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_Active_YearMonthAsync(ByVal Code_User As String)
            ' Forwards with Nothing as userState.
            Me.Get_Active_YearMonthAsync(Code_User, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_Active_YearMonthAsync(ByVal Code_User As String, ByVal userState As Object)
            ' Creates the Get_Active_YearMonth callback only on first use.
            If (Me.Get_Active_YearMonthOperationCompleted Is Nothing) Then
                ' Binds OnGet_Active_YearMonthOperationCompleted to this instance.
                Me.Get_Active_YearMonthOperationCompleted = AddressOf Me.OnGet_Active_YearMonthOperationCompleted
            End If
            ' Sends the same single argument as the blocking form, and returns before the service
            ' answers.
            Me.InvokeAsync("Get_Active_YearMonth", New Object() {Code_User}, Me.Get_Active_YearMonthOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when a Get_Active_YearMonthAsync call ends, through the context captured when
        ''' that call started.
        ''' </summary>
        Private Sub OnGet_Active_YearMonthOperationCompleted(ByVal arg As Object)
            ' With no subscriber, no event args are built and the outcome is dropped.
            If (Not (Me.Get_Active_YearMonthCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results so that Result yields the String reply, but only after the
                ' error and cancellation checks pass.
                RaiseEvent Get_Active_YearMonthCompleted(Me, New Get_Active_YearMonthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_TimeCardList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_TimeCardList(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String) As String
            ' Get_TimeCardList, Get_ReportSalary, Get_Salary_List and Set_Salary_Compute share
            ' this seven-argument list in the same order. IPSender comes sixth and YearMonth last.
            Dim results() As Object = Me.Invoke("Get_TimeCardList", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth})
            ' Returns the string reply unchanged. All seven inputs are strings, so no value is
            ' converted before it is sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_TimeCardListAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String)
            ' Forwards all seven values in their declared order, with Nothing as userState.
            Me.Get_TimeCardListAsync(Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_TimeCardListAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String, ByVal userState As Object)
            ' One callback per client for Get_TimeCardList, created lazily here.
            If (Me.Get_TimeCardListOperationCompleted Is Nothing) Then
                ' Binds OnGet_TimeCardListOperationCompleted.
                Me.Get_TimeCardListOperationCompleted = AddressOf Me.OnGet_TimeCardListOperationCompleted
            End If
            ' The seven-element array must keep the order of the blocking method's parameters,
            ' because the values are matched by position.
            Me.InvokeAsync("Get_TimeCardList", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth}, Me.Get_TimeCardListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_TimeCardListAsync.
        ''' </summary>
        Private Sub OnGet_TimeCardListOperationCompleted(ByVal arg As Object)
            ' Returns without effect when Get_TimeCardListCompleted has no handler.
            If (Not (Me.Get_TimeCardListCompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are kept as they came, so handlers must test them before
                ' reading Result.
                RaiseEvent Get_TimeCardListCompleted(Me, New Get_TimeCardListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_TimeCard_People", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_TimeCard_People(ByVal Code_User As String, ByVal STID As String, ByVal Code_EMP As String, ByVal YearMonth As String) As String
            ' Unlike Set_TimeCard_People, this read takes Code_User first, then STID, Code_EMP and
            ' YearMonth.
            Dim results() As Object = Me.Invoke("Get_TimeCard_People", New Object() {Code_User, STID, Code_EMP, YearMonth})
            ' The string reply passes through the cast unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_TimeCard_PeopleAsync(ByVal Code_User As String, ByVal STID As String, ByVal Code_EMP As String, ByVal YearMonth As String)
            ' Forwards with Nothing as userState, keeping the four values in order.
            Me.Get_TimeCard_PeopleAsync(Code_User, STID, Code_EMP, YearMonth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_TimeCard_PeopleAsync(ByVal Code_User As String, ByVal STID As String, ByVal Code_EMP As String, ByVal YearMonth As String, ByVal userState As Object)
            ' Lazy creation of the Get_TimeCard_People callback.
            If (Me.Get_TimeCard_PeopleOperationCompleted Is Nothing) Then
                ' Binds OnGet_TimeCard_PeopleOperationCompleted.
                Me.Get_TimeCard_PeopleOperationCompleted = AddressOf Me.OnGet_TimeCard_PeopleOperationCompleted
            End If
            ' Sends four values in the order Code_User, STID, Code_EMP, YearMonth, matching the
            ' blocking call.
            Me.InvokeAsync("Get_TimeCard_People", New Object() {Code_User, STID, Code_EMP, YearMonth}, Me.Get_TimeCard_PeopleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_TimeCard_PeopleAsync.
        ''' </summary>
        Private Sub OnGet_TimeCard_PeopleOperationCompleted(ByVal arg As Object)
            ' Returns early when there is no subscriber.
            If (Not (Me.Get_TimeCard_PeopleCompletedEvent) Is Nothing) Then
                ' Recovers the completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_TimeCard_PeopleCompleted with this client as sender and a String
                ' result inside.
                RaiseEvent Get_TimeCard_PeopleCompleted(Me, New Get_TimeCard_PeopleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Set_TimeCard_People", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Set_TimeCard_People(ByVal STID As String, ByVal YearMonth As String, ByVal EMP As String, ByVal WorkDayIns As String, ByVal OverHour As String, ByVal MissionDay As String, ByVal Absence As String, ByVal DelayMin As String, ByVal Shift As String, ByVal Sentry As String, ByVal Reward As String, ByVal AB_Jarime As String, ByVal AB_Vam As String, ByVal AB_Mosaede As String, ByVal AB_Mosharekat As String, ByVal AB_Mosharekat2 As String, ByVal AB_Peyk As String, ByVal AB_Madad As String) As Boolean
            ' All eighteen values travel as strings, numeric ones included. The array order must
            ' match the parameter list exactly. Two swapped strings would still be sent without
            ' error and saved into the wrong fields.
            Dim results() As Object = Me.Invoke("Set_TimeCard_People", New Object() {STID, YearMonth, EMP, WorkDayIns, OverHour, MissionDay, Absence, DelayMin, Shift, Sentry, Reward, AB_Jarime, AB_Vam, AB_Mosaede, AB_Mosharekat, AB_Mosharekat2, AB_Peyk, AB_Madad})
            ' A False reply and a thrown SoapException are separate outcomes that the caller must
            ' handle separately.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Set_TimeCard_PeopleAsync(ByVal STID As String, ByVal YearMonth As String, ByVal EMP As String, ByVal WorkDayIns As String, ByVal OverHour As String, ByVal MissionDay As String, ByVal Absence As String, ByVal DelayMin As String, ByVal Shift As String, ByVal Sentry As String, ByVal Reward As String, ByVal AB_Jarime As String, ByVal AB_Vam As String, ByVal AB_Mosaede As String, ByVal AB_Mosharekat As String, ByVal AB_Mosharekat2 As String, ByVal AB_Peyk As String, ByVal AB_Madad As String)
            ' Forwards all eighteen values plus Nothing as userState. Every parameter is a String,
            ' so the compiler cannot catch two values given in the wrong order here.
            Me.Set_TimeCard_PeopleAsync(STID, YearMonth, EMP, WorkDayIns, OverHour, MissionDay, Absence, DelayMin, Shift, Sentry, Reward, AB_Jarime, AB_Vam, AB_Mosaede, AB_Mosharekat, AB_Mosharekat2, AB_Peyk, AB_Madad, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Set_TimeCard_PeopleAsync(ByVal STID As String, ByVal YearMonth As String, ByVal EMP As String, ByVal WorkDayIns As String, ByVal OverHour As String, ByVal MissionDay As String, ByVal Absence As String, ByVal DelayMin As String, ByVal Shift As String, ByVal Sentry As String, ByVal Reward As String, ByVal AB_Jarime As String, ByVal AB_Vam As String, ByVal AB_Mosaede As String, ByVal AB_Mosharekat As String, ByVal AB_Mosharekat2 As String, ByVal AB_Peyk As String, ByVal AB_Madad As String, ByVal userState As Object)
            ' Lazy creation of the Set_TimeCard_People callback.
            If (Me.Set_TimeCard_PeopleOperationCompleted Is Nothing) Then
                ' Binds OnSet_TimeCard_PeopleOperationCompleted.
                Me.Set_TimeCard_PeopleOperationCompleted = AddressOf Me.OnSet_TimeCard_PeopleOperationCompleted
            End If
            ' The eighteen-element array repeats the blocking method's order exactly, so the async
            ' path sends the same request shape.
            Me.InvokeAsync("Set_TimeCard_People", New Object() {STID, YearMonth, EMP, WorkDayIns, OverHour, MissionDay, Absence, DelayMin, Shift, Sentry, Reward, AB_Jarime, AB_Vam, AB_Mosaede, AB_Mosharekat, AB_Mosharekat2, AB_Peyk, AB_Madad}, Me.Set_TimeCard_PeopleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Set_TimeCard_PeopleAsync.
        ''' </summary>
        Private Sub OnSet_TimeCard_PeopleOperationCompleted(ByVal arg As Object)
            ' Returns early when there is no subscriber, so a False reply from the service is then
            ' seen by no one.
            If (Not (Me.Set_TimeCard_PeopleCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result on these args yields a Boolean, converted from the first response
                ' element.
                RaiseEvent Set_TimeCard_PeopleCompleted(Me, New Set_TimeCard_PeopleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_ReportSalary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_ReportSalary(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String) As String
            ' Uses the same seven-argument order as Get_TimeCardList, and only the operation name
            ' differs.
            Dim results() As Object = Me.Invoke("Get_ReportSalary", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth})
            ' Returns the string reply as given.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_ReportSalaryAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String)
            ' Forwards with Nothing as userState.
            Me.Get_ReportSalaryAsync(Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_ReportSalaryAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String, ByVal userState As Object)
            ' Lazy creation of the Get_ReportSalary callback.
            If (Me.Get_ReportSalaryOperationCompleted Is Nothing) Then
                ' Binds OnGet_ReportSalaryOperationCompleted.
                Me.Get_ReportSalaryOperationCompleted = AddressOf Me.OnGet_ReportSalaryOperationCompleted
            End If
            ' Sends the seven values in declared order and returns at once.
            Me.InvokeAsync("Get_ReportSalary", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth}, Me.Get_ReportSalaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_ReportSalaryAsync.
        ''' </summary>
        Private Sub OnGet_ReportSalaryOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Get_ReportSalaryCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_ReportSalaryCompleted, whose Result is a String.
                RaiseEvent Get_ReportSalaryCompleted(Me, New Get_ReportSalaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Salary_List", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Salary_List(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String) As String
            ' Same seven-argument order as Get_TimeCardList and Get_ReportSalary.
            Dim results() As Object = Me.Invoke("Get_Salary_List", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth})
            ' Returns the string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_Salary_ListAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String)
            ' Forwards with Nothing as userState.
            Me.Get_Salary_ListAsync(Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_Salary_ListAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String, ByVal userState As Object)
            ' Lazy creation of the Get_Salary_List callback.
            If (Me.Get_Salary_ListOperationCompleted Is Nothing) Then
                ' Binds OnGet_Salary_ListOperationCompleted.
                Me.Get_Salary_ListOperationCompleted = AddressOf Me.OnGet_Salary_ListOperationCompleted
            End If
            ' Sends the seven values in declared order and returns before the reply.
            Me.InvokeAsync("Get_Salary_List", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth}, Me.Get_Salary_ListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_Salary_ListAsync.
        ''' </summary>
        Private Sub OnGet_Salary_ListOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Get_Salary_ListCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_Salary_ListCompleted with the String result wrapped.
                RaiseEvent Get_Salary_ListCompleted(Me, New Get_Salary_ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Set_Salary_Compute", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Set_Salary_Compute(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String) As Boolean
            ' This takes the same arguments as Get_Salary_List but returns Boolean. The blocking
            ' form waits for the whole computation to finish on the service.
            Dim results() As Object = Me.Invoke("Set_Salary_Compute", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth})
            ' The first response element is converted to Boolean with CType.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Set_Salary_ComputeAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String)
            ' Forwards with Nothing as userState. A caller that may want to cancel a long
            ' computation should use the other overload and keep its own token.
            Me.Set_Salary_ComputeAsync(Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Set_Salary_ComputeAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_EMP As String, ByVal Name_EMP As String, ByVal IPSender As String, ByVal YearMonth As String, ByVal userState As Object)
            ' Lazy creation of the Set_Salary_Compute callback.
            If (Me.Set_Salary_ComputeOperationCompleted Is Nothing) Then
                ' Binds OnSet_Salary_ComputeOperationCompleted.
                Me.Set_Salary_ComputeOperationCompleted = AddressOf Me.OnSet_Salary_ComputeOperationCompleted
            End If
            ' Unlike the blocking Set_Salary_Compute, this returns at once, so the calling thread
            ' is not held while the service computes.
            Me.InvokeAsync("Set_Salary_Compute", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, IPSender, YearMonth}, Me.Set_Salary_ComputeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Set_Salary_ComputeAsync.
        ''' </summary>
        Private Sub OnSet_Salary_ComputeOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the Boolean outcome of the computation is not reported
            ' anywhere.
            If (Not (Me.Set_Salary_ComputeCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result yields the Boolean reply once the error and cancellation checks pass.
                RaiseEvent Set_Salary_ComputeCompleted(Me, New Set_Salary_ComputeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_ACCTaraz", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_ACCTaraz(ByVal Code_User As String, ByVal Code_Shobe As String, ByVal Code_Sath As String, ByVal Date_1 As String, ByVal Date_2 As String, ByVal IPSender As String) As String
            ' Date_1 and Date_2 are plain strings. This client does not parse or range-check them,
            ' so their format is whatever the service accepts.
            Dim results() As Object = Me.Invoke("Get_ACCTaraz", New Object() {Code_User, Code_Shobe, Code_Sath, Date_1, Date_2, IPSender})
            ' Returns the string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_ACCTarazAsync(ByVal Code_User As String, ByVal Code_Shobe As String, ByVal Code_Sath As String, ByVal Date_1 As String, ByVal Date_2 As String, ByVal IPSender As String)
            ' Forwards all six values with Nothing as userState.
            Me.Get_ACCTarazAsync(Code_User, Code_Shobe, Code_Sath, Date_1, Date_2, IPSender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_ACCTarazAsync(ByVal Code_User As String, ByVal Code_Shobe As String, ByVal Code_Sath As String, ByVal Date_1 As String, ByVal Date_2 As String, ByVal IPSender As String, ByVal userState As Object)
            ' Lazy creation of the Get_ACCTaraz callback.
            If (Me.Get_ACCTarazOperationCompleted Is Nothing) Then
                ' Binds OnGet_ACCTarazOperationCompleted.
                Me.Get_ACCTarazOperationCompleted = AddressOf Me.OnGet_ACCTarazOperationCompleted
            End If
            ' Six values go in the order Code_User, Code_Shobe, Code_Sath, Date_1, Date_2,
            ' IPSender. Unlike Get_Users_List, there is no Code_Ostan.
            Me.InvokeAsync("Get_ACCTaraz", New Object() {Code_User, Code_Shobe, Code_Sath, Date_1, Date_2, IPSender}, Me.Get_ACCTarazOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_ACCTarazAsync.
        ''' </summary>
        Private Sub OnGet_ACCTarazOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Get_ACCTarazCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_ACCTarazCompleted with a String result inside.
                RaiseEvent Get_ACCTarazCompleted(Me, New Get_ACCTarazCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Shobe_Amar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Shobe_Amar(ByVal Code_User As String, ByVal Type_Amar As Integer, ByVal IPSender As String) As String
            ' Type_Amar is the only Integer parameter in this class. It is boxed into the array
            ' and sent as an XML integer rather than as text.
            Dim results() As Object = Me.Invoke("Get_Shobe_Amar", New Object() {Code_User, Type_Amar, IPSender})
            ' Returns a String reply, even though one of the inputs was an Integer.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_Shobe_AmarAsync(ByVal Code_User As String, ByVal Type_Amar As Integer, ByVal IPSender As String)
            ' Forwards with Nothing as userState, and Type_Amar stays an Integer the whole way.
            Me.Get_Shobe_AmarAsync(Code_User, Type_Amar, IPSender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_Shobe_AmarAsync(ByVal Code_User As String, ByVal Type_Amar As Integer, ByVal IPSender As String, ByVal userState As Object)
            ' Lazy creation of the Get_Shobe_Amar callback.
            If (Me.Get_Shobe_AmarOperationCompleted Is Nothing) Then
                ' Binds OnGet_Shobe_AmarOperationCompleted.
                Me.Get_Shobe_AmarOperationCompleted = AddressOf Me.OnGet_Shobe_AmarOperationCompleted
            End If
            ' Type_Amar is boxed into the Object array here, just as in the blocking call.
            Me.InvokeAsync("Get_Shobe_Amar", New Object() {Code_User, Type_Amar, IPSender}, Me.Get_Shobe_AmarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This has the same shape as the other completion handlers. The Integer argument is
        ''' already inside the completed results and needs no special handling here.
        ''' </summary>
        Private Sub OnGet_Shobe_AmarOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Get_Shobe_AmarCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_Shobe_AmarCompleted, whose Result is a String.
                RaiseEvent Get_Shobe_AmarCompleted(Me, New Get_Shobe_AmarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Users_List", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Users_List(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_User_F As String, ByVal Name_User_F As String, ByVal IPSender As String) As String
            ' Code_User_F and Name_User_F are separate from Code_User and come after Code_Ostan
            ' and Code_Shobe. All six values are strings, sent in this order.
            Dim results() As Object = Me.Invoke("Get_Users_List", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_User_F, Name_User_F, IPSender})
            ' Returns the string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_Users_ListAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_User_F As String, ByVal Name_User_F As String, ByVal IPSender As String)
            ' Forwards the six values with Nothing as userState.
            Me.Get_Users_ListAsync(Code_User, Code_Ostan, Code_Shobe, Code_User_F, Name_User_F, IPSender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_Users_ListAsync(ByVal Code_User As String, ByVal Code_Ostan As String, ByVal Code_Shobe As String, ByVal Code_User_F As String, ByVal Name_User_F As String, ByVal IPSender As String, ByVal userState As Object)
            ' Lazy creation of the Get_Users_List callback.
            If (Me.Get_Users_ListOperationCompleted Is Nothing) Then
                ' Binds OnGet_Users_ListOperationCompleted.
                Me.Get_Users_ListOperationCompleted = AddressOf Me.OnGet_Users_ListOperationCompleted
            End If
            ' Uses the same six-value order as the blocking Get_Users_List.
            Me.InvokeAsync("Get_Users_List", New Object() {Code_User, Code_Ostan, Code_Shobe, Code_User_F, Name_User_F, IPSender}, Me.Get_Users_ListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_Users_ListAsync.
        ''' </summary>
        Private Sub OnGet_Users_ListOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Get_Users_ListCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_Users_ListCompleted with this client as sender.
                RaiseEvent Get_Users_ListCompleted(Me, New Get_Users_ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_User_Data", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_User_Data(ByVal Code_User As String, ByVal Code_User_F As String, ByVal IPSender As String) As String
            ' Get_User_Data, Save_User_Data and Set_User_Delete all take Code_User first and
            ' IPSender last, with the target value in between.
            Dim results() As Object = Me.Invoke("Get_User_Data", New Object() {Code_User, Code_User_F, IPSender})
            ' Returns the string reply as deserialized.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_User_DataAsync(ByVal Code_User As String, ByVal Code_User_F As String, ByVal IPSender As String)
            ' Forwards with Nothing as userState.
            Me.Get_User_DataAsync(Code_User, Code_User_F, IPSender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_User_DataAsync(ByVal Code_User As String, ByVal Code_User_F As String, ByVal IPSender As String, ByVal userState As Object)
            ' Lazy creation of the Get_User_Data callback.
            If (Me.Get_User_DataOperationCompleted Is Nothing) Then
                ' Binds OnGet_User_DataOperationCompleted.
                Me.Get_User_DataOperationCompleted = AddressOf Me.OnGet_User_DataOperationCompleted
            End If
            ' Sends Code_User, Code_User_F and IPSender in that order.
            Me.InvokeAsync("Get_User_Data", New Object() {Code_User, Code_User_F, IPSender}, Me.Get_User_DataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_User_DataAsync.
        ''' </summary>
        Private Sub OnGet_User_DataOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Get_User_DataCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_User_DataCompleted with a String result inside.
                RaiseEvent Get_User_DataCompleted(Me, New Get_User_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_User_Max", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_User_Max() As String
            ' New Object(-1) {} is an empty array, because -1 is the upper bound. The request
            ' therefore carries no parameters.
            Dim results() As Object = Me.Invoke("Get_User_Max", New Object(-1) {})
            ' The reply comes back as a String, and turning it into a number is left to the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_User_MaxAsync()
            ' Forwards with Nothing as userState. This operation takes no other arguments.
            Me.Get_User_MaxAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_User_MaxAsync(ByVal userState As Object)
            ' Lazy creation of the Get_User_Max callback.
            If (Me.Get_User_MaxOperationCompleted Is Nothing) Then
                ' Binds OnGet_User_MaxOperationCompleted.
                Me.Get_User_MaxOperationCompleted = AddressOf Me.OnGet_User_MaxOperationCompleted
            End If
            ' The same empty array is used here, so the async request also carries no parameters.
            Me.InvokeAsync("Get_User_Max", New Object(-1) {}, Me.Get_User_MaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Get_User_MaxAsync.
        ''' </summary>
        Private Sub OnGet_User_MaxOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Get_User_MaxCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Get_User_MaxCompleted, whose Result is a String.
                RaiseEvent Get_User_MaxCompleted(Me, New Get_User_MaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Save_User_Data", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Save_User_Data(ByVal Code_User As String, ByVal User_Data As String, ByVal IPSender As String) As String
            ' User_Data is a single string carrying the whole record. This client neither builds
            ' nor checks its contents, and the service's string reply is returned unchanged.
            Dim results() As Object = Me.Invoke("Save_User_Data", New Object() {Code_User, User_Data, IPSender})
            ' Returns the service's string reply, which can differ from the User_Data sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Save_User_DataAsync(ByVal Code_User As String, ByVal User_Data As String, ByVal IPSender As String)
            ' Forwards with Nothing as userState.
            Me.Save_User_DataAsync(Code_User, User_Data, IPSender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Save_User_DataAsync(ByVal Code_User As String, ByVal User_Data As String, ByVal IPSender As String, ByVal userState As Object)
            ' Lazy creation of the Save_User_Data callback.
            If (Me.Save_User_DataOperationCompleted Is Nothing) Then
                ' Binds OnSave_User_DataOperationCompleted.
                Me.Save_User_DataOperationCompleted = AddressOf Me.OnSave_User_DataOperationCompleted
            End If
            ' Sends Code_User, User_Data and IPSender in the same order as the blocking form.
            Me.InvokeAsync("Save_User_Data", New Object() {Code_User, User_Data, IPSender}, Me.Save_User_DataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Save_User_DataAsync.
        ''' </summary>
        Private Sub OnSave_User_DataOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached, so the outcome of the save is then not
            ' reported.
            If (Not (Me.Save_User_DataCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Save_User_DataCompleted with a String result inside.
                RaiseEvent Save_User_DataCompleted(Me, New Save_User_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Set_User_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Set_User_Delete(ByVal Code_User As String, ByVal User_Delete As String, ByVal IPSender As String) As Boolean
            ' User_Delete is sent as a string, and the Boolean reply is returned as is.
            Dim results() As Object = Me.Invoke("Set_User_Delete", New Object() {Code_User, User_Delete, IPSender})
            ' CType of Nothing to Boolean gives False in Visual Basic and does not throw, so a
            ' Nothing element would read the same as a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Set_User_DeleteAsync(ByVal Code_User As String, ByVal User_Delete As String, ByVal IPSender As String)
            ' Forwards with Nothing as userState.
            Me.Set_User_DeleteAsync(Code_User, User_Delete, IPSender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Set_User_DeleteAsync(ByVal Code_User As String, ByVal User_Delete As String, ByVal IPSender As String, ByVal userState As Object)
            ' Lazy creation of the Set_User_Delete callback.
            If (Me.Set_User_DeleteOperationCompleted Is Nothing) Then
                ' Binds OnSet_User_DeleteOperationCompleted.
                Me.Set_User_DeleteOperationCompleted = AddressOf Me.OnSet_User_DeleteOperationCompleted
            End If
            ' Sends Code_User, User_Delete and IPSender, returning before the reply arrives.
            Me.InvokeAsync("Set_User_Delete", New Object() {Code_User, User_Delete, IPSender}, Me.Set_User_DeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Set_User_DeleteAsync.
        ''' </summary>
        Private Sub OnSet_User_DeleteOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Set_User_DeleteCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Set_User_DeleteCompleted, whose Result is a Boolean.
                RaiseEvent Set_User_DeleteCompleted(Me, New Set_User_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Search_Madad", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Search_Madad(ByVal Code_User As String, ByVal IPSender As String, ByVal Code_Melli As String) As String
            ' Here IPSender comes before Code_Melli, unlike Get_User_Data and its neighbours,
            ' which end with IPSender. The array follows the declared parameters, so the two
            ' orders must change together.
            Dim results() As Object = Me.Invoke("Search_Madad", New Object() {Code_User, IPSender, Code_Melli})
            ' Returns the string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Search_MadadAsync(ByVal Code_User As String, ByVal IPSender As String, ByVal Code_Melli As String)
            ' Forwards with Nothing as userState and keeps IPSender in second place.
            Me.Search_MadadAsync(Code_User, IPSender, Code_Melli, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Search_MadadAsync(ByVal Code_User As String, ByVal IPSender As String, ByVal Code_Melli As String, ByVal userState As Object)
            ' Lazy creation of the Search_Madad callback.
            If (Me.Search_MadadOperationCompleted Is Nothing) Then
                ' Binds OnSearch_MadadOperationCompleted.
                Me.Search_MadadOperationCompleted = AddressOf Me.OnSearch_MadadOperationCompleted
            End If
            ' The array follows the Code_User, IPSender, Code_Melli order of the blocking call.
            Me.InvokeAsync("Search_Madad", New Object() {Code_User, IPSender, Code_Melli}, Me.Search_MadadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion entry point for Search_MadadAsync.
        ''' </summary>
        Private Sub OnSearch_MadadOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.Search_MadadCompletedEvent) Is Nothing) Then
                ' Recovers the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Search_MadadCompleted with a String result inside.
                RaiseEvent Search_MadadCompleted(Me, New Search_MadadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is Protected, and this public Shadows member exposes it. The
            ' userState must be the same object passed to the ...Async call being cancelled. A
            ' cancelled call still completes through its callback with Cancelled set.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local. Both the constructor and the Url setter use
        ''' it to judge whether default credentials may be switched off automatically.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A URL of Nothing returns False before reaching the Uri constructor, which would
            ' throw on it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A Nothing address counts as not local. So when the base address is still
                ' Nothing, the Url setter's first condition fails and credentials are left alone.
                Return false
            End If
            ' Uri requires an absolute, well-formed address. A relative or malformed string throws
            ' UriFormatException here, which surfaces from the Url setter and so from the
            ' constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only localhost on a port of 1024 or above counts as local, and the host name is
            ' compared without regard to case. A localhost URL on port 8080 returns True. One on
            ' the default HTTP port 80, or any other host name, returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other case ends here. For example, localhost on port 443 returns False,
            ' because that port is below 1024.
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Sync_Data
        
        
        ''' <summary>
        ''' A Long, so it is sent as a number and is 0 when never set. XmlSerializer takes the
        ''' element name from the Code_User property, not from this field.
        ''' </summary>
        Private code_UserField As Long
        
        ''' <summary>
        ''' A String that stays Nothing until assigned. XmlSerializer leaves a Nothing string out of
        ''' the XML.
        ''' </summary>
        Private name_UserField As String
        
        ''' <summary>
        ''' Long backing for STID, 0 until set.
        ''' </summary>
        Private sTIDField As Long
        
        ''' <summary>
        ''' String backing for PASS_S, Nothing until set.
        ''' </summary>
        Private pASS_SField As String
        
        ''' <summary>
        ''' String backing for PASS_W, Nothing until set.
        ''' </summary>
        Private pASS_WField As String
        
        ''' <summary>
        ''' Boolean backing for IS_Pass. Being a value type, it is always serialized, as False when
        ''' never set.
        ''' </summary>
        Private iS_PassField As Boolean
        
        ''' <summary>
        ''' Boolean backing for IS_Master, False when never set.
        ''' </summary>
        Private iS_MasterField As Boolean
        
        ''' <summary>
        ''' Long backing for Code_Shobe. The operations of Salary_Info pass Code_Shobe as a String,
        ''' while this type holds it as a number.
        ''' </summary>
        Private code_ShobeField As Long
        
        ''' <summary>
        ''' Integer backing for Level_Master, 0 when never set.
        ''' </summary>
        Private level_MasterField As Integer
        
        '''<remarks/>
        Public Property Code_User() As Long
            Get
                ' XmlSerializer reads this getter when Check_Class builds its request, so the
                ' property name decides the element name on the wire.
                Return Me.code_UserField
            End Get
            Set
                ' Any Long, zero and negative values included, is stored without checks.
                Me.code_UserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name_User() As String
            Get
                ' Returned exactly as stored.
                Return Me.name_UserField
            End Get
            Set
                ' Stored as given, with no trimming or length check.
                Me.name_UserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property STID() As Long
            Get
                ' STID is a Long here, while Get_TimeCard_People and Set_TimeCard_People take STID
                ' as a String.
                Return Me.sTIDField
            End Get
            Set
                ' Stored without any range check.
                Me.sTIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PASS_S() As String
            Get
                ' Returned exactly as assigned. This class applies no transformation.
                Return Me.pASS_SField
            End Get
            Set
                ' Stored as given and serialized exactly as held.
                Me.pASS_SField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PASS_W() As String
            Get
                ' Returned exactly as assigned.
                Return Me.pASS_WField
            End Get
            Set
                ' Stored as given and serialized exactly as held.
                Me.pASS_WField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IS_Pass() As Boolean
            Get
                ' Reads the Boolean field, False by default.
                Return Me.iS_PassField
            End Get
            Set
                ' Stored as given, with no dependence on any other field.
                Me.iS_PassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IS_Master() As Boolean
            Get
                ' Reads the Boolean field, False by default.
                Return Me.iS_MasterField
            End Get
            Set
                ' Stored as given, and not tied to Level_Master by any check.
                Me.iS_MasterField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Code_Shobe() As Long
            Get
                ' Returns the numeric Code_Shobe.
                Return Me.code_ShobeField
            End Get
            Set
                ' Any Long is accepted.
                Me.code_ShobeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Level_Master() As Integer
            Get
                ' Returns the Integer field, 0 by default.
                Return Me.level_MasterField
            End Get
            Set
                ' Any Integer is accepted, because no range is enforced.
                Me.level_MasterField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Check_ClassCompletedEventHandler(ByVal sender As Object, ByVal e As Check_ClassCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Check_ClassCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response array handed to the constructor. Index 0 carries the deserialized
        ''' reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend means only code in this assembly, here OnCheck_ClassOperationCompleted, creates
        ''' these args, and subscribers can only read them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancel flag and the user state, and exposes them
            ' as Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            ' Arrays are reference types, so this keeps the caller's array rather than a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled. The error test comes first, and
                ' both happen before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as Object. Its runtime type depends on what the
                ' service sent, so callers must inspect it.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_LoginCompletedEventHandler(ByVal sender As Object, ByVal e As Get_LoginCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_LoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_Login completion, with the reply at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_LoginOperationCompleted. The values come straight from the base
        ''' completion data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference, not a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed or cancelled Get_Login call throws here instead of yielding a string.
                Me.RaiseExceptionIfNecessary
                ' Reached only after both checks pass, and returns the reply as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_List_OstanCompletedEventHandler(ByVal sender As Object, ByVal e As Get_List_OstanCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_List_OstanCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_List_Ostan completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_List_OstanOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a stored error wrapped, or signals cancellation, before the array is
                ' touched.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply as a String, or Nothing if the element was Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_List_ShobeCompletedEventHandler(ByVal sender As Object, ByVal e As Get_List_ShobeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_List_ShobeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_List_Shobe completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_List_ShobeOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the read. Checking e.Error or e.Cancelled first avoids the exception.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_Active_YearMonthCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Active_YearMonthCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_Active_YearMonthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_Active_YearMonth completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_Active_YearMonthOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call, so Result is safe to read only after
                ' checking Error and Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_TimeCardListCompletedEventHandler(ByVal sender As Object, ByVal e As Get_TimeCardListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_TimeCardListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_TimeCardList completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_TimeCardListOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows or signals cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_TimeCard_PeopleCompletedEventHandler(ByVal sender As Object, ByVal e As Get_TimeCard_PeopleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_TimeCard_PeopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_TimeCard_People completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_TimeCard_PeopleOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Set_TimeCard_PeopleCompletedEventHandler(ByVal sender As Object, ByVal e As Set_TimeCard_PeopleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Set_TimeCard_PeopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Set_TimeCard_People completion. Its first element holds the Boolean
        ''' reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnSet_TimeCard_PeopleOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for a failed or cancelled call, so no Boolean is produced in those cases.
                Me.RaiseExceptionIfNecessary
                ' Converts the first element to Boolean. A Nothing element would convert to False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_ReportSalaryCompletedEventHandler(ByVal sender As Object, ByVal e As Get_ReportSalaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_ReportSalaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_ReportSalary completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_ReportSalaryOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows or signals cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_Salary_ListCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Salary_ListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_Salary_ListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_Salary_List completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_Salary_ListOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Set_Salary_ComputeCompletedEventHandler(ByVal sender As Object, ByVal e As Set_Salary_ComputeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Set_Salary_ComputeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Set_Salary_Compute completion, holding the Boolean reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnSet_Salary_ComputeOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A failed computation call surfaces here as a TargetInvocationException whose
                ' inner exception is the original error.
                Me.RaiseExceptionIfNecessary
                ' Converts the first element to Boolean, with Nothing giving False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_ACCTarazCompletedEventHandler(ByVal sender As Object, ByVal e As Get_ACCTarazCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_ACCTarazCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_ACCTaraz completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_ACCTarazOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_Shobe_AmarCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Shobe_AmarCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_Shobe_AmarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_Shobe_Amar completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_Shobe_AmarOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows or signals cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_Users_ListCompletedEventHandler(ByVal sender As Object, ByVal e As Get_Users_ListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_Users_ListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_Users_List completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_Users_ListOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_User_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Get_User_DataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_User_DataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_User_Data completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_User_DataOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows or signals cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Get_User_MaxCompletedEventHandler(ByVal sender As Object, ByVal e As Get_User_MaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_User_MaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Get_User_Max completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnGet_User_MaxOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply as a String, with no numeric conversion.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Save_User_DataCompletedEventHandler(ByVal sender As Object, ByVal e As Save_User_DataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Save_User_DataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Save_User_Data completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnSave_User_DataOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed save surfaces here as a TargetInvocationException wrapping the original
                ' error.
                Me.RaiseExceptionIfNecessary
                ' Returns the service's reply as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Set_User_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Set_User_DeleteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Set_User_DeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Set_User_Delete completion, holding the Boolean reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnSet_User_DeleteOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for a failed or cancelled call, so a cancelled delete never reads as
                ' False.
                Me.RaiseExceptionIfNecessary
                ' Converts the first element to Boolean, with Nothing giving False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Search_MadadCompletedEventHandler(ByVal sender As Object, ByVal e As Search_MadadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Search_MadadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response array for a Search_Madad completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnSearch_MadadOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows or signals cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
