' Defines the EDI integration process and the data holders it uses. prcIntegrarEDI takes a list of
' integer ids and sets up two logs. It groups the ids into a DatosProcesoIntegracionEDI, creates
' sales programs and orders from it, and runs the cleanup tasks of FuncionesIntegracionEDI. It
' returns a LogProcessEDI built from what the plain LogProcess recorded. The data classes are
' serializable carriers: two keep a Hashtable of column defaults, and the others keep observation
' text or a file line with its EDI format.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class prcIntegrarEDI
    Inherits Engine.BE.BusinessProcesses.Process(Of List(Of Integer), LogProcessEDI)

    ''' <summary>
    ''' Tasks are added in this order. The type arguments give each task's input and, where present,
    ''' its output; the cleanup tasks take Object and read their headers from the services.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of List(Of Integer))(AddressOf DatosIniciales)
        Me.AddTask(Of List(Of Integer), DatosProcesoIntegracionEDI)(AddressOf FuncionesIntegracionEDI.AgruparPedidosEDI)
        Me.AddTask(Of DatosProcesoIntegracionEDI)(AddressOf FuncionesIntegracionEDI.IntegrarProgramaVenta)
        Me.AddTask(Of DatosProcesoIntegracionEDI)(AddressOf FuncionesIntegracionEDI.IntegrarPedidoVenta)
        Me.AddTask(Of Object)(AddressOf FuncionesIntegracionEDI.GestionarPedidosConfirmados)
        Me.AddTask(Of Object)(AddressOf FuncionesIntegracionEDI.GestionarProgramasSinConfirmar)
        Me.AddTask(Of Object)(AddressOf FuncionesIntegracionEDI.EliminarPedidosEDI)
        Me.AddTask(Of Object, LogProcessEDI)(AddressOf ResultadoLog)
    End Sub

    ''' <summary>
    ''' Registers an empty LogProcess and LogProcessEDI in the shared services before any creation
    ''' runs, so ResultadoLog can find both.
    ''' </summary>
    <Task()> Public Shared Sub DatosIniciales(ByVal pedidos As List(Of Integer), ByVal services As ServiceProvider)
        services.RegisterService(New LogProcess)
        services.RegisterService(New LogProcessEDI)
    End Sub

    ''' <summary>
    ''' Copies every element recorded in the plain LogProcess into the EDI log as a
    ''' LogProcessEDIItem, using IDElement as ID and NElement as the counter, and tags each one
    ''' Programa. If the EDI log is missing from services, it is returned as found, which may be
    ''' Nothing.
    ''' </summary>
    <Task()> Public Shared Function ResultadoLog(ByVal obj As Object, ByVal services As ServiceProvider) As LogProcessEDI

        Dim oLogProcess As LogProcessEDI = services.GetService(Of LogProcessEDI)
        If Not oLogProcess Is Nothing Then
            Dim logPro As LogProcess = services.GetService(Of LogProcess)
            If Not logPro Is Nothing Then
                For Each element As CreateElement In logPro.CreatedElements
                    Dim li As New LogProcessEDIItem()
                    li.ID = CType(element.IDElement, String)
                    li.Contador = element.NElement
                    li.TipoDocumento = enumTipoDocumentoCreado.Programa
                    oLogProcess.LogProcessItems.Add(li)
                Next
            End If
        End If
        Return oLogProcess
    End Function

End Class

''' <summary>
''' Both lists start empty, so the Integrar tasks can read Count on a fresh instance.
''' </summary>
Public Class DatosProcesoIntegracionEDI
    Public PedidosEDI As New List(Of PedCabEDI)
    Public ProgramasEDI As New List(Of ProgramaCabEDI)
End Class

