' Builds an accounting entry that pairs a set of items with a bank counterpart. The registered
' tasks run in order: the header becomes a DocumentoAsientoContable, one line is posted per item
' against the "CuentaVarios" template, the bank lines follow from the "CuentaBanco" template, and
' the document is added to the result. Both posting tasks look up their template in the "Varios"
' group, take currency A from the MonedaCache service to work out amounts A and B, and change the
' header's items before creating each Apunte. CuentaBanco needs the header to be an
' AsientoCabVarios.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.[Global]

Public Class PrcCrearAsientoVarios
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        ' The first task produces the document that the remaining tasks receive, so it must stay
        ' first.
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaVarios)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CuentaVarios(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dataCuenta As ProcesoContabilizacion.DataGetInfoPlantilla = New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaVarios", "Varios")
        Dim InfoPlantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataCuenta, services)

        If InfoPlantilla IsNot Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaInfo As MonedaInfo = MonedaCache.MonedaA

            For Each oElement As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' A null ImporteA counts as 0, so items without an amount get no line here.
                If Nz(oElement.Row("ImporteA"), 0) <> 0 Then
                    ' Se mantiene la cuenta del elemento si lo hubiera
                    If Length(oElement.IDCContable) = 0 Then oElement.IDCContable = InfoPlantilla.IDCContable
                    oElement.DescApunte = Doc.AsientoCabecera.DescApunte
                    ' The description is the header text followed by the template text;
                    ' placeholders in it are then replaced by SustituirCampoValorDescApunte.
                    oElement.DescApunte = oElement.DescApunte & InfoPlantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, oElement, services)
                    ' Concatenating String.Empty forces the IDObra value into a string for the
                    ' document number.
                    oElement.NDocumento = oElement.Row("IDObra") & String.Empty

                    ' The item amount is passed with currency A's ID and both exchange rates, and
                    ' MantenimientoValoresImporteAyB returns the matching A and B amounts.
                    Dim AyB As ValoresAyB = New ValoresAyB(Nz(oElement.Row("ImporteA"), 0), MonedaInfo.ID, MonedaInfo.CambioA, MonedaInfo.CambioB)
                    Dim ImportesAyB As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)

                    Dim obj As Apunte = New Apunte(oElement)
                    obj.ImporteApunteA = ImportesAyB.ImporteA
                    obj.ImporteApunteB = ImportesAyB.ImporteB
                    ' The debit or credit side comes from the template, not from the item.
                    obj.DH = InfoPlantilla.DH

                    Dim data As ProcesoContabilizacion.DataCrearApunteEnDocumento = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, obj)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data, services)
                End If
            Next
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim nApuntes As Integer
        Dim dataCuenta As ProcesoContabilizacion.DataGetInfoPlantilla = New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaBanco", "Varios")
        Dim InfoPlantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataCuenta, services)

        If InfoPlantilla IsNot Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaInfo As MonedaInfo = MonedaCache.MonedaA

            Dim objCabVarios As AsientoCabVarios = DirectCast(Doc.AsientoCabecera, AsientoCabVarios)

            For Each oElement As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' nApuntes is a 1-based count of items visited, so it equals Items.Count only on
                ' the last item.
                nApuntes = nApuntes + 1

                ' With three items and grouping, bPenultimo is False, False, True. Without
                ' grouping it is True for each item.
                Dim bPenultimo As Boolean = Not objCabVarios.AgruparPorBanco OrElse (objCabVarios.AgruparPorBanco AndAlso (Doc.AsientoCabecera.Items.Count() = nApuntes))

                If bPenultimo Then
                    'No agrupo por banco o es el ultimo apunte

                    If Length(objCabVarios.IDCContableBanco) > 0 Then
                        oElement.IDCContable = objCabVarios.IDCContableBanco
                    Else
                        oElement.IDCContable = InfoPlantilla.IDCContable
                    End If
                    oElement.DescApunte = Doc.AsientoCabecera.DescApunte
                    oElement.DescApunte = oElement.DescApunte & InfoPlantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, oElement, services)
                    If (objCabVarios.AgruparPorBanco AndAlso (Doc.AsientoCabecera.Items.Count() = nApuntes)) Then
                        ' When grouping, the single line carries ImporteTotal, and ImporteBancoB
                        ' is left unchanged.
                        Doc.ImporteBancoA = objCabVarios.ImporteTotal
                    ElseIf Not objCabVarios.AgruparPorBanco Then
                        ' Without grouping, the bank amounts copy the item's own A and B amounts,
                        ' with nulls read as 0.
                        Doc.ImporteBancoA = Nz(oElement.Row("ImporteA"), 0)
                        Doc.ImporteBancoB = Nz(oElement.Row("ImporteB"), 0)
                    End If

                    ' Only ImporteBancoA feeds the conversion, so the line's B amount is
                    ' recalculated from A rather than taken from ImporteBancoB.
                    Dim AyB As ValoresAyB = New ValoresAyB(Doc.ImporteBancoA, MonedaInfo.ID, MonedaInfo.CambioA, MonedaInfo.CambioB)
                    Dim ImportesAyB As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)

                    Dim obj As Apunte = New Apunte(oElement)
                    ' The side again comes from the template, so it should be the opposite of the
                    ' CuentaVarios side for the entry to balance.
                    obj.DH = InfoPlantilla.DH
                    obj.ImporteApunteA = ImportesAyB.ImporteA
                    obj.ImporteApunteB = ImportesAyB.ImporteB

                    Dim data As ProcesoContabilizacion.DataCrearApunteEnDocumento = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, obj)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data, services)
                End If

            Next
        End If
    End Sub

End Class
