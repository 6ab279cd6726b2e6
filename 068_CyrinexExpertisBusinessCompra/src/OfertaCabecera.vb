' Keeps purchase offer headers and registers their tasks for new rows, deletion, validation and
' update, plus field rules for the edit form and a routine that copies an offer. A header linked
' to a purchase request line writes back that line's QTramitada when it is deleted or its QOferta
' changes, so the request tracks how much is being handled through offers. On save, every update
' task works on the one DocumentoOferta that CrearDocumento builds first. Supplier lines and
' specifications are deleted ahead of the tasks that add them whenever the header is new or its
' article changed. Option Compare Text makes string comparisons here case-insensitive, including
' the article-change checks.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Public Class OfertaCabecera
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbOfertaCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Addnew"
    ''' <summary>
    ''' The base tasks run first, then default values, then the default counter, so the counter task
    ''' sees a row that already holds its defaults.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf ProcesoOfertaCompra.AsignarValoresPredeterminados)
        addnewProcess.AddTask(Of DataRow)(AddressOf ProcesoOfertaCompra.AsignarContadorPredeterminado)
    End Sub
#End Region
#Region "Delete"
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf DeleteOferta)
    End Sub
    ''' <summary>
    ''' Only offers carrying a request line touch the request; a manual offer is deleted with no
    ''' side effect on other tables.
    ''' </summary>
    <Task()> Public Shared Sub DeleteOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDLineaSolicitud")) > 0 Then
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ActualizarSolicitudDelete, data, services)
        End If
    End Sub
    ''' <summary>
    ''' Reopens the request line (Estado 0, dated today) and takes back the quantity this offer
    ''' held, converted into the request's units before it is subtracted from QTramitada.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarSolicitudDelete(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim objSolicitudLinea As New SolicitudCompraLinea
        Dim dtLinea As DataTable = objSolicitudLinea.SelOnPrimaryKey(dr("IDLineaSolicitud"))

        If Not dtLinea Is Nothing AndAlso dtLinea.Rows.Count > 0 Then
            dtLinea.Rows(0)("Estado") = 0
            dtLinea.Rows(0)("FechaEstado") = Date.Today

            Dim objCache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
            Dim objArticulo As ArticuloInfo = objCache.GetEntity(dtLinea.Rows(0)("IDArticulo"))
            ' The factor goes from the request line's IDUDCompra to the article's internal unit,
            ' so it uses the request's unit and not the offer's.
            Dim objDatos As New ArticuloUnidadAB.DatosFactorConversion(dtLinea.Rows(0)("IDArticulo"), dtLinea.Rows(0)("IDUDCompra"), objArticulo.IDUDInterna, True)
            Dim dblFactor As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, objDatos, services)
            ' Example: QTramitada 5, QOferta 8, factor 4 gives 5 - 8/4 = 3; with factor 0 the raw
            ' 8 is subtracted instead, avoiding a division by zero.
            If dblFactor <> 0 Then
                dtLinea.Rows(0)("QTramitada") -= dr("QOferta") / dblFactor
            Else
                dtLinea.Rows(0)("QTramitada") -= dr("QOferta")
            End If
            ' Any result under 1, including negatives and fractions such as 0.5, is stored as 0.
            If dtLinea.Rows(0)("QTramitada") < 1 Then dtLinea.Rows(0)("QTramitada") = 0
            objSolicitudLinea.Update(dtLinea)
        End If
    End Sub
