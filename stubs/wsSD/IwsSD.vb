' Stand-in for the voucher SOAP service (wsSD): the contract the proxy src/wsSD/wsSD.vb calls,
' with its operation names, parameter names and SOAP actions.
<ServiceContract([Namespace]:="http://Galnodor.com/SD/")>
Public Interface IwsSD
    <OperationContract(Action:="http://Galnodor.com/SD/EstaActivo")>
    Function EstaActivo() As Boolean
    <OperationContract(Action:="http://Galnodor.com/SD/Estaciones")>
    Function Estaciones() As clsEstacion()
    <OperationContract(Action:="http://Galnodor.com/SD/ObtieneCantidades")>
    Function ObtieneCantidades(Estacion As clsEstacionDatos) As clsCantidadVales()
    <OperationContract(Action:="http://Galnodor.com/SD/ObtieneValesFaltantes")>
    Function ObtieneValesFaltantes(Estacion As clsEstacionDatos, Lugar As Integer) As clsValeFaltante()
    <OperationContract(Action:="http://Galnodor.com/SD/ActualizaVales")>
    Function ActualizaVales(Estacion As clsEstacionDatos, Lugar As Integer, Vale As clsValeFaltante) As clsResultado
    <OperationContract(Action:="http://Galnodor.com/SD/ObtieneCantidadesEstatus")>
    Function ObtieneCantidadesEstatus(Estacion As clsEstacionDatos) As clsCantidadVales()
    <OperationContract(Action:="http://Galnodor.com/SD/IgualaVales")>
    Function IgualaVales(Estacion As clsEstacionDatos) As clsResultado
    <OperationContract(Action:="http://Galnodor.com/SD/InsertaEstacionVales")>
    Function InsertaEstacionVales(Estacion As clsEstacionDatos, EstacionVale As Integer) As clsResultado
    <OperationContract(Action:="http://Galnodor.com/SD/ObtieneFacturasSinVales")>
    Function ObtieneFacturasSinVales(Estacion As clsEstacionDatos) As clsFacturaSinVales()
    <OperationContract(Action:="http://Galnodor.com/SD/CancelaFactura")>
    Function CancelaFactura(Factura As clsFacturaSinVales) As clsResultado
    <OperationContract(Action:="http://Galnodor.com/SD/InsertaBitacoraEnc")>
    Function InsertaBitacoraEnc(BitacoraEnc As clsEncBitacora) As clsResultado
    <OperationContract(Action:="http://Galnodor.com/SD/InsertaBitacoraDet")>
    Function InsertaBitacoraDet(BitacoraDet As clsDetBitacora) As clsResultado
    <OperationContract(Action:="http://Galnodor.com/SD/ActualizaBitacoraEnc")>
    Function ActualizaBitacoraEnc(Clave As String, Estatus As Integer) As clsResultado
End Interface
