' Stand-in for the voucher SOAP service (wsSD): the operations over the data read from datos.txt,
' kept in memory while it runs. Every write is printed on the output.
Public Class ServicioSD
    Implements IwsSD

    Private Class Vale
        Public Maquina As String
        Public Estacion As Integer
        Public Fecha As String
        Public Folio As Integer
        Public Valor As Integer
        Public Capturado As Boolean
    End Class

    Private Class Factura
        Public Estacion As Integer
        Public Fecha As String
        Public Datos As clsFacturaSinVales
        Public FolioVale As Integer
        Public Cancelada As Boolean
    End Class

    Private ReadOnly ListaEstaciones As New List(Of clsEstacion)
    Private ReadOnly Vales As New List(Of Vale)
    Private ReadOnly Facturas As New List(Of Factura)
    Private ReadOnly EstacionesVales As New HashSet(Of String)
    Private ReadOnly Encabezados As New Dictionary(Of String, clsEncBitacora)
    Private ReadOnly Detalles As New List(Of clsDetBitacora)

    Public Sub New(archivo As String)
        For Each linea In IO.File.ReadAllLines(archivo)
            If linea.Trim() = "" OrElse linea.StartsWith("#") Then Continue For
            Dim c = linea.Split("|"c)
            Select Case c(0)
                Case "estacion"
                    ListaEstaciones.Add(New clsEstacion With {.intEstacion = CInt(c(1)), .strCodigo = c(2), .strNombre = c(3), .strBaseCartera = c(4)})
                Case "vale"
                    Vales.Add(New Vale With {.Maquina = c(1), .Estacion = CInt(c(2)), .Fecha = c(3), .Folio = CInt(c(4)), .Valor = CInt(c(5)), .Capturado = c(6) = "1"})
                Case "factura"
                    Facturas.Add(New Factura With {.Estacion = CInt(c(1)), .Fecha = c(2), .Datos = New clsFacturaSinVales With {.strRFCEmpresa = c(3), .strLetraFolio = c(4), .intNoFactura = CInt(c(5))}, .FolioVale = CInt(c(6)), .Cancelada = c(7) = "1"})
                Case "estacionvale"
                    EstacionesVales.Add(c(1) & "|" & c(2))
            End Select
        Next
    End Sub

    Private Shared Sub Escribe(formato As String, ParamArray valores() As Object)
        Console.WriteLine(formato, valores)
    End Sub

    Private Shared Function Resultado(errores As Boolean, mensaje As String) As clsResultado
        Return New clsResultado With {.Errores = errores, .Mensaje = mensaje}
    End Function

    Private Function ValesDe(e As clsEstacionDatos, maquina As String) As List(Of Vale)
        Return Vales.FindAll(Function(v) v.Maquina = maquina AndAlso v.Estacion = e.intEstacion AndAlso v.Fecha = e.strFecha)
    End Function

    Private Shared Function Cantidad(e As clsEstacionDatos, maquina As String, lista As List(Of Vale)) As clsCantidadVales
        Return New clsCantidadVales With {.Maquina = maquina, .Fecha = Date.ParseExact(e.strFecha, "yyyyMMdd", Nothing), .Cantidad = lista.Count, .Total = lista.Sum(Function(v) CDec(v.Valor))}
    End Function

    ''' <summary>
    ''' Lugar 0 goes from EESS to SERVER, 1 from SERVER to EESS.
    ''' </summary>
    Private Shared Function Lados(Lugar As Integer) As String()
        Return If(Lugar = 0, {"EESS", "SERVER"}, {"SERVER", "EESS"})
    End Function

    Public Function EstaActivo() As Boolean Implements IwsSD.EstaActivo
        Return True
    End Function

    Public Function Estaciones() As clsEstacion() Implements IwsSD.Estaciones
        SyncLock Me
            Return ListaEstaciones.ToArray()
        End SyncLock
    End Function

    Public Function ObtieneCantidades(Estacion As clsEstacionDatos) As clsCantidadVales() Implements IwsSD.ObtieneCantidades
        SyncLock Me
            Return {Cantidad(Estacion, "EESS", ValesDe(Estacion, "EESS")), Cantidad(Estacion, "SERVER", ValesDe(Estacion, "SERVER"))}
        End SyncLock
    End Function

    Public Function ObtieneValesFaltantes(Estacion As clsEstacionDatos, Lugar As Integer) As clsValeFaltante() Implements IwsSD.ObtieneValesFaltantes
        SyncLock Me
            Dim l = Lados(Lugar)
            Dim destino = ValesDe(Estacion, l(1))
            Return ValesDe(Estacion, l(0)).Where(Function(v) Not destino.Exists(Function(d) d.Folio = v.Folio)).Select(Function(v) New clsValeFaltante With {.dblFolio = v.Folio, .intValor = v.Valor, .intEstacionOrig = v.Estacion}).ToArray()
        End SyncLock
    End Function

    Public Function ActualizaVales(Estacion As clsEstacionDatos, Lugar As Integer, Vale As clsValeFaltante) As clsResultado Implements IwsSD.ActualizaVales
        SyncLock Me
            Dim l = Lados(Lugar)
            Dim origen = ValesDe(Estacion, l(0)).Find(Function(v) v.Folio = Vale.dblFolio)
            If origen Is Nothing Then Return Resultado(True, "Folio desconocido: " & Vale.dblFolio)
            If Vales.Exists(Function(v) v.Maquina = l(1) AndAlso v.Estacion = origen.Estacion AndAlso v.Folio = origen.Folio) Then
                Return Resultado(True, String.Format("El folio {0} ya existe en {1}", origen.Folio, l(1)))
            End If
            Vales.Add(New Vale With {.Maquina = l(1), .Estacion = origen.Estacion, .Fecha = origen.Fecha, .Folio = origen.Folio, .Valor = origen.Valor, .Capturado = origen.Capturado})
            Escribe("ActualizaVales estacion {0} folio {1} de {2} a {3}", origen.Estacion, origen.Folio, l(0), l(1))
            Return Resultado(False, "")
        End SyncLock
    End Function

    Public Function ObtieneCantidadesEstatus(Estacion As clsEstacionDatos) As clsCantidadVales() Implements IwsSD.ObtieneCantidadesEstatus
        SyncLock Me
            Dim pendientes = ValesDe(Estacion, "SERVER").FindAll(Function(v) Not v.Capturado)
            If pendientes.Count = 0 Then Return {}
            Return {Cantidad(Estacion, "SERVER", pendientes)}
        End SyncLock
    End Function

    Public Function IgualaVales(Estacion As clsEstacionDatos) As clsResultado Implements IwsSD.IgualaVales
        SyncLock Me
            Dim pendientes = ValesDe(Estacion, "SERVER").FindAll(Function(v) Not v.Capturado)
            pendientes.ForEach(Sub(v) v.Capturado = True)
            Escribe("IgualaVales estacion {0} fecha {1} vales capturados {2}", Estacion.intEstacion, Estacion.strFecha, pendientes.Count)
            Return Resultado(False, "")
        End SyncLock
    End Function

    Public Function InsertaEstacionVales(Estacion As clsEstacionDatos, EstacionVale As Integer) As clsResultado Implements IwsSD.InsertaEstacionVales
        SyncLock Me
            If Not ListaEstaciones.Exists(Function(s) s.intEstacion = Estacion.intEstacion) OrElse Not ListaEstaciones.Exists(Function(s) s.intEstacion = EstacionVale) Then
                Return Resultado(True, "Estacion desconocida")
            End If
            If Not EstacionesVales.Add(Estacion.intEstacion & "|" & EstacionVale) Then
                Return Resultado(True, String.Format("La estacion de vales {0} ya esta registrada para la estacion {1}", EstacionVale, Estacion.intEstacion))
            End If
            Escribe("InsertaEstacionVales estacion {0} estacion de vales {1}", Estacion.intEstacion, EstacionVale)
            Return Resultado(False, "")
        End SyncLock
    End Function

    Public Function ObtieneFacturasSinVales(Estacion As clsEstacionDatos) As clsFacturaSinVales() Implements IwsSD.ObtieneFacturasSinVales
        SyncLock Me
            Return Facturas.Where(Function(f) f.Estacion = Estacion.intEstacion AndAlso f.Fecha = Estacion.strFecha AndAlso Not f.Cancelada AndAlso
                                      Not Vales.Exists(Function(v) v.Estacion = f.Estacion AndAlso v.Folio = f.FolioVale)).Select(Function(f) f.Datos).ToArray()
        End SyncLock
    End Function

    Public Function CancelaFactura(Factura As clsFacturaSinVales) As clsResultado Implements IwsSD.CancelaFactura
        SyncLock Me
            Dim f = Facturas.Find(Function(x) x.Datos.strRFCEmpresa = Factura.strRFCEmpresa AndAlso x.Datos.strLetraFolio = Factura.strLetraFolio AndAlso x.Datos.intNoFactura = Factura.intNoFactura)
            If f Is Nothing Then Return Resultado(True, "Factura desconocida")
            If f.Cancelada Then Return Resultado(True, "La factura ya esta cancelada")
            f.Cancelada = True
            Escribe("CancelaFactura {0} {1}{2}", Factura.strRFCEmpresa, Factura.strLetraFolio, Factura.intNoFactura)
            Return Resultado(False, "")
        End SyncLock
    End Function

    Public Function InsertaBitacoraEnc(BitacoraEnc As clsEncBitacora) As clsResultado Implements IwsSD.InsertaBitacoraEnc
        SyncLock Me
            Encabezados(BitacoraEnc.strClave) = BitacoraEnc
            Escribe("InsertaBitacoraEnc {0} estatus {1} usuario {2} descripcion {3}", BitacoraEnc.strClave, BitacoraEnc.intEstatus, BitacoraEnc.strUsuarioAlta, BitacoraEnc.strDescripcion)
            Return Resultado(False, "")
        End SyncLock
    End Function

    Public Function InsertaBitacoraDet(BitacoraDet As clsDetBitacora) As clsResultado Implements IwsSD.InsertaBitacoraDet
        SyncLock Me
            Detalles.Add(BitacoraDet)
            Escribe("InsertaBitacoraDet {0} paso {1} {2} | {3}", BitacoraDet.strClave, BitacoraDet.intPaso, BitacoraDet.strMovimiento, BitacoraDet.strResultado)
            Return Resultado(False, "")
        End SyncLock
    End Function

    Public Function ActualizaBitacoraEnc(Clave As String, Estatus As Integer) As clsResultado Implements IwsSD.ActualizaBitacoraEnc
        SyncLock Me
            If Clave Is Nothing OrElse Not Encabezados.ContainsKey(Clave) Then Return Resultado(True, "Clave desconocida: " & Clave)
            Encabezados(Clave).intEstatus = Estatus
            Escribe("ActualizaBitacoraEnc {0} estatus {1}", Clave, Estatus)
            Return Resultado(False, "")
        End SyncLock
    End Function
End Class
