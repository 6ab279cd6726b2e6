' Posts payment effects. The outer process loads initial data, builds entry headers, checks there
' is something to post, runs PrcCrearAsientoEfectos once per header and then gathers the result.
' For each header, the inner process creates an accounting document, adds lines through
' CuentaProveedor and then CuentaBanco, and adds the document to the result. CuentaProveedor turns
' each row item with a nonzero ImporteA into one line, using the template for type CuentaProveedor
' and method Efectos.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Proceso que contabiliza los efectos
''' </summary>
Partial Public Class PrcContabilizacionEfectos
  Inherits Process(Of DataPrcContabilizacionEfectos, ResultContabilizacion)

  Public Overrides Sub RegisterTasks()
    Me.AddTask(Of DataPrcContabilizacionEfectos)(AddressOf ProcesoContabilizacion.DatosIniciales)
    Me.AddTask(Of DataPrcContabilizacionEfectos, AsientoCab())(AddressOf PrepararDatosContabilizar)
    Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
    Me.AddForEachTask(Of PrcCrearAsientoEfectos)()
    Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
  End Sub

End Class

Partial Public Class PrcCrearAsientoEfectos
  Inherits Process(Of AsientoCab)

  Public Overrides Sub RegisterTasks()
    Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
    Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProveedor)
    Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
    Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
  End Sub

  ''' <summary>
  ''' Nothing is posted when that template is missing. Currency A from MonedaCache supplies the
  ''' currency id and the exchange rates used to derive both amounts.
  ''' </summary>
  <TaskAttribute()> _
  Public Shared Sub CuentaProveedor(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
    Dim plantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaProveedor", "Efectos")
    Dim apunteCuentaClientes As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, plantilla, services)
    If apunteCuentaClientes IsNot Nothing Then
      Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
      Dim mda As MonedaInfo = cache.MonedaA
      Dim item As ElementoContabilizar

      For Each item In Doc.AsientoCabecera.Items

        ' A null ImporteA counts as 0, so rows with a zero or missing amount produce no line.
        If (Nz(item.Row("ImporteA"), 0)) <> 0 Then
          ' The row's own Cuenta overrides the template account, and the remittance id becomes the
          ' document number. The description is the header text followed by the template text,
          ' which SustituirCampoValorDescApunte then rewrites.
          item.IDCContable = CStr(Nz(item.Row("Cuenta"), apunteCuentaClientes.IDCContable))
          item.NDocumento = item.Row("IDRemesa") & String.Empty
          item.DescApunte = Doc.AsientoCabecera.DescApunte
          item.DescApunte = item.DescApunte & apunteCuentaClientes.DescApunte
          ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
          Dim val2 As ValoresAyB = New ValoresAyB(CDbl(Nz(item.Row("ImporteA"), 0)), mda.ID, mda.CambioA, mda.CambioB)

          Dim imp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, val2, services)

          ' The constructor copies the item's year and account, which triggers the chart lookup.
          ' The converted amounts and the template's DH are set afterwards.
          Dim apunteCliente As New Apunte(item)
          apunteCliente.ImporteApunteA = imp.ImporteA
          apunteCliente.ImporteApunteB = imp.ImporteB
          apunteCliente.DH = apunteCuentaClientes.DH
          Dim data2 As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunteCliente)
          ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)

        End If
      Next
    End If
  End Sub

End Class
