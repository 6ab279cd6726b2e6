' Links purchase delivery notes to DAAs by writing a DAA's ID, number and AadReferenceCode onto
' note headers. A caller opens the dialog with one of two AbrirFormulario overloads, one taking a
' list of note IDs and one taking a single DAA ID. Each overload caches the three document-type
' codes, loads the candidate notes and DAAs into two tables, and shows the dialog modally only
' when there is something to link. On Load, SettingForm fills the header panels and grid defaults
' from the first row of those tables, and LoadData then binds the grid using the same keys. While
' the user edits, EditingCell builds the dropdowns from the cached tables and CellUpdated copies
' the chosen row into the grid. Accepting saves the links through AlbaranCompraCabecera, and
' Option Compare Text makes every string = in the file case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports System
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.Ficheros
Imports System.Collections.Generic

#End Region

Namespace Expertis.Application.ERP.EMCS
Public Class frmVincularDAAAlbaran
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones"

    ''' <summary>
    ''' Candidate notes still without a DAA, read from vEMCSAlbaranCompraSinDAA. They feed the
    ''' NAlbaran dropdown and the note header panel. The table stays Nothing when the DAA overload
    ''' finds a DAA with no SYNOLOR.
    ''' </summary>
    Protected mdtAlbaranesSinDAA As DataTable
    ''' <summary>
    ''' Candidate DAAs still without a note, read from vEMCSDAASinAlbaranCompra. The note overload
    ''' loads all of them and the DAA overload loads only the one given. They feed the NDaa dropdown
    ''' and the DAA header panel.
    ''' </summary>
    Protected mdtDAAsSinAlbaran As DataTable
    ''' <summary>
    ''' Set only by the list overload. When it has items, LoadData filters by it instead of by
    ''' mIDDAA.
    ''' </summary>
    Protected mIDAlbaranes As List(Of Integer)
    ''' <summary>
    ''' Stays Guid.Empty unless the DAA overload set it. SettingForm and LoadData test it to pick
    ''' the DAA side.
    ''' </summary>
    Protected mIDDAA As Guid
    ''' <summary>
    ''' Bulk mode hides both header panels, shows pnlTop and suppresses the "already linked"
    ''' message.
    ''' </summary>
    Protected mProcesoMasivo As Boolean
    ''' <summary>
    ''' These three type codes are fetched by both overloads before any filtering. A DAA's
    ''' IDTipoDocumento is compared with them to decide whether its NumeroDocumento must match the
    ''' note's SuAlbaran, its SuFactura, or nothing.
    ''' </summary>
    Protected mIDTipoDocumentoAlb As String
    Protected mIDTipoDocumentoFra As String
    Protected mIDTipoDocumentoOtros As String

#End Region

    ''' <summary>
    ''' Shows the dialog only when at least one listed note is still in the view. For Nothing, an
    ''' empty list or no qualifying note it returns the default DialogResult, None, without showing
    ''' anything. A Width of -1 keeps the designed width.
    ''' </summary>
    Public Overridable Overloads Function AbrirFormulario(ByVal IdAlbaranes As List(Of Integer), Optional ByVal Masivo As Boolean = False, Optional ByVal Width As Integer = -1) As Windows.Forms.DialogResult
        mProcesoMasivo = Masivo
        mIDTipoDocumentoAlb = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgDAACabecera.GetTipoDocumentoAlbaran, Nothing)
        mIDTipoDocumentoFra = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgDAACabecera.GetTipoDocumentoFactura, Nothing)
        mIDTipoDocumentoOtros = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgDAACabecera.GetTipoDocumentoOtros, Nothing)

        If Not IdAlbaranes Is Nothing AndAlso IdAlbaranes.Count > 0 Then
            mIDAlbaranes = IdAlbaranes

            'cargamos los albaranes seleccionados
            Dim val(IdAlbaranes.Count - 1) As Object
            ' InListFilterItem takes an Object array, so the Integer list is copied into one; for
            ' example {15, 22} becomes an Object() of length 2.
            IdAlbaranes.ToArray.CopyTo(val, 0)

            Dim de As New DataEngine
            Dim filtro As New Filter

            filtro.Add(New InListFilterItem("IDAlbaran", val, FilterType.Numeric))
            ' Notes that already carry a DAA are not in this view, so the table can hold fewer
            ' rows than the IDs passed in.
            mdtAlbaranesSinDAA = de.Filter("vEMCSAlbaranCompraSinDAA", filtro)
            If Not mdtAlbaranesSinDAA Is Nothing AndAlso mdtAlbaranesSinDAA.Rows.Count > 0 Then
                ' The empty Filter loads every DAA in the view. The NDaa dropdown later narrows
                ' them to the row's SYNOLOR.
                mdtDAAsSinAlbaran = de.Filter("vEMCSDAASinAlbaranCompra", New Filter)
                If Not Width = -1 Then
                    Me.Width = Width
                End If
                Return Me.ShowDialog
            Else
                ' In bulk mode no message is shown and the function simply returns None.
                If Masivo = False Then
                    ExpertisApp.GenerateMessage("El Albarán de Compra ya está asociado a un Daa o no lo necesita.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Opens the screen for one DAA. The candidate notes are those whose supplier SYNOLOR matches the
    ''' DAA's SYNOLOR. When the DAA names a note or an invoice, that reference must also match or be
    ''' empty on the note.
    ''' </summary>
    Public Overridable Overloads Function AbrirFormulario(ByVal IDDAA As Guid) As System.Windows.Forms.DialogResult
        ' A Guid.Empty argument returns None and shows nothing.
        If Not IDDAA.Equals(Guid.Empty) Then
            mIDTipoDocumentoAlb = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgDAACabecera.GetTipoDocumentoAlbaran, Nothing)
            mIDTipoDocumentoFra = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgDAACabecera.GetTipoDocumentoFactura, Nothing)
            mIDTipoDocumentoOtros = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgDAACabecera.GetTipoDocumentoOtros, Nothing)

            mIDDAA = IDDAA
            Dim filtro As New Filter
            Dim de As New DataEngine
            ' An empty result means the DAA is not among those without a note; the Else branch
            ' tells "already linked" apart from the other cases.
            mdtDAAsSinAlbaran = de.Filter("vEMCSDAASinAlbaranCompra", New FilterItem("ID", IDDAA))
            If mdtDAAsSinAlbaran.Rows.Count > 0 Then
                ' If the DAA has no SYNOLOR, mdtAlbaranesSinDAA stays Nothing. The dialog still opens,
                ' but the note dropdown is then empty.
                If Length(mdtDAAsSinAlbaran.Rows(0)("SYNOLORProveedorDAA")) > 0 Then
                    ' Filtering on SYNOLOR is what pairs a DAA with the supplier of a note.
                    filtro.Add(New FilterItem("SYNOLORProveedorALB", mdtDAAsSinAlbaran.Rows(0)("SYNOLORProveedorDAA")))
                    If Length(mdtDAAsSinAlbaran.Rows(0)("IDTipoDocumento")) > 0 And _
                        Length(mdtDAAsSinAlbaran.Rows(0)("NumeroDocumento")) > 0 Then

                        ' The "Otros" type and any other type add no reference condition. Only the
                        ' SYNOLOR is filtered on. Option Compare Text makes these string comparisons
                        ' case-insensitive.
                        If mdtDAAsSinAlbaran.Rows(0)("IDTipoDocumento") = mIDTipoDocumentoAlb Or _
                            mdtDAAsSinAlbaran.Rows(0)("IDTipoDocumento") = mIDTipoDocumentoFra Then

                            ' The Or union lets a note pass when its reference is null or equal to
                            ' the DAA's number. For example, a note-type DAA numbered "A-17" keeps
                            ' the notes whose SuAlbaran is null or "A-17".
                            Dim filtroSuAlbOFactura As New Filter(FilterUnionOperator.Or)
                            Dim tipodocumento As String
                            Dim numerodocumento As String
                            tipodocumento = mdtDAAsSinAlbaran.Rows(0)("IDTipoDocumento")
                            numerodocumento = mdtDAAsSinAlbaran.Rows(0)("NumeroDocumento")
                            Select Case tipodocumento
                                Case Is = mIDTipoDocumentoAlb
                                    filtroSuAlbOFactura.Add(New IsNullFilterItem("SuAlbaran", True))
                                    filtroSuAlbOFactura.Add(New FilterItem("SuAlbaran", numerodocumento))
                                Case Is = mIDTipoDocumentoFra
                                    filtroSuAlbOFactura.Add(New IsNullFilterItem("SuFactura", True))
                                    filtroSuAlbOFactura.Add(New FilterItem("SuFactura", numerodocumento))
                            End Select
                            ' The outer If already matched one of the two cases, so this check
                            ' only guards against a Select that added nothing.
                            If filtroSuAlbOFactura.Count > 0 Then filtro.Add(filtroSuAlbOFactura)
                        End If
                    End If
                    mdtAlbaranesSinDAA = de.Filter("vEMCSAlbaranCompraSinDAA", filtro)
                End If
                ' The dialog opens whether or not a reference condition was added.
                Return Me.ShowDialog
            Else
                'comprobamos que el daa no tiene un albaran
                Dim dtalba As DataTable
                Dim idalbaran As Integer
                Dim e As New Cyrinex.Expertis.Business.Negocio.AlbaranCompraCabecera
                ' Looks for a note that already carries this DAA, to choose between offering that
                ' note and the SYNOLOR message.
                dtalba = e.Filter(New GuidFilterItem("IDDAA", IDDAA), , "IDAlbaran,NAlbaran")
                If dtalba.Rows.Count > 0 Then
                    ' idalbaran stays 0 when no note carries the DAA, which leads to the SYNOLOR
                    ' message below.
                    idalbaran = dtalba.Rows(0).Item("IDAlbaran")
                End If
                If idalbaran > 0 Then
                    If ExpertisApp.GenerateMessage("El Daa ya está asociado a un Albarán de Compra. ¿Desea abrir el Albarán?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        Dim objetoMenu = "MALBC"
                        ' Any open instance of the form is closed first so that it reopens
                        ' filtered on this note.
                        If ExpertisApp.IsFormOpen(objetoMenu) Then
                            ExpertisApp.CloseForm(objetoMenu)
                        End If
                        ExpertisApp.OpenForm(objetoMenu, New FilterItem("IDAlbaran", idalbaran))
                    End If
                Else
                    ' Reached when the DAA is not in the view and no note carries it either.
                    ExpertisApp.GenerateMessage("No es posible identificar un Proveedor. Revise el SYNOLOR de sus Proveedores.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Skipped in the designer because both steps read runtime tables and grid column sets.
    ''' </summary>
    Protected Overridable Sub frmVincularDAAAlbaran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then
            SettingForm()
            LoadData()
        End If

    End Sub

    ''' <summary>
    ''' Must run before LoadData binds the grid. It sets the grid's column defaults so that rows
    ''' added later start with the fixed side of the link already filled in.
    ''' </summary>
    Protected Overridable Sub SettingForm()

        ' The note panel shows only for a non-bulk call with notes. When the panel is visible, the
        ' grid hides its note column set, and bulk mode shows that column set again.
        FraAlbaran.Visible = (Not mProcesoMasivo AndAlso (Not mIDAlbaranes Is Nothing AndAlso mIDAlbaranes.Count > 0))
        GridVinculo.RootTable.ColumnSets("ColSetAlbaran").Visible = (Not FraAlbaran.Visible OrElse mProcesoMasivo)
        If Not mIDAlbaranes Is Nothing AndAlso mIDAlbaranes.Count > 0 Then
            If Me.FraAlbaran.Visible Then
                ' Only row 0 is read. It exists because the list overload opens the dialog only
                ' when the view returned rows. If several notes were passed without bulk mode, the
                ' panel shows the first one.
                GridVinculo.Columns("IDAlbaran").DefaultValue = mdtAlbaranesSinDAA.Rows(0)("IDAlbaran")
                ' Appending String.Empty turns a DBNull into an empty label instead of failing.
                ulblIDProveedor.Text = mdtAlbaranesSinDAA.Rows(0)("IDProveedorALB") & String.Empty
                ulblDescProveedor.Text = mdtAlbaranesSinDAA.Rows(0)("DescProveedor") & String.Empty
                ulblSYNOLOR.Text = mdtAlbaranesSinDAA.Rows(0)("SYNOLORProveedorALB") & String.Empty
                ' The SYNOLOR column is hidden only when the note actually has a SYNOLOR.
                If Length(ulblSYNOLOR.Text) > 0 Then
                    GridVinculo.Columns("SYNOLORProveedorALB").DefaultValue = ulblSYNOLOR.Text
                    GridVinculo.Columns("SYNOLORProveedorALB").Visible = False
                End If
                If Length(mdtAlbaranesSinDAA.Rows(0)("SuAlbaran")) > 0 Then
                    ulblSuAlbaran.Text = (mdtAlbaranesSinDAA.Rows(0)("SuAlbaran") & String.Empty)
                    GridVinculo.Columns("SuAlbaran").DefaultValue = ulblSuAlbaran.Text
                    ' The supplier's own date wins; Nz falls back to FechaAlbaran when
                    ' SuFechaAlbaran is null.
                    ulblFechaAlbaran.Text = Nz(mdtAlbaranesSinDAA.Rows(0)("SuFechaAlbaran"), mdtAlbaranesSinDAA.Rows(0)("FechaAlbaran")) & String.Empty
                End If
                ulblDireccion.Text = mdtAlbaranesSinDAA.Rows(0)("Direccion") & String.Empty
                ulblCodPostal.Text = mdtAlbaranesSinDAA.Rows(0)("CodPostal") & String.Empty
                ulblPoblacion.Text = mdtAlbaranesSinDAA.Rows(0)("Poblacion") & String.Empty
                ulblDescPais.Text = mdtAlbaranesSinDAA.Rows(0)("DescPais") & String.Empty
                If Length(mdtAlbaranesSinDAA.Rows(0)("SuFactura")) > 0 Then
                    ' Invoice defaults are set only when the note has a supplier invoice number.
                    GridVinculo.Columns("IDFactura").DefaultValue = mdtAlbaranesSinDAA.Rows(0)("IDFactura")
                    GridVinculo.Columns("SuFactura").DefaultValue = mdtAlbaranesSinDAA.Rows(0)("SuFactura")
                End If
            End If
        End If

        ' Mirrors the note logic for the DAA panel and the ColSetDAA column set.
        FraDAA.Visible = (Not mProcesoMasivo AndAlso Not mIDDAA.Equals(Guid.Empty))
        GridVinculo.RootTable.ColumnSets("ColSetDAA").Visible = (Not FraDAA.Visible OrElse mProcesoMasivo)
        If (Not mIDDAA.Equals(Guid.Empty)) Then
            If FraDAA.Visible Then
                ' Row 0 exists because the DAA overload shows the dialog only when the view
                ' returned that DAA.
                GridVinculo.Columns("IDDAA").DefaultValue = mdtDAAsSinAlbaran.Rows(0)("ID")
                GridVinculo.Columns("NDaa").DefaultValue = mdtDAAsSinAlbaran.Rows(0)("NDaa")
                GridVinculo.Columns("AadReferenceCode").DefaultValue = mdtDAAsSinAlbaran.Rows(0)("AadReferenceCode")
                ulblIDProveedorDAA.Text = mdtDAAsSinAlbaran.Rows(0)("IDProveedorDAA") & String.Empty
                ulblDescProveedorDAA.Text = mdtDAAsSinAlbaran.Rows(0)("DescProveedorDAA") & String.Empty
                ulblCAEDAA.Text = mdtDAAsSinAlbaran.Rows(0)("SYNOLORProveedorDAA") & String.Empty
                ulblNDAA.Text = mdtDAAsSinAlbaran.Rows(0)("NDaa") & String.Empty
                ulblFechaExpedicion.Text = mdtDAAsSinAlbaran.Rows(0)("FechaExpedicion") & String.Empty
                ulblDireccionDAA.Text = mdtDAAsSinAlbaran.Rows(0)("DireccionExpedidor") & String.Empty
                ulblCodPostalDAA.Text = mdtDAAsSinAlbaran.Rows(0)("CodPostalExpedidor") & String.Empty
                ulblPoblacionDAA.Text = mdtDAAsSinAlbaran.Rows(0)("PoblacionExpedidor") & String.Empty
            End If
        End If

    End Sub

    ''' <summary>
    ''' Binds the grid to its own view (GridVinculo.ViewName), filtered by the same keys the opening
    ''' overload used.
    ''' </summary>
    Protected Overridable Sub LoadData()

        ' Adding and deleting are off by default. Only the DAA path turns adding back on, so the
        ' user can add rows that pair the DAA with a note picked from the dropdown.
        GridVinculo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridVinculo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False

        Dim dt As DataTable
        Dim filtro As New Filter

        If Not mIDAlbaranes Is Nothing AndAlso mIDAlbaranes.Count > 0 Then
            Dim val(mIDAlbaranes.Count - 1) As Object
            mIDAlbaranes.ToArray.CopyTo(val, 0)
            filtro.Add(New InListFilterItem("IDAlbaran", val, FilterType.Numeric))
        ElseIf Not mIDDAA.Equals(Guid.Empty) Then
            filtro.Add(New FilterItem("ID", mIDDAA))
            GridVinculo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Else
            ' When neither key is set, the grid gets an empty result.
            filtro.Add(New NoRowsFilterItem)
        End If

        Dim sViewName As String = GridVinculo.ViewName
        pnlTop.Visible = mProcesoMasivo
        dt = (New DataEngine).Filter(sViewName, filtro)
        GridVinculo.DataSource = dt
    End Sub

    ''' <summary>
    ''' Saves only the grid rows that have an IDAlbaran and a non-empty IDDAA. The dialog closes
    ''' with OK even when no such row exists and nothing is written.
    ''' </summary>
    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim dtVinculo As DataTable
        dtVinculo = CType(GridVinculo.DataSource, DataTable)

        If Not dtVinculo Is Nothing AndAlso dtVinculo.Rows.Count > 0 Then
            Cursor = Windows.Forms.Cursors.WaitCursor
            Dim dr As List(Of DataRow) = (From row As DataRow In dtVinculo _
                                          Where Not row.IsNull("IDAlbaran") And Not row.IsNull("IDDAA") _
                                            AndAlso Not row("IDDaa").Equals(Guid.Empty) _
                                          Select row).ToList
            If Not dr Is Nothing AndAlso dr.Count > 0 Then
                ' The filter takes IDAlbaran from every grid row, not just the linked ones. Notes
                ' behind unlinked rows are loaded but their DAA fields are not changed.
                Dim IDAlbaranes As List(Of Object) = (From row As DataRow In dtVinculo Select row("IDAlbaran")).ToList

                'Actualizamos los albaranes con los DAA Seleccionados.
                Dim f As New Filter
                f.Add(New InListFilterItem("IDAlbaran", IDAlbaranes.ToArray))
                Dim eAlbaran As New Business.Negocio.AlbaranCompraCabecera
                Dim dtAlbaran As DataTable

                dtAlbaran = eAlbaran.Filter(f)
                For Each rowDaa As DataRow In dr
                    ' Matches each linked grid row to its note by IDAlbaran. If two grid rows
                    ' share a note, the later row's DAA values overwrite the earlier ones.
                    Dim rowALB = (From row As DataRow In dtAlbaran Where row("IDAlbaran") = rowDaa("IDAlbaran")).ToList
                    If Not rowALB Is Nothing AndAlso rowALB.Count > 0 Then
                        rowALB(0)("IDDAA") = rowDaa("IDDAA")
                        rowALB(0)("NDAA") = rowDaa("NDAA")
                        rowALB(0)("AadReferenceCode") = rowDaa("AadReferenceCode")
                    End If
                Next

                ' Update is skipped when none of the filtered notes exist.
                If dtAlbaran.Rows.Count > 0 Then
                    eAlbaran.Update(dtAlbaran)
                End If
            End If
            Cursor = Windows.Forms.Cursors.Default
        End If

        ' OK tells the caller the dialog was accepted, whether or not any note was updated.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closing a modal form without setting DialogResult returns Cancel to ShowDialog.
    ''' </summary>
    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After a dropdown choice, copies the chosen row's fields into the current grid row. These are
    ''' the values cmdAceptar reads when it saves.
    ''' </summary>
    Private Sub GridVinculo_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridVinculo.CellUpdated
        Select Case e.Column.Key
            Case "NAlbaran"
                Dim dtDrpAlb As DataTable = CType(GridVinculo.DropDowns("drpAlbaran").DataSource, DataTable)
                Dim nAlbaran As Integer = CType(GridVinculo.Value("NAlbaran"), Integer)
                Dim dr = (From row As DataRow In dtDrpAlb Where row("IDAlbaran") = nAlbaran).ToList
                If Not dr Is Nothing AndAlso dr.Count > 0 Then
                    GridVinculo.Value("IDAlbaran") = dr(0)("IDAlbaran")
                    GridVinculo.Value("NAlbaran") = dr(0)("NAlbaran")
                    GridVinculo.Value("FechaAlbaran") = dr(0)("FechaAlbaran")
                    GridVinculo.Value("SuAlbaran") = dr(0)("SuAlbaran")
                    GridVinculo.Value("SuFechaAlbaran") = dr(0)("SuFechaAlbaran")
                    GridVinculo.Value("DescProveedor") = dr(0)("DescProveedor")
                    GridVinculo.Value("SYNOLORProveedorALB") = dr(0)("SYNOLORProveedorALB")
                    GridVinculo.Value("Direccion") = dr(0)("Direccion")
                    GridVinculo.Value("CodPostal") = dr(0)("CodPostal")
                    GridVinculo.Value("Poblacion") = dr(0)("Poblacion")
                    GridVinculo.Value("DescPais") = dr(0)("DescPais")
                    GridVinculo.Value("IDFactura") = dr(0)("IDFactura")
                    GridVinculo.Value("NFactura") = dr(0)("NFactura")
                    GridVinculo.Value("FechaFactura") = dr(0)("FechaFactura")
                    GridVinculo.Value("SuFactura") = dr(0)("SuFactura")
                    GridVinculo.Value("SuFechaFactura") = dr(0)("SuFechaFactura")
                End If
            Case "NDaa"
                Dim dtDrpDAA As DataTable = CType(GridVinculo.DropDowns("drpDAA").DataSource, DataTable)
                ' The DAA is found by NDAA, case-insensitively under Option Compare Text, and the
                ' first match is used.
                Dim nDAA As String = CType(GridVinculo.Value("NDaa"), String)
                Dim dr = (From row As DataRow In dtDrpDAA Where row("NDAA") = nDAA).ToList
                If Not dr Is Nothing AndAlso dr.Count > 0 Then
                    ' The IDDaa set here is the value cmdAceptar requires to be non-empty before
                    ' it saves a link.
                    GridVinculo.Value("IDDaa") = dr(0)("ID")
                    GridVinculo.Value("NDAA") = dr(0)("NDAA")
                    GridVinculo.Value("AadReferenceCode") = dr(0)("AadReferenceCode")
                    GridVinculo.Value("FechaExpedicion") = dr(0)("FechaExpedicion")
                    GridVinculo.Value("IDTipoDocumento") = dr(0)("IDTipoDocumento")
                    GridVinculo.Value("NumeroDocumento") = dr(0)("NumeroDocumento")
                    GridVinculo.Value("IDProveedorDAA") = dr(0)("IDProveedorDAA")
                    GridVinculo.Value("DescProveedorDAA") = dr(0)("DescProveedorDAA")
                    GridVinculo.Value("SYNOLORProveedorDAA") = dr(0)("SYNOLORProveedorDAA")
                    GridVinculo.Value("Expedidor") = dr(0)("Expedidor")
                    GridVinculo.Value("DireccionExpedidor") = dr(0)("DireccionExpedidor")
                    GridVinculo.Value("CodPostalExpedidor") = dr(0)("CodPostalExpedidor")
                    GridVinculo.Value("PoblacionExpedidor") = dr(0)("PoblacionExpedidor")
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Only NAlbaran and NDaa can be edited, and every other column is cancelled. Each dropdown is
    ''' rebuilt at the start of every edit, so it reflects the row's current SYNOLOR and references.
    ''' </summary>
    Protected Overridable Sub GridVinculo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridVinculo.EditingCell
        Select Case e.Column.Key
            Case "NAlbaran"
                Dim dt As DataTable
                If Not mdtAlbaranesSinDAA Is Nothing Then
                    ' Copies all candidate notes. When there are none, dt stays Nothing and the
                    ' dropdown is left without rows.
                    Dim dr = (From row As DataRow In mdtAlbaranesSinDAA Select row).ToList
                    If Not dr Is Nothing AndAlso dr.Count > 0 Then
                        dt = dr.CopyToDataTable
                    End If
                End If
                ' Binding happens even when dt is Nothing, which clears anything left from an
                ' earlier edit.
                CType(GridVinculo.Columns(e.Column.Key).DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dt, Nothing)
            Case "NDaa"
                ' A DAA can only be chosen once the row's note has a supplier SYNOLOR. Without one,
                ' the edit is cancelled.
                If Length(GridVinculo.Value("SYNOLORProveedorALB")) > 0 Then
                    Dim dt As DataTable
                    If Not mdtDAAsSinAlbaran Is Nothing Then
                        ' A DAA is offered when its SYNOLOR equals the note's SYNOLOR and one of these
                        ' holds: it is a note-type DAA whose number matches SuAlbaran; it is an
                        ' invoice-type DAA whose number matches SuFactura; or it is of the "Otros"
                        ' type. The number check passes when the row's SuAlbaran or SuFactura is
                        ' empty. DAAs with a null type never appear.
                        Dim dr = (From row As DataRow In mdtDAAsSinAlbaran _
                                    Where Not row.IsNull("SYNOLORProveedorDAA") AndAlso row("SYNOLORProveedorDAA") = GridVinculo.Value("SYNOLORProveedorALB") _
                                    AndAlso ((Not row.IsNull("IDTipoDocumento") AndAlso row("IDTipoDocumento") = mIDTipoDocumentoAlb AndAlso Not row.IsNull("NumeroDocumento") _
                                                AndAlso (Length(GridVinculo.Value("SuAlbaran")) = 0 OrElse row("NumeroDocumento") = GridVinculo.Value("SuAlbaran"))) _
                                        OrElse (Not row.IsNull("IDTipoDocumento") AndAlso row("IDTipoDocumento") = mIDTipoDocumentoFra AndAlso Not row.IsNull("NumeroDocumento") _
                                                AndAlso (Length(GridVinculo.Value("SuFactura")) = 0 OrElse row("NumeroDocumento") = GridVinculo.Value("SuFactura"))) _
                                        OrElse (Not row.IsNull("IDTipoDocumento") AndAlso row("IDTipoDocumento") = mIDTipoDocumentoOtros)) _
                                    Select row).ToList
                        ' CopyToDataTable throws on an empty sequence, hence the count check. When
                        ' nothing matches, dt stays Nothing and the dropdown is emptied.
                        If Not dr Is Nothing AndAlso dr.Count > 0 Then
                            dt = dr.CopyToDataTable
                        End If
                    End If
                    CType(GridVinculo.Columns(e.Column.Key).DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dt, Nothing)
                Else
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("El Proveedor del Albarán de Compra no tiene un SYNOLOR asociado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case Else
                ' Every other column is read-only in this grid.
                e.Cancel = True
        End Select
    End Sub

End Class
End Namespace
