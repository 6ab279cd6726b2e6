' Maintenance form for forecast records, with a grid of forecast lines whose visible columns
' depend on the forecast type chosen in the type combo. On load it sets up the type list, a form
' action and two grid actions. Navigating between records and changing the type both go through
' EstadoGrid, which rebuilds the column layout from the current type value. Adding a record opens
' the grid for adding and editing, and saving or cancelling closes it again. The generation action
' hands the current type and record ID to a dialog, reports its outcome and then reloads the data.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.General

Public Class MntoPrevision

    Private Sub MntoPrevision_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both controls go into the base form's NoEditableControls collection, but EstadoGrid and
        ' GenerarLineasPrevision still read the type combo's value.
        Me.NoEditableControls.Add(Me.FwiIDPrevision)
        Me.NoEditableControls.Add(Me.FwiTipoPrevision)


        ' New grid rows start with QPrevista at 0 instead of null, so a line added without typing
        ' a quantity still carries a number.
        Me.jngLineas.Columns.Item("QPrevista").DefaultValue = 0

        ' The GestionBodegas parameter decides the type list. When it is off, enum value 5 is
        ' filtered out of the view. When it is on, every value of enumtpTipoPrevision is offered.
        Dim parm As New Parametro()
        If Not parm.GestionBodegas Then
            Dim DV As DataView = EnumData.EnumView("enumtpTipoPrevision")
            DV.RowFilter = "Name = 'enumtpTipoPrevision' AND Value <> 5"
            Me.FwiTipoPrevision.DataSource = DV
        Else
            Me.FwiTipoPrevision.DataSource = EnumData.EnumView("enumtpTipoPrevision")
        End If

        ' This exposes GenerarLineasPrevision as a form-level action, so it runs against whichever
        ' record is current when the action is invoked.
        FormActions.Add("Generar líneas de previsión", AddressOf Me.GenerarLineasPrevision)

        ' Each grid action opens a master form filtered on the ID in the selected line, and does
        ' nothing when that ID is empty.
        Me.jngLineas.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.jngLineas.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente, ExpertisApp.GetIcon("xClientes.ico"))
    End Sub
    Private Sub AccionAbrirArticulo()
        ' Length guards against an empty or missing article ID, so the article form is never
        ' opened with an empty filter value.
        If Length(Me.jngLineas.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", _
             New FilterItem("IDArticulo", FilterOperator.Equal, Me.jngLineas.GetValue("IDArticulo")), Nothing, Nothing)
        End If

    End Sub
    Private Sub AccionAbrirCliente()
        If Length(Me.jngLineas.GetValue("IDCliente")) > 0 Then
            ExpertisApp.OpenForm("MCLIENTE", _
             New FilterItem("IDCliente", FilterOperator.Equal, Me.jngLineas.GetValue("IDCliente")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The layout is refreshed only when a record is current. With no current row, the columns keep
    ''' whatever visibility they last had.
    ''' </summary>
    Private Sub MntoPrevision_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        If Not Me.CurrentRow Is Nothing Then
            EstadoGrid()
        End If
    End Sub

    ''' <summary>
    ''' Changing the type while adding or editing re-lays out the grid immediately, so the columns
    ''' already match the new type before the record is saved.
    ''' </summary>
    Private Sub FwiTipoPrevision_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiTipoPrevision.ValueChanged
        EstadoGrid()
    End Sub

    ''' <summary>
    ''' This adds filters to the lookups opened from grid cells. Family searches are limited to the
    ''' line's type, and subfamily searches to both its type and family. A blank or Nothing value
    ''' adds no filter, so the lookup stays unrestricted. Because of Option Compare Text, a key of
    ''' "IDSubFamilia" also matches "IDSubfamilia".
    ''' </summary>
    Private Sub jngLineas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles jngLineas.AdvSearchSetPredefinedFilter
        If e.Key = "IDFamilia" Or e.Key = "IDSubfamilia" Then
            If Not Me.jngLineas.GetValue("IDTipo") Is Nothing AndAlso Me.jngLineas.GetValue("IDTipo").ToString.Trim.Length > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, Me.jngLineas.GetValue("IDTipo").ToString))
            End If
            If e.Key = "IDSubfamilia" Then
                If Not Me.jngLineas.GetValue("IDFamilia") Is Nothing AndAlso Me.jngLineas.GetValue("IDFamilia").ToString.Trim.Length > 0 Then
                    e.Filter.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, Me.jngLineas.GetValue("IDFamilia").ToString))
                End If
            End If
        End If

        ' Article lookups always show only active articles flagged for sale, whatever else is in
        ' the line.
        If e.Key = "IDArticulo" Then
            e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
            e.Filter.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, True))
        End If
    End Sub

    ''' <summary>
    ''' Every branch sets all 17 listed columns explicitly, so switching from one type to another
    ''' never leaves part of the previous layout visible. A type value that matches none of the Case
    ''' branches changes nothing, and the grid keeps its last layout.
    ''' </summary>
    Private Sub EstadoGrid()
        With (Me.jngLineas)
            ' DBNull means no type has been chosen, for example while browsing a loaded record.
            ' Every column except the two packaging-format ones is shown. The unit-of-measure
            ' controls are not touched here, so they keep the state the last typed branch gave
            ' them.
            If Me.FwiTipoPrevision.Value Is DBNull.Value Then  ' Nos movemos por el registro cargado pero no hemos pulsado en nuevo registro o modificar
                .Columns("IDArticulo").Visible = True
                .Columns("DescArticulo").Visible = True
                .Columns("IDCliente").Visible = True
                .Columns("DescCliente").Visible = True
                .Columns("IDZona").Visible = True
                .Columns("DescZona").Visible = True
                .Columns("IDTipo").Visible = True
                .Columns("DescTipo").Visible = True
                .Columns("IDFamilia").Visible = True
                .Columns("DescFamilia").Visible = True
                .Columns("IDSubFamilia").Visible = True
                .Columns("DescSubFamilia").Visible = True
                .Columns("ImporteA").Visible = True
                .Columns("QPrevista").Visible = True
                .Columns("PrecioA").Visible = True
                .Columns("IDFormatoEnvase").Visible = False
                .Columns("DescFormatoEnvase").Visible = False
            Else
                Dim tpPrevision As enumtpTipoPrevision
                ' Option Strict Off allows this Integer to be assigned to the enum variable. A
                ' value that is not numeric makes CInt throw here.
                tpPrevision = CInt(Me.FwiTipoPrevision.Value)
                Select Case tpPrevision
                    ' By article, only the article columns and the forecast quantity are shown.
                    ' Amount and price stay hidden.
                    Case enumtpTipoPrevision.Articulo
                        .Columns("IDArticulo").Visible = True
                        .Columns("DescArticulo").Visible = True
                        .Columns("IDCliente").Visible = False
                        .Columns("DescCliente").Visible = False
                        .Columns("IDZona").Visible = False
                        .Columns("DescZona").Visible = False
                        .Columns("IDTipo").Visible = False
                        .Columns("DescTipo").Visible = False
                        .Columns("IDFamilia").Visible = False
                        .Columns("DescFamilia").Visible = False
                        .Columns("IDSubFamilia").Visible = False
                        .Columns("DescSubFamilia").Visible = False
                        .Columns("ImporteA").Visible = False
                        .Columns("QPrevista").Visible = True
                        .Columns("PrecioA").Visible = False
                        .Columns("IDFormatoEnvase").Visible = False
                        .Columns("DescFormatoEnvase").Visible = False

                        Me.LblUDMedida.Visible = False
                        Me.AdvIDUDMedida.Visible = False
                        Me.ULblDescUDMedida.Visible = False

                    ' By customer, the grid shows the customer and the amount, with no quantity
                    ' column.
                    Case enumtpTipoPrevision.Cliente
                        .Columns("IDArticulo").Visible = False
                        .Columns("DescArticulo").Visible = False
                        .Columns("IDCliente").Visible = True
                        .Columns("DescCliente").Visible = True
                        .Columns("IDZona").Visible = False
                        .Columns("DescZona").Visible = False
                        .Columns("IDTipo").Visible = False
                        .Columns("DescTipo").Visible = False
                        .Columns("IDFamilia").Visible = False
                        .Columns("DescFamilia").Visible = False
                        .Columns("IDSubFamilia").Visible = False
                        .Columns("DescSubFamilia").Visible = False
                        .Columns("ImporteA").Visible = True
                        .Columns("QPrevista").Visible = False
                        .Columns("PrecioA").Visible = False
                        .Columns("IDFormatoEnvase").Visible = False
                        .Columns("DescFormatoEnvase").Visible = False

                        Me.LblUDMedida.Visible = False
                        Me.AdvIDUDMedida.Visible = False
                        Me.ULblDescUDMedida.Visible = False

                    ' Article-customer combines the two previous layouts: article, customer,
                    ' amount and quantity.
                    Case enumtpTipoPrevision.ArticuloCliente
                        .Columns("IDArticulo").Visible = True
                        .Columns("DescArticulo").Visible = True
                        .Columns("IDCliente").Visible = True
                        .Columns("DescCliente").Visible = True
                        .Columns("IDZona").Visible = False
                        .Columns("DescZona").Visible = False
                        .Columns("IDTipo").Visible = False
                        .Columns("DescTipo").Visible = False
                        .Columns("IDFamilia").Visible = False
                        .Columns("DescFamilia").Visible = False
                        .Columns("IDSubFamilia").Visible = False
                        .Columns("DescSubFamilia").Visible = False
                        .Columns("ImporteA").Visible = True
                        .Columns("QPrevista").Visible = True
                        .Columns("PrecioA").Visible = False
                        .Columns("IDFormatoEnvase").Visible = False
                        .Columns("DescFormatoEnvase").Visible = False

                        Me.LblUDMedida.Visible = False
                        Me.AdvIDUDMedida.Visible = False
                        Me.ULblDescUDMedida.Visible = False

                    ' By zone, only the zone columns and the amount are shown.
                    Case enumtpTipoPrevision.Zona
                        .Columns("IDArticulo").Visible = False
                        .Columns("DescArticulo").Visible = False
                        .Columns("IDCliente").Visible = False
                        .Columns("DescCliente").Visible = False
                        .Columns("IDZona").Visible = True
                        .Columns("DescZona").Visible = True
                        .Columns("IDTipo").Visible = False
                        .Columns("DescTipo").Visible = False
                        .Columns("IDFamilia").Visible = False
                        .Columns("DescFamilia").Visible = False
                        .Columns("IDSubFamilia").Visible = False
                        .Columns("DescSubFamilia").Visible = False
                        .Columns("ImporteA").Visible = True
                        .Columns("QPrevista").Visible = False
                        .Columns("PrecioA").Visible = False
                        .Columns("IDFormatoEnvase").Visible = False
                        .Columns("DescFormatoEnvase").Visible = False

                        Me.LblUDMedida.Visible = False
                        Me.AdvIDUDMedida.Visible = False
                        Me.ULblDescUDMedida.Visible = False

                    ' This layout shows customer, type, family, subfamily, amount and quantity. It
                    ' differs from DDiaTodosClientes only in keeping the packaging format and
                    ' unit-of-measure controls hidden.
                    Case enumtpTipoPrevision.DDiaClienteEspecifico
                        .Columns("IDArticulo").Visible = False
                        .Columns("DescArticulo").Visible = False
                        .Columns("IDCliente").Visible = True
                        .Columns("DescCliente").Visible = True
                        .Columns("IDZona").Visible = False
                        .Columns("DescZona").Visible = False
                        .Columns("IDTipo").Visible = True
                        .Columns("DescTipo").Visible = True
                        .Columns("IDFamilia").Visible = True
                        .Columns("DescFamilia").Visible = True
                        .Columns("IDSubFamilia").Visible = True
                        .Columns("DescSubFamilia").Visible = True
                        .Columns("ImporteA").Visible = True
                        .Columns("QPrevista").Visible = True
                        .Columns("PrecioA").Visible = False
                        .Columns("IDFormatoEnvase").Visible = False
                        .Columns("DescFormatoEnvase").Visible = False

                        Me.LblUDMedida.Visible = False
                        Me.AdvIDUDMedida.Visible = False
                        Me.ULblDescUDMedida.Visible = False

                    ' DDiaTodosClientes is the only branch that shows the packaging-format columns
                    ' and the unit-of-measure label, lookup and description.
                    Case enumtpTipoPrevision.DDiaTodosClientes
                        .Columns("IDArticulo").Visible = False
                        .Columns("DescArticulo").Visible = False
                        .Columns("IDCliente").Visible = True
                        .Columns("DescCliente").Visible = True
                        .Columns("IDZona").Visible = False
                        .Columns("DescZona").Visible = False
                        .Columns("IDTipo").Visible = True
                        .Columns("DescTipo").Visible = True
                        .Columns("IDFamilia").Visible = True
                        .Columns("DescFamilia").Visible = True
                        .Columns("IDSubFamilia").Visible = True
                        .Columns("DescSubFamilia").Visible = True
                        .Columns("ImporteA").Visible = True
                        .Columns("QPrevista").Visible = True
                        .Columns("PrecioA").Visible = False
                        .Columns("IDFormatoEnvase").Visible = True
                        .Columns("DescFormatoEnvase").Visible = True

                        Me.LblUDMedida.Visible = True
                        Me.AdvIDUDMedida.Visible = True
                        Me.ULblDescUDMedida.Visible = True


                End Select
            End If
        End With
    End Sub

#Region " Generar Lineas Previsión "

    ''' <summary>
    ''' This does nothing without a current record. Otherwise it passes the current type and
    ''' IDPrevision into the dialog and acts only on an OK result. The message shown depends on
    ''' ResFinal. For example, with NLineasNoPasadas = 3, ValoresNulos False and HayRepeticion True,
    ''' the text lists only the repetition reason. When NLineasNoPasadas is 0, both flags are
    ''' ignored and the plain success text is shown.
    ''' </summary>
    Private Sub GenerarLineasPrevision()
        If Me.CurrentRow Is Nothing Then Exit Sub
        Dim frmGenerarLineas As New frmGenerarLineas
        frmGenerarLineas.TipoPrevisionDestino = Me.FwiTipoPrevision.Value
        frmGenerarLineas.IdPrevisionBaseForm = Me.CurrentRow("IDPrevision")
        Dim resGenerar As DialogResult = frmGenerarLineas.ShowDialog()
        If resGenerar = DialogResult.OK Then
            If frmGenerarLineas.ResFinal.NLineasNoPasadas > 0 Then
                If frmGenerarLineas.ResFinal.ValoresNulos = True Then
                    If frmGenerarLineas.ResFinal.HayRepeticion Then
                        ' Each text passes as many vbCrLf arguments as it contains | separators:
                        ' three here and two in the shorter variants.
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente.|Sin embargo, algunas líneas no se pusieron pasar debido a:|- Existencia de valores vacíos.|- Repetición de líneas de previsión.", _
                         MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, vbCrLf, vbCrLf)
                    Else
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente.|Sin embargo, algunas líneas no se pusieron pasar debido a:|- Existencia de valores vacíos.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, vbCrLf)
                    End If
                Else
                    If frmGenerarLineas.ResFinal.HayRepeticion Then
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente.|Sin embargo, algunas líneas no se pusieron pasar debido a:|- Repetición de líneas de previsión.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, vbCrLf)
                    Else
                        ExpertisApp.GenerateMessage("El proceso finalizó correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("El proceso finalizó correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Reloading after an OK result makes the generated lines appear in the grid. A
            ' cancelled dialog skips the reload.
            RetrieveData(DataProviderActions.RetrieveData, Nothing, CurrentData)
        End If
        ' The dialog is disposed on both the OK and the cancel path, because ShowDialog does not
        ' dispose a form on closing.
        frmGenerarLineas.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Only this handler opens the lines grid for adding and editing, and only while a new record
    ''' is being created. Focus then moves to the description field.
    ''' </summary>
    Private Sub MntoPrevision_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        With Me.jngLineas
            .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        End With

        Me.FwiDescPrevision.Focus()
    End Sub

    ''' <summary>
    ''' One handler serves both RecordUpdated and RecordCanceled, so the grid returns to read-only
    ''' whether the new record is saved or abandoned.
    ''' </summary>
    Private Sub MntoPrevision_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated, Me.RecordCanceled
        With Me.jngLineas
            .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        End With
    End Sub

End Class
