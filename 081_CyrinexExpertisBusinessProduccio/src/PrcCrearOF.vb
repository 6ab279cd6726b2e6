Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Batch process that groups the input into production order headers and creates each order in its
''' own subprocess. It returns the LogProcess with the created orders and the errors.
''' </summary>
Public Class PrcCrearOF
    Inherits Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcCrearOF, General.LogProcess)
    ''' <summary>
    ''' The for-each subprocess uses Continue, so a failing order is logged and the remaining orders
    ''' are still created.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCrearOF)(AddressOf DatosIniciales)

        ' Añado un task "potente" que analiza las distintas agrupaciones
        ' y obtiene un array de OFCab con los datos de la cabecera de cada una de las OFs
        Me.AddTask(Of DataPrcCrearOF, OFCab())(AddressOf ProcesoOF.AgruparPorArticulo)

        ' Los ordeno para que vayan de mayor a menor nivel y no tenga problemas
        Me.AddTask(Of OFCab())(AddressOf ProcesoOF.Ordenar)

        ' Creo un subproceso que genere todas las of para cada registro del array OfCab()
        Me.AddForEachTask(Of PrcCrearOrdenFabricacion)(BusinessProcesses.OnExceptionBehaviour.Continue)

        ' Puedo guardarme el resultado del proceso para cada of creada
        Me.AddTask(Of Object, General.LogProcess)(AddressOf Resultado)

    End Sub
    <Task()> Public Shared Sub DatosIniciales(ByVal data As DataPrcCrearOF, ByVal services As ServiceProvider)
        ' This is registered first so ProcessInfoOF is available to the grouping and ordering
        ' tasks that follow.
        services.RegisterService(New ProcessInfoOF(data.AgruparPorArticuloAlmacen))
    End Sub

    <Task()> Public Shared Function Resultado(ByVal data As Object, ByVal services As ServiceProvider) As General.LogProcess
        ' The incoming data is ignored; the result is whatever the subprocesses wrote into the
        ' registered LogProcess.
        Return services.GetService(Of General.LogProcess)()
    End Function

End Class
