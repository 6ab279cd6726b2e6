' Turns an AsientoCab header into a journal document and adds its lines through tasks that run in
' registration order. Per item, a credit goes to the financial-income account for any nonzero
' ARepercutirA, a credit goes to the customer's bills-in-collection account for ImporteA, and a
' debit goes to the bank for both amounts. With bank grouping, the debit is instead one line at
' the last item, using the header's ImporteBanco. All three line tasks overwrite the same items'
' account, description and document number just before building each line. For example, ImporteA
' 100 and ARepercutirA 5 give credits of 5 and 100 and a debit of 105.
Option Compare Text
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General


Namespace Global.Cyrinex.Expertis.Business.Financiero

Public Class PrcCrearAsientoCobroAutoNegociado
    Inherits Process(Of AsientoCab)

#Region "Registro de Tareas"


    ''' <summary>
    ''' Order matters: the document must exist before any line task, and AñadirAResultado runs only
    ''' after all three line tasks have added their lines.
    ''' </summary>
    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ApunteHaberIngresoFinanciero)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ApunteHaberEfectosGestionCobros)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ApunteDebeBanco)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)

    End Sub

#End Region

#Region "Tareas Finales"

    <TaskAttribute()> _
    Public Shared Sub ApunteHaberIngresoFinanciero(ByVal Doc As DocumentoAsientoContable, _
     ByVal services As ServiceProvider)

        Dim parCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim parInfo As MonedaInfo = parCache.MonedaA

        For Each Ctr As ElementoContabilizar In Doc.AsientoCabecera.Items

            ' A null repercussion amount counts as zero, so only items with a real nonzero amount
            ' get an income line.
            If Nz(Ctr.Row("ARepercutirA"), 0) <> 0 Then
                Ctr.NDocumento = Ctr.Row("NFactura") & String.Empty

                Dim Par As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
                Ctr.IDCContable = Par.CuentaIngresoFinanciero

                Ctr.DescApunte = Doc.AsientoCabecera.DescApunte
                Ctr.DescApunte &= " Remesa." & Ctr.Row("IDRemesa")

                ' The amount is turned into its A and B values using the exchange rates of the
                ' MonedaA currency from the cache.
                Dim vAyB As New ValoresAyB(CDbl(Nz(Ctr.Row("ARepercutirA"), 0)), parInfo.ID, parInfo.CambioA, parInfo.CambioB)
                Dim importes As fImporte = ProcessServer.ExecuteTask(Of _
                ValoresAyB, fImporte) _
                 (AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, _
                  vAyB, services)

                ' The line is built from the item right after its account, description and invoice
                ' number were set for this task.
                Dim apunte As New Apunte(Ctr)
                apunte.ImporteApunteA = importes.ImporteA
                apunte.ImporteApunteB = importes.ImporteB
                apunte.DH = "H"

                Dim data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento) _
                (AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data, services)
            End If

        Next

    End Sub

    <TaskAttribute()> _
    Public Shared Sub ApunteHaberEfectosGestionCobros(ByVal Doc As DocumentoAsientoContable, _
     ByVal services As ServiceProvider)

        Dim parCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim parInfo As MonedaInfo = parCache.MonedaA

        Dim ClientesCache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
        Dim ParCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        For Each Item As ElementoContabilizar In Doc.AsientoCabecera.Items

            ' A customer's own bills account is used when set; when it is null, or the item has no
            ' customer, the parameter default is used.
            If Length(Item.Row("IDCliente")) > 0 Then
                Dim ClienteInfo As ClienteInfo = ClientesCache.GetEntity(Item.Row("IDCliente"))
                Item.IDCContable = Nz(ClienteInfo.CCEfectosGestionCobros, ParCont.CuentaEfectosGestionCobros)
            Else
                Item.IDCContable = ParCont.CuentaEfectosGestionCobros
            End If

            Item.DescApunte = Doc.AsientoCabecera.DescApunte
            Item.NDocumento = Item.Row("NFactura") & String.Empty
            Item.DescApunte &= " Remesa." & Item.Row("IDRemesa")

            ' Every item gets this credit for its full ImporteA, with null taken as zero, whether
            ' or not it had an income line.
            Dim vAyB As New ValoresAyB(CDbl(Nz(Item.Row("ImporteA"), 0)), parInfo.ID, parInfo.CambioA, parInfo.CambioB)
            Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte) _
             (AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, _
              vAyB, services)

            Dim apunte As New Apunte(Item)
            apunte.ImporteApunteA = importes.ImporteA
            apunte.ImporteApunteB = importes.ImporteB
            apunte.DH = "H"

            Dim data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunte)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento) _
            (AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, _
             data, services)
        Next

    End Sub

    <TaskAttribute()> _
   Public Shared Sub ApunteDebeBanco(ByVal Doc As DocumentoAsientoContable, _
     ByVal services As ServiceProvider)

        ' mCont counts the items visited, so mCont equal to Items.Count marks the last item.
        Dim mCont As Integer
        ' Cta lives outside the loop, so an item with no usable bank keeps the previous item's
        ' account, and it is Nothing until a bank is found.
        Dim Cta As String

        Dim CacheBanco As EntityInfoCache(Of BancoPropioInfo) = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()

        ' The header is used as an AsientoCabDatosBanco, whose grouping flag and bank totals drive
        ' this task.
        Dim AsientoCabBanco As AsientoCabDatosBanco = Doc.AsientoCabecera

        Dim parCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim parInfo As MonedaInfo = parCache.MonedaA

        For Each Item As ElementoContabilizar In Doc.AsientoCabecera.Items
            mCont += 1
            ' Without grouping, every item makes a line; with grouping, only the last one does.
            ' For three grouped items, only the third passes.
            Dim CrNuevoApunte As Boolean = (Not AsientoCabBanco.AgruparPorBanco OrElse _
                                           (AsientoCabBanco.AgruparPorBanco AndAlso _
                                           Doc.AsientoCabecera.Items.Count = mCont))

            If Length(Item.Row("IDBancoPropio")) > 0 Then
                Dim BancoDestinoInfo As BancoPropioInfo = CacheBanco.GetEntity(Item.Row("IDBancoPropio"))
                If Length(BancoDestinoInfo.IDBancoPropio) > 0 Then Cta = BancoDestinoInfo.CContable
            End If

            ' Bank lines take the remittance ID as their document number, not the invoice number
            ' used by the credit lines.
            Item.NDocumento = Item.Row("IDRemesa") & String.Empty
            Item.IDCContable = Cta
            Item.DescApunte = Doc.AsientoCabecera.DescApunte
            Item.DescApunte &= " Remesa." & Item.Row("IDRemesa")

            Dim ImporteDelPago As Double = 0
            If AsientoCabBanco.AgruparPorBanco AndAlso _
             Doc.AsientoCabecera.Items.Count = mCont Then
                ' The grouped amount comes from the header's ImporteBanco as given and is not
                ' summed from the items here.
                ImporteDelPago = AsientoCabBanco.ImporteBanco
            ElseIf AsientoCabBanco.AgruparPorBanco = False Then
                ' This adds both credits of the item, so the debit balances them: 100 plus 5 gives
                ' 105.
                ImporteDelPago = Nz(Item.Row("ImporteA"), 0) + _
                 Nz(Item.Row("ARepercutirA"), 0)
            End If

            If CrNuevoApunte Then

                Dim vAyB As New ValoresAyB(ImporteDelPago, parInfo.ID, parInfo.CambioA, parInfo.CambioB)
                Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte) _
                 (AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, _
                  vAyB, services)

                Dim apunte As New Apunte(Item)
                apunte.ImporteApunteA = importes.ImporteA
                apunte.ImporteApunteB = importes.ImporteB
                apunte.DH = "D"

                ' The foreign-currency amount is set only on a grouped line and only when the
                ' header has one.
                If AsientoCabBanco.AgruparPorBanco AndAlso _
                AsientoCabBanco.ImporteTotalDivisaBanco IsNot Nothing Then
                    apunte.ImpDivisa = AsientoCabBanco.ImporteTotalDivisaBanco
                End If

                Dim data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento) _
                (AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, _
                 data, services)

            End If
        Next
    End Sub


#End Region


End Class
End Namespace
