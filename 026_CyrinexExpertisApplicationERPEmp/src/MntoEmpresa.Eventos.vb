''' <summary>
''' What the company screen does when it loads and moves between companies, and the handlers
''' of its controls that its designer and its other files leave unwired: the actions (convert
''' the company into a customer or a supplier and open them, its commercial offers, its
''' questionnaire), the activities' and opportunities' grids, the offer and budget searches,
''' and the last update date that a change of the company's contact data sets.
''' </summary>
Partial Public Class MntoEmpresa

#Region " Load "

    Private Sub MntoEmpresa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        ' Customers and suppliers exist when the ERP runs beside the CRM.
        mExpertisERP = New Cyrinex.Expertis.Business.General.Parametro().ExpertisERP()
        ' Opened as the questionnaire (EMPCUESTION), the screen shows the company's questions.
        mblnMntoCuestiones = (Me.ProgramInfo IsNot Nothing AndAlso Me.ProgramInfo.Alias = cnALIASCUESTION)

        CmbTipoDocIdent.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumTipoDocIdent")

        CargarAcciones()
        CargarAccionesOportunidades(GridOportunidades)
        CargarAccionesOportunidades(GridOportunidadesActividad)
        ConectarGrids()
        CrearBusquedas()

        If mblnMntoCuestiones Then TabEmpresa.SelectedTab = TabEmpresa.TabPages("Cuestionario")
    End Sub

    Private Sub CargarAcciones()
        If mExpertisERP Then
            Me.FormActions.Add(cnEMPRESAENCLIENTE, AddressOf AccionConvertirEnCliente, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xClientes1.ico"))
            Me.FormActions.Add(cnABRIRCLIENTE, AddressOf AccionAbrirCliente, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xClientes1.ico"))
            Me.FormActions.Add(cnEMPRESAENPROVEEDOR, AddressOf AccionConvertirEnProveedor, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xProveedores1.ico"))
            Me.FormActions.Add(cnABRIRPROVEEDOR, AddressOf AccionAbrirProveedor, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xProveedores1.ico"))
        End If
        Me.FormActions.Add(cnABRIRCONSULTAOFERTACOMERCIAL, AddressOf AccionAbrirConsultaOfertas, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xOfertas.ico"))
        Me.FormActions.Add(cnGENERARENCUESTAS, AddressOf AccionGenerarCuestionario, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("index_add.ico"))
    End Sub

    ''' <summary>
    ''' The opportunities' context actions: generate, open or remove the commercial offer they
    ''' follow, open or remove their budget (MouseUp shows the ones that fit the row).
    ''' </summary>
    Private Sub CargarAccionesOportunidades(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid)
        grid.Actions.Add(cnGENERAROFERTACOMERCIAL, AddressOf AccionGenerarOfertaComercial)
        grid.Actions.Add(cnABRIROFERTACOMERCIAL, AddressOf AccionAbrirOfertaComercial)
        grid.Actions.Add(cnQUITAROFERTACOMERCIAL, AddressOf AccionQuitarOfertaComercial)
        grid.Actions.Add(cnABRIROBRAPRESUP, AddressOf AccionAbrirObraPresup)
        grid.Actions.Add(cnQUITAROBRAPRESUP, AddressOf AccionQuitarObraPresup)
    End Sub

    Private Sub ConectarGrids()
        AddHandler GridActividades.AdvSearchSetPredefinedFilter, AddressOf GridActividades_AdvSearchSetPredefinedFilter
        AddHandler GridActividades.Click, AddressOf GridActividades_Click
        AddHandler GridActividades.GotFocus, AddressOf GridActividades_GotFocus
        For Each grid As Cyrinex.Expertis.Engine.UI.Grid In New Cyrinex.Expertis.Engine.UI.Grid() {GridOportunidadesActividad, GridOportunidades}
            AddHandler grid.EditingCell, AddressOf GridOportunidadesActividad_GridOportunidades_EditingCell
            AddHandler grid.GotFocus, AddressOf GridOportunidadesActividad_GridOportunidades_GotFocus
            AddHandler grid.FormattingRow, AddressOf GridOportunidadesActividad_GridOportunidades_FormattingRow
            AddHandler grid.AdvSearchSetPredefinedFilter, AddressOf GridOportunidadesActividad_GridOportunidades_AdvSearchSetPredefinedFilter
            AddHandler grid.MouseUp, AddressOf GridOportunidadesActividad_GridOportunidades_MouseUp
            AddHandler grid.Click, AddressOf GridOportunidadesActividad_GridOportunidades_Click
        Next
        AddHandler GridCuestionario.InitCustomEdit, AddressOf GridCuestionario_InitCustomEdit
        AddHandler GridCuestionario.EndCustomEdit, AddressOf GridCuestionario_EndCustomEdit
    End Sub

    ''' <summary>The searches of the opportunities' offer and budget, and of a category's value.</summary>
    Private Sub CrearBusquedas()
        oSearchOfertaComercial = New Cyrinex.Expertis.Engine.UI.AdvancedSearch
        oSearchOfertaComercial.EntityName = "OfertaComercialCabecera"
        AddHandler oSearchOfertaComercial.SetPredefinedFilter, AddressOf oSearchOfertaComercial_SetPredefinedFilter
        AddHandler oSearchOfertaComercial.SelectionChanged, AddressOf oSearchOfertaComercial_SelectionChanged

        oSearchObraPresup = New Cyrinex.Expertis.Engine.UI.AdvancedSearch
        oSearchObraPresup.EntityName = "ObraPresupCabecera"
        AddHandler oSearchObraPresup.SetPredefinedFilter, AddressOf oSearchObraPresup_SetPredefinedFilter
        AddHandler oSearchObraPresup.SelectionChanged, AddressOf oSearchObraPresup_SelectionChanged

        AddHandler oSearchValor.SelectionChanged, AddressOf oSearchValor_SelectionChanged
        AddHandler oSearchValor.SetPredefinedFilter, AddressOf oSearchValor_SetPredefinedFilter
    End Sub