#End Region
#Region "Validaciones"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Runs in this order: required fields, then number uniqueness, then the article lock for
        ' offers that come from a request.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidaDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarNumeroOferta)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarOfertaSolicitud)
    End Sub
    <Task()> Public Shared Sub ValidarNumeroOferta(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Checks only new rows that already have a number; uniqueness is per counter, so the same
        ' IdOferta under a different IDContador passes, and an offer with no counter is compared
        ' only against other offers without one.
        If data.RowState = DataRowState.Added AndAlso Length(data("IdOferta")) > 0 Then
            Dim dtOferta As DataTable
            Dim fOferta As New Filter
            fOferta.Add(New StringFilterItem("IdOferta", data("IdOferta")))
            If Length(data("IDContador")) > 0 Then
                fOferta.Add(New StringFilterItem("IDContador", data("IDContador")))
            Else
                fOferta.Add(New IsNullFilterItem("IDContador", True))
            End If
            dtOferta = New OfertaCabecera().Filter(fOferta)
            If Not dtOferta Is Nothing AndAlso dtOferta.Rows.Count > 0 Then ApplicationService.GenerateError("La oferta | ya existe.", Quoted(data("IdOferta")))
        End If
    End Sub
    <Task()> Public Shared Sub ValidaDatosObligatorios(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim strMensError As String
        Dim strColsError As String
        ' Uses Or, so all three fields are always checked. Example: with article and date both
        ' missing the message ends "Artículo, Fecha entrega"; with only the quantity missing it
        ' ends " Cantidad Ofertada", with a leading space.
        If Length(dr("IDArticulo")) = 0 Or Length(dr("QOferta")) = 0 Or Length(dr("FechaEntrega")) = 0 Then
            strMensError = AdminData.GetMessageText("Debe establecer valor los siguientes valores: ")
            If Length(dr("IDArticulo")) = 0 Then
                strColsError = AdminData.GetMessageText("Artículo")
            End If
            If Length(dr("QOferta")) = 0 Then
                If Len(strColsError) > 0 Then strColsError &= ","
                strColsError &= " " & AdminData.GetMessageText("Cantidad Ofertada")
            End If
            If Length(dr("FechaEntrega")) = 0 Then
                If Len(strColsError) > 0 Then strColsError &= ","
                strColsError &= " " & AdminData.GetMessageText("Fecha entrega")
            End If
            strMensError &= strColsError
            ' Raises a plain Exception with the composed text instead of going through
            ' ApplicationService.GenerateError.
            Throw New Exception(strMensError)
        End If
    End Sub
    <Task()> Public Shared Sub ValidarOfertaSolicitud(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' New rows have no original version, so the article lock applies only to existing offers
        ' that carry a request line.
        If data.RowState <> DataRowState.Added Then
            If data("IDArticulo") <> data("IDArticulo", DataRowVersion.Original) AndAlso _
                Length(data("IDLineaSolicitud")) > 0 Then
                ApplicationService.GenerateError("La oferta viene de una solicitud y no se puede modificar el artículo")
            End If
        End If
    End Sub
#End Region
#Region "Update"

    '0 - Manual
    '1 - Viene de solicitud de compra
    Public Enum enumOrigenOfertaCompra As Integer
        Manual = 0
        Solicitud = 1
        Obras = 2
        Mantenimiento = 3
        ' The offer processes also name a manual offer NoEspecificado and one of site works
        ' ObraDia; an offer copied from other offers is OfertaCompras.
        NoEspecificado = Manual
        ObraDia = Obras
        OfertaCompras = 4
    End Enum

    ''' <summary>
    ''' CrearDocumento must run first because each later task takes the DocumentoOferta it returns;
    ''' Comunes.UpdateDocument runs last, after every change to the header, its lines and the
    ''' request line.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of UpdatePackage, DocumentoOferta)(AddressOf CrearDocumento)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.AsignarContador)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf AsignarCentroGestion)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.TratarEstadoOferta)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf AsignarDecimalesLineas)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ActualizarProveedores)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.AñadirProveedores)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ActualizarEspecificaciones)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.AñadirEspecificaciones)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ActualizarQOfertadaLineasOferta)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf ActualizarQTramitada)
        updateProcess.AddTask(Of DocumentoOferta)(AddressOf Comunes.UpdateDocument)

    End Sub

    <Task()> Public Shared Function CrearDocumento(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoOferta
        Return New DocumentoOferta(data)
    End Function

    ''' <summary>
    ''' Fills the management centre only when it is empty, so a value the user typed is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCentroGestion(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        If Length(Doc.HeaderRow("IDCentroGestion")) = 0 Then
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoOfertaCompra.AsignarCentroGestion, Doc.HeaderRow, services)
        End If
    End Sub

    ''' <summary>
    ''' Applies NegocioGeneral.AplicarDecimales to each row of the document's dtLinea.
    ''' </summary>
    <Task()> Public Shared Sub AsignarDecimalesLineas(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        For Each dr As DataRow In Doc.dtLinea.Rows
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf NegocioGeneral.AplicarDecimales, dr, services)
        Next
    End Sub

    <Task()> Public Shared Sub ActualizarProveedores(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        ' Leaves existing supplier lines alone unless the header is new or its article changed.
        ' Running before ProcesoOfertaCompra.AñadirProveedores, it clears every OfertaLinea under
        ' this IDOferta so lines for the old article do not survive.
        If Doc.HeaderRow.RowState <> DataRowState.Added AndAlso _
        Doc.HeaderRow("IDArticulo") = Doc.HeaderRow("IDArticulo", DataRowVersion.Original) Then Exit Sub

        If Length(Doc.HeaderRow("IDOferta")) > 0 Then
            Dim fProv As New Filter
            Dim dtProv As DataTable
            Dim ofer As OfertaLinea
            fProv.Add(New StringFilterItem("IDOferta", Doc.HeaderRow("IDOferta")))
            ofer = New OfertaLinea
            dtProv = ofer.Filter(fProv)
            If Not dtProv Is Nothing AndAlso dtProv.Rows.Count > 0 Then ofer.Delete(dtProv)
        End If
    End Sub
    <Task()> Public Shared Sub ActualizarEspecificaciones(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        ' Same rule as ActualizarProveedores, applied to OfertaEspecificacion rows, and placed
        ' ahead of ProcesoOfertaCompra.AñadirEspecificaciones in the pipeline.
        If Doc.HeaderRow.RowState <> DataRowState.Added AndAlso _
        Doc.HeaderRow("IDArticulo") = Doc.HeaderRow("IDArticulo", DataRowVersion.Original) Then Exit Sub

        If Length(Doc.HeaderRow("IDOferta")) > 0 Then
            Dim fProv As New Filter
            Dim dtProv As DataTable
            Dim ofer As OfertaEspecificacion
            fProv.Add(New StringFilterItem("IDOferta", Doc.HeaderRow("IDOferta")))
            ofer = New OfertaEspecificacion
            dtProv = ofer.Filter(fProv)
            If Not dtProv Is Nothing AndAlso dtProv.Rows.Count > 0 Then ofer.Delete(dtProv)
        End If
    End Sub
    ''' <summary>
    ''' Moves the request line's QTramitada by the change in QOferta, only for modified headers with
    ''' a request line whose quantity actually changed.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarQTramitada(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        Dim objLineaSolicitud As SolicitudCompraLinea
        Dim dtLineasSolicitud As DataTable
        Dim dblCantidadOriginal As Double

        If Length(Doc.HeaderRow("IDLineaSolicitud")) <= 0 Then Exit Sub
        If Doc.HeaderRow.RowState <> DataRowState.Modified _
        OrElse Nz(Doc.HeaderRow("QOferta", DataRowVersion.Original), 0) = Nz(Doc.HeaderRow("QOferta"), 0) Then Exit Sub

        objLineaSolicitud = New SolicitudCompraLinea
        dtLineasSolicitud = objLineaSolicitud.SelOnPrimaryKey(Doc.HeaderRow("IDLineaSolicitud"))

        If Not dtLineasSolicitud Is Nothing AndAlso dtLineasSolicitud.Rows.Count > 0 Then

            ' Example: original QOferta 10, new 15, QTramitada 10 gives 15; lowering to 2 instead
            ' gives 10 + (2 - 10) = 2.
            dblCantidadOriginal = CDbl(Doc.HeaderRow("QOferta", DataRowVersion.Original))

            dtLineasSolicitud.Rows(0)("QTramitada") += (Doc.HeaderRow("QOferta") - dblCantidadOriginal)
            ' As on delete, any value under 1 is stored as 0.
            If dtLineasSolicitud.Rows(0)("QTramitada") < 1 Then dtLineasSolicitud.Rows(0)("QTramitada") = 0

            ' The state is set to processed only while some quantity remains; at 0 the existing
            ' Estado is left as it was.
            If dtLineasSolicitud.Rows(0)("QTramitada") <> 0 Then dtLineasSolicitud.Rows(0)("Estado") = enumscEstado.enumscEstTramitado
            objLineaSolicitud.Update(dtLineasSolicitud)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes each supplier line's QCompra from the new header quantity, only for modified
    ''' headers whose QOferta changed.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarQOfertadaLineasOferta(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        Dim dtLineas As DataTable
        If Length(Doc.HeaderRow("IDOferta")) <= 0 _
        OrElse Doc.HeaderRow.RowState <> DataRowState.Modified _
        OrElse Nz(Doc.HeaderRow("QOferta", DataRowVersion.Original), 0) = Nz(Doc.HeaderRow("QOferta"), 0) Then Exit Sub

        Dim fLineas As New Filter
        Dim objOfertaLinea As New OfertaLinea
        fLineas.Add(New StringFilterItem("IDOferta", Doc.HeaderRow("IDOferta")))
        dtLineas = objOfertaLinea.Filter(fLineas)
        If Not dtLineas Is Nothing AndAlso dtLineas.Rows.Count > 0 Then
            For Each drLinea As DataRow In dtLineas.Rows
                ' Example: QOferta 12 with Factor 0.5 gives QCompra 6; Factor 0 copies 12
                ' unchanged; an empty Factor leaves the line untouched.
                If Length(drLinea("Factor")) > 0 Then
                    If drLinea("Factor") <> 0 Then
                        drLinea("QCompra") = Doc.HeaderRow("QOferta") * drLinea("Factor")
                    Else
                        drLinea("Qcompra") = Doc.HeaderRow("QOferta")
                    End If
                End If
            Next
            objOfertaLinea.Update(dtLineas)
        End If
    End Sub
#End Region
#Region "Asistente Crear Pedidos"

    ''' <summary>
    ''' The field rules: IDArticulo runs CambioArticulo, while QOferta and IDUDCompra share
    ''' RecalcularCantidadInterna, which is why that method writes to whichever column raised it.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim java As New BusinessRules
        java.Add("IDArticulo", AddressOf CambioArticulo)
        java.Add("QOferta", AddressOf RecalcularCantidadInterna)
        java.Add("IDUDCompra", AddressOf RecalcularCantidadInterna)
        Return java
    End Function

    ''' <summary>
    ''' An empty or unknown article clears the dependent fields and sets QOfertaInterna to 0. A
    ''' known article must be flagged Compra and Activo before its units, last purchase price and
    ''' description are copied.
    ''' </summary>
    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtArticulo As DataTable = Nothing
        If Length(data.Value) > 0 Then dtArticulo = AdminData.GetData("vNegCaractArticulo", _
            New StringFilterItem("IDArticulo", data.Value))

        If Not dtArticulo Is Nothing AndAlso dtArticulo.Rows.Count > 0 Then
            Dim dr As DataRow = dtArticulo.Rows(0)
            If Not dr("Compra") Then
                ApplicationService.GenerateError("El Artículo | no es de tipo Compra.", Quoted(data.Value))
                Exit Sub
            End If
            If Not dr("Activo") Then
                ApplicationService.GenerateError("El Artículo | no está Activo.", Quoted(data.Value))
                Exit Sub
            End If
            data.Current("IDUDCompra") = dtArticulo.Rows(0)("IDUDCompra")
            data.Current("PrecioUltimo") = dtArticulo.Rows(0)("PrecioUltimaCompraA")
            ' A description the user already typed is kept; only an empty one is filled from the
            ' article.
            If Length(data.Current("DescOferta")) = 0 Then data.Current("DescOferta") = dtArticulo.Rows(0)("DescArticulo")
            data.Current("IDUDInterna") = dtArticulo.Rows(0)("IDUDInterna")
            ' IDUDInterna is set on the line above so that re-applying the IDUDCompra rule can run
            ' RecalcularCantidadInterna and refresh QOfertaInterna for the new units.
            data.Current = New OfertaCabecera().ApplyBusinessRule("IDUDCompra", data.Current("IDUDCompra"), data.Current, data.Context)
        Else
            data.Current("IDUDCompra") = DBNull.Value
            data.Current("PrecioUltimo") = DBNull.Value
            data.Current("DescOferta") = DBNull.Value
            data.Current("IDUDInterna") = DBNull.Value
            data.Current("QOfertaInterna") = 0
        End If
    End Sub

    <Task()> Public Shared Sub RecalcularCantidadInterna(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The incoming value is stored first, so the calculation below reads the new quantity or
        ' unit instead of the old one.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDArticulo")) > 0 AndAlso _
            Length(data.Current("IDUDCompra")) > 0 AndAlso _
            Length(data.Current("IDUDInterna")) > 0 Then
            ' The factor goes from the internal unit to the purchase unit and is multiplied by
            ' QOferta. Example: factor 12 and QOferta 3 give QOfertaInterna 36; an empty QOferta
            ' counts as 0, and a missing article or unit gives 0.
            Dim objDatos As New ArticuloUnidadAB.DatosFactorConversion(data.Current("IDArticulo"), data.Current("IDUDInterna"), data.Current("IDUDCompra"), False)
            Dim dblFactor As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, objDatos, services)
            data.Current("QOfertaInterna") = dblFactor * Nz(data.Current("QOferta"), 0)
        Else
            data.Current("QOfertaInterna") = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the rows of the offers consultation view for this IDOferta whose Adjudicado flag is
    ''' true.
    ''' </summary>
    <Task()> Public Shared Function GetLineaOfertaAdjudicada(ByVal strIDOferta As String, ByVal services As ServiceProvider) As DataTable
        Dim fGet As New Filter
        fGet.Add(New StringFilterItem("IDOferta", strIDOferta))
        fGet.Add(New BooleanFilterItem("Adjudicado", True))
        Return AdminData.GetData("vctlConsOfertasCompraOfertasCompra", fGet, , "IdOferta, IdLineaOferta")
    End Function

    ''' <summary>
    ''' Copies an offer's header under the default counter and gives it one fresh line per supplier.
    ''' The copy starts as a manual offer with no order and no request line, and AgrupadorOferta
    ''' holds the source IDOferta to link it back. The copy's header table is returned.
    ''' </summary>
    <Task()> Public Shared Function DuplicarOferta(ByVal strIDOferta As String, ByVal services As ServiceProvider) As DataTable
        If Length(strIDOferta) > 0 Then
            Dim fOferta As New Filter
            fOferta.Add(New StringFilterItem("IDOferta", strIDOferta))

            Dim ODocumentoOferta As New OfertaLinea
            Dim dtDocumentoOfertaCabecera As DataTable = New OfertaCabecera().Filter(fOferta)
            ' Clone copies the schema but no rows, so dtOferta holds only the new header.
            Dim dtOferta As DataTable = dtDocumentoOfertaCabecera.Clone

            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

            If dtDocumentoOfertaCabecera.Rows.Count > 0 Then
                Dim drOfertaNew As DataRow = dtOferta.NewRow()

                ' The whole source row is copied first and the counter task then replaces the
                ' counter, so every field not reset below keeps the source value.
                drOfertaNew.ItemArray = dtDocumentoOfertaCabecera.Rows(0).ItemArray
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoOfertaCompra.AsignarContadorPredeterminado, drOfertaNew, services)

                ' Without a default counter no header is saved and an error is raised.
                If Length(drOfertaNew("IDContador")) > 0 Then
                    drOfertaNew("IDPedido") = DBNull.Value
                    drOfertaNew("IDOrigenOferta") = enumofOrigen.Manual
                    drOfertaNew("Estado") = BusinessEnum.enumOfertaCabecera.Manual
                    drOfertaNew("AgrupadorOferta") = strIDOferta
                    drOfertaNew("IDLineaSolicitud") = DBNull.Value
                    dtOferta.Rows.Add(drOfertaNew)
                    Dim volver As New OfertaCabecera
                    ' Saving through a new OfertaCabecera sends the copy through the same update
                    ' pipeline as any other header.
                    volver.Update(dtOferta)
                Else
                    ApplicationService.GenerateError("El Contador predeterminado es obligatorio para generar la copia de la oferta.")
                End If

                ' Reuses the source filter, so these are the source offer's lines and not the
                ' copy's.
                Dim dtLineasOfertas As DataTable = ODocumentoOferta.Filter(fOferta)
                If dtLineasOfertas.Rows.Count > 0 Then

                    For Each drLineaOfertaDuplicar As DataRow In dtLineasOfertas.Rows
                        Dim filtro As New Filter
                        filtro.Add(New StringFilterItem("IDOferta", dtOferta.Rows(0)("IDOferta")))
                        filtro.Add(New StringFilterItem("IDProveedor", drLineaOfertaDuplicar("IDProveedor")))
                        Dim dtOfertasExistente As DataTable = ODocumentoOferta.Filter(filtro)
                        ' Skips a supplier that already has a line on the copy, including one
                        ' added in an earlier pass of this loop, so each supplier gets at most one
                        ' line.
                        If dtOfertasExistente.Rows.Count = 0 Then
                            Dim dtNew As DataTable = ODocumentoOferta.AddNewForm()

                            dtNew.Rows(0)("IDOferta") = dtOferta.Rows(0)("IDOferta")
                            dtNew.Rows(0)("IDProveedor") = drLineaOfertaDuplicar("IDProveedor")
                            ' Quantity, factor and unit are carried over. Price, amount,
                            ' confirmation and the sent, confirmed and awarded flags start empty,
                            ' and the delivery date comes from the copied header's FechaEntrega.
                            dtNew.Rows(0)("QCompra") = drLineaOfertaDuplicar("QCompra")
                            dtNew.Rows(0)("Factor") = drLineaOfertaDuplicar("Factor")
                            dtNew.Rows(0)("IDUDCompra") = drLineaOfertaDuplicar("IDUDCompra")
                            dtNew.Rows(0)("Enviado") = False
                            dtNew.Rows(0)("Confirmado") = False
                            dtNew.Rows(0)("Adjudicado") = False
                            dtNew.Rows(0)("PrecioOfertado") = 0
                            dtNew.Rows(0)("SuNumOferta") = DBNull.Value
                            dtNew.Rows(0)("Importe") = 0
                            dtNew.Rows(0)("FechaConf") = DBNull.Value
                            dtNew.Rows(0)("FechaEntr") = dtOferta.Rows(0)("FechaEntrega")
                            dtNew.Rows(0)("IDDiaPago") = DBNull.Value

                            ODocumentoOferta.Update(dtNew)
                        End If
                    Next

                End If
            End If

            Return dtOferta

        Else

        End If
    End Function
#End Region

End Class
