' Manages a building work's rental condition lines, each a record whose Tipo column selects what
' it holds: an article price, a discount, insurance, a rate with an order number, or a counter
' excess. New rows get an auto-numbered key. Deleted rows with an order trigger a reorder of the
' remaining rates. Validation rejects incomplete lines and duplicates within the same IDObra. The
' column rules fill in descriptions, clear fields that can't be combined, and recompute TipoDato,
' which the duplicate filters then read to decide which ID columns must match and which must be
' null.
Option Compare Text

#Region "Imports"

Imports System.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BasicRules
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Messages

#End Region

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
Public Class ObraTarifaAlquiler
    Inherits BusinessHelper


#Region "Funciones generadas"

    ''' <summary>
    ''' Entity name passed to the base helper, so every Filter call on a new instance of this class
    ''' reads from this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraTarifaAlquiler"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Runs the base new-row tasks first, then stamps the key, so a new row has
    ''' IDObraTarifaAlquiler set before any later step reads it.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Overwrites IDObraTarifaAlquiler with the next value from AdminData.GetAutoNumeric, whatever
    ''' the row already held.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDObraTarifaAlquiler") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>
    ''' ReordenarTarifa is added before the base class's delete tasks rather than after them, unlike
    ''' the new-row and validate registrations.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        deleteProcess.AddTask(Of DataRow)(AddressOf ReordenarTarifa)
        MyBase.RegisterDeleteTasks(deleteProcess)
    End Sub

    ''' <summary>
    ''' Only rows with a non-zero Orden take part in the rate ordering, so only they trigger
    ''' ProcesoAlquiler.ReordenarTarifa.
    ''' </summary>
    <Task()> Public Shared Sub ReordenarTarifa(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A null Orden counts as 0, so a line without an order skips the reorder entirely.
        Dim lngOrden As Integer = Nz(data("Orden"), 0)

        ' A positive order is reset to 0 before the reorder runs, so the row being deleted no
        ' longer holds its slot; a negative order is left as it is but still triggers the reorder.
        If lngOrden > 0 Then data("Orden") = 0
        If lngOrden <> 0 Then
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoAlquiler.ReordenarTarifa, data, services)
        End If
    End Sub


    ''' <summary>
    ''' Order matters: ValidaDatos checks required fields and per-type duplicates, then ValidaDatos2
    ''' runs the duplicate check that depends on changed keys.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal ValidateProcess As Process)
        MyBase.RegisterValidateTasks(ValidateProcess)
        ValidateProcess.AddTask(Of DataRow)(AddressOf ValidaDatos)
        ValidateProcess.AddTask(Of DataRow)(AddressOf ValidaDatos2)
    End Sub

    <Task()> Public Shared Sub ValidaDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim intResta As Integer = 0
        ' An edited row is already stored; the searches below leave the row itself out, so any
        ' match is another line.
        If data.RowState = DataRowState.Modified Then intResta = 1


        ' Tipo is shifted down by 2 so the cases line up with the labels: for example Tipo 3 gives
        ' 3 - 2 = 1, the Tarifas branch, and Tipo 4 gives 2, Exceso de Contadores. A Tipo of 0 or
        ' 1 gives a negative number, matches no case, and is left to ValidaDatos2.
        Select Case CInt(Nz(data("Tipo"), otaTipo.Articulo)) - 2
            Case 0 'Seguros
                ' A family is only meaningful under a type, so a line with IDFamilia but no IDTipo
                ' is rejected.
                If Length(data("IDFamilia")) <> 0 And Length(data("IDTipo")) = 0 Then ApplicationService.GenerateError("El Tipo es obligatorio.")

                Dim objFilter As New Filter
                ' A null TipoDato is treated as Condiciones, which requires all three ID columns
                ' to be null. Each level requires its own IDs and nulls the rest, mirroring the
                ' values CalcularTipoDato assigns.
                Select Case CInt(Nz(data("TipoDato"), otaTipoSeguros.Condiciones))
                    Case otaTipoSeguros.Articulo
                        objFilter.Add(New StringFilterItem("IDArticulo", data("IDArticulo")))
                        objFilter.Add(New IsNullFilterItem("IDTipo", True))
                        objFilter.Add(New IsNullFilterItem("IDFamilia", True))

                    Case otaTipoSeguros.Tipo
                        objFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
                        objFilter.Add(New IsNullFilterItem("IDArticulo", True))
                        objFilter.Add(New IsNullFilterItem("IDFamilia", True))

                    Case otaTipoSeguros.Familia
                        objFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
                        objFilter.Add(New StringFilterItem("IDFamilia", data("IDFamilia")))
                        objFilter.Add(New IsNullFilterItem("IDArticulo", True))

                    Case otaTipoSeguros.Condiciones
                        objFilter.Add(New IsNullFilterItem("IDTipo", True))
                        objFilter.Add(New IsNullFilterItem("IDFamilia", True))
                        objFilter.Add(New IsNullFilterItem("IDArticulo", True))

                End Select
                ' The search is limited to insurance lines of the same work, so the same article
                ' or type may appear again under a different IDObra or Tipo.
                objFilter.Add(New NumberFilterItem("Tipo", otaTipo.Seguros))
                objFilter.Add(New NumberFilterItem("IDObra", data("IDObra")))
                ' A row that already has a key is excluded from the search, so an edited line does
                ' not count as a duplicate of its own stored copy.
                If Length(data("IDObraTarifaAlquiler")) > 0 Then
                    objFilter.Add(New NumberFilterItem("IDObraTarifaAlquiler", FilterOperator.NotEqual, data("IDObraTarifaAlquiler")))
                End If
                Dim tbDtos As DataTable = New ObraTarifaAlquiler().Filter(objFilter)

                ' Any remaining match is another line of the same work at the same level with the
                ' same IDs.
                If Not IsNothing(tbDtos) AndAlso tbDtos.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Esta línea de Seguros ya existe en las Condiciones de Alquiler.")
                End If

            Case 1 'Tarifas
                ' ElseIf reports only the first missing field: a line lacking both IdTarifa and
                ' Orden gets the Tarifa message.
                If Length(data("IdTarifa")) = 0 Then
                    ApplicationService.GenerateError("La Tarifa es obligatoria.")
                ElseIf Length(data("Orden")) = 0 Then
                    ApplicationService.GenerateError("El Orden es obligatorio.")
                End If

            Case 2 'Exceso de Contadores
                ' Same type-before-family requirement as the insurance branch, followed by an
                ' identical duplicate search keyed on the counter-excess TipoDato levels.
                If Length(data("IdFamilia")) <> 0 And Length(data("IdTipo")) = 0 Then
                    ApplicationService.GenerateError("El Tipo es obligatorio.")
                End If

                Dim objFilter As New Filter
                Select Case CInt(Nz(data("TipoDato"), TipoExcesosContadores.Condiciones))
                    Case TipoExcesosContadores.Articulo
                        objFilter.Add(New StringFilterItem("IDArticulo", data("IDArticulo")))
                        objFilter.Add(New IsNullFilterItem("IDTipo", True))
                        objFilter.Add(New IsNullFilterItem("IDFamilia", True))

                    Case TipoExcesosContadores.Tipo
                        objFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
                        objFilter.Add(New IsNullFilterItem("IDArticulo", True))
                        objFilter.Add(New IsNullFilterItem("IDFamilia", True))

                    Case TipoExcesosContadores.Familia
                        objFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
                        objFilter.Add(New StringFilterItem("IDFamilia", data("IDFamilia")))
                        objFilter.Add(New IsNullFilterItem("IDArticulo", True))

                    Case TipoExcesosContadores.Condiciones
                        objFilter.Add(New IsNullFilterItem("IDTipo", True))
                        objFilter.Add(New IsNullFilterItem("IDFamilia", True))
                        objFilter.Add(New IsNullFilterItem("IDArticulo", True))

                End Select
                ' Restricts the search to counter-excess lines of the same work, excluding this
                ' row's own key when it has one.
                objFilter.Add(New NumberFilterItem("Tipo", otaTipo.ExcesosContadores))
                objFilter.Add(New NumberFilterItem("IDObra", data("IDObra")))
                If Length(data("IDObraTarifaAlquiler")) > 0 Then
                    objFilter.Add(New NumberFilterItem("IDObraTarifaAlquiler", FilterOperator.NotEqual, data("IDObraTarifaAlquiler")))
                End If
                Dim tbDtos As DataTable = New ObraTarifaAlquiler().Filter(objFilter)

                If Not IsNothing(tbDtos) AndAlso tbDtos.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Esta línea de Exceso de Contadores ya existe en las Condiciones de Alquiler.")
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Second duplicate check, keyed on Tipo plus the ID columns that identify each kind of line;
    ''' it only runs when the row is new or one of its key columns has changed.
    ''' </summary>
    <Task()> Friend Shared Sub ValidaDatos2(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim strIdArticulo As String = String.Empty
        Dim strIdTipo As String = String.Empty
        Dim strIdFamilia As String = String.Empty
        Dim lngIdObra As Integer

        ' For an edited row, the stored values are captured with DBNull turned into an empty
        ' string. For a new row they stay 0 and empty, so any filled key column counts as a
        ' change.
        If data.RowState = DataRowState.Modified Then
            lngIdObra = data("IDObra", DataRowVersion.Original)
            strIdArticulo = data("IDArticulo", DataRowVersion.Original) & String.Empty
            strIdTipo = data("IDTipo", DataRowVersion.Original) & String.Empty
            strIdFamilia = data("IDFamilia", DataRowVersion.Original) & String.Empty
        End If

        ' Compares the current keys with the captured ones; concatenating String.Empty makes a
        ' null and an empty ID compare equal. IDTarifa is not among them, so a change to the rate
        ' alone does not trigger this search.
        If data("IDObra") <> lngIdObra Or _
           data("IDArticulo") & String.Empty <> strIdArticulo Or _
           data("IDTipo") & String.Empty <> strIdTipo Or _
           data("IDFamilia") & String.Empty <> strIdFamilia Then

            ' Discount lines need the article type whenever a family is given, matching the rule
            ' ValidaDatos applies to insurance and counter excess.
            If Length(data("IDTipo")) = 0 And Length(data("IDFamilia")) > 0 AndAlso data("Tipo") = otaTipo.Dtos Then
                ApplicationService.GenerateError("Es necesario introducir el Tipo de Artículo.")
            Else
                Dim tbDtos As DataTable

                Dim objFilter As New Filter
                ' Every search is scoped to the same Tipo and IDObra. Types with no case below are
                ' filtered on those two columns alone.
                objFilter.Add(New NumberFilterItem("Tipo", data("Tipo")))
                objFilter.Add(New NumberFilterItem("IDObra", data("IDObra")))
                ' For insurance, all three ID columns must match exactly, so the same
                ' article-type-family combination can be entered only once per work.
                Select Case CInt(Nz(data("Tipo"), otaTipo.Articulo))
                    Case otaTipo.Articulo
                        objFilter.Add(New StringFilterItem("IDArticulo", data("IDArticulo")))
                    Case otaTipo.Seguros
                        objFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
                        objFilter.Add(New StringFilterItem("IDFamilia", data("IDFamilia")))
                        objFilter.Add(New StringFilterItem("IDArticulo", data("IDArticulo")))
                    Case otaTipo.Dtos
                        ' Discount lines are matched by their TipoDato level: type only with a
                        ' null family, type plus family, or the general condition with both null.
                        Select Case data("TipoDato")
                            Case otaTipoDtos.Tipo
                                objFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
                                objFilter.Add(New IsNullFilterItem("IDFamilia", True))
                            Case otaTipoDtos.Familia
                                objFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
                                objFilter.Add(New StringFilterItem("IDFamilia", data("IDFamilia")))
                            Case otaTipoDtos.Condiciones
                                objFilter.Add(New IsNullFilterItem("IDTipo", True))
                                objFilter.Add(New IsNullFilterItem("IDFamilia", True))
                        End Select
                    Case otaTipo.Tarifa
                        objFilter.Add(New StringFilterItem("IDTarifa", data("IDTarifa")))
                End Select

                tbDtos = New ObraTarifaAlquiler().Filter(objFilter)

                If Not tbDtos Is Nothing AndAlso tbDtos.Rows.Count > 0 Then
                    ' The message is chosen by the raw Tipo number, with null read as 0; a match
                    ' on any other Tipo value raises no error here.
                    Select Case CInt(Nz(data("Tipo"), 0))
                        Case 0
                            ApplicationService.GenerateError("Ya hay dado de alta un precio para este artículo.")
                        Case 2
                            ApplicationService.GenerateError("Ya hay dado de alta esta combinación de Artículo-Tipo-Familia.")
                        Case 1
                            ApplicationService.GenerateError("Ya se ha dado de alta este tipo de Descuento para este Alquiler")
                        Case 3
                            ApplicationService.GenerateError("Este Contrato de Alquiler ya tiene asociada esa Tarifa.")
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps each editable column to the handler run when it changes. All three discount columns
    ''' share CambioDto.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim businessRules As New BusinessRules

        businessRules.Add("IDArticulo", AddressOf CambioIDArticulo)
        businessRules.Add("Precio", AddressOf ValidarNumerico)
        businessRules.Add("Dto1", AddressOf CambioDto)
        businessRules.Add("Dto2", AddressOf CambioDto)
        businessRules.Add("Dto3", AddressOf CambioDto)
        businessRules.Add("Orden", AddressOf CambioOrden)
        businessRules.Add("IDTarifa", AddressOf CambioIDTarifa)
        businessRules.Add("IDTipo", AddressOf CambioIDTipo)
        businessRules.Add("IDFamilia", AddressOf CambioIDFamilia)
        businessRules.Add("PorcentajeSeguro", AddressOf CambioPorcentajeSeguro)
        businessRules.Add("ImporteFijo", AddressOf CambioImporteFijo)
        businessRules.Add("PrecioSeguroFactAlquiler", AddressOf CambioPrecioSeguroFactAlquiler)

        Return businessRules
    End Function

    ''' <summary>
    ''' IDArticulo means different things per Tipo: a priced article, or the article level of an
    ''' insurance or counter-excess line. Other types ignore the change.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Select Case CInt(data.Current("Tipo"))
            Case otaTipo.Articulo
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioIDArticuloPrecioArticulo, data, services)

            Case otaTipo.Seguros, otaTipo.ExcesosContadores
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioIDArticuloSegurosContadores, data, services)

        End Select

    End Sub

    ''' <summary>
    ''' Looks the article up in the view vFrmArticulosConTipoEspecial, copies its descriptive and
    ''' billing columns onto the line, then asks GeneralObras.GetTarifaAlquiler for its rental rate.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDArticuloPrecioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ' An article absent from the view is rejected, even if it exists elsewhere.
            Dim tbArticulo As DataTable = New Engine.BE.DataEngine().Filter("vFrmArticulosConTipoEspecial", New StringFilterItem("IDArticulo", data.Value))
            If Not IsNothing(tbArticulo) AndAlso tbArticulo.Rows.Count > 0 Then

                data.Current("DescArticulo") = tbArticulo.Rows(0).Item("DescArticulo")
                data.Current("TipoFactAlquiler") = tbArticulo.Rows(0).Item("TipoFactAlquiler")
                data.Current("Especial") = tbArticulo.Rows(0).Item("Especial")
                data.Current("UDValoracion") = tbArticulo.Rows(0).Item("UdValoracion")
                data.Current("SinDtoEnAlquiler") = tbArticulo.Rows(0).Item("SinDtoEnAlquiler")
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaAlquiler, data, services)
            Else
                ApplicationService.GenerateError("El Artículo no existe.")
            End If
        Else
            ' Clearing the article only blanks its description; the other copied columns keep
            ' their previous values.
            data.Current("DescArticulo") = DBNull.Value
        End If

    End Sub

    <Task()> Public Shared Sub CambioIDArticuloSegurosContadores(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new value is written before CalcularTipoDato runs, so the level is computed from the
        ' article just entered rather than the old one.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim objArticulo As ArticuloInfo
            ' Reads the article from the shared entity cache obtained through services, not from
            ' the article view used for priced lines.
            objArticulo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.Value)

            data.Current("DescArticulo") = objArticulo.DescArticulo
            ' An article-level line cannot also carry a type or family, so both are cleared along
            ' with their descriptions.
            data.Current("IDTipo") = DBNull.Value
            data.Current("DescTipo") = DBNull.Value
            data.Current("IDFamilia") = DBNull.Value
            data.Current("DescFamilia") = DBNull.Value
        Else
            data.Current("DescArticulo") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)
    End Sub

    ''' <summary>
    ''' Derives TipoDato from which ID columns are filled; the duplicate filters in ValidaDatos and
    ''' ValidaDatos2 rely on this value. For example, a Seguros line with only IDTipo set becomes
    ''' Tipo, and one with IDTipo and IDFamilia set becomes Familia.
    ''' </summary>
    <Task()> Public Shared Sub CalcularTipoDato(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Select Case CInt(data.Current("Tipo"))
            Case otaTipo.Dtos
                ' For discounts, IDArticulo plays no part. A family with no type matches no branch
                ' and leaves TipoDato unchanged; validation rejects that combination later.
                If Length(data.Current("IDTipo")) = 0 And Length(data.Current("IDFamilia")) = 0 Then
                    data.Current("TipoDato") = otaTipoDtos.Condiciones
                ElseIf Length(data.Current("IDTipo")) <> 0 And Length(data.Current("IDFamilia")) <> 0 Then
                    data.Current("TipoDato") = otaTipoDtos.Familia
                ElseIf Length(data.Current("IDTipo")) <> 0 Then
                    data.Current("TipoDato") = otaTipoDtos.Tipo
                End If
            Case otaTipo.Seguros, otaTipo.ExcesosContadores
                ' An article wins over type and family. With nothing filled, the line is the
                ' work's general condition.
                If Length(data.Current("IDTipo")) = 0 And Length(data.Current("IDFamilia")) = 0 And Length(data.Current("IDArticulo")) = 0 Then
                    data.Current("TipoDato") = otaTipoSeguros.Condiciones
                ElseIf Length(data.Current("IDArticulo")) <> 0 Then
                    data.Current("TipoDato") = otaTipoSeguros.Articulo
                ElseIf Length(data.Current("IDTipo")) <> 0 And Length(data.Current("IDFamilia")) <> 0 Then
                    data.Current("TipoDato") = otaTipoSeguros.Familia
                ElseIf Length(data.Current("IDTipo")) <> 0 Then
                    data.Current("TipoDato") = otaTipoSeguros.Tipo
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Any value IsNumeric rejects fails, including an empty entry, so a numeric column cannot be
    ''' cleared through this rule.
    ''' </summary>
    <Task()> Public Shared Sub ValidarNumerico(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then ApplicationService.GenerateError("Campo no numérico.")
    End Sub
    ''' <summary>
    ''' The numeric check runs first. Only article price lines are then checked against the
    ''' article's SinDtoEnAlquiler flag, which CambioIDArticuloPrecioArticulo copied onto the row.
    ''' </summary>
    <Task()> Public Shared Sub CambioDto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarNumerico, data, services)
        If CInt(data.Current("Tipo")) = otaTipo.Articulo Then
            If Length(data.Value) > 0 Then
                If CBool(data.Current("SinDtoEnAlquiler")) Then
                    ApplicationService.GenerateError("El Artículo no admite descuentos.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order only matters for rate lines. It must be numeric and at least 1: 0 is rejected, 1 is
    ''' accepted.
    ''' </summary>
    <Task()> Public Shared Sub CambioOrden(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If CInt(data.Current("Tipo")) = otaTipo.Tarifa Then
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarNumerico, data, services)
            If data.Value < 1 Then ApplicationService.GenerateError("El orden tiene que ser un valor superior a 0.")
        End If
    End Sub

    ''' <summary>
    ''' Fills DescTarifa from the rate's own row and clears it when the rate is blanked; other Tipo
    ''' values are left untouched.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDTarifa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If CInt(data.Current("Tipo")) = otaTipo.Tarifa Then
            If Length(data.Value) > 0 Then
                Dim tar As Tarifa
                tar = New Tarifa
                Dim dr As DataRow
                dr = tar.GetItemRow(data.Value)
                data.Current("DescTarifa") = dr("DescTarifa")
            Else
                data.Current("DescTarifa") = DBNull.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on Tipo, because changing the type clears different dependent columns for
    ''' discount lines than for insurance and counter-excess lines.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDTipo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Select Case CInt(data.Current("Tipo"))
            Case otaTipo.Dtos
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioIDTipoDtosFamilia, data, services)

            Case otaTipo.Seguros, otaTipo.ExcesosContadores
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioIDTipoSegurosContadores, data, services)

        End Select
    End Sub
    <Task()> Public Shared Sub CambioIDTipoDtosFamilia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Writing the value first lets GetItemRow and CalcularTipoDato read the new IDTipo from
        ' data.Current.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim tpArt As New TipoArticulo
            Dim dr As DataRow
            dr = tpArt.GetItemRow(data.Current("IDTipo"))

            data.Current("DescTipo") = dr("DescTipo")
            ' A family belongs to a type, so any family chosen under the previous type is dropped.
            data.Current("IDFamilia") = DBNull.Value
            data.Current("DescFamilia") = DBNull.Value
        Else
            data.Current("DescTipo") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)
    End Sub
    ''' <summary>
    ''' Like the discount variant, but the article is also cleared, since an insurance or
    ''' counter-excess line is either article-level or type/family-level.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDTipoSegurosContadores(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim tpArt As New TipoArticulo
            Dim dr As DataRow
            dr = tpArt.GetItemRow(data.Current("IDTipo"))

            data.Current("DescTipo") = dr("DescTipo")
            data.Current("IDArticulo") = DBNull.Value
            data.Current("DescArticulo") = DBNull.Value
            data.Current("IDFamilia") = DBNull.Value
            data.Current("DescFamilia") = DBNull.Value
        Else
            data.Current("DescTipo") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)
    End Sub

    ''' <summary>
    ''' Same Tipo dispatch as CambioIDTipo, applied to family changes.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDFamilia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Select Case CInt(data.Current("Tipo"))
            Case otaTipo.Dtos
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioIDFamiliaDtosFamilia, data, services)

            Case otaTipo.Seguros, otaTipo.ExcesosContadores
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioIDFamiliaSegurosContadores, data, services)

        End Select
    End Sub
    ''' <summary>
    ''' Validates the family, within the current type when one is set, then copies back its
    ''' description and type.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDFamiliaDtosFamilia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim tbFamilias As DataTable
            Dim objFilter As Filter

            objFilter = New Filter
            objFilter.Add(New StringFilterItem("IDFamilia", data.Current("IDFamilia")))
            If Length(data.Current("IDTipo")) > 0 Then
                objFilter.Add(New StringFilterItem("IDTipo", data.Current("IDTipo")))
            End If

            tbFamilias = New Familia().Filter(objFilter)
            ' No matching family is an error. Otherwise the first row supplies DescFamilia and
            ' IDTipo, so choosing a family with no type fills in that family's type.
            If Not IsNothing(tbFamilias) AndAlso tbFamilias.Rows.Count = 0 Then
                ApplicationService.GenerateError("La Familia no existe.")
            Else
                data.Current("DescFamilia") = tbFamilias.Rows(0).Item("DescFamilia")
                data.Current("IDTipo") = tbFamilias.Rows(0).Item("IDTipo")
            End If
        Else
            data.Current("DescFamilia") = DBNull.Value
        End If

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)

    End Sub

    ''' <summary>
    ''' Same family lookup as the discount variant. A family-level insurance or counter-excess line
    ''' cannot also name an article, so the article is cleared.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDFamiliaSegurosContadores(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim tbFamilias As DataTable
            Dim objFilter As Filter

            objFilter = New Filter
            objFilter.Add(New StringFilterItem("IDFamilia", data.Current("IDFamilia")))
            If Length(data.Current("IDTipo")) > 0 Then
                objFilter.Add(New StringFilterItem("IDTipo", data.Current("IDTipo")))
            End If

            tbFamilias = New Familia().Filter(objFilter)
            If Not IsNothing(tbFamilias) AndAlso tbFamilias.Rows.Count = 0 Then
                ApplicationService.GenerateError("La Familia no existe.")
            Else
                data.Current("DescFamilia") = tbFamilias.Rows(0).Item("DescFamilia")
                data.Current("IDTipo") = tbFamilias.Rows(0).Item("IDTipo")
                data.Current("IDArticulo") = DBNull.Value
                data.Current("DescArticulo") = DBNull.Value
            End If
        Else
            data.Current("DescFamilia") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)
    End Sub

    ''' <summary>
    ''' PorcentajeSeguro, ImporteFijo and PrecioSeguroFactAlquiler are alternative ways to price
    ''' insurance. Entering one zeroes the other two and records the chosen method in
    ''' TipoCalculoSeguro. An empty entry, or a line of any other Tipo, is ignored.
    ''' </summary>
    <Task()> Public Shared Sub CambioPorcentajeSeguro(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If CInt(data.Current("Tipo")) = otaTipo.Seguros Or CInt(data.Current("Tipo")) = otaTipo.ExcesosContadores Then
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarNumerico, data, services)
                data.Current(data.ColumnName) = data.Value
                data.Current("ImporteFijo") = 0
                data.Current("PrecioSeguroFactAlquiler") = 0
                data.Current("TipoCalculoSeguro") = otaTipoCalcSeg.PorcentajeValor
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-amount counterpart of CambioPorcentajeSeguro: it zeroes the percentage and the
    ''' rental-invoice price and sets the method to ValorFijo.
    ''' </summary>
    <Task()> Public Shared Sub CambioImporteFijo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If CInt(data.Current("Tipo")) = otaTipo.Seguros Or CInt(data.Current("Tipo")) = otaTipo.ExcesosContadores Then
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarNumerico, data, services)
                data.Current(data.ColumnName) = data.Value
                data.Current("PorcentajeSeguro") = 0
                data.Current("PrecioSeguroFactAlquiler") = 0
                data.Current("TipoCalculoSeguro") = otaTipoCalcSeg.ValorFijo
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rental-invoice counterpart of the other two: it zeroes the percentage and the fixed amount
    ''' and sets the method to ValorFactAlquiler.
    ''' </summary>
    <Task()> Public Shared Sub CambioPrecioSeguroFactAlquiler(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If CInt(data.Current("Tipo")) = otaTipo.Seguros Or CInt(data.Current("Tipo")) = otaTipo.ExcesosContadores Then
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarNumerico, data, services)
                data.Current(data.ColumnName) = data.Value
                data.Current("ImporteFijo") = 0
                data.Current("PorcentajeSeguro") = 0
                data.Current("TipoCalculoSeguro") = otaTipoCalcSeg.ValorFactAlquiler
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularTipoDato, data, services)
            End If
        End If
    End Sub

#End Region

End Class