#End Region

#Region " Navigated "

    ''' <summary>
    ''' Shows what the company is besides: the customer and the supplier it became (ERP only),
    ''' and gives its card button the company.
    ''' </summary>
    Private Sub MntoEmpresa_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        mblnModificado = False
        Dim IDEmpresa As String = String.Empty
        If Me.CurrentRow IsNot Nothing Then IDEmpresa = Me.CurrentRow("IDEmpresa") & String.Empty
        BFEmpresa.IDEmpresa = IDEmpresa

        txtIDCliente.Text = String.Empty : ulDescCliente.Text = String.Empty
        txtIDProveedor.Text = String.Empty : ulDescProveedor.Text = String.Empty
        pnlCliente.Visible = False
        pnlProveedor.Visible = False
        If mExpertisERP AndAlso IDEmpresa.Length > 0 Then
            Dim dtCliente As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.CRM.Empresa.EmpresaEsCliente, IDEmpresa)
            If dtCliente IsNot Nothing AndAlso dtCliente.Rows.Count > 0 Then
                txtIDCliente.Text = dtCliente.Rows(0)("IDCliente") & String.Empty
                ulDescCliente.Text = dtCliente.Rows(0)("DescCliente") & String.Empty
                pnlCliente.Visible = True
            End If
            Dim dtProveedor As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.CRM.Empresa.EmpresaEsProveedor, IDEmpresa)
            If dtProveedor IsNot Nothing AndAlso dtProveedor.Rows.Count > 0 Then
                txtIDProveedor.Text = dtProveedor.Rows(0)("IDProveedor") & String.Empty
                ulDescProveedor.Text = dtProveedor.Rows(0)("DescProveedor") & String.Empty
                pnlProveedor.Visible = True
            End If
        End If
    End Sub

#End Region

