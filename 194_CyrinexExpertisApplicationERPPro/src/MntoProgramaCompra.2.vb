' Runs a purchase-program maintenance form together with its grid of program lines. On load it
' registers the form and grid actions, reads general parameters into form fields, fills the enum
' value lists of the line columns and creates a supplier-address search. Grid actions open the
' record a line refers to, and form actions generate the open purchase order, show the delivery
' plan and open the address search. Navigating to a record works out the accounting year from the
' program date; the CContable lookup filter then reads that year. Option Compare Text makes the
' string comparisons below ignore case, including the Select Case keys.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Partial Public Class MntoProgramaCompra
    Inherits SimpleMnto
#Region "Constantes"
    '''<summary>Constante que se utiliza como clave de las acciones relativas a la apertura de entidades relacionadas</summary>
    Private Const cnABRIRCONTRATOCOMPRA As String = "Abrir Contrato Compra"
    '''<summary>Constante que se utiliza como clave de las acciones relativas a la apertura de entidades relacionadas</summary>
    Private Const cnABRIROFERTACOMPRA As String = "Abrir Oferta Compra"
    '''<summary>Constante que se utiliza como clave de las acciones relativas a la apertura de entidades relacionadas</summary>
    Private Const cnABRIRSOLICITUDCOMPRA As String = "Abrir Solicitud Compra"
    '''<summary>Constante que se utiliza como clave de las acciones relativas a la apertura de entidades relacionadas</summary>
    Private Const cnABRIROBRA As String = "Abrir Obra"
    '''<summary>Constante que se utiliza como clave de las acciones relativas a la apertura de entidades relacionadas</summary>
    Private Const cnABRIRORDENFABRICACION As String = "Abrir Orden Fabricación"
    '''<summary>Constante que se utiliza como clave de las acciones relativas a la apertura de entidades relacionadas</summary>
    Private Const cnABRIRORDENTRABAJO As String = "Abrir Orden Trabajo"
#End Region
#Region "Declaraciones"
    ''' <summary>
    ''' Created in LoadAdvancedSearchSettings during load, so AccionDireccionPedido can open it only
    ''' after the form has loaded.
    ''' </summary>
    Private WithEvents AdvBusquedaDireccion As AdvancedSearch

