' Builds the accounting entries for automatic collections of negotiated, advanced and discounted
' remittances. Each entry process first gets a document from
' ProcesoContabilizacion.CrearDocumentoAsientoContable, then adds its lines, then passes it to
' AñadirAResultado. For discounted remittances, the bank is debited and each collected item is
' credited to a customer or bill account. Lines carry amounts in currency A and B, computed by
' NegocioGeneral.MantenimientoValoresImporteAyB.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class PrcContabilizacionCobroAutoNegociado
    Inherits Process(Of DataPrcContabilizacionCobroAutomatico)

    ''' <summary>
    ''' Same two steps as the discounted variant: build the grouped entry headers, then run the
    ''' negotiated entry process once per header.
    ''' </summary>
    Public Overloads Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionCobroAutomatico, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoCobroAutoNegociado)()
    End Sub
End Class

Partial Public Class PrcCrearAsientoCobroAutoAnticipado
    Inherits Process(Of AsientoCab)

    ''' <summary>
    ''' Each anticipated-collection header gets a new document, the advance bank line and the bank
    ''' line, in that order, before it is added to the result.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBancoAnticipo)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

End Class

''' <summary>
''' Runs once per AsientoCab produced by
''' PrcContabilizacionCobroAutoDescontado.PrepararDatosContabilizar.
''' </summary>
Public Class PrcCrearAsientoCobroAutoDescontado
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        ' The debit lines are added before the credit lines, so the bank line comes first in the
        ' entry.
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ApunteDebeBancoEfectos)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ApunteHaberClienteEfectos)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Adds the debit lines on the bank account for discounted bills. With AgruparPorBanco, only
    ''' the last item adds a line, for the header's ImporteBanco; otherwise each item adds a line
    ''' for its own ImporteA.
    ''' </summary>
    <Task()> Public Shared Sub ApunteDebeBancoEfectos(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim cMoneda As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonedaA As MonedaInfo = cMoneda.MonedaA
        Dim AsientoCabDatos As AsientoCabDatosBanco
        Dim blnUltimaLineaRemesa As Boolean
        AsientoCabDatos = Doc.AsientoCabecera
        Dim iNum As Integer
        For Each oDatoB As ElementoContabilizar In Doc.AsientoCabecera.Items
            iNum = iNum + 1
            ' Only a grouped header that is not on its last item skips the line. For example, a
            ' grouped header with three items gives False, False, True.
            If (AsientoCabDatos.AgruparPorBanco _
                AndAlso Not (AsientoCabDatos.AgruparPorBanco AndAlso Doc.AsientoCabecera.Items.Count = iNum)) _
            Then
                blnUltimaLineaRemesa = False
            Else
                blnUltimaLineaRemesa = True
            End If
            oDatoB.NDocumento = oDatoB.Row("IDRemesa") & String.Empty
            ' The header is cast to AsientoCabDatosBanco, so any other header type fails here.
            oDatoB.IDCContable = CType(Doc.AsientoCabecera, AsientoCabDatosBanco).IDCContableBanco
            oDatoB.DescApunte = Doc.AsientoCabecera.DescApunte

            Dim dblImporte As Double = 0
            ' A grouped header uses the total stored on it rather than the row amount, so the
            ' earlier items add nothing.
            If (AsientoCabDatos.AgruparPorBanco _
                AndAlso Doc.AsientoCabecera.Items.Count = iNum) Then
                dblImporte = AsientoCabDatos.ImporteBanco
            ElseIf Not AsientoCabDatos.AgruparPorBanco Then
                dblImporte = Nz(oDatoB.Row("ImporteA"), 0)
            End If
            If blnUltimaLineaRemesa Then
                Dim oVal As ValoresAyB = New ValoresAyB(dblImporte, oMonedaA.ID, oMonedaA.CambioA, oMonedaA.CambioB)
                Dim mImporte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oVal, services)
                Dim ApunteBanco As Apunte
                ApunteBanco = New Apunte(oDatoB)
                ApunteBanco.ImporteApunteA = mImporte.ImporteA
                ApunteBanco.ImporteApunteB = mImporte.ImporteB
                ApunteBanco.DH = "D"
                ' The currency amount is set only for grouped headers whose
                ' ImporteTotalDivisaBanco has a value.
                If AsientoCabDatos.AgruparPorBanco AndAlso AsientoCabDatos.ImporteTotalDivisaBanco.HasValue Then ApunteBanco.ImpDivisa = AsientoCabDatos.ImporteTotalDivisaBanco
                Dim oData As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, ApunteBanco)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, oData, services)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds one credit line per item, for its ImporteA. These lines balance the bank debits added
    ''' by ApunteDebeBancoEfectos.
    ''' </summary>
    <Task()> Public Shared Sub ApunteHaberClienteEfectos(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim CuentaContableClienteEfecto As String
        Dim cMoneda As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonedaA As MonedaInfo = cMoneda.MonedaA
        Dim CParamentroContabilizacion As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim ciCliente As EntityInfoCache(Of Negocio.ClienteInfo) = services.GetService(Of EntityInfoCache(Of Negocio.ClienteInfo))()
        For Each oDatoB As ElementoContabilizar In Doc.AsientoCabecera.Items
            ' The account depends on the customer and on TipoAsientoRemesa.
            If Length(oDatoB.Row("IDCliente")) > 0 Then
                Dim oCliente As Negocio.ClienteInfo = ciCliente.GetEntity(oDatoB.Row("IDCliente"))
                Select Case CParamentroContabilizacion.TipoAsientoRemesa
                    Case BusinessEnum.enumTipoAsientoRemesa.AsientoUnicoRemesa
                        ' The row's own CContable takes priority over the customer's account.
                        If Length(oDatoB.Row("CContable")) > 0 Then
                            CuentaContableClienteEfecto = oDatoB.Row("CContable")
                        Else
                            CuentaContableClienteEfecto = oCliente.CCCliente
                        End If
                    Case BusinessEnum.enumTipoAsientoRemesa.AsientoPorTipoEfecto
                        ' Falls back to the general bill account when the customer has no bill
                        ' account.
                        CuentaContableClienteEfecto = Nz(oCliente.CCEfectosCliente, CParamentroContabilizacion.CuentaEfectos)
                End Select
            Else
                ' Rows without a customer always go to the general bill account.
                CuentaContableClienteEfecto = CParamentroContabilizacion.CuentaEfectos
            End If
            ' The credit side is numbered by invoice, while the bank side is numbered by
            ' remittance.
            oDatoB.NDocumento = oDatoB.Row("NFactura") & String.Empty
            oDatoB.IDCContable = CuentaContableClienteEfecto
            oDatoB.DescApunte = Doc.AsientoCabecera.DescApunte
            Dim oValores As ValoresAyB = New ValoresAyB(Nz(oDatoB.Row("ImporteA"), 0), oMonedaA.ID, oMonedaA.CambioA, oMonedaA.CambioB)
            Dim mImporte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oValores, services)
            Dim ApunteHaber As Apunte
            ApunteHaber = New Apunte(oDatoB)
            ApunteHaber.ImporteApunteA = mImporte.ImporteA
            ApunteHaber.ImporteApunteB = mImporte.ImporteB
            ApunteHaber.DH = "H"
            Dim oData As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, ApunteHaber)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, oData, services)
        Next
    End Sub

End Class
