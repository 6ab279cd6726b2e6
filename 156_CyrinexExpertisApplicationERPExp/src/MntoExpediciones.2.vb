' Drives the shipment-maintenance form's lifecycle and the grid logic for quantities in a second
' unit of measure. On load, company parameters are read into flags. Enums, toolbar commands (one
' per delivery-note type), grid actions and default filter values are then set up, in that order,
' because later steps read the flags set first. When a row is checked, the second quantity
' CantidadMarca2 is copied or converted from CantidadMarca1, and the row goes to
' ProcesarLineaLote. On closing, planned operations recorded against the lots of checked lines are
' deleted. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskManager
Imports Janus.Windows.EditControls
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

Partial Public Class MntoExpediciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Miembros Protegidos "
#End Region

#Region " Controles del Filtro "

#End Region

#Region " Control de Eventos de Formulario "

    ''' <summary>
    ''' Walks every checked grid row and takes the lot table that mLotes keeps under its
    ''' IDLineaPedido. For each lot row that carries an IDOperacionPlan, it deletes the
    ''' BdgOperacionPlan records with that number. Nothing happens when mLotes holds no lots or no
    ''' rows are checked, and lot rows with an empty IDOperacionPlan are skipped.
    ''' </summary>
    Protected Overridable Sub MntoExpediciones_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If (Not mLotes Is Nothing AndAlso Not mLotes.LoteCollection Is Nothing AndAlso mLotes.LoteCollection.Count > 0) Then

            Dim dtChecked As DataTable = Grid.CheckedRecords
            If (Not dtChecked Is Nothing AndAlso dtChecked.Rows.Count > 0) Then
                Dim Drs As DataRow() = dtChecked.Select()
                Dim DrChecked As DataRow
                For Each DrChecked In Drs
                    Dim dt As DataTable = mLotes.LoteCollection.GetDataTable(CStr(DrChecked("IDLineaPedido")))

                    If Not dt Is Nothing AndAlso dt.Columns.Contains("IDOperacionPlan") AndAlso dt.Rows.Count > 0 Then
                        Dim Op As New BdgOperacionPlan
                        Dim Dr As DataRow
                        For Each Dr In dt.Select()
                            If Length(Dr("IDOperacionPlan")) > 0 Then
                                ' The lookup is by NOperacionPlan, using the value held in the lot
                                ' row's IDOperacionPlan column; every matching record is passed to
                                ' Delete.
                                Dim dt1 As DataTable = Op.Filter(New FilterItem("NOperacionPlan", FilterOperator.Equal, Dr("IDOperacionPlan")))
                                Op.Delete(dt1)
                            End If
                        Next
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tracking data in mLotes is cleared after each query only when the BodegaSeguimiento
    ''' parameter was on at load.
    ''' </summary>
    Protected Overridable Sub MntoExpediciones_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles Me.QueryExecuted
        If mBlnSeguimiento Then mLotes.ClearSeguimiento()
    End Sub

    Protected Overridable Sub MntoExpediciones_RecordChecked(ByVal sender As Object, ByVal e As CheckedEventArgs) Handles Me.RecordChecked
        ' With double-unit stock active and the row being checked, an empty QInterna2 sends the
        ' row to ValidarDobleUnidad. Otherwise AplicarCambioSegundaUnidad runs on the current grid
        ' row with Checking True, which skips its pending-line branch and so only ends the row
        ' edit. Unchecking skips both calls.
        If mblnStkDobleUnidad AndAlso e.CheckState = CheckStates.Checked AndAlso Length(Grid.GetValue("QInterna2")) = 0 Then
            Me.ValidarDobleUnidad(CType(e.Row.DataRow, DataRowView).Row, "CantidadMarca2")
        ElseIf mblnStkDobleUnidad AndAlso e.CheckState = CheckStates.Checked AndAlso Length(Grid.GetValue("QInterna2")) > 0 Then
            Me.AplicarCambioSegundaUnidad(True, String.Empty)
        End If

        ' A DBNull second quantity reaches ProcesarLineaLote as Nothing rather than 0, while a
        ' null first quantity becomes 0.
        Dim dblMarca2 As Nullable(Of Double) = Nothing
        If Not IsDBNull(e.Row.Cells("CantidadMarca2").Value) Then dblMarca2 = CType(e.Row.Cells("CantidadMarca2").Value, Double)

        ProcesarLineaLote(e.Row, Nz(e.Row.Cells("CantidadMarca1").Value, 0), dblMarca2)
    End Sub

    ''' <summary>
    ''' Writes the second-unit quantity into Field2Ud from CantidadMarca1. It returns False only
    ''' when the article has a second internal unit and the resulting quantity is zero or null.
    ''' Articles without stock control, or with lot or serial-number tracking, return True and are
    ''' left untouched.
    ''' </summary>
    Protected Overridable Function ValidarDobleUnidad(ByVal data As DataRow, _
                                                     ByVal Field2Ud As String, _
                                                     Optional ByVal Msg As Boolean = True) As Boolean

        Dim blnRet As Boolean = True

        If Not (CBool(data("GestionStock")) AndAlso Not data("GestionStockPorLotes") AndAlso Not data("NSerieObligatorio")) Then Return True

        If data.Table.Columns.Contains("IDUdInterna2") AndAlso Length(data("IDUdInterna2")) > 0 Then
            'territorio de Dobleunidad
            'aqui compruebo si las ud internas son las mismas...y en consecuenci actuo
            If data("IDUdInterna") = data("IDUdInterna2") Then
                'Si IdUD Interna ==  IDUDInterna2 ==> Cto8=Cto7
                data(Field2Ud) = data("CantidadMarca1")
            ElseIf data("IDUdInterna") <> data("IDUdInterna2") Then
                'Si son diferentes hay que traspasar los datos de la UD interna a la UD interna 2
                '        Recordad SIEMPRE QUE SI ES DOBLE UNIDAD LA UD principal y la UD interna2 deben ser diferentes
                ' sino es TRIPLE UNIDAD Y YO NO LA GESTIONO.
                Dim oCriterio As New ArticuloUnidadAB.DatosFactorConversion(data("IDArticulo"), data("IDUDInterna"), data("IDUDInterna2"), False)
                ' Example: with a factor of 2.5 from IDUDInterna to IDUDInterna2 and
                ' CantidadMarca1 = 4, Field2Ud becomes 10. A factor of 0 leaves the field as it
                ' was, so an empty field then fails the zero check below.
                Dim dblFactor As Double = ExpertisApp.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, oCriterio)
                If dblFactor <> 0 Then
                    data(Field2Ud) = data("CantidadMarca1") * dblFactor
                End If
            End If


            'teniendo en cuenta que es cero :: Error....Cto8=Cto7 x Fact Conv(6)
            If Nz(data(Field2Ud), 0) = 0 Then
                blnRet = False
            End If

        End If

        Return blnRet
    End Function

    ''' <summary>
    ''' Works on the current grid row through Grid.Value, not on a passed row. ColumnName names the
    ''' edited column and is handed to the factor lookup. Whenever the double-unit stock conditions
    ''' hold, the row edit is ended, even if no value changed.
    ''' </summary>
    Protected Overridable Sub AplicarCambioSegundaUnidad(ByVal Checking As Boolean, _
                              ByVal ColumnName As String)

        If mblnStkDobleUnidad AndAlso Grid.Value("GestionStock") _
        AndAlso Not Grid.Value("NSerieObligatorio") Then
            If Grid.DataSource.Columns.Contains("IDUdInterna2") AndAlso Length(Grid.Value("IDUdInterna2")) > 0 Then

                ' When QInterna2 is filled, values change only for pending lines, outside a check,
                ' and when the edited column is not CantidadMarca2, so a second quantity typed by
                ' the user is kept.
                If Length(Grid.Value("QInterna2")) > 0 Then
                    If Grid.Value("Estado") = enumpvlEstado.Pendiente AndAlso _
                        Not Checking _
                    AndAlso ColumnName <> "CantidadMarca2" Then
                        ' An unchecked row whose first quantity equals the ordered quantity
                        ' QPedida takes the full QInterna2. Otherwise the value is copied when
                        ' both internal units are equal, or converted when they differ.
                        If Not Nz(Grid.Value("Expertis.CheckValue"), Nothing) AndAlso _
                                    Nz(Grid.Value("CantidadMarca1"), 0) = Grid.Value("QPedida") Then
                            Grid.Value("CantidadMarca2") = Grid.Value("QInterna2")
                        ElseIf (Grid.Value("IDUdInterna") = Grid.Value("IDUdInterna2")) Then
                            Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1")
                        ElseIf (Grid.Value("IDUdInterna") <> Grid.Value("IDUdInterna2")) Then
                            Dim oCriterio As New Articulo.DataFactorDobleUnidad(Grid.Value("IDArticulo"), _
                                ColumnName = "CantidadMarca1", _
                                ColumnName = "CantidadMarca2", _
                                Grid.Value("IDUDInterna"))
                            ' The two Boolean arguments tell FactorDobleUnidad which column was
                            ' edited. CantidadMarca1 is multiplied by the factor only when the
                            ' criterion reports CambioIDUDInterna, e.g. 3 × 1.5 = 4.5.
                            Dim dblFactor As Double = ExpertisApp.ExecuteTask(Of Articulo.DataFactorDobleUnidad, Double)(AddressOf Articulo.FactorDobleUnidad, oCriterio)
                            If dblFactor <> 0 Then
                                If (oCriterio.CambioIDUDInterna) Then
                                    Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1") * dblFactor
                                ElseIf (oCriterio.CambioIDUDInterna2) Then
                                End If
                            Else
                                ' A zero factor clears CantidadMarca2 unless that is the column
                                ' being edited.
                                If ColumnName <> "CantidadMarca2" Then
                                    Grid.Value("CantidadMarca2") = DBNull.Value
                                End If
                            End If
                        End If
                    End If
                ElseIf Length(Grid.Value("QInterna2")) = 0 Then
                    ' Without QInterna2, the same copy-or-convert rule runs whatever the line
                    ' state, check or edited column. Here a zero factor leaves CantidadMarca2
                    ' unchanged instead of clearing it.
                    If (Grid.Value("IDUdInterna") = Grid.Value("IDUdInterna2")) Then
                        Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1")
                    ElseIf (Grid.Value("IDUdInterna") <> Grid.Value("IDUdInterna2")) Then

                        Dim oCriterio As New Articulo.DataFactorDobleUnidad(Grid.Value("IDArticulo"), _
                            ColumnName = "CantidadMarca1", _
                            ColumnName = "CantidadMarca2", _
                            Grid.Value("IDUDInterna"))
                        Dim dblFactor As Double = ExpertisApp.ExecuteTask(Of Articulo.DataFactorDobleUnidad, Double)(AddressOf Articulo.FactorDobleUnidad, oCriterio)
                        If dblFactor <> 0 Then
                            If (oCriterio.CambioIDUDInterna) Then
                                Grid.Value("CantidadMarca2") = Grid.Value("CantidadMarca1") * dblFactor
                            ElseIf (oCriterio.CambioIDUDInterna2) Then
                            End If
                        End If
                    End If
                End If

            End If

            ' Commits the values written through Grid.Value to the row.
            Grid.GetRow.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Skipped in the designer. The order matters because LoadERPSettings sets the flags that
    ''' LoadGridActions and InitFilterCriteria read.
    ''' </summary>
    Protected Overridable Sub MntoExpediciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadERPSettings()
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()
            InitFilterCriteria()
        End If
    End Sub

    ''' <summary>
    ''' Caches company parameters in the form's flags before SettingDobleUnidad, which reads
    ''' mblnStkDobleUnidad. The BtnArtComp column is only ever made visible here, never hidden.
    ''' </summary>
    Protected Overridable Sub LoadERPSettings()
        Dim prmBase As New Parametro
        mblnAviso = prmBase.PermisoExpedicion
        mblnPreparacion = prmBase.PermisoAlbaran
        mblnComprasEmpresasGrupo = prmBase.ComprasEmpresasGrupo
        mblnStkDobleUnidad = prmBase.GestionDobleUnidad
        mblnPedidosConfirmados = prmBase.ExpedirPedidosConfirmados
        mblnBodega = prmBase.GestionBodegas
        mBlnSeguimiento = prmBase.BodegaSeguimiento

        SettingDobleUnidad()

        CommonMembers.RellenarComboAños(cbxAño)

        If mblnBodega Then Grid.Columns("BtnArtComp").Visible = True

    End Sub

    ''' <summary>
    ''' The state combos share enumpvlEstado and the yes/no filters share enumBoolean;
    ''' InitFilterCriteria later sets their values numerically.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        cbxEstado.DataSource = New EnumData("enumpvlEstado")
        cbxEstadoCerrado.DataSource = New EnumData("enumpvlEstado")
        cbxEstadoServido.DataSource = New EnumData("enumpvlEstado")
        cbxConfirmado.DataSource = New EnumData("enumBoolean")
        cbxArticuloPorLotes.DataSource = New EnumData("enumBoolean")
        cbxNSerie.DataSource = New EnumData("enumBoolean")
        cbxExpedible.DataSource = New EnumData("enumBoolean")
        cbxDeposito.DataSource = New EnumData("enumBoolean")
        cbxDistribucion.DataSource = New EnumData("enumBoolean")
    End Sub

    Protected Overridable Sub LoadToolbarActions()
        AgregarAccionesCrearAlbaran()
        Me.AddSeparator()
        Me.FormActions.Add("Añadir a Albarán existente", AddressOf AccionAlbaranExistente)
    End Sub

    ''' <summary>
    ''' Adds an execute command for each delivery-note type, in Sistema order, but only when both
    ''' types and TipoAlbaran parameters exist. The parameter whose Valor equals the type's ID
    ''' supplies IDParametro. Types mapped to TIPO_ALB_C or TIPOALB_AD get no command. Each
    ''' command's Tag carries an AccionGenerarAlbaranInfo for AccionGenerarAlbaran.
    ''' </summary>
    Protected Overridable Sub AgregarAccionesCrearAlbaran()
        Dim TipoAlbaran As New TipoAlbaran
        Dim dtTipoAlbaran As DataTable = TipoAlbaran.Filter()

        If Not (dtTipoAlbaran Is Nothing OrElse dtTipoAlbaran.Rows.Count <= 0) Then

            Dim prmParamBase As New Parametro
            Dim filtroParamBase As New Filter
            filtroParamBase.Add(New StringFilterItem("Entidad", "TipoAlbaran"))
            filtroParamBase.Add(New StringFilterItem("CampoEntidad", "IDTipoAlbaran"))

            Dim dtParamBase As DataTable = prmParamBase.Filter(filtroParamBase, "", "IDParametro,Valor")

            If Not dtParamBase Is Nothing AndAlso dtParamBase.Rows.Count > 0 Then

                dtTipoAlbaran.DefaultView.Sort = "Sistema"
                Dim fltParamBase As New Filter
                For Each drTipoAlbaran As DataRowView In dtTipoAlbaran.DefaultView

                    ' The same filter object is reused, so it is cleared before each type to match
                    ' only that type's ID.
                    fltParamBase.Clear()

                    Dim TipoAlb As String = Nothing

                    fltParamBase.Add(New StringFilterItem("Valor", FilterOperator.Equal, drTipoAlbaran("IDTipoAlbaran")))
                    dtParamBase.DefaultView.RowFilter = fltParamBase.Compose(New AdoFilterComposer)

                    If dtParamBase.DefaultView.Count > 0 Then
                        TipoAlb = CType(dtParamBase.DefaultView(0).Row("IDParametro"), String)
                    End If

                    ' Concatenating with String.Empty makes a type with no matching parameter
                    ' compare as empty. Such a type still gets a command, with IDParametro left
                    ' Nothing.
                    If Not (TipoAlb & String.Empty = "TIPO_ALB_C" _
                    OrElse TipoAlb = "TIPOALB_AD") Then
                        Dim Info As New AccionGenerarAlbaranInfo

                        Info.IDParametro = TipoAlb
                        Info.IDTipoAlbaran = CType(drTipoAlbaran("IDTipoAlbaran"), String)
                        Info.Sistema = CType(drTipoAlbaran("Sistema"), Boolean)
                        Info.Text = CType(drTipoAlbaran("DescTipoAlbaran"), String)

                        Dim uiAlbCfg As New UICommand(Info.IDTipoAlbaran, Info.Text)
                        uiAlbCfg.Tag = Info
                        AddHandler uiAlbCfg.Click, AddressOf AccionGenerarAlbaran
                        Me.ExecuteActions.Commands.Add(uiAlbCfg)
                    End If

                Next

            End If     'dtParamBase.Rows.Count > 0

        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add("Ver Artículo", AddressOf VerArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Ver Pedido", AddressOf VerPedido, ExpertisApp.GetIcon("xPedidosVenta.ico"))
        Grid.Actions.Add("Ver Disponibilidad", AddressOf VerDisponibilidad, ExpertisApp.GetIcon("xDisponibilidad.ico"))

        ' The multi-company purchase/sale info action is added only when ComprasEmpresasGrupo is
        ' set.
        If mblnComprasEmpresasGrupo Then Grid.Actions.Add("Info. compra-venta (multiempresa)", AddressOf InformacionCVME)
    End Sub

    Protected Overridable Sub LoadContadorPorDefecto()

        'Obtener el contador asignado al usuario segun el Centro de Gestion
        AdvIDContador.Text = ExpertisApp.ExecuteTask(Of CentroGestion.ContadorEntidad, String)(AddressOf CentroGestion.GetContadorPredeterminadoCGestionUsuario, CentroGestion.ContadorEntidad.PedidoVenta)

    End Sub

    Protected Overridable Sub InitFilterCriteria()

        ' The Confirmado default depends on ExpedirPedidosConfirmados. The other filters get fixed
        ' defaults, with today as the delivery-note date.
        cbxFechaAlbaran.Value = DateTime.Today
        If mblnPedidosConfirmados Then
            cbxConfirmado.Value = 1
        Else
            cbxConfirmado.Value = 2
        End If
        cbxEstadoCerrado.Value = 3
        cbxEstadoServido.Value = 2
        txtPendiente.Value = 0
        cbxArticuloPorLotes.Value = 2
        cbxDeposito.Value = 2
        cbxNSerie.Value = 2
        cbxExpedible.Value = 2
        cbxDistribucion.Value = 2
    End Sub

    Protected Overridable Sub SettingDobleUnidad()
        ' Shows CantidadMarca2 only with double-unit stock and then styles it bold red; a grid
        ' without that column is left as it is.
        If Grid.Columns.Contains("CantidadMarca2") Then
            Grid.Columns("CantidadMarca2").Visible = mblnStkDobleUnidad
            If Grid.Columns("CantidadMarca2").Visible Then
                Grid.Columns("CantidadMarca2").CellStyle.FontBold = Janus.Windows.GridEX.TriState.True
                Grid.Columns("CantidadMarca2").CellStyle.ForeColor = System.Drawing.Color.Red
            End If
        End If

    End Sub

#End Region

End Class