#Region " Datos de contacto: fecha de última actualización "

    ''' <summary>
    ''' A change of the company's name, its contact data or its zone dates the company's last
    ''' update (FechaUltimaActualizacion) today.
    ''' </summary>
    Private Sub DatosContacto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescEmpresa.Validated, txtRazonSocial.Validated, txtTelefono1.Validated, txtTelefono2.Validated, txtFax.Validated, txtEmail.Validated, txtWeb.Validated, cbxIDZona.Validated
        If Me.CurrentRow Is Nothing Then Exit Sub
        Dim campo As String = String.Empty
        Dim binding As System.Windows.Forms.Binding = Nothing
        For Each b As System.Windows.Forms.Binding In DirectCast(sender, Control).DataBindings
            binding = b
        Next
        If binding Is Nothing Then Exit Sub
        campo = binding.BindingMemberInfo.BindingField
        If Not Me.CurrentRow.Table.Columns.Contains(campo) Then Exit Sub
        If DatoCambiado(Me.CurrentRow, campo) Then MarcarActualizacion()
    End Sub

    ''' <summary>Changes of the company's contact persons date its last update too.</summary>
    Private Sub GridPersonaContacto_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridPersonaContacto.Validating
        Dim dt As DataTable = TryCast(GridPersonaContacto.DataSource, DataTable)
        If dt IsNot Nothing AndAlso dt.GetChanges() IsNot Nothing Then MarcarActualizacion()
    End Sub

    Private Function DatoCambiado(ByVal dr As DataRow, ByVal campo As String) As Boolean
        If dr.RowState = DataRowState.Added Then Return Length(dr(campo)) > 0
        If Not dr.HasVersion(DataRowVersion.Original) Then Return False
        Return (dr(campo, DataRowVersion.Original) & String.Empty) <> (dr(campo, DataRowVersion.Current) & String.Empty)
    End Function

    Private Sub MarcarActualizacion()
        mblnModificado = True
        If Me.CurrentRow Is Nothing Then Exit Sub
        If Nz(Me.CurrentRow("FechaUltimaActualizacion"), Date.MinValue) <> Date.Today Then
            FwUltimaAct.Value = Date.Today
        End If
    End Sub

#End Region

#Region " Población, pestañas "

    ''' <summary>The towns offered are those of the company's country and postal code, when given.</summary>
    Private Sub advPoblacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advPoblacion.SetPredefinedFilter
        If Length(AdvPais.Value) > 0 Then e.Filter.Add(New StringFilterItem("IDPais", AdvPais.Value))
        If Length(advCodPostal.Text) > 0 Then e.Filter.Add(New StringFilterItem("CodPostal", advCodPostal.Text))
    End Sub

    ''' <summary>
    ''' On the questionnaire's tab, a saved company without questions is offered its
    ''' questionnaire.
    ''' </summary>
    Private Sub TabEmpresa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabEmpresa.Click
        If TabEmpresa.SelectedTab Is Nothing OrElse TabEmpresa.SelectedTab.Key <> "Cuestionario" Then Exit Sub
        If Me.CurrentRow Is Nothing OrElse Me.CurrentRow.RowState = DataRowState.Added Then Exit Sub
        If GridCuestionario.RowCount = 0 AndAlso _
           Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La Empresa no tiene cuestionario. ¿Desea generarlo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            AccionGenerarCuestionario()
        End If
    End Sub

#End Region

