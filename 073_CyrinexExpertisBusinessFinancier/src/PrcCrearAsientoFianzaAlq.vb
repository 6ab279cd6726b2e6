' Builds an accounting entry for a rental deposit ("Fianza") from an AsientoCab. RegisterTasks
' first turns the header into a DocumentoAsientoContable, then runs CuentaCliente, CuentaBanco and
' CuentaARepercutir, and ends with AñadirAResultado. Each account task reads its own template
' under the group "Fianza", walks every item of Doc.AsientoCabecera, builds an Apunte from it and
' appends that Apunte to the document. The items are changed in place (IDCContable, DescApunte),
' so each task sees what the earlier ones wrote. When a template is not found, that task adds no
' lines.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class PrcCrearAsientoFianzaAlq
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        ' The document returned here is the object every later task receives. AñadirAResultado is
        ' registered last, so it runs after all the lines have been added.
        MyBase.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

        MyBase.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCliente)
        MyBase.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        MyBase.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaARepercutir)
        MyBase.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Writes one client line per item, using the amount in Importe and the debit or credit side
    ''' set by the "CuentaCliente" template.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaCliente(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim datos As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaCliente", "Fianza")

        ' Recuperamos los datos de la plantilla 
        Dim PlantillaInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo) _
            (AddressOf ProcesoContabilizacion.GetInfoPlantilla, datos, services)
        ' With no template, the items are left untouched and no client lines are written.
        If Not PlantillaInfo Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo

            MonedaA = MonedaCache.MonedaA

            Dim Apunte As Apunte
            Dim Data_CrearApunte As ProcesoContabilizacion.DataCrearApunteEnDocumento
            Dim valor As fImporte

            For Each dr As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' An account already on the item is kept. The template account only fills a blank
                ' one.
                If Length(dr.IDCContable) = 0 Then
                    dr.IDCContable = PlantillaInfo.IDCContable
                End If

                ' The description is rebuilt from the header plus the template text, which
                ' replaces anything left on the item. SustituirCampoValorDescApunte is then
                ' applied to the combined text.
                dr.DescApunte = Doc.AsientoCabecera.DescApunte
                'Concatenamos la descripción de la plantilla
                dr.DescApunte &= PlantillaInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, dr, services)

                ' The amount is taken in MonedaA, using its ID and its CambioA and CambioB rates.
                ' MantenimientoValoresImporteAyB returns the A and B figures that are copied onto
                ' the Apunte.
                Dim either As New ValoresAyB(Nz(dr.Row("Importe"), 0), MonedaA.ID, MonedaA.CambioA, MonedaA.CambioB)
                valor = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, either, services)
                Apunte = New Apunte(dr)
                Apunte.ImporteApunteA = valor.ImporteA
                Apunte.ImporteApunteB = valor.ImporteB
                ' The template decides the debit or credit side, so the code never sets the sign.
                Apunte.DH = PlantillaInfo.DH
                Data_CrearApunte = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, Data_CrearApunte, services)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes one bank line per item, using the account of the item's own bank (IDBancoPropio)
    ''' instead of a template account.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim datos As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaBanco", "Fianza")
        ' Recuperamos los datos de la plantilla 
        Dim PlantillaInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo) _
                   (AddressOf ProcesoContabilizacion.GetInfoPlantilla, datos, services)
        If Not PlantillaInfo Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo

            MonedaA = MonedaCache.MonedaA

            Dim Apunte As Apunte
            Dim Data_CrearApunte As ProcesoContabilizacion.DataCrearApunteEnDocumento
            Dim valor As fImporte
            Dim IDCContable As String
            Dim BancoCache As EntityInfoCache(Of BancoPropioInfo)
            Dim DatosBanco As BancoPropioInfo

            For Each dr As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' The account is reset for each item, so an item without a bank cannot inherit the
                ' previous item's account.
                IDCContable = String.Empty
                BancoCache = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()

                ' Without IDBancoPropio the account stays empty. It is still assigned at the next
                ' step, which overwrites whatever CuentaCliente put on the item.
                If Length(dr.Row("IDBancoPropio")) > 0 Then
                    DatosBanco = BancoCache.GetEntity(dr.Row("IDBancoPropio"))
                    If Length(DatosBanco.CContable) > 0 Then
                        IDCContable = DatosBanco.CContable
                    Else
                        ' A bank that has no CContable is reported through GenerateError.
                        ApplicationService.GenerateError("El Banco no tiene asociada una Cuenta Contable.")
                    End If
                End If

                dr.IDCContable = IDCContable

                dr.DescApunte = Doc.AsientoCabecera.DescApunte
                'Concatenamos la descripción de la plantilla
                dr.DescApunte &= PlantillaInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, dr, services)

                ' The bank line carries both amounts. For example, with Importe 1000 and
                ' ARepercutirA 210, the bank line gets 1210, which matches the client line (1000)
                ' plus the a-repercutir line (210).
                Dim vImporte As New ValoresAyB(Nz(dr.Row("Importe"), 0) + Nz(dr.Row("ARepercutirA"), 0), MonedaA.ID, MonedaA.CambioA, MonedaA.CambioB)
                valor = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vImporte, services)
                Apunte = New Apunte(dr)
                Apunte.ImporteApunteA = valor.ImporteA
                Apunte.ImporteApunteB = valor.ImporteB
                Apunte.DH = PlantillaInfo.DH
                Data_CrearApunte = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, Data_CrearApunte, services)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes an extra line only for the items that have an ARepercutirA amount, using the
    ''' "CuentaARepercutir" template account.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaARepercutir(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim datos As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaARepercutir", "Fianza")
        ' Recuperamos los datos de la plantilla 
        Dim PlantillaInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo) _
                   (AddressOf ProcesoContabilizacion.GetInfoPlantilla, datos, services)
        If Not PlantillaInfo Is Nothing Then
            Dim MonedaCache As MonedaCache
            Dim MonedaA As MonedaInfo

            Dim Apunte As Apunte
            Dim Data_CrearApunte As ProcesoContabilizacion.DataCrearApunteEnDocumento
            Dim valor As fImporte

            For Each dr As ElementoContabilizar In Doc.AsientoCabecera.Items

                MonedaCache = services.GetService(Of MonedaCache)()
                MonedaA = MonedaCache.MonedaA

                ' Items whose ARepercutirA is 0 get no line. They keep the account and description
                ' left by CuentaBanco.
                If Nz(dr.Row("ARepercutirA"), 0) <> 0 Then
                    ' The template account always replaces the bank account set earlier, unlike
                    ' CuentaCliente, which only fills a blank.
                    dr.IDCContable = PlantillaInfo.IDCContable

                    dr.DescApunte = Doc.AsientoCabecera.DescApunte
                    'Concatenamos la descripción de la plantilla
                    dr.DescApunte &= PlantillaInfo.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, dr, services)

                    ' The amount is ARepercutirA alone, converted to A and B in the same way as
                    ' the other lines. In the example above, this line gets 210.
                    Dim either As New ValoresAyB(dr.Row("ARepercutirA"), MonedaA.ID, MonedaA.CambioA, MonedaA.CambioB)
                    valor = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, either, services)
                    Apunte = New Apunte(dr)
                    Apunte.ImporteApunteA = valor.ImporteA
                    Apunte.ImporteApunteB = valor.ImporteB
                    Apunte.DH = PlantillaInfo.DH
                    Data_CrearApunte = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, Data_CrearApunte, services)
                End If
            Next
        End If
    End Sub

End Class
