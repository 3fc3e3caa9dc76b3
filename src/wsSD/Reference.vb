' Defines the XML-serializable data shapes exchanged with a remote web service and, for
' asynchronous calls, one completion event-args class and one handler delegate per operation. Each
' data class is a set of public read/write properties over private fields, which XmlSerializer
' fills element by element using the property names and the XML namespace given in
' XmlTypeAttribute. Each event-args class keeps the object array handed to its Friend constructor.
' When Result is read, it first throws if the call failed or was cancelled, then casts element 0
' to the operation's return type. Handlers must therefore check Error and Cancelled, or catch,
' before relying on Result.
Option Strict On
Option Explicit On


Namespace wsSD
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsEstacion
        Inherits Object
        
        ''' <summary>
        ''' Backing fields start at their type defaults (0 for Integer, Nothing for String) and keep
        ''' them when a response omits the matching element, so 0 or Nothing can mean the value was
        ''' not sent as well as a real value.
        ''' </summary>
        Private intEstacionField As Integer
        
        ''' <summary>
        ''' SerializableAttribute also permits runtime serialization of these objects, which copies
        ''' these private fields directly and bypasses the property setters.
        ''' </summary>
        Private strCodigoField As String
        
        ''' <summary>
        ''' DebuggerStepThroughAttribute makes the debugger step over these accessors, so stepping
        ''' into a property assignment lands back in the calling code.
        ''' </summary>
        Private strNombreField As String
        
        ''' <summary>
        ''' DesignerCategoryAttribute("code") makes the IDE open this file in the code editor rather
        ''' than a visual designer.
        ''' </summary>
        Private strBaseCarteraField As String
        
        ''' <summary>
        ''' XmlSerializer maps each public read/write property to a child element of the same name
        ''' within the XmlTypeAttribute namespace. Renaming this or any sibling property breaks the
        ''' match with the service's XML, and the value quietly stays at its default instead of
        ''' raising an error.
        ''' </summary>
        Public Property intEstacion() As Integer
            Get
                Return Me.intEstacionField
            End Get
            Set
                Me.intEstacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setters store whatever they are given with no trimming or validation; a Nothing string
        ''' is left out of the outgoing XML rather than sent as an empty element.
        ''' </summary>
        Public Property strCodigo() As String
            Get
                Return Me.strCodigoField
            End Get
            Set
                Me.strCodigoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' strNombre exists only on clsEstacion; clsEstacionDatos carries the other three values
        ''' but has strFecha in its place.
        ''' </summary>
        Public Property strNombre() As String
            Get
                Return Me.strNombreField
            End Get
            Set
                Me.strNombreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' strBaseCartera is also on clsEstacionDatos, and no code here copies or links the two, so
        ''' keeping them in step is up to the caller.
        ''' </summary>
        Public Property strBaseCartera() As String
            Get
                Return Me.strBaseCarteraField
            End Get
            Set
                Me.strBaseCarteraField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsDetBitacora
        Inherits Object
        
        ''' <summary>
        ''' Shares the strClave and datFechaAlta property names with clsEncBitacora; nothing in
        ''' these classes checks that a detail's strClave matches any header.
        ''' </summary>
        Private strClaveField As String
        
        Private intPasoField As Integer
        
        Private strMovimientoField As String
        
        Private strResultadoField As String
        
        Private datFechaAltaField As Date
        
        Public Property strClave() As String
            Get
                Return Me.strClaveField
            End Get
            Set
                Me.strClaveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' intPaso has no range check, and 0 is both its default and a legal value, so a missing
        ''' element cannot be told apart from a sent 0.
        ''' </summary>
        Public Property intPaso() As Integer
            Get
                Return Me.intPasoField
            End Get
            Set
                Me.intPasoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' strMovimiento and strResultado are free text with no format imposed. Nothing drops the
        ''' element from the XML while an empty string sends an empty one, so the two differ on the
        ''' wire.
        ''' </summary>
        Public Property strMovimiento() As String
            Get
                Return Me.strMovimientoField
            End Get
            Set
                Me.strMovimientoField = value
            End Set
        End Property
        
        Public Property strResultado() As String
            Get
                Return Me.strResultadoField
            End Get
            Set
                Me.strResultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a value type, so an unset datFechaAlta reads as Date.MinValue (1/1/0001
        ''' 00:00:00) and is still written to the XML as that date rather than omitted.
        ''' </summary>
        Public Property datFechaAlta() As Date
            Get
                Return Me.datFechaAltaField
            End Get
            Set
                Me.datFechaAltaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsEncBitacora
        Inherits Object
        
        ''' <summary>
        ''' Shares strClave with clsDetBitacora. InsertaBitacoraEnc, InsertaBitacoraDet and
        ''' ActualizaBitacoraEnc each report back through clsResultado, as their Result casts show.
        ''' </summary>
        Private strClaveField As String
        
        Private strDescripcionField As String
        
        Private strParametrosUsadosField As String
        
        Private intEstatusField As Integer
        
        Private datFechaAltaField As Date
        
        Private strUsuarioAltaField As String
        
        Public Property strClave() As String
            Get
                Return Me.strClaveField
            End Get
            Set
                Me.strClaveField = value
            End Set
        End Property
        
        Public Property strDescripcion() As String
            Get
                Return Me.strDescripcionField
            End Get
            Set
                Me.strDescripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' strParametrosUsados is one string, so several values must be packed into it by the
        ''' sender and split by the reader; no delimiter or format is defined here.
        ''' </summary>
        Public Property strParametrosUsados() As String
            Get
                Return Me.strParametrosUsadosField
            End Get
            Set
                Me.strParametrosUsadosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' intEstatus is an unconstrained Integer whose codes are not defined in these classes, and
        ''' it defaults to 0 when the element is absent.
        ''' </summary>
        Public Property intEstatus() As Integer
            Get
                Return Me.intEstatusField
            End Get
            Set
                Me.intEstatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Date.MinValue default as clsDetBitacora.datFechaAlta; since Date cannot be Nothing,
        ''' an unset value reaches the service as a real date.
        ''' </summary>
        Public Property datFechaAlta() As Date
            Get
                Return Me.datFechaAltaField
            End Get
            Set
                Me.datFechaAltaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' strUsuarioAlta, like the other strings, is sent unchanged; case and surrounding spaces
        ''' are not normalized here.
        ''' </summary>
        Public Property strUsuarioAlta() As String
            Get
                Return Me.strUsuarioAltaField
            End Get
            Set
                Me.strUsuarioAltaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsFacturaSinVales
        Inherits Object
        
        ''' <summary>
        ''' The three values travel together as one element of the ObtieneFacturasSinVales result
        ''' array. None is validated or normalized, so letter case and padding reach the caller
        ''' exactly as the service sent them.
        ''' </summary>
        Private strRFCEmpresaField As String
        
        Private strLetraFolioField As String
        
        Private intNoFacturaField As Integer
        
        Public Property strRFCEmpresa() As String
            Get
                Return Me.strRFCEmpresaField
            End Get
            Set
                Me.strRFCEmpresaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' strLetraFolio is a String, so an empty value and Nothing stay distinct; only Nothing is
        ''' dropped from outgoing XML.
        ''' </summary>
        Public Property strLetraFolio() As String
            Get
                Return Me.strLetraFolioField
            End Get
            Set
                Me.strLetraFolioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As an Integer, intNoFactura tops out at 2147483647; a larger number in a response makes
        ''' deserialization throw instead of wrapping.
        ''' </summary>
        Public Property intNoFactura() As Integer
            Get
                Return Me.intNoFacturaField
            End Get
            Set
                Me.intNoFacturaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsResultado
        Inherits Object
        
        ''' <summary>
        ''' Single outcome shape returned by ActualizaVales, IgualaVales, InsertaEstacionVales,
        ''' CancelaFactura and the three bitacora operations, as their Result casts show, so one
        ''' helper can check them all.
        ''' </summary>
        Private erroresField As Boolean
        
        Private mensajeField As String
        
        ''' <summary>
        ''' Errores defaults to False, so a reply lacking the element reads exactly like a success;
        ''' Mensaje should be read alongside it before treating an operation as done.
        ''' </summary>
        Public Property Errores() As Boolean
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mensaje is Nothing when no element arrives, so guard before calling String members such
        ''' as Length or Trim on it.
        ''' </summary>
        Public Property Mensaje() As String
            Get
                Return Me.mensajeField
            End Get
            Set
                Me.mensajeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsValeFaltante
        Inherits Object
        
        ''' <summary>
        ''' dblFolioField is declared Integer, so a folio with a fractional part or above 2147483647
        ''' in the XML makes deserialization throw rather than round.
        ''' </summary>
        Private dblFolioField As Integer
        
        Private intValorField As Integer
        
        Private intEstacionOrigField As Integer
        
        Public Property dblFolio() As Integer
            Get
                Return Me.dblFolioField
            End Get
            Set
                Me.dblFolioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' intValor holds whole numbers only; unlike clsCantidadVales.Total, which is Decimal, it
        ''' cannot carry a fractional part.
        ''' </summary>
        Public Property intValor() As Integer
            Get
                Return Me.intValorField
            End Get
            Set
                Me.intValorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' intEstacionOrig has the same Integer type as clsEstacion.intEstacion, so the two compare
        ''' directly; nothing here checks that the value refers to an existing clsEstacion.
        ''' </summary>
        Public Property intEstacionOrig() As Integer
            Get
                Return Me.intEstacionOrigField
            End Get
            Set
                Me.intEstacionOrigField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsCantidadVales
        Inherits Object
        
        ''' <summary>
        ''' Element shape for the arrays returned by both ObtieneCantidades and
        ''' ObtieneCantidadesEstatus, so processing code written against clsCantidadVales serves
        ''' either handler.
        ''' </summary>
        Private fechaField As Date
        
        Private cantidadField As Integer
        
        Private totalField As Decimal
        
        Private maquinaField As String
        
        ''' <summary>
        ''' Fecha is a Date and defaults to Date.MinValue when the element is absent; check for that
        ''' value before using it in date arithmetic or display.
        ''' </summary>
        Public Property Fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        Public Property Cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Total is Decimal, so base-10 amounts such as 0.10 stay exact where Double would round.
        ''' Nothing ties Total to Cantidad, so neither is derived from the other here.
        ''' </summary>
        Public Property Total() As Decimal
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Maquina is Nothing when the response omits it.
        ''' </summary>
        Public Property Maquina() As String
            Get
                Return Me.maquinaField
            End Get
            Set
                Me.maquinaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Galnodor.com/SD/")>  _
    Partial Public Class clsEstacionDatos
        Inherits Object
        
        ''' <summary>
        ''' Repeats intEstacion, strCodigo and strBaseCartera from clsEstacion but has strFecha
        ''' instead of strNombre. The two share no base type, so moving data between them means
        ''' copying property by property.
        ''' </summary>
        Private intEstacionField As Integer
        
        Private strCodigoField As String
        
        Private strBaseCarteraField As String
        
        Private strFechaField As String
        
        Public Property intEstacion() As Integer
            Get
                Return Me.intEstacionField
            End Get
            Set
                Me.intEstacionField = value
            End Set
        End Property
        
        Public Property strCodigo() As String
            Get
                Return Me.strCodigoField
            End Get
            Set
                Me.strCodigoField = value
            End Set
        End Property
        
        Public Property strBaseCartera() As String
            Get
                Return Me.strBaseCarteraField
            End Get
            Set
                Me.strBaseCarteraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' strFecha is a String, not a Date, so XmlSerializer neither parses nor formats it. The
        ''' text goes out exactly as set, and caller and service must agree on its layout.
        ''' </summary>
        Public Property strFecha() As String
            Get
                Return Me.strFechaField
            End Get
            Set
                Me.strFechaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class EstaActivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the same array the caller passed, since the constructor assigns the reference
        ''' without copying. Result only ever reads element 0, so an empty array would make Result
        ''' throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside this assembly can create these args; handlers receive them
        ''' ready-made.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState, which handlers read
            ' back as Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is recomputed on every read, so each access repeats the error check and the cast.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' RaiseExceptionIfNecessary throws TargetInvocationException wrapping Error when
                ' Error is set, otherwise InvalidOperationException when Cancelled is True; only a
                ' clean completion reaches the cast.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict On, CType from Object to Boolean goes through the VB
                ' conversion routine, so a Nothing element yields False rather than throwing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class EstacionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as EstaActivoCompletedEventArgs; only the Result type differs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsEstacion()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to an array type succeeds only if results(0) already is a clsEstacion() or
                ' is Nothing, and otherwise throws InvalidCastException. The array returned is the
                ' stored one, so a handler that changes its elements changes what later readers of
                ' Result see.
                Return CType(Me.results(0),clsEstacion())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ObtieneCantidadesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Returns the same clsCantidadVales() type as ObtieneCantidadesEstatusCompletedEventArgs,
        ''' yet the classes are distinct, so a handler for one cannot be attached through the
        ''' other's delegate.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsCantidadVales()
            Get
                Me.RaiseExceptionIfNecessary
                ' Result may be Nothing as well as an empty array, so test for Nothing before
                ' reading Length or looping.
                Return CType(Me.results(0),clsCantidadVales())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ObtieneValesFaltantesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern; Result yields clsValeFaltante elements whose dblFolio is an Integer.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsValeFaltante()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsValeFaltante())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActualizaValesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result here is a single clsResultado, and RaiseExceptionIfNecessary only covers Error
        ''' and cancellation, so failures the service reports inside the object still need
        ''' Result.Errores checked.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsResultado
            Get
                Me.RaiseExceptionIfNecessary
                ' If results(0) is Nothing, Result is Nothing, so test it before reading Errores
                ' or Mensaje.
                Return CType(Me.results(0),clsResultado)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ObtieneCantidadesEstatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shares its Result element type with ObtieneCantidadesCompletedEventArgs; the same
        ''' Nothing and empty-array cases apply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsCantidadVales()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsCantidadVales())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IgualaValesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same clsResultado pattern as ActualizaValesCompletedEventArgs: a clean completion can
        ''' still carry Errores set to True.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsResultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsResultado)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class InsertaEstacionValesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same clsResultado pattern; check Result for Nothing, then Errores, in that order.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsResultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsResultado)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ObtieneFacturasSinValesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result is an array of clsFacturaSinVales; a wrong element type in results(0) throws
        ''' InvalidCastException at the cast, not when the args are built.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsFacturaSinVales()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsFacturaSinVales())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CancelaFacturaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same clsResultado pattern as the other single-result args.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsResultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsResultado)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class InsertaBitacoraEncCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same clsResultado pattern; this outcome arrives separately from InsertaBitacoraDet's.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsResultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsResultado)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class InsertaBitacoraDetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same clsResultado pattern as InsertaBitacoraEncCompletedEventArgs, with its own delegate
        ''' type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsResultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsResultado)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActualizaBitacoraEncCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same clsResultado pattern; Result re-checks Error and Cancelled on each read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clsResultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clsResultado)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' A method attached through this delegate must take exactly Object and
    ''' EstacionesCompletedEventArgs. It should check e.Error and e.Cancelled, or wrap e.Result in
    ''' Try, because reading e.Result after a failed or cancelled call throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub EstacionesCompletedEventHandler(ByVal sender As Object, ByVal e As EstacionesCompletedEventArgs)
    
    ''' <summary>
    ''' Same handler shape for EstaActivo; a Nothing result surfaces as False, so False alone does
    ''' not prove the service answered.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub EstaActivoCompletedEventHandler(ByVal sender As Object, ByVal e As EstaActivoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler shape for ActualizaBitacoraEnc completion; e.Result is a clsResultado to test for
    ''' Nothing and then Errores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ActualizaBitacoraEncCompletedEventHandler(ByVal sender As Object, ByVal e As ActualizaBitacoraEncCompletedEventArgs)
    
    ''' <summary>
    ''' Handler shape for IgualaVales completion; each event-args type pairs with exactly one
    ''' delegate like this.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub IgualaValesCompletedEventHandler(ByVal sender As Object, ByVal e As IgualaValesCompletedEventArgs)
    
    ''' <summary>
    ''' Handler shape for CancelaFactura completion; the sender parameter is typed Object, so cast
    ''' it before using it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub CancelaFacturaCompletedEventHandler(ByVal sender As Object, ByVal e As CancelaFacturaCompletedEventArgs)
    
    ''' <summary>
    ''' Handler shape for ActualizaVales completion. e.UserState returns the userState object given
    ''' to the args constructor, which lets one handler tell concurrent calls apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ActualizaValesCompletedEventHandler(ByVal sender As Object, ByVal e As ActualizaValesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub InsertaBitacoraDetCompletedEventHandler(ByVal sender As Object, ByVal e As InsertaBitacoraDetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub InsertaBitacoraEncCompletedEventHandler(ByVal sender As Object, ByVal e As InsertaBitacoraEncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub InsertaEstacionValesCompletedEventHandler(ByVal sender As Object, ByVal e As InsertaEstacionValesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneCantidadesCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneCantidadesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneCantidadesEstatusCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneCantidadesEstatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneFacturasSinValesCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneFacturasSinValesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneValesFaltantesCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneValesFaltantesCompletedEventArgs)
End Namespace