#Region " Acciones "

    Private Sub AccionConvertirEnCliente()
        If Me.CurrentRow Is Nothing Then Exit Sub
        If Length(txtIDCliente.Text) > 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La Empresa ya es el Cliente |.", MessageBoxButtons.OK, MessageBoxIcon.Information, txtIDCliente.Text)
            Exit Sub
        End If
        Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.frmConvertirEmpresaEnCliente
        Dim info As Cyrinex.Expertis.Business.CRM.Empresa.infoConvertirEmpresaEnCliente = frm.AbrirForm(CType(Nz(Me.CurrentRow("TipoDocIdentidad"), 0), Cyrinex.Expertis.Business.BusinessEnum.enumTipoDocIdent), Me.CurrentRow("CifCliente") & String.Empty)
        If info Is Nothing Then Exit Sub
        info.IDEmpresa = Me.CurrentRow("IDEmpresa")
        info.dtOrigen = Me.CurrentRow.Table.Clone
        info.dtOrigen.ImportRow(Me.CurrentRow)
        Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.Empresa.infoConvertirEmpresaEnCliente, DataTable)(AddressOf Cyrinex.Expertis.Business.CRM.Empresa.ConvertirEmpresaEnCliente, info)
        Me.Requery.InvokeOnClick()
    End Sub

    Private Sub AccionConvertirEnProveedor()
        If Me.CurrentRow Is Nothing Then Exit Sub
        If Length(txtIDProveedor.Text) > 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La Empresa ya es el Proveedor |.", MessageBoxButtons.OK, MessageBoxIcon.Information, txtIDProveedor.Text)
            Exit Sub
        End If
        If Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Se creará un Proveedor con los datos de la Empresa. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim info As New Cyrinex.Expertis.Business.CRM.Empresa.infoConvertirEmpresaEnProveedor
        info.IDEmpresa = Me.CurrentRow("IDEmpresa")
        info.Cif = Me.CurrentRow("CifCliente") & String.Empty
        info.dtOrigen = Me.CurrentRow.Table.Clone
        info.dtOrigen.ImportRow(Me.CurrentRow)
        Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.Empresa.infoConvertirEmpresaEnProveedor, DataTable)(AddressOf Cyrinex.Expertis.Business.CRM.Empresa.ConvertirEmpresaEnProveedor, info)
        Me.Requery.InvokeOnClick()
    End Sub

    Private Sub AccionAbrirCliente()
        If Length(txtIDCliente.Text) = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La Empresa no es Cliente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            CargarMantenimiento("MCLIENTE", New StringFilterItem("IDCliente", txtIDCliente.Text))
        End If
    End Sub

    Private Sub AccionAbrirProveedor()
        If Length(txtIDProveedor.Text) = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La Empresa no es Proveedor.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            CargarMantenimiento("MPROV", New StringFilterItem("IDProveedor", txtIDProveedor.Text))
        End If
    End Sub

    ''' <summary>The commercial offers of the company.</summary>
    Private Sub AccionAbrirConsultaOfertas()
        If Me.CurrentRow Is Nothing Then Exit Sub
        CargarMantenimiento("OFERCON", New StringFilterItem("IDEmpresa", Me.CurrentRow("IDEmpresa")))
    End Sub

    ''' <summary>Adds to the company's questionnaire the questions it does not have yet.</summary>
    Private Sub AccionGenerarCuestionario()
        If Me.CurrentRow Is Nothing OrElse Me.CurrentRow.RowState = DataRowState.Added Then Exit Sub
        Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of String)(AddressOf Cyrinex.Expertis.Business.CRM.EmpresaCuestion.GenerarCuestiones, Me.CurrentRow("IDEmpresa"))
        GridCuestionario.ReQuery()
    End Sub

    ''' <summary>The opportunities' grid of the tab shown.</summary>
    Private Function GridOportunidadActiva() As Cyrinex.Expertis.Engine.UI.Grid
        If TabEmpresa.SelectedTab IsNot Nothing AndAlso TabEmpresa.SelectedTab.Key = "Actividades" Then Return GridOportunidadesActividad
        Return GridOportunidades
    End Function

    ''' <summary>
    ''' A commercial offer for the company made from the opportunity: its description and amount
    ''' come from the opportunity, which is linked to it; the offer is then opened.
    ''' </summary>
    Private Sub AccionGenerarOfertaComercial()
        Dim grid As Cyrinex.Expertis.Engine.UI.Grid = GridOportunidadActiva()
        If Length(grid.GetValue("IDOportunidad")) = 0 Then Exit Sub
        Dim oferta As New Cyrinex.Expertis.Business.Comercial.OfertaComercialCabecera
        Dim dt As DataTable = oferta.AddNewForm
        Dim dr As DataRow = dt.Rows(0)
        dr("IDEmpresa") = Me.CurrentRow("IDEmpresa")
        dr("DescOfertaComercial") = Me.CurrentRow("DescEmpresa")
        dr("ImpOfertaVentaA") = Nz(grid.GetValue("Importe"), 0)
        dt = oferta.Update(dt)
        Dim IDOferta As Object = dt.Rows(0)("IDOfertaComercial")
        grid.SetValue("IDOfertaComercial", IDOferta)
        grid.SetValue("NumOferta", dt.Rows(0)("NumOferta"))
        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("OFERCON", New NumberFilterItem("IDOfertaComercial", IDOferta))
    End Sub

    Private Sub AccionAbrirOfertaComercial()
        Dim grid As Cyrinex.Expertis.Engine.UI.Grid = GridOportunidadActiva()
        If Length(grid.GetValue("IDOfertaComercial")) = 0 Then Exit Sub
        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("OFERCON", New NumberFilterItem("IDOfertaComercial", grid.GetValue("IDOfertaComercial")))
    End Sub

    Private Sub AccionQuitarOfertaComercial()
        Dim grid As Cyrinex.Expertis.Engine.UI.Grid = GridOportunidadActiva()
        grid.SetValue("IDOfertaComercial", DBNull.Value)
        grid.SetValue("NumOferta", DBNull.Value)
    End Sub

    ''' <summary>The company's budgets, to see the opportunity's one or choose another.</summary>
    Private Sub AccionAbrirObraPresup()
        oSearchObraPresup.Open()
    End Sub

    Private Sub AccionQuitarObraPresup()
        Dim grid As Cyrinex.Expertis.Engine.UI.Grid = GridOportunidadActiva()
        grid.SetValue("IDPresup", DBNull.Value)
        grid.SetValue("NumPresup", DBNull.Value)
        grid.SetValue("RevPresup", DBNull.Value)
    End Sub

#End Region

End Class
