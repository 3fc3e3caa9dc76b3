' Wraps a remote SOAP service as a client class. Each of its thirteen operations comes as a
' blocking function plus two asynchronous overloads. The blocking form packs its arguments into an
' object array, passes it to the base protocol's Invoke under the operation name, and casts the
' first returned element to the declared type. The asynchronous form lazily creates one callback
' delegate per operation and hands it to InvokeAsync; that callback turns the completion data into
' a typed event for subscribers. The address comes from application settings, and the shadowed Url
' and UseDefaultCredentials properties share a flag that decides whether moving the address off
' the local host switches default credentials back off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSD
    
    ''' <summary>
    ''' Inheriting SoapHttpClientProtocol supplies Invoke, InvokeAsync, CancelAsync, Url and the
    ''' credential handling that every member below builds on. The binding attribute names the SOAP
    ''' binding and the XML namespace that requests use. The debugger attribute makes the debugger
    ''' step over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsSDSoap", [Namespace]:="http://Galnodor.com/SD/")>  _
    Public Class wsSD
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for EstaActivoAsync. It stays Nothing until the first asynchronous
        ''' call creates it, and later calls reuse it, so no delegate is made per request. The
        ''' delegate fields below follow the same pattern, one per operation.
        ''' </summary>
        Private EstaActivoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EstacionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtieneCantidadesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtieneValesFaltantesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActualizaValesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtieneCantidadesEstatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IgualaValesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertaEstacionValesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtieneFacturasSinValesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelaFacturaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertaBitacoraEncOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertaBitacoraDetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActualizaBitacoraEncOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the inherited protocol state exists before Url
            ' and the credentials are touched below.
            MyBase.New
            ' Assigning through Me.Url routes the settings value through the shadowed setter. The
            ' address read from the SIO8SD_wsSD_wsSD setting is where every request goes until Url
            ' is changed.
            Me.Url = My.MySettings.Default.SIO8SD_wsSD_wsSD
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property, whose setter marks the explicit flag
                ' True, so the next line is needed to undo that mark.
                Me.UseDefaultCredentials = true
                ' The flag is reset after the setter has run, so the credentials count as switched
                ' on automatically rather than chosen by the caller. Swapping this line with the
                ' previous one would leave the flag True, and the Url setter could then never
                ' clear the credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other address is treated as if the caller had chosen the credentials, so
                ' later Url changes on this instance never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base protocol; shadowing only changes what happens on
                ' assignment.
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, not the shadowed one, so this automatic
                    ' change leaves the flag False. A later move back to a local host does not
                    ' switch the credentials on again, because only the constructor turns them on
                    ' automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Later Invoke and InvokeAsync calls send their requests to this address.
                MyBase.Url = value
            End Set
        End Property
        
        '''<remarks/>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' A plain pass-through; reading does not involve the explicit flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is set first and then the flag. Any assignment by a caller, even
                ' of False or of the value already held, therefore shields the credentials from
                ' the Url setter's automatic reset.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event EstaActivoCompleted As EstaActivoCompletedEventHandler
        
        '''<remarks/>
        Public Event EstacionesCompleted As EstacionesCompletedEventHandler
        
        '''<remarks/>
        Public Event ObtieneCantidadesCompleted As ObtieneCantidadesCompletedEventHandler
        
        '''<remarks/>
        Public Event ObtieneValesFaltantesCompleted As ObtieneValesFaltantesCompletedEventHandler
        
        '''<remarks/>
        Public Event ActualizaValesCompleted As ActualizaValesCompletedEventHandler
        
        '''<remarks/>
        Public Event ObtieneCantidadesEstatusCompleted As ObtieneCantidadesEstatusCompletedEventHandler
        
        '''<remarks/>
        Public Event IgualaValesCompleted As IgualaValesCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertaEstacionValesCompleted As InsertaEstacionValesCompletedEventHandler
        
        '''<remarks/>
        Public Event ObtieneFacturasSinValesCompleted As ObtieneFacturasSinValesCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelaFacturaCompleted As CancelaFacturaCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertaBitacoraEncCompleted As InsertaBitacoraEncCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertaBitacoraDetCompleted As InsertaBitacoraDetCompletedEventHandler
        
        '''<remarks/>
        Public Event ActualizaBitacoraEncCompleted As ActualizaBitacoraEncCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/EstaActivo", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EstaActivo() As Boolean
            ' New Object(-1) {} is a zero-element array, which matches an operation with no
            ' parameters. Invoke blocks this thread until the reply arrives. It throws instead of
            ' returning when the service answers with a SOAP fault or the HTTP exchange fails.
            Dim results() As Object = Me.Invoke("EstaActivo", New Object(-1) {})
            ' The first element of the response holds the return value. Under the Visual Basic
            ' conversion rules, a Nothing element converts to False rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EstaActivoAsync()
            ' Passes Nothing as the user state, so the completed event carries no caller token for
            ' telling overlapping calls apart.
            Me.EstaActivoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EstaActivoAsync(ByVal userState As Object)
            ' The delegate is created once and cached in its field, so every later EstaActivoAsync
            ' call hands the same instance to InvokeAsync.
            If (Me.EstaActivoOperationCompleted Is Nothing) Then
                Me.EstaActivoOperationCompleted = AddressOf Me.OnEstaActivoOperationCompleted
            End If
            ' Returns at once. The base protocol sends the request in the background and calls the
            ' cached delegate when it finishes, through the synchronization context captured when
            ' the call started, so UI handlers run on the thread that started the call.
            Me.InvokeAsync("EstaActivo", New Object(-1) {}, Me.EstaActivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion object from the base protocol typed as Object and turns it into
        ''' the typed event for this operation.
        ''' </summary>
        Private Sub OnEstaActivoOperationCompleted(ByVal arg As Object)
            ' EstaActivoCompletedEvent is the hidden delegate field that Visual Basic creates for
            ' the EstaActivoCompleted event. With no handler attached, the result, including any
            ' error, is dropped without further work.
            If (Not (Me.EstaActivoCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, which is why the
                ' cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' arguments. A failed or cancelled call still raises the event, with Error or
                ' Cancelled set in place of a usable result.
                RaiseEvent EstaActivoCompleted(Me, New EstaActivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/Estaciones", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Estaciones() As clsEstacion()
            ' Takes no arguments; the reply carries an array of clsEstacion.
            Dim results() As Object = Me.Invoke("Estaciones", New Object(-1) {})
            ' If the reply holds no value, the cast yields Nothing rather than an empty array, so
            ' callers cannot assume a non-null array.
            Return CType(results(0),clsEstacion())
        End Function
        
        '''<remarks/>
        Public Overloads Sub EstacionesAsync()
            ' Forwards to the two-argument overload with no user state.
            Me.EstacionesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EstacionesAsync(ByVal userState As Object)
            If (Me.EstacionesOperationCompleted Is Nothing) Then
                Me.EstacionesOperationCompleted = AddressOf Me.OnEstacionesOperationCompleted
            End If
            ' Completion reaches OnEstacionesOperationCompleted through the delegate cached in
            ' EstacionesOperationCompleted.
            Me.InvokeAsync("Estaciones", New Object(-1) {}, Me.EstacionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnEstacionesOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when EstacionesCompleted has no subscribers.
            If (Not (Me.EstacionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EstacionesCompleted(Me, New EstacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/ObtieneCantidades", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtieneCantidades(ByVal Estacion As clsEstacionDatos) As clsCantidadVales()
            ' Invoke maps the array entries to the parameters of this method in order, so Estacion
            ' must stay the single entry and must match the declared parameter.
            Dim results() As Object = Me.Invoke("ObtieneCantidades", New Object() {Estacion})
            ' Returns clsCantidadVales(). ObtieneCantidadesEstatus takes the same argument and
            ' returns the same type, but names a different operation.
            Return CType(results(0),clsCantidadVales())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ObtieneCantidadesAsync(ByVal Estacion As clsEstacionDatos)
            Me.ObtieneCantidadesAsync(Estacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ObtieneCantidadesAsync(ByVal Estacion As clsEstacionDatos, ByVal userState As Object)
            If (Me.ObtieneCantidadesOperationCompleted Is Nothing) Then
                Me.ObtieneCantidadesOperationCompleted = AddressOf Me.OnObtieneCantidadesOperationCompleted
            End If
            ' Each call builds its own argument array, so overlapping requests do not share an
            ' argument list.
            Me.InvokeAsync("ObtieneCantidades", New Object() {Estacion}, Me.ObtieneCantidadesOperationCompleted, userState)
        End Sub
        
        Private Sub OnObtieneCantidadesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ObtieneCantidadesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the result array wrapped together with the error, the cancelled
                ' flag and the user state.
                RaiseEvent ObtieneCantidadesCompleted(Me, New ObtieneCantidadesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/ObtieneValesFaltantes", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtieneValesFaltantes(ByVal Estacion As clsEstacionDatos, ByVal Lugar As Integer) As clsValeFaltante()
            ' Lugar is boxed into the argument array after Estacion. The order Estacion then Lugar
            ' must follow the parameter order declared above.
            Dim results() As Object = Me.Invoke("ObtieneValesFaltantes", New Object() {Estacion, Lugar})
            ' The reply is cast to clsValeFaltante(), the same element type that ActualizaVales
            ' accepts as its Vale argument.
            Return CType(results(0),clsValeFaltante())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ObtieneValesFaltantesAsync(ByVal Estacion As clsEstacionDatos, ByVal Lugar As Integer)
            Me.ObtieneValesFaltantesAsync(Estacion, Lugar, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ObtieneValesFaltantesAsync(ByVal Estacion As clsEstacionDatos, ByVal Lugar As Integer, ByVal userState As Object)
            If (Me.ObtieneValesFaltantesOperationCompleted Is Nothing) Then
                Me.ObtieneValesFaltantesOperationCompleted = AddressOf Me.OnObtieneValesFaltantesOperationCompleted
            End If
            ' Same argument order as the blocking call, with the cached callback and the user
            ' state appended for InvokeAsync.
            Me.InvokeAsync("ObtieneValesFaltantes", New Object() {Estacion, Lugar}, Me.ObtieneValesFaltantesOperationCompleted, userState)
        End Sub
        
        Private Sub OnObtieneValesFaltantesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ObtieneValesFaltantesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ObtieneValesFaltantesCompleted(Me, New ObtieneValesFaltantesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/ActualizaVales", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActualizaVales(ByVal Estacion As clsEstacionDatos, ByVal Lugar As Integer, ByVal Vale As clsValeFaltante) As clsResultado
            ' Sends three values in declared order: the station, Lugar and one clsValeFaltante.
            Dim results() As Object = Me.Invoke("ActualizaVales", New Object() {Estacion, Lugar, Vale})
            ' ActualizaVales, IgualaVales, InsertaEstacionVales, CancelaFactura,
            ' InsertaBitacoraEnc, InsertaBitacoraDet and ActualizaBitacoraEnc all return a single
            ' clsResultado.
            Return CType(results(0),clsResultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActualizaValesAsync(ByVal Estacion As clsEstacionDatos, ByVal Lugar As Integer, ByVal Vale As clsValeFaltante)
            Me.ActualizaValesAsync(Estacion, Lugar, Vale, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActualizaValesAsync(ByVal Estacion As clsEstacionDatos, ByVal Lugar As Integer, ByVal Vale As clsValeFaltante, ByVal userState As Object)
            If (Me.ActualizaValesOperationCompleted Is Nothing) Then
                Me.ActualizaValesOperationCompleted = AddressOf Me.OnActualizaValesOperationCompleted
            End If
            ' Estacion, Lugar and Vale are packed in the same order as in the blocking call, and
            ' completion goes through OnActualizaValesOperationCompleted.
            Me.InvokeAsync("ActualizaVales", New Object() {Estacion, Lugar, Vale}, Me.ActualizaValesOperationCompleted, userState)
        End Sub
        
        Private Sub OnActualizaValesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActualizaValesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActualizaValesCompleted(Me, New ActualizaValesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/ObtieneCantidadesEstatus", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtieneCantidadesEstatus(ByVal Estacion As clsEstacionDatos) As clsCantidadVales()
            ' Same argument shape as ObtieneCantidades; only the operation name and the SOAP
            ' action differ. Confusing the two methods would still compile and silently call the
            ' other operation.
            Dim results() As Object = Me.Invoke("ObtieneCantidadesEstatus", New Object() {Estacion})
            ' The cast expects the same array type as ObtieneCantidades returns.
            Return CType(results(0),clsCantidadVales())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ObtieneCantidadesEstatusAsync(ByVal Estacion As clsEstacionDatos)
            Me.ObtieneCantidadesEstatusAsync(Estacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ObtieneCantidadesEstatusAsync(ByVal Estacion As clsEstacionDatos, ByVal userState As Object)
            If (Me.ObtieneCantidadesEstatusOperationCompleted Is Nothing) Then
                Me.ObtieneCantidadesEstatusOperationCompleted = AddressOf Me.OnObtieneCantidadesEstatusOperationCompleted
            End If
            ' Completion is reported through ObtieneCantidadesEstatusCompleted, not
            ' ObtieneCantidadesCompleted, even though both events carry the same result type.
            Me.InvokeAsync("ObtieneCantidadesEstatus", New Object() {Estacion}, Me.ObtieneCantidadesEstatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnObtieneCantidadesEstatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.ObtieneCantidadesEstatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ObtieneCantidadesEstatusCompleted(Me, New ObtieneCantidadesEstatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/IgualaVales", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IgualaVales(ByVal Estacion As clsEstacionDatos) As clsResultado
            ' Sends only the station and waits for a single clsResultado.
            Dim results() As Object = Me.Invoke("IgualaVales", New Object() {Estacion})
            Return CType(results(0),clsResultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IgualaValesAsync(ByVal Estacion As clsEstacionDatos)
            Me.IgualaValesAsync(Estacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IgualaValesAsync(ByVal Estacion As clsEstacionDatos, ByVal userState As Object)
            If (Me.IgualaValesOperationCompleted Is Nothing) Then
                Me.IgualaValesOperationCompleted = AddressOf Me.OnIgualaValesOperationCompleted
            End If
            ' The cached delegate routes completion to OnIgualaValesOperationCompleted, which
            ' raises IgualaValesCompleted only if a handler is attached.
            Me.InvokeAsync("IgualaVales", New Object() {Estacion}, Me.IgualaValesOperationCompleted, userState)
        End Sub
        
        Private Sub OnIgualaValesOperationCompleted(ByVal arg As Object)
            If (Not (Me.IgualaValesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IgualaValesCompleted(Me, New IgualaValesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/InsertaEstacionVales", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertaEstacionVales(ByVal Estacion As clsEstacionDatos, ByVal EstacionVale As Integer) As clsResultado
            ' EstacionVale is an Integer boxed after Estacion, and the order must match the
            ' parameters declared above.
            Dim results() As Object = Me.Invoke("InsertaEstacionVales", New Object() {Estacion, EstacionVale})
            Return CType(results(0),clsResultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertaEstacionValesAsync(ByVal Estacion As clsEstacionDatos, ByVal EstacionVale As Integer)
            Me.InsertaEstacionValesAsync(Estacion, EstacionVale, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertaEstacionValesAsync(ByVal Estacion As clsEstacionDatos, ByVal EstacionVale As Integer, ByVal userState As Object)
            If (Me.InsertaEstacionValesOperationCompleted Is Nothing) Then
                Me.InsertaEstacionValesOperationCompleted = AddressOf Me.OnInsertaEstacionValesOperationCompleted
            End If
            ' Both values are boxed into a fresh array per call, together with the cached
            ' completion delegate.
            Me.InvokeAsync("InsertaEstacionVales", New Object() {Estacion, EstacionVale}, Me.InsertaEstacionValesOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertaEstacionValesOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertaEstacionValesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertaEstacionValesCompleted(Me, New InsertaEstacionValesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/ObtieneFacturasSinVales", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtieneFacturasSinVales(ByVal Estacion As clsEstacionDatos) As clsFacturaSinVales()
            ' Sends the station and receives an array of clsFacturaSinVales, the same type that
            ' CancelaFactura accepts.
            Dim results() As Object = Me.Invoke("ObtieneFacturasSinVales", New Object() {Estacion})
            ' A reply without a value leaves the result as Nothing.
            Return CType(results(0),clsFacturaSinVales())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ObtieneFacturasSinValesAsync(ByVal Estacion As clsEstacionDatos)
            Me.ObtieneFacturasSinValesAsync(Estacion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ObtieneFacturasSinValesAsync(ByVal Estacion As clsEstacionDatos, ByVal userState As Object)
            If (Me.ObtieneFacturasSinValesOperationCompleted Is Nothing) Then
                Me.ObtieneFacturasSinValesOperationCompleted = AddressOf Me.OnObtieneFacturasSinValesOperationCompleted
            End If
            ' The user state passed here is returned unchanged in
            ' ObtieneFacturasSinValesCompletedEventArgs, and CancelAsync can also use it.
            Me.InvokeAsync("ObtieneFacturasSinVales", New Object() {Estacion}, Me.ObtieneFacturasSinValesOperationCompleted, userState)
        End Sub
        
        Private Sub OnObtieneFacturasSinValesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ObtieneFacturasSinValesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ObtieneFacturasSinValesCompleted(Me, New ObtieneFacturasSinValesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/CancelaFactura", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaFactura(ByVal Factura As clsFacturaSinVales) As clsResultado
            ' Sends one clsFacturaSinVales object; the XML serializer writes its public fields and
            ' properties into the request body.
            Dim results() As Object = Me.Invoke("CancelaFactura", New Object() {Factura})
            Return CType(results(0),clsResultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelaFacturaAsync(ByVal Factura As clsFacturaSinVales)
            Me.CancelaFacturaAsync(Factura, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelaFacturaAsync(ByVal Factura As clsFacturaSinVales, ByVal userState As Object)
            If (Me.CancelaFacturaOperationCompleted Is Nothing) Then
                Me.CancelaFacturaOperationCompleted = AddressOf Me.OnCancelaFacturaOperationCompleted
            End If
            ' Completion goes through OnCancelaFacturaOperationCompleted.
            Me.InvokeAsync("CancelaFactura", New Object() {Factura}, Me.CancelaFacturaOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaFacturaOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaFacturaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelaFacturaCompleted(Me, New CancelaFacturaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/InsertaBitacoraEnc", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertaBitacoraEnc(ByVal BitacoraEnc As clsEncBitacora) As clsResultado
            ' Sends one clsEncBitacora object as the only parameter and waits for the clsResultado
            ' reply.
            Dim results() As Object = Me.Invoke("InsertaBitacoraEnc", New Object() {BitacoraEnc})
            Return CType(results(0),clsResultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertaBitacoraEncAsync(ByVal BitacoraEnc As clsEncBitacora)
            Me.InsertaBitacoraEncAsync(BitacoraEnc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertaBitacoraEncAsync(ByVal BitacoraEnc As clsEncBitacora, ByVal userState As Object)
            If (Me.InsertaBitacoraEncOperationCompleted Is Nothing) Then
                Me.InsertaBitacoraEncOperationCompleted = AddressOf Me.OnInsertaBitacoraEncOperationCompleted
            End If
            ' The single clsEncBitacora argument is boxed with the cached delegate and the user
            ' state for InvokeAsync.
            Me.InvokeAsync("InsertaBitacoraEnc", New Object() {BitacoraEnc}, Me.InsertaBitacoraEncOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertaBitacoraEncOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertaBitacoraEncCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertaBitacoraEncCompleted(Me, New InsertaBitacoraEncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/InsertaBitacoraDet", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertaBitacoraDet(ByVal BitacoraDet As clsDetBitacora) As clsResultado
            ' Like InsertaBitacoraEnc, but it sends a clsDetBitacora object.
            Dim results() As Object = Me.Invoke("InsertaBitacoraDet", New Object() {BitacoraDet})
            Return CType(results(0),clsResultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertaBitacoraDetAsync(ByVal BitacoraDet As clsDetBitacora)
            Me.InsertaBitacoraDetAsync(BitacoraDet, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertaBitacoraDetAsync(ByVal BitacoraDet As clsDetBitacora, ByVal userState As Object)
            If (Me.InsertaBitacoraDetOperationCompleted Is Nothing) Then
                Me.InsertaBitacoraDetOperationCompleted = AddressOf Me.OnInsertaBitacoraDetOperationCompleted
            End If
            ' Completion is reported through InsertaBitacoraDetCompleted.
            Me.InvokeAsync("InsertaBitacoraDet", New Object() {BitacoraDet}, Me.InsertaBitacoraDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertaBitacoraDetOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertaBitacoraDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertaBitacoraDetCompleted(Me, New InsertaBitacoraDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Galnodor.com/SD/ActualizaBitacoraEnc", RequestNamespace:="http://Galnodor.com/SD/", ResponseNamespace:="http://Galnodor.com/SD/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActualizaBitacoraEnc(ByVal Clave As String, ByVal Estatus As Integer) As clsResultado
            ' Unlike the other operations here, this one takes plain values: Clave as String, then
            ' Estatus as Integer, in that order.
            Dim results() As Object = Me.Invoke("ActualizaBitacoraEnc", New Object() {Clave, Estatus})
            Return CType(results(0),clsResultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActualizaBitacoraEncAsync(ByVal Clave As String, ByVal Estatus As Integer)
            Me.ActualizaBitacoraEncAsync(Clave, Estatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActualizaBitacoraEncAsync(ByVal Clave As String, ByVal Estatus As Integer, ByVal userState As Object)
            If (Me.ActualizaBitacoraEncOperationCompleted Is Nothing) Then
                Me.ActualizaBitacoraEncOperationCompleted = AddressOf Me.OnActualizaBitacoraEncOperationCompleted
            End If
            ' Clave and Estatus are boxed in declared order, and completion goes through
            ' OnActualizaBitacoraEncOperationCompleted.
            Me.InvokeAsync("ActualizaBitacoraEnc", New Object() {Clave, Estatus}, Me.ActualizaBitacoraEncOperationCompleted, userState)
        End Sub
        
        Private Sub OnActualizaBitacoraEncOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActualizaBitacoraEncCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActualizaBitacoraEncCompleted(Me, New ActualizaBitacoraEncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes straight to the base protocol, which cancels the pending asynchronous call
            ' that was started with the same userState object. That call's completed event then
            ' reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential logic. It returns True
        ''' only for host localhost, in any letter case, on port 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address is reported as not local instead of reaching the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' The exception escapes from the class constructor or from the Url setter before the
            ' address is stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other address, including a remote host on a high port, counts as not local.
            Return false
        End Function
    End Class
    
End Namespace
