' A user control that edits one row of a DataTable: it tracks user edits through column events,
' applies business rules per changed column, saves the table through DataEngine and switches
' toolbar commands and product tabs to match the row. MostrarAsiento, or InicializarDatos for a
' new row, assigns the table to CurrentData, which attaches the change handlers and takes the
' first row as mCurrentRow. Each user edit then raises ColumnChanging, which puts the toolbar into
' edit mode, and ColumnChanged, which runs the rules and writes their results back. GuardarDatos
' validates, saves and returns the toolbar to browse mode. All of these share mCurrentData,
' mCurrentRow, mLoadGotoRecord, mSYNOLOR and mIDModelo.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BodegaModelos

Partial Public Class BdgSilicieAsientoDetalle
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' With no parent form, the control runs business rules on its own edits and always saves. With
    ''' a parent form, rules are skipped and saving depends on the parent's EntityName.
    ''' </summary>
    Public Property FormularioPadre() As FormBase
        Get
            Return mFormularioPadre
        End Get
        Set(ByVal value As FormBase)
            mFormularioPadre = value
        End Set
    End Property

    Public Property AddAddOperacionVisible() As Boolean
        Get
            Return (UiCommandManager1.Commands("AddAsiento").Visible = Janus.Windows.UI.InheritableBoolean.True)
        End Get
        Set(ByVal value As Boolean)
            ' The command is hidden first and shown again only for True, so the getter reports
            ' True only after a True assignment.
            UiCommandManager1.Commands("AddAsiento").Visible = Janus.Windows.UI.InheritableBoolean.False
            If value = True Then UiCommandManager1.Commands("AddAsiento").Visible = Janus.Windows.UI.InheritableBoolean.True
        End Set
    End Property

    Public Property CurrentData() As System.Data.DataTable
        Get
            Return mCurrentData
        End Get

        Set(ByVal Value As System.Data.DataTable)
            If Not Me.DesignMode AndAlso Value IsNot Nothing Then

                mCurrentData = Value
                ' Each assignment attaches both handlers to the new table. These handlers are what
                ' turn a user edit into edit mode and business-rule calls.
                AddHandler mCurrentData.ColumnChanging, AddressOf CurrentDataColumnChanging
                AddHandler mCurrentData.ColumnChanged, AddressOf CurrentDataColumnChanged

                ' The first row becomes current. An empty table leaves mCurrentRow as it was.
                If Not mCurrentData Is Nothing AndAlso mCurrentData.Rows.Count > 0 Then _
                    CurrentRow = mCurrentData.Rows(0)

                BindingCabecera()

                ' mMakeBinding is cleared only when no parent form is set. Nothing here sets it
                ' back to True.
                If mFormularioPadre Is Nothing Then mMakeBinding = False
            End If
        End Set
    End Property

    Protected Overridable Sub CurrentDataColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        ' The handler detaches itself, so BeginEdit and the toolbar switch run once per edit.
        ' CurrentDataColumnChanged attaches it again in its Finally block.
        RemoveHandler mCurrentData.ColumnChanging, AddressOf CurrentDataColumnChanging
        mCurrentRow.BeginEdit()

        HabilitarBotonesToolbar(True)
    End Sub

    Protected Overridable Sub CurrentDataColumnChanged(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        ' Detaching before the rules run means the values CallBusinessRulesCab writes back do not
        ' re-enter this handler or the changing handler, which is still detached.
        RemoveHandler mCurrentData.ColumnChanged, AddressOf CurrentDataColumnChanged

        Try
            mCurrentRow.EndEdit()
            CallBusinessRulesCab(e.Column.ColumnName)
        Finally
            AddHandler mCurrentData.ColumnChanging, AddressOf CurrentDataColumnChanging
            AddHandler mCurrentData.ColumnChanged, AddressOf CurrentDataColumnChanged
        End Try
    End Sub

    Protected Overridable Sub CallBusinessRulesCab(ByVal ColumnName As String)
        ' mLoadGotoRecord is True only while MostrarAsiento loads a record with goToRecord. Column
        ' changes raised during that load therefore skip the rules.
        If mLoadGotoRecord Then Exit Sub

        ' The rules run only when there is no parent form and a current row exists. With a parent
        ' form they are never applied here.
        If Not (mFormularioPadre Is Nothing AndAlso Not mCurrentRow Is Nothing) Then Exit Sub

        Dim bizAsiento As New BdgSilicieAsiento
        Dim objBusiness As New BusinessData(mCurrentRow)
        objBusiness = bizAsiento.ApplyBusinessRule(ColumnName, mCurrentRow(ColumnName), objBusiness, Nothing)

        Dim objColumn As DataColumn
        ' Only columns whose name is a key in the returned BusinessData are overwritten. Every
        ' other column keeps its current value.
        For Each objColumn In mCurrentRow.Table.Columns
            If objBusiness.ContainsKey(objColumn.ColumnName) Then _
                mCurrentRow(objColumn.ColumnName) = objBusiness(objColumn.ColumnName)
        Next
    End Sub

    Public Property CurrentRow() As System.Data.DataRow
        Get
            Return mCurrentRow
        End Get

        Set(ByVal Value As System.Data.DataRow)
            If Not Me.DesignMode AndAlso Value IsNot Nothing Then
                mCurrentRow = Value

                ' The table is taken from the row only if none was set yet. This path attaches no
                ' change handlers, so edits to a table reached only through CurrentRow run no
                ' rules.
                If mCurrentData Is Nothing Then mCurrentData = mCurrentRow.Table
            End If
        End Set
    End Property

    Public Property SYNOLOR() As String
        Get
            Return mSYNOLOR
        End Get
        Set(ByVal value As String)
            ' Setting a SYNOLOR does not refresh the tabs. HabilitarTabs reads it on the next
            ' MostrarAsiento.
            If Not String.Equals(mSYNOLOR, value) Then mSYNOLOR = value
        End Set
    End Property

    Public Property IDModelo() As String
        Get
            Return mIDModelo
        End Get
        Set(ByVal value As String)
            ' String.Equals compares ordinally and case-sensitively, unaffected by Option Compare
            ' Text. A change of letter case therefore counts as a new model and calls
            ' SetIDClasificacionModelo again.
            If Not String.Equals(mIDModelo, value) Then
                mIDModelo = value
                SetIDClasificacionModelo()
            End If
        End Set
    End Property

    Protected Overridable Sub LoadListasCodigos()
        ' All code-list lines are read once with an empty filter, and each combo gets the subset
        ' for its list type. With no lines at all, every combo keeps its previous source.
        Dim dtListasCodigos As DataTable = New BdgSilicieListaCodigosLinea().Filter(New Filter)
        If dtListasCodigos.Rows.Count = 0 Then Exit Sub

        cboTipoMovimiento.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.TipoMovimiento)
        cboDiferenciaMenos.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.DiferenciaMenos)
        cboRegimen.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.Regimen)

        cboTipoOperacion.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.TipoOperacion)
        cboTipoJustificante.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.TipoJustificante)

        cboTipoDocumentoIdentificativo.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.TipoDocumentoIdentificativo)
        ' Paired combos share one DataSource object rather than loading the same list twice.
        cboRepercusionTipoDocumentoIdentificativo.DataSource = cboTipoDocumentoIdentificativo.DataSource

        cboClave1.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.TipoFacturaSimplificadaClave)
        cboUnidadMedida1.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.UnidadesMedidaCantidades)
        cboUnidadMedida2.DataSource = cboUnidadMedida1.DataSource
        cboUnidadMedida3.DataSource = cboUnidadMedida1.DataSource
        cboUnidadMedida4.DataSource = cboUnidadMedida1.DataSource

        cboTipoEnvaseALCTAB.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.TipoEnvase)
        cboTipoEnvaseALC.DataSource = cboTipoEnvaseALCTAB.DataSource
        cboDescripcionUnidadVenta3.DataSource = GeneralSilicie.LoadLista(dtListasCodigos, SilicieListaCodigos.DescripcionUnidadComplementaria)
        cboDescripcionUnidadVenta4.DataSource = cboDescripcionUnidadVenta3.DataSource

    End Sub

    ''' <summary>
    ''' True means the row is being edited, so OK and Cancel are on and Add and Delete are off.
    ''' False is the reverse.
    ''' </summary>
    Protected Overridable Sub HabilitarBotonesToolbar(ByVal enabled As Boolean)
        HabilitarBotonToolbarAddOperacion(Not enabled)
        HabilitarBotonToolbarDeleteOperacion(Not enabled)
        HabilitarBotonToolbarOK(enabled)
        HabilitarBotonToolbarCancel(enabled)
    End Sub

    Protected Overridable Sub HabilitarBotonToolbarAddOperacion(ByVal enabled As Boolean)
        If enabled Then
            UiCommandManager1.Commands("AddAsiento").Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            UiCommandManager1.Commands("AddAsiento").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Protected Overridable Sub HabilitarBotonToolbarDeleteOperacion(ByVal enabled As Boolean)
        If enabled Then
            UiCommandManager1.Commands("DeleteAsiento").Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            UiCommandManager1.Commands("DeleteAsiento").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Protected Overridable Sub HabilitarBotonToolbarOK(ByVal enabled As Boolean)
        If enabled Then
            UiCommandManager1.Commands("Ok").Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            UiCommandManager1.Commands("Ok").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Protected Overridable Sub HabilitarBotonToolbarCancel(ByVal enabled As Boolean)
        If enabled Then
            UiCommandManager1.Commands("Cancel").Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            UiCommandManager1.Commands("Cancel").Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Protected Overridable Function GuardarDatos() As Boolean
        ' Saving goes ahead when there is no parent form, or when AreEquals matches the parent's
        ' EntityName to this entity. Any other parent falls through to return False without
        ' saving.
        If FormularioPadre Is Nothing OrElse (Not FormularioPadre Is Nothing AndAlso AreEquals(FormularioPadre.EntityName, GetType(BdgSilicieAsiento).Name)) Then
            If Not ValidarOperacion() Then
                Return False
            End If

            Dim objUpdateData As New Engine.UpdateData()
            ' The whole CurrentData table is sent to Update, not just mCurrentRow.
            objUpdateData.Data = CurrentData
            objUpdateData.EntityName = GetType(BdgSilicieAsiento).Name
            Dim objDataEngine As New DataEngine()
            objDataEngine.Update(objUpdateData, Nothing)

            ' The toolbar returns to browse mode only after Update returns. If Update throws, OK
            ' and Cancel stay enabled and no refresh is raised.
            HabilitarBotonesToolbar(False)
            RaiseEvent RefrescarFormulario()
            Return True
        Else
            'Modo proceso masivo
        End If

        Return False
    End Function

    Protected Overridable Function ValidarOperacion() As Boolean
        ' Only new rows are checked. A modified row keeps its reference without a duplicate
        ' lookup.
        If mCurrentRow.RowState = DataRowState.Added Then
            Dim fOperaciones As New Filter
            fOperaciones.Add(New FilterItem("NumRefInterno", mCurrentRow("NumRefInterno")))
            fOperaciones.Add(New FilterItem("SYNOLOREs", mCurrentRow("SYNOLOREs")))
            ' A clash is any stored entry with the same NumRefInterno and SYNOLOREs.
            Dim dtOperaciones As DataTable = New BdgSilicieAsiento().Filter(fOperaciones)
            If Not dtOperaciones Is Nothing AndAlso dtOperaciones.Rows.Count > 0 Then
                If ExpertisApp.GenerateMessage("El número de referencia esta usado. ¿Asignamos el siguiente libre automáticamente?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Answering Yes clears the reference and lets the save continue. Answering No
                    ' returns False, so GuardarDatos stops before Update.
                    mCurrentRow("NumRefInterno") = String.Empty
                Else
                    Return False
                End If
            End If
        End If

        Return True
    End Function

    Protected Overridable Sub InicializarDatos()
        ' The values below are written before MostrarAsiento assigns the table to CurrentData.
        ' They therefore raise no handled column events: no business rules run and the toolbar
        ' stays in browse mode.
        Dim data As DataTable = New BdgSilicieAsiento().AddNewForm()
        ' CAEES must be set first, because the maximum on the next line is looked up per SYNOLOR.
        data.Rows(0)("SYNOLOREs") = mSYNOLOR
        data.Rows(0)("IDModelo") = mIDModelo
        ' The next reference is the current maximum for this SYNOLOR plus one. For example, a maximum
        ' of 41 gives 42, and the next line formats it for storage.
        data.Rows(0)("NumRefInterno") = 1 + ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf BdgSilicieAsiento.GetMaxNumReferenciaInterno, data.Rows(0)("SYNOLOREs"))
        data.Rows(0)("NumRefInterno") = ExpertisApp.ExecuteTask(Of Integer, String)(AddressOf BdgSilicieAsiento.FormatoNumReferenciaInterno, data.Rows(0)("NumRefInterno"))

        mCurrentRow = data.Rows(0)

        MostrarAsiento(data)
    End Sub

    Protected Overridable Sub InicializarForm()
        ' MostrarAsiento(Nothing) leaves CurrentData unchanged because its setter ignores Nothing.
        ' Clearing mCurrentRow first is what disables the panel and makes HabilitarTabs return
        ' early.
        mCurrentRow = Nothing
        MostrarAsiento(Nothing)
    End Sub

    Protected Overridable Sub MostrarAsiento(ByVal dtAsiento As DataTable, Optional ByVal goToRecord As Boolean = False)
        mGotoRecord = goToRecord
        mLoadGotoRecord = goToRecord

        ' Assigning CurrentData sets mCurrentRow to the table's first row, which the panel,
        ' control and tab updates below depend on.
        CurrentData = dtAsiento

        pnlMain.Enabled = Not mCurrentRow Is Nothing

        ' Reset here so that user edits made after the load run the business rules again.
        mLoadGotoRecord = False

        HabilitarControles()
        HabilitarTabs()
    End Sub

    Protected Overridable Sub HabilitarControles()
        HabilitarControlesCabecera()
    End Sub

    Protected Overridable Sub HabilitarTabs()
        ' A missing or deleted row leaves the tabs exactly as they were.
        If mCurrentRow Is Nothing OrElse mCurrentRow.RowState = DataRowState.Deleted Then Exit Sub

        ' All four product tabs are hidden first. A classification outside the four cases below
        ' leaves them all hidden.
        tabDatosProducto.TabPages("tabPageAlcohol").TabVisible = False
        tabDatosProducto.TabPages("tabPageHidrocarburos").TabVisible = False
        tabDatosProducto.TabPages("tabPageTabaco").TabVisible = False
        tabDatosProducto.TabPages("tabPageAlmacenes").TabVisible = False

        Select Case mIDClasificacionModelo
            Case enumBdgClasificacionModelo.Productos0752
                tabDatosProducto.TabPages("tabPageAlcohol").TabVisible = True
                tabDatosProducto.TabPages("tabPageAlcohol").Selected = True

                ' Reads the two characters at zero-based positions 7 and 8 of the SYNOLOR. A SYNOLOR
                ' shorter than 9 characters, or Nothing, throws here.
                Dim tipoImpuesto As String = mSYNOLOR.Substring(7, 2)

                fraDatosCervezaAlcohol.Visible = True
                fraDatosVinagreAlcohol.Visible = True

                ' Any tax type other than V1 keeps both frames visible.
                Select Case tipoImpuesto
                    Case "V1"
                        fraDatosCervezaAlcohol.Visible = False
                        fraDatosVinagreAlcohol.Visible = False
                End Select

            Case enumBdgClasificacionModelo.AlmacenesPrimarios
                tabDatosProducto.TabPages("tabPageAlmacenes").TabVisible = True
                tabDatosProducto.TabPages("tabPageAlmacenes").Selected = True
            Case enumBdgClasificacionModelo.Hidrocarburos
                tabDatosProducto.TabPages("tabPageHidrocarburos").TabVisible = True
                tabDatosProducto.TabPages("tabPageHidrocarburos").Selected = True
            Case enumBdgClasificacionModelo.Tabaco
                tabDatosProducto.TabPages("tabPageTabaco").TabVisible = True
                tabDatosProducto.TabPages("tabPageTabaco").Selected = True
        End Select

    End Sub

    ''' <summary>
    ''' The panel starts enabled when a row is loaded, and Delete starts enabled. Only a deleted row or a row already sent locks them.
    ''' </summary>
    Protected Overridable Sub HabilitarControlesCabecera()
        pnlMain.Enabled = Not mCurrentRow Is Nothing
        HabilitarBotonToolbarDeleteOperacion(True)

        ' New rows return here, so they stay editable and deletable whatever EstadoEnvio holds.
        If mCurrentRow Is Nothing OrElse mCurrentRow.RowState = DataRowState.Added Then Exit Sub

        ' Deleted is tested first, so OrElse skips reading EstadoEnvio, which a deleted DataRow
        ' cannot return through its default version without throwing.
        If mCurrentRow.RowState = DataRowState.Deleted OrElse mCurrentRow("EstadoEnvio") <> 0 Then
            pnlMain.Enabled = False
            HabilitarBotonToolbarDeleteOperacion(False)
        End If
    End Sub

End Class
