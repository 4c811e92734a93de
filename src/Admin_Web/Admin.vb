Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Admin_Web
    
    ''' <summary>
    ''' Acts as a SOAP client proxy for an administration web service. Each remote operation appears
    ''' as a blocking function that calls Invoke and casts the first returned element. Each also has
    ''' two Async overloads that call InvokeAsync and raise a matching Completed event when the
    ''' reply arrives. Every operation has its own lazily created callback, which unpacks
    ''' InvokeCompletedEventArgs into a typed argument object before raising the event. The
    ''' constructor reads the endpoint from application settings, and the shadowed Url and
    ''' UseDefaultCredentials properties share a private flag. Through it, default credentials
    ''' switched on automatically for a local service are switched off when the address moves
    ''' elsewhere.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1038.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AdminSoap", [Namespace]:="http://www.alarmcentral.example/")>  _
    Public Class Admin
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion delegate, created on the first async call and reused
        ''' afterwards, so InvokeAsync gets the same SendOrPostCallback instance for every request
        ''' of that operation; the other *OperationCompleted fields below follow the same rule.
        ''' </summary>
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PrecargaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private busquedaGenericaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private traerDatosCuentaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private traerNotasCuentaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private abrirGenericoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private traeFiltrosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ejecutaGenericoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private traerHistoricoCuentaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private novedadesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private generaCodigoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once credentials have been chosen on purpose, either through the public
        ''' UseDefaultCredentials setter or by the constructor for a non-local endpoint. While it
        ''' stays False, the Url setter may turn UseDefaultCredentials off when the address leaves a
        ''' local service.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. The flag still holds its default False here,
            ' so whether credentials get reset depends only on the previous base address and the
            ' configured one.
            Me.Url = My.MySettings.Default.ZalteTix_Admin_Web_Admin
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above, because the public UseDefaultCredentials
                ' setter just set the flag to True. Clearing it again keeps the automatic choice
                ' open to being undone by a later Url change.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote address counts as an explicit decision, so later Url changes never
                ' touch UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property only to add the credential rule to the setter; the getter
        ''' returns the base value unchanged.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly so the shadowed setter does not run and the flag
                    ' stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check runs before this assignment because it needs the previous address,
                ' which is still in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment by a caller, True or False, marks the choice as explicit, so Url
                ' changes stop overriding it from then on.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The Completed events are raised only from the On*OperationCompleted handlers after an
        ''' Async call. Subscribe before starting the call, or the result is dropped.
        ''' </summary>
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        Public Event PrecargaCompleted As PrecargaCompletedEventHandler
        
        Public Event busquedaGenericaCompleted As busquedaGenericaCompletedEventHandler
        
        Public Event traerDatosCuentaCompleted As traerDatosCuentaCompletedEventHandler
        
        Public Event traerNotasCuentaCompleted As traerNotasCuentaCompletedEventHandler
        
        Public Event abrirGenericoCompleted As abrirGenericoCompletedEventHandler
        
        Public Event traeFiltrosCompleted As traeFiltrosCompletedEventHandler
        
        Public Event ejecutaGenericoCompleted As ejecutaGenericoCompletedEventHandler
        
        Public Event traerHistoricoCuentaCompleted As traerHistoricoCuentaCompletedEventHandler
        
        Public Event novedadesCompleted As novedadesCompletedEventHandler
        
        Public Event generaCodigoCompleted As generaCodigoCompletedEventHandler
        
        ''' <summary>
        ''' The action and namespaces in this attribute, together with the parameter names under the
        ''' wrapped literal style, decide the SOAP element names. Renaming a parameter therefore
        ''' changes the message sent over the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/Login", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal Usuario As String, ByVal Clave As String, ByVal codigo As String, ByVal version As String) As Object_Login
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the function name. The argument array must follow the parameter order. The
            ' call blocks until the reply arrives, and a SOAP fault comes back as an exception.
            Dim results() As Object = Me.Invoke("Login", New Object() {Usuario, Clave, codigo, version})
            ' Element 0 of the results holds the deserialized return value.
            Return CType(results(0),Object_Login)
        End Function
        
        Public Overloads Sub LoginAsync(ByVal Usuario As String, ByVal Clave As String, ByVal codigo As String, ByVal version As String)
            ' Passing Nothing as userState means this call cannot be singled out later through
            ' CancelAsync.
            Me.LoginAsync(Usuario, Clave, codigo, version, Nothing)
        End Sub
        
        Public Overloads Sub LoginAsync(ByVal Usuario As String, ByVal Clave As String, ByVal codigo As String, ByVal version As String, ByVal userState As Object)
            ' Creates the shared callback lazily; every later call reuses the same delegate.
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' Returns at once. The base class posts the reply to the callback on the
            ' synchronization context that was captured when the call started.
            Me.InvokeAsync("Login", New Object() {Usuario, Clave, codigo, version}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            ' Checks the hidden backing field that VB creates for the LoginCompleted event. With
            ' no subscriber, the result is thrown away without building event arguments.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs through the untyped callback
                ' parameter, so a cast is needed to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are passed on unchanged, so handlers must look at Error and
                ' Cancelled themselves before using the result.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/Precarga", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Precarga(ByVal OpCode As Integer, ByVal opSqlGr As String, ByVal opSqlMi As String) As Object_Precarga
            ' The argument order OpCode, opSqlGr, opSqlMi must match the parameter list. The
            ' Integer is boxed into the Object array, and the serializer writes it back as a
            ' number.
            Dim results() As Object = Me.Invoke("Precarga", New Object() {OpCode, opSqlGr, opSqlMi})
            Return CType(results(0),Object_Precarga)
        End Function
        
        Public Overloads Sub PrecargaAsync(ByVal OpCode As Integer, ByVal opSqlGr As String, ByVal opSqlMi As String)
            Me.PrecargaAsync(OpCode, opSqlGr, opSqlMi, Nothing)
        End Sub
        
        Public Overloads Sub PrecargaAsync(ByVal OpCode As Integer, ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal userState As Object)
            If (Me.PrecargaOperationCompleted Is Nothing) Then
                Me.PrecargaOperationCompleted = AddressOf Me.OnPrecargaOperationCompleted
            End If
            Me.InvokeAsync("Precarga", New Object() {OpCode, opSqlGr, opSqlMi}, Me.PrecargaOperationCompleted, userState)
        End Sub
        
        Private Sub OnPrecargaOperationCompleted(ByVal arg As Object)
            If (Not (Me.PrecargaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PrecargaCompleted(Me, New PrecargaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/busquedaGenerica", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function busquedaGenerica(ByVal Tipo As Integer, ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal cadena As String) As Object_Busqueda
            ' Nothing is checked on the client side. Every value, including Nothing, goes to the
            ' serializer as it is.
            Dim results() As Object = Me.Invoke("busquedaGenerica", New Object() {Tipo, opSqlGr, opSqlMi, cadena})
            Return CType(results(0),Object_Busqueda)
        End Function
        
        Public Overloads Sub busquedaGenericaAsync(ByVal Tipo As Integer, ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal cadena As String)
            Me.busquedaGenericaAsync(Tipo, opSqlGr, opSqlMi, cadena, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping busquedaGenerica calls share one callback, so the userState handed back in
        ''' the event is the only thing that tells their completions apart.
        ''' </summary>
        Public Overloads Sub busquedaGenericaAsync(ByVal Tipo As Integer, ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal cadena As String, ByVal userState As Object)
            If (Me.busquedaGenericaOperationCompleted Is Nothing) Then
                Me.busquedaGenericaOperationCompleted = AddressOf Me.OnbusquedaGenericaOperationCompleted
            End If
            Me.InvokeAsync("busquedaGenerica", New Object() {Tipo, opSqlGr, opSqlMi, cadena}, Me.busquedaGenericaOperationCompleted, userState)
        End Sub
        
        Private Sub OnbusquedaGenericaOperationCompleted(ByVal arg As Object)
            If (Not (Me.busquedaGenericaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent busquedaGenericaCompleted(Me, New busquedaGenericaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/traerDatosCuenta", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function traerDatosCuenta(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal opMa As String) As Object_Cuenta
            ' All five arguments are Strings in a fixed order. Swapping two of them, such as
            ' cod_grupo and cod_cuenta, still compiles but sends each value under the wrong
            ' element.
            Dim results() As Object = Me.Invoke("traerDatosCuenta", New Object() {cod_grupo, cod_cuenta, opSqlGr, opSqlMi, opMa})
            Return CType(results(0),Object_Cuenta)
        End Function
        
        Public Overloads Sub traerDatosCuentaAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal opMa As String)
            Me.traerDatosCuentaAsync(cod_grupo, cod_cuenta, opSqlGr, opSqlMi, opMa, Nothing)
        End Sub
        
        Public Overloads Sub traerDatosCuentaAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal opMa As String, ByVal userState As Object)
            If (Me.traerDatosCuentaOperationCompleted Is Nothing) Then
                Me.traerDatosCuentaOperationCompleted = AddressOf Me.OntraerDatosCuentaOperationCompleted
            End If
            ' The argument array here must list the same five values in the same order as the
            ' blocking call above, because both use the same SOAP message.
            Me.InvokeAsync("traerDatosCuenta", New Object() {cod_grupo, cod_cuenta, opSqlGr, opSqlMi, opMa}, Me.traerDatosCuentaOperationCompleted, userState)
        End Sub
        
        Private Sub OntraerDatosCuentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.traerDatosCuentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent traerDatosCuentaCompleted(Me, New traerDatosCuentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/traerNotasCuenta", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function traerNotasCuenta(ByVal cod_grupo As String, ByVal cod_cuenta As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("traerNotasCuenta", New Object() {cod_grupo, cod_cuenta})
            ' The reply is deserialized into a DataTable. CType throws InvalidCastException if
            ' element 0 holds another type, and gives Nothing if element 0 is Nothing.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub traerNotasCuentaAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String)
            Me.traerNotasCuentaAsync(cod_grupo, cod_cuenta, Nothing)
        End Sub
        
        Public Overloads Sub traerNotasCuentaAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal userState As Object)
            If (Me.traerNotasCuentaOperationCompleted Is Nothing) Then
                Me.traerNotasCuentaOperationCompleted = AddressOf Me.OntraerNotasCuentaOperationCompleted
            End If
            ' Like the other async calls, the result of traerNotasCuenta reaches callers only
            ' through the traerNotasCuentaCompleted event.
            Me.InvokeAsync("traerNotasCuenta", New Object() {cod_grupo, cod_cuenta}, Me.traerNotasCuentaOperationCompleted, userState)
        End Sub
        
        Private Sub OntraerNotasCuentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.traerNotasCuentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent traerNotasCuentaCompleted(Me, New traerNotasCuentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/abrirGenerico", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function abrirGenerico(ByVal strsql As String, ByVal donde As Boolean) As System.Data.DataTable
            ' The SQL text and the Boolean are passed through untouched. Any meaning of donde is
            ' decided by the service, not by this proxy.
            Dim results() As Object = Me.Invoke("abrirGenerico", New Object() {strsql, donde})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub abrirGenericoAsync(ByVal strsql As String, ByVal donde As Boolean)
            Me.abrirGenericoAsync(strsql, donde, Nothing)
        End Sub
        
        Public Overloads Sub abrirGenericoAsync(ByVal strsql As String, ByVal donde As Boolean, ByVal userState As Object)
            If (Me.abrirGenericoOperationCompleted Is Nothing) Then
                Me.abrirGenericoOperationCompleted = AddressOf Me.OnabrirGenericoOperationCompleted
            End If
            ' If a handler for abrirGenericoCompleted is attached after this call returns but
            ' before the reply arrives, it still receives the event, because the subscriber check
            ' happens only on completion.
            Me.InvokeAsync("abrirGenerico", New Object() {strsql, donde}, Me.abrirGenericoOperationCompleted, userState)
        End Sub
        
        Private Sub OnabrirGenericoOperationCompleted(ByVal arg As Object)
            If (Not (Me.abrirGenericoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent abrirGenericoCompleted(Me, New abrirGenericoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/traeFiltros", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function traeFiltros(ByVal cod_grupo As String, ByVal cod_cuenta As String) As System.Data.DataTable
            ' Takes the same two account keys as traerNotasCuenta but calls a different operation
            ' name. Only the name string tells the two requests apart.
            Dim results() As Object = Me.Invoke("traeFiltros", New Object() {cod_grupo, cod_cuenta})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub traeFiltrosAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String)
            Me.traeFiltrosAsync(cod_grupo, cod_cuenta, Nothing)
        End Sub
        
        Public Overloads Sub traeFiltrosAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal userState As Object)
            If (Me.traeFiltrosOperationCompleted Is Nothing) Then
                Me.traeFiltrosOperationCompleted = AddressOf Me.OntraeFiltrosOperationCompleted
            End If
            Me.InvokeAsync("traeFiltros", New Object() {cod_grupo, cod_cuenta}, Me.traeFiltrosOperationCompleted, userState)
        End Sub
        
        Private Sub OntraeFiltrosOperationCompleted(ByVal arg As Object)
            If (Not (Me.traeFiltrosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent traeFiltrosCompleted(Me, New traeFiltrosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/ejecutaGenerico", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ejecutaGenerico(ByVal strsql As String) As Integer
            Dim results() As Object = Me.Invoke("ejecutaGenerico", New Object() {strsql})
            ' CType unboxes element 0 to Integer. If element 0 were Nothing, the result would be 0
            ' rather than an exception, so a returned 0 can mean either an empty value or a real
            ' zero.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ejecutaGenericoAsync(ByVal strsql As String)
            Me.ejecutaGenericoAsync(strsql, Nothing)
        End Sub
        
        Public Overloads Sub ejecutaGenericoAsync(ByVal strsql As String, ByVal userState As Object)
            If (Me.ejecutaGenericoOperationCompleted Is Nothing) Then
                Me.ejecutaGenericoOperationCompleted = AddressOf Me.OnejecutaGenericoOperationCompleted
            End If
            ' The only argument is the SQL text; userState is kept apart from the message and
            ' returned unchanged in the event arguments.
            Me.InvokeAsync("ejecutaGenerico", New Object() {strsql}, Me.ejecutaGenericoOperationCompleted, userState)
        End Sub
        
        Private Sub OnejecutaGenericoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ejecutaGenericoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ejecutaGenericoCompleted(Me, New ejecutaGenericoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/traerHistoricoCuenta", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function traerHistoricoCuenta(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal fecha As Date) As System.Data.DataTable
            ' fecha is a Date, so the XML serializer writes it as an xs:dateTime value. novedades
            ' instead takes its date as a plain String, leaving the format to the caller.
            Dim results() As Object = Me.Invoke("traerHistoricoCuenta", New Object() {cod_grupo, cod_cuenta, fecha})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub traerHistoricoCuentaAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal fecha As Date)
            Me.traerHistoricoCuentaAsync(cod_grupo, cod_cuenta, fecha, Nothing)
        End Sub
        
        Public Overloads Sub traerHistoricoCuentaAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal fecha As Date, ByVal userState As Object)
            If (Me.traerHistoricoCuentaOperationCompleted Is Nothing) Then
                Me.traerHistoricoCuentaOperationCompleted = AddressOf Me.OntraerHistoricoCuentaOperationCompleted
            End If
            ' The Date is boxed into the Object array with the strings. Its Kind (local, UTC or
            ' unspecified) affects how the serializer writes the time zone part.
            Me.InvokeAsync("traerHistoricoCuenta", New Object() {cod_grupo, cod_cuenta, fecha}, Me.traerHistoricoCuentaOperationCompleted, userState)
        End Sub
        
        Private Sub OntraerHistoricoCuentaOperationCompleted(ByVal arg As Object)
            If (Not (Me.traerHistoricoCuentaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent traerHistoricoCuentaCompleted(Me, New traerHistoricoCuentaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/novedades", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function novedades(ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal opMa As String, ByVal fecha As String, ByVal mino As String) As System.Data.DataTable
            ' fecha and mino travel as text exactly as given, so the service must be able to parse
            ' whatever format the caller builds.
            Dim results() As Object = Me.Invoke("novedades", New Object() {opSqlGr, opSqlMi, opMa, fecha, mino})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub novedadesAsync(ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal opMa As String, ByVal fecha As String, ByVal mino As String)
            Me.novedadesAsync(opSqlGr, opSqlMi, opMa, fecha, mino, Nothing)
        End Sub
        
        Public Overloads Sub novedadesAsync(ByVal opSqlGr As String, ByVal opSqlMi As String, ByVal opMa As String, ByVal fecha As String, ByVal mino As String, ByVal userState As Object)
            If (Me.novedadesOperationCompleted Is Nothing) Then
                Me.novedadesOperationCompleted = AddressOf Me.OnnovedadesOperationCompleted
            End If
            Me.InvokeAsync("novedades", New Object() {opSqlGr, opSqlMi, opMa, fecha, mino}, Me.novedadesOperationCompleted, userState)
        End Sub
        
        Private Sub OnnovedadesOperationCompleted(ByVal arg As Object)
            ' Uses the same guard as the other handlers: if no one has subscribed to
            ' novedadesCompleted, the reply is dropped.
            If (Not (Me.novedadesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent novedadesCompleted(Me, New novedadesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.alarmcentral.example/generaCodigo", RequestNamespace:="http://www.alarmcentral.example/", ResponseNamespace:="http://www.alarmcentral.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generaCodigo(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal usuario As String, ByVal sms As String) As String
            Dim results() As Object = Me.Invoke("generaCodigo", New Object() {cod_grupo, cod_cuenta, usuario, sms})
            ' The generated code arrives as the String in element 0. An empty or Nothing reply is
            ' returned as is, without any check.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub generaCodigoAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal usuario As String, ByVal sms As String)
            Me.generaCodigoAsync(cod_grupo, cod_cuenta, usuario, sms, Nothing)
        End Sub
        
        Public Overloads Sub generaCodigoAsync(ByVal cod_grupo As String, ByVal cod_cuenta As String, ByVal usuario As String, ByVal sms As String, ByVal userState As Object)
            If (Me.generaCodigoOperationCompleted Is Nothing) Then
                Me.generaCodigoOperationCompleted = AddressOf Me.OngeneraCodigoOperationCompleted
            End If
            ' As with every operation, starting a second generaCodigo call with a userState object
            ' that is still pending makes the base class reject the call.
            Me.InvokeAsync("generaCodigo", New Object() {cod_grupo, cod_cuenta, usuario, sms}, Me.generaCodigoOperationCompleted, userState)
        End Sub
        
        Private Sub OngeneraCodigoOperationCompleted(ByVal arg As Object)
            If (Not (Me.generaCodigoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent generaCodigoCompleted(Me, New generaCodigoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending async call that was started with this same userState object.
        ''' Calls started with Nothing cannot be matched here. The cancelled call's completion
        ''' handler then runs with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as a local service when its host is localhost, matched
        ''' case-insensitively, and its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address returns False here, before it can reach the Uri constructor, which
            ' would throw on it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' The exception reaches whichever caller passed the address: the Url setter or the
            ' constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