#End Region
#Region "Eventos"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setup reads parameters and grid columns at run time, so it is skipped while the form
        ' is open in the designer.
        If Not Me.DesignMode Then
            LoadFormActions()
            LoadERPData()
            LoadEnums()
            LoadGridActions()
            LoadAdvancedSearchSettings()
        End If
    End Sub

    Private Sub LoadFormActions()

        ' Clearing first keeps the action list free of duplicates if the setup runs again.
        Me.FormActions.Clear()
        Me.FormActions.Add("Generar Pedido Abierto", New ActionProcedure(AddressOf Me.AccionGenerarPedidoAbierto), ExpertisApp.GetIcon("xPedidoCompra.ico"))
        AddSeparator()
        Me.FormActions.Add("Ver Plan de Entrega", New ActionProcedure(AddressOf Me.AccionVerPlanEntrega))
        AddSeparator()
        Me.FormActions.Add("Dirección de Pedido", New ActionProcedure(AddressOf Me.AccionDireccionPedido), ExpertisApp.GetIcon("find_again.ico"))

    End Sub

    ''' <summary>
    ''' Copies the analytic-account default, the subcontracting purchase type and the automatic
    ''' receipt-update setting from the general parameters into form fields at load time.
    ''' </summary>
    Private Sub LoadERPData()
        Dim ObjParametro As New Business.General.Parametro()
        mblnAnalitica = ObjParametro.CAnaliticPredet
        mstrCompraSubcontratacion = ObjParametro.TipoCompraSubcontratacion
        mblnActualizacionAutomatica = ObjParametro.ActAutomaticaAlbCompra
    End Sub

    Private Sub LoadEnums()
        ' Gives the line-type and confirmation columns the enum value lists, so each column shows
        ' names instead of stored numbers.
        EnumData.PopulateValueList("enumaclTipoLineaAlbaran", jngLineaPrograma.Columns("TipoLineaCompra"))
        EnumData.PopulateValueList("enumplEstadoLinea", jngLineaPrograma.Columns("Confirmada"))
    End Sub

    Private Sub LoadGridActions()
        With jngLineaPrograma.Actions
            .Clear()
            ' Each action is registered under one of the constants above as its key, and each
            ' opens the record of the current grid line.
            .Add(MntoProgramaCompra.cnABRIROBRA, _
                 New ActionProcedure(AddressOf Me.AccionGridAbrirObra), _
                 ExpertisApp.GetIcon("xProyectos.ico"))
            .Add(MntoProgramaCompra.cnABRIRCONTRATOCOMPRA, _
                 New ActionProcedure(AddressOf Me.AccionGridAbrirContrato), _
                 ExpertisApp.GetIcon("xEstadistica.ico"))
            .Add(MntoProgramaCompra.cnABRIRSOLICITUDCOMPRA, _
                 New ActionProcedure(AddressOf Me.AccionGridAbrirSolicitud), _
                 ExpertisApp.GetIcon("xSolicitudes.ico"))
            .Add(MntoProgramaCompra.cnABRIROFERTACOMPRA, _
                 New ActionProcedure(AddressOf Me.AccionGridAbrirOferta), _
                 ExpertisApp.GetIcon("xConceptos.ico"))
            .Add(MntoProgramaCompra.cnABRIRORDENFABRICACION, _
                 New ActionProcedure(AddressOf Me.AccionGridAbrirOrdenFabricacion), _
                 ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
            .Add(MntoProgramaCompra.cnABRIRORDENTRABAJO, _
                 New ActionProcedure(AddressOf Me.AccionGridAbrirOrdenTrabajo), _
                 ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        End With
    End Sub

    ''' <summary>
    ''' Sets the values a new line starts with: zero quantities, prices and discounts, and a factor
    ''' and valuation unit of 1. The warehouse and operator are copied from the header fields as
    ''' they read when this runs.
    ''' </summary>
    Private Sub SettingsDefaultValues()
        With Me.jngLineaPrograma
            .Columns("QPrevista").DefaultValue = 0
            .Columns("Factor").DefaultValue = 1
            .Columns("QInterna").DefaultValue = 0
            .Columns("Precio").DefaultValue = 0
            .Columns("Importe").DefaultValue = 0
            .Columns("Dto1").DefaultValue = 0
            .Columns("Dto2").DefaultValue = 0
            .Columns("Dto3").DefaultValue = 0
            .Columns("UdValoracion").DefaultValue = 1
            .Columns("IdAlmacen").DefaultValue = fwiIdAlmacen.Text()
            .Columns("QServida").DefaultValue = 0
            .Columns("IdOperario").DefaultValue = FwOperario.Text
            .Columns("Confirmada").DefaultValue = 0
        End With
    End Sub

    Private Sub LoadAdvancedSearchSettings()
        Me.AdvBusquedaDireccion = New AdvancedSearch
        AdvBusquedaDireccion.EntityName = "ProveedorDireccion"
    End Sub

#Region "Métodos de Apertura de entidades relacionadas"

    Private Sub AccionGridAbrirObra()
        ' Length is used as a condition, so any nonzero length counts as True; an empty id raises
        ' an exception whose text the user sees instead of opening a form.
        If Length(Me.jngLineaPrograma.Value("IdObra")) Then
            ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IdObra", CInt(Me.jngLineaPrograma.Value("IdObra"))))
        Else
            Throw New Exception("Compruebe que haya un Proyecto.")
        End If
    End Sub

    Private Sub AccionGridAbrirContrato()
        If Length(Me.jngLineaPrograma.Value("IdContrato")) Then
            ExpertisApp.OpenForm("MCONTRATO", New StringFilterItem("IdContrato", Me.jngLineaPrograma.Value("IdContrato")))
        Else
            Throw New Exception("Compruebe que haya un Contrato.")
        End If
    End Sub

    Private Sub AccionGridAbrirSolicitud()
        If Length(Me.jngLineaPrograma.Value("IdSolicitud")) Then
            ExpertisApp.OpenForm("MntoSolici", New StringFilterItem("IdSolicitud", Me.jngLineaPrograma.Value("IdSolicitud")))
        Else
            Throw New Exception("Compruebe que haya una Solicitud.")
        End If
    End Sub

    Private Sub AccionGridAbrirOferta()
        If Length(Me.jngLineaPrograma.Value("IdOferta")) Then
            ExpertisApp.OpenForm("MNTOOFCOMP", New StringFilterItem("IdOferta", Me.jngLineaPrograma.Value("IdOferta")))
        Else
            Throw New Exception("Compruebe que haya una Oferta.")
        End If
    End Sub

    Private Sub AccionGridAbrirOrdenFabricacion()
        If Length(Me.jngLineaPrograma.Value("IdOrden")) Then
            ExpertisApp.OpenForm("MORDFABR", New NumberFilterItem("IdOrden", CInt(Me.jngLineaPrograma.Value("IDOrden"))))
        Else
            Throw New Exception("Compruebe que haya una Orden de Fabricación.")
        End If
    End Sub

    Private Sub AccionGridAbrirOrdenTrabajo()
        If Length(Me.jngLineaPrograma.Value("IDOT")) Then
            ExpertisApp.OpenForm("MNTOOT", New NumberFilterItem("IDOT", CInt(Me.jngLineaPrograma.Value("IDOT"))))
        Else
            Throw New Exception("Compruebe que haya una Orden de Trabajo.")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Generar pedido abierto.
    ''' </summary>
    ''' <remarks>
    ''' Generar pedido abierto cuyo número de programa de compras sea
    ''' el indicado en la imagen
    ''' </remarks>
    Private Sub AccionGenerarPedidoAbierto()
        ' An order number already on the header means the order exists, so generation runs at most
        ' once per program.
        If Length(FwiIdPedido.Text) = 0 Then
            If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Pedidos de Compra. ¿Desea continuar.?", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim objResultMessage As Business.General.CreateElement
                ' Runs the generation task with the program id; when it returns a result, the new
                ' order's id goes into the field's Value and its number into its Text, which also
                ' blocks a second run.
                objResultMessage = ExpertisApp.ExecuteTask(Of String, Business.General.CreateElement)(AddressOf ProcesoPedidoCompra.GeneraPedidoCompraAbierto, fwiIdPrograma.Text)
                If Not objResultMessage Is Nothing Then
                    FwiIdPedido.Value = objResultMessage.IDElement
                    FwiIdPedido.Text = objResultMessage.NElement
                End If
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' The existing order number is quoted into the {0} placeholder of the message.
            ExpertisApp.GenerateMessage("Para este Programa ya se ha generado el Pedido de Compra Nº {0}. ", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(Me.FwiIdPedido.Text))
        End If
    End Sub

    Private Sub AccionVerPlanEntrega()
        ' Without a program id there is nothing to plan, so the action does nothing.
        If Length(Me.fwiIdPrograma.Text) > 0 Then
            Dim frmPlanEnt As New frmPlanEntrega()
            ' The dialog receives the program id and, as its description, the supplier text, and
            ' it opens modally.
            frmPlanEnt.IDPrograma = Me.fwiIdPrograma.Text
            frmPlanEnt.DescPrograma = Me.fwiIdProveedor.Text
            frmPlanEnt.ShowDialog()
        End If
    End Sub

    Private Sub AccionDireccionPedido()
        AdvBusquedaDireccion.Open()
    End Sub

    Private Sub MntoProgramaCompra_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        ' Only runs when the navigation has produced a current row.
        If (Me.CurrentData().Rows.Count > 0) AndAlso (Not IsNothing(Me.CurrentData().Rows(0))) Then
            DigitosCContable()
            ' The generated-elements tree is drawn only while the Seguimiento tab is showing and
            ' the record already exists, which spares the work for new records or other tabs.
            If (TabProgramas.SelectedTab.Index = TabProgramas.TabPages("Seguimiento").Index) Then
                If (MyBase.RecordsState = RecordsState.ExistingRecord) Then
                    PintarTreeViewElementosGenerados()
                End If
            End If

            LoadGridDefaultValues()
        End If
    End Sub

#End Region

#Region "Metodos privados"

    ''' <summary>
    ''' Finds the accounting year that contains the program date and stores it, with that year's
    ''' number of auxiliary-account digits, in form fields. With no date, or no year found, the
    ''' earlier values stay.
    ''' </summary>
    Private Sub DigitosCContable()
        'Obtenemos el ejercicio activo
        If Length(Me.fwiFechaPrograma.Value) > 0 Then
            mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(Me.fwiFechaPrograma.Value))
            If Length(mstrEjercicioActual) > 0 Then
                mintDigitosAuxiliar = (New EjercicioContable).GetNDigitosAuxiliar(mstrEjercicioActual)
            End If
        End If
    End Sub

#End Region

#Region "Eventos.jngLineas"


    ''' <summary>
    ''' Narrows each lookup's results using the current line or the header. Each case clears the
    ''' incoming filter before adding its own, except where noted.
    ''' </summary>
    Private Sub jngLineaPrograma_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles jngLineaPrograma.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDArticulo"
                e.Filter.Clear()
                e.Filter.Add(New BooleanFilterItem("Activo", True))
                e.Filter.Add(New BooleanFilterItem("Compra", True))
            Case "IdAlmacen"
                e.Filter.Clear()
                e.Filter.Add(New BooleanFilterItem("Activo", True))
            Case "CContable"
                ' Appending String.Empty turns a Nothing year into an empty string; with no year
                ' the account lookup keeps its incoming filter.
                If Length(mstrEjercicioActual & String.Empty) > 0 Then
                    e.Filter.Clear()
                    e.Filter.Add(New StringFilterItem("IdEjercicio", mstrEjercicioActual))
                End If
            Case "RefProveedor"
                e.Filter.Clear()
                ' Supplier references are limited to the supplier on the header.
                e.Filter.Add(New StringFilterItem("IDProveedor", fwiIdProveedor.Text))
            Case "CodTrabajo"
                With Me.jngLineaPrograma
                    ' A task code is limited to the line's work; with no work on the line, the
                    ' incoming filter is left as it is.
                    If Length(.Value("IdObra") & String.Empty) > 0 Then
                        e.Filter.Clear()
                        e.Filter.Add(New NumberFilterItem("IdObra", .Value("IdObra")))
                    End If
                End With

            Case "NOrden"
                With Me.jngLineaPrograma
                    If Length(.Value("IDArticulo") & String.Empty) > 0 Then
                        e.Filter.Clear()
                        e.Filter.Add(New StringFilterItem("IDArticulo", .Value("IDArticulo")))
                    End If
                End With

            ' The contract lookup always filters on the header supplier, and on the line's article
            ' when there is one. Its date items keep contracts whose start is on or before the
            ' program date and whose end is on or after it, so a contract still running on that
            ' date passes.
            Case "IDContrato"
                With Me.jngLineaPrograma
                    e.Filter.Clear()
                    If Length(.Value("IDArticulo") & String.Empty) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDArticulo", .Value("IDArticulo") & String.Empty))
                    End If
                    e.Filter.Add(New StringFilterItem("IDProveedor", fwiIdProveedor.Text))
                    e.Filter.Add(New DateFilterItem("FechaInicioContrato", FilterOperator.LessThanOrEqual, fwiFechaPrograma.Value))
                    e.Filter.Add(New DateFilterItem("FechaFinContrato", FilterOperator.GreaterThanOrEqual, fwiFechaPrograma.Value))
                End With
            ' The filter is cleared even when the line has no article, so the lookup then shows
            ' every record.
            Case "NROT"
                With Me.jngLineaPrograma
                    e.Filter.Clear()
                    If Length(.Value("IDArticulo") & String.Empty) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDArticulo", .Value("IDArticulo") & String.Empty))
                    End If
                End With
        End Select
    End Sub

    Private Sub jngLineaPrograma_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As GridAdvSearchSelectionChangedEventArgs) Handles jngLineaPrograma.AdvSearchSelectionChanged
        Select Case e.Key
            ' A task belongs to a work, so choosing a different work clears the line's task id and
            ' code to avoid keeping a task from the previous work.
            Case "IdObra"
                With Me.jngLineaPrograma
                    .Value("IDTrabajo") = DBNull.Value
                    .Value("CodTrabajo") = DBNull.Value
                End With
        End Select
    End Sub

    Private Sub jngLineaPrograma_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngLineaPrograma.DeletingRecords
        With Me.jngLineaPrograma
            ' Component lines cannot be deleted from the grid; the deletion is cancelled and the
            ' user is told why.
            If (.Value("TipoLineaCompra") = enumaclTipoLineaAlbaran.clAlbaranTipoComponente) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("No se permite eliminar líneas de tipo Componente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Checks run in order: confirmed lines cannot be edited at all, then component lines in the
    ''' new-record row (Row -1) are locked, then rules for each column apply.
    ''' </summary>
    Private Sub jngLineaPrograma_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngLineaPrograma.EditingCell
        With Me.jngLineaPrograma
            'First Test if the row you are in can be edited
            '( this is apart from any additional logic of yours)
            e.Cancel = .Value("Confirmada")
            If Not e.Cancel Then
                If (Me.jngLineaPrograma.Row = -1) Then
                    e.Cancel = (.Value("TipoLineaCompra") = enumaclTipoLineaAlbaran.clAlbaranTipoComponente)
                End If
                If Not e.Cancel Then
                    Select Case e.Column.Index
                        ' Lookup columns show an edit button, except on existing component lines,
                        ' where the button is removed and the edit cancelled.
                        Case .Columns("IDArticulo").Index, .Columns("IDAlmacen").Index, .Columns("RefProveedor").Index, _
                             .Columns("IDUdMedida").Index
                            .Columns(e.Column.Index).ButtonStyle = ButtonStyle.EditButton

                            If (Me.jngLineaPrograma.Row <> -1) Then
                                If (.Value("TipoLineaCompra") = enumaclTipoLineaAlbaran.clAlbaranTipoComponente) Then
                                    .Columns(e.Column.Index).ButtonStyle = ButtonStyle.NoButton
                                    e.Cancel = True
                                End If
                            End If
                        ' The order number can be edited only on an existing line that is not a
                        ' component; the new-record row and component lines lose the button.
                        Case .Columns("NOrden").Index
                            If Not Me.jngLineaPrograma.Row = -1 AndAlso Not (.Value("TipoLineaCompra") = enumaclTipoLineaAlbaran.clAlbaranTipoComponente) Then
                                .Columns(e.Column.Index).ButtonStyle = ButtonStyle.EditButton
                            Else
                                .Columns(e.Column.Index).ButtonStyle = ButtonStyle.NoButton
                                e.Cancel = True
                            End If
                        ' On an existing line that comes from an offer, the quantity, price and
                        ' offer fields are locked.
                        Case .Columns("QPrevista").Index, .Columns("Precio").Index, _
                             .Columns("IdOferta").Index
                            If Me.jngLineaPrograma.Row <> -1 Then
                                If Length(.Value("IdOferta")) > 0 Then
                                    e.Cancel = True
                                End If
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub jngLineaPrograma_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngLineaPrograma.AddingRecord
        If Me.ValidarRegistro Then
            jngLineaPrograma.SetValue("IDOrdenLinea", jngLineaPrograma.RowCount + 1)
        Else
            e.Cancel = True
        End If
    End Sub

#End Region

End Class