<Serializable()> _
Public Class dataEDIPedidoVentaCabecera
    ''' <summary>
    ''' Keyed by column name with each field's starting value: DBNull for texts and ids, and 0 for
    ''' Estado, the quantities, IDUltimoAlbaran and the two address ids. Keys are case-sensitive,
    ''' because Hashtable uses default string equality whatever Option Compare says. Set values
    ''' through the indexer, since Add on an existing key throws.
    ''' </summary>
    Public Campos As Hashtable
    Public Sub New()
        Campos = New Hashtable
        Campos.Add("ClaveEDI", DBNull.Value)
        Campos.Add("CompradorEDI", DBNull.Value)
        Campos.Add("EmisorEDI", DBNull.Value)
        Campos.Add("Receptor", DBNull.Value)
        Campos.Add("IDConsignatario", DBNull.Value)
        Campos.Add("Estado", 0)
        Campos.Add("PedidoCliente", DBNull.Value)
        Campos.Add("FechaPedido", DBNull.Value)
        Campos.Add("FechaEntrega", DBNull.Value)
        Campos.Add("PedidoAbierto", DBNull.Value)
        Campos.Add("Departamento", DBNull.Value)
        Campos.Add("Sucursal", DBNull.Value)
        Campos.Add("Muelle", DBNull.Value)
        Campos.Add("PuntoDescarga", DBNull.Value)
        Campos.Add("IDUltimoAlbaran", 0)
        Campos.Add("QContratada", 0)
        Campos.Add("QAcumuladaPrograma", 0)
        Campos.Add("QAcumuladaRecibida", 0)
        Campos.Add("IDCliente", DBNull.Value)
        Campos.Add("IDGrupo", DBNull.Value)
        Campos.Add("IDDireccionEnvio", 0)
        Campos.Add("IDPrograma", DBNull.Value)
        Campos.Add("IDPedido", DBNull.Value)
        Campos.Add("QAcumuladaRetrasada", 0)
        Campos.Add("IDArticulo", DBNull.Value)
        Campos.Add("Errores", DBNull.Value)
        Campos.Add("Texto", DBNull.Value)
        Campos.Add("IDConsignatarioFactura", DBNull.Value)
        Campos.Add("IDDireccionFactura", 0)
        Campos.Add("FuncionPedido", DBNull.Value)
        Campos.Add("IDFormaPago", DBNull.Value)
        Campos.Add("Vendedor", DBNull.Value)
        Campos.Add("IDCondicionEnvio", DBNull.Value)
        Campos.Add("IDCondicionPago", DBNull.Value)
        Campos.Add("ObservacionesComerciales", DBNull.Value)
    End Sub
End Class

<Serializable()> _
Public Class dataEDIPedidoVentaCabeceraObservaciones
    Public ClaveEDI As String
    Public IDPedidoEDI As Integer
    Public Texto As String
    Public Sub New()
    End Sub
End Class

<Serializable()> _
Public Class dataEDIPedidoVentaLinea
    ''' <summary>
    ''' Same scheme for lines: 0 for IDPedidoEDI, QProgramada, Precio and Factor, and DBNull
    ''' elsewhere.
    ''' </summary>
    Public Campos As Hashtable
    Public Sub New()
        Campos = New Hashtable
        Campos.Add("ClaveEDI", DBNull.Value)
        Campos.Add("ClaveLineaEDI", DBNull.Value)
        Campos.Add("IDPedidoEDI", 0)
        Campos.Add("IDAlmacen", DBNull.Value)
        Campos.Add("RefCliente", DBNull.Value)
        Campos.Add("RefEAN", DBNull.Value)
        Campos.Add("DUN14", DBNull.Value)
        Campos.Add("Revision", DBNull.Value)
        Campos.Add("DescRefCliente", DBNull.Value)
        Campos.Add("FechaEntrega", DBNull.Value)
        Campos.Add("QProgramada", 0)
        Campos.Add("IDEstadoEDI", DBNull.Value)
        Campos.Add("IDUDMedida", DBNull.Value)
        Campos.Add("Precio", 0)
        Campos.Add("Factor", 0)
        Campos.Add("Muelle", DBNull.Value)
        Campos.Add("PuntoDescarga", DBNull.Value)
        Campos.Add("Texto", DBNull.Value)
        Campos.Add("IDArticulo", DBNull.Value)
        Campos.Add("DescArticulo", DBNull.Value)
        Campos.Add("Errores", DBNull.Value)
        Campos.Add("IDCliente", DBNull.Value)
        Campos.Add("IDTipoIva", DBNull.Value)
    End Sub
End Class

<Serializable()> _
Public Class dataEDIPedidoVentaLineaObservaciones
    Public ClaveEDI As String
    Public ClaveLineaEDI As String
    Public IDPedidoEDI As Integer
    Public Texto As String
    Public Sub New()
    End Sub
End Class

<Serializable()> _
Public Class dataFicheroCabecera
    ''' <summary>
    ''' A line of an EDI file, stored with the format it belongs to.
    ''' </summary>
    Public Linea As String
    Public formato As enumFormatosEDI
    Public Sub New(ByVal Linea As String, ByVal Formato As enumFormatosEDI)
        Me.Linea = Linea
        Me.formato = Formato
    End Sub
End Class

<Serializable()> _
Public Class dataFicheroLinea
    Public Linea As String
    ''' <summary>
    ''' SortedList keeps its entries ordered by key.
    ''' </summary>
    Public args As SortedList
    Public formato As enumFormatosEDI
    Public Sub New(ByVal Linea As String, ByVal args As SortedList, ByVal formato As enumFormatosEDI)
        Me.Linea = Linea
        Me.args = args
        Me.formato = formato
    End Sub
End Class
