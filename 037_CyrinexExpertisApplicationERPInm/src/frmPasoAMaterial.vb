' Dialog that creates a new amortizable element from an existing one. Before showing the form, the
' caller passes the element's row through Elemento and its group description through Descripcion.
' Load copies the first row of that table into the original-element fields and prefills the
' new-element fields from it and from a blank row returned by ElementoAmortizable.AddNewForm. The
' user completes the new fixed asset, amortisation group and type, plus a write-off date and
' fiscal year. Aceptar validates these, then bCrearElementoMaterial writes the new fields into
' that same template row and saves it with Update. Only a successful save fills the public result
' fields and sets DialogResult to OK, so the caller reads them after ShowDialog returns.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Public Class frmPasoAMaterial
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Source element table; Load reads only its first row, so it must be set, with at least one
    ''' row, before the form loads.
    ''' </summary>
    Dim dtElemento As DataTable
    ''' <summary>
    ''' Group description, shown as is in ulbDescGrupoAmortiz; it is not looked up here.
    ''' </summary>
    Dim strDescGrupo As String
    Public WriteOnly Property Elemento() As DataTable
        Set(ByVal Value As DataTable)
            dtElemento = Value
        End Set
    End Property
    Public WriteOnly Property Descripcion() As String
        Set(ByVal Value As String)
            strDescGrupo = Value
        End Set
    End Property
    ''' <summary>
    ''' Results for the caller. mOkBaja is reset to False on Load, and all of these are set together
    ''' only when the new element was saved.
    ''' </summary>
    Public mOkBaja As Boolean
    Public msFechaBaja As String
    Public msEjercicio As String
    Public msIdEleAntiguo As String
    Public msIdEleNuevo As String
    Public msIdEstadoOld As String

    Private Sub FrmPasoAMaterial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objParam As Parametro
        Dim Nw As ElementoAmortizable
        objParam = New Parametro
        ' The numbering mode of the INMOV_AUTO parameter decides the layout. In manual mode the
        ' new-ID field is widened to match the original-ID field, presumably so an ID can be typed
        ' in it.
        Me.msContador = CType(objParam.ObtenerPredeterminado("INMOV_AUTO"), Long)
        Select Case Me.msContador
            Case ParametroTipoNumerador.MANUAL
                Dim b As Integer
                b = Me.fwiIDElemento.Width
                Me.fwiIDElementoNuevo.Width = b
        End Select
        mOkBaja = False
        ' Each original field is filled from row 0 of the source table, so that table must contain
        ' every column named here.
        Me.fwiIDElemento.Text = dtElemento.Rows(0).Item("IdElemento")
        Me.fwiFechaCompra.Text = dtElemento.Rows(0).Item("FechaCompra")
        Me.fwiIdInmovilizado.Text = dtElemento.Rows(0).Item("IDInmovilizado")
        Me.fwiIdEstado.Text = dtElemento.Rows(0).Item("IDEstado")
        Me.fwiIdActivo.Text = dtElemento.Rows(0).Item("IDActivo")
        Me.fwiIdGrupoAmort.Text = dtElemento.Rows(0).Item("IDGrupoAmortizacion")
        Me.fwiIdTipoAmort.Text = dtElemento.Rows(0).Item("IDCodigoAmortizacionContable")
        Me.ulbElemento.Text = dtElemento.Rows(0).Item("DescElemento")
        Me.ulbInmovilizado.Text = dtElemento.Rows(0).Item("DescInmovilizado")
        Me.ulbActivo.Text = dtElemento.Rows(0).Item("DescActivo")
        Me.ulbDescGrupoAmortiz.Text = strDescGrupo
        Me.ulbEstado.Text = dtElemento.Rows(0).Item("DescEstado")
        Me.fwiValorTotal.Text = dtElemento.Rows(0).Item("ValorTotalElementoA")
        Me.fwiValorTotalRevalElemA.Text = dtElemento.Rows(0).Item("ValorTotalRevalElementoA")
        Me.fwiValorAmortizado.Text = dtElemento.Rows(0).Item("ValorAmortizadoElementoA")
        Me.fwiNetoContable.Text = dtElemento.Rows(0).Item("ValorNetoContableElementoA")
        Me.fwiValorResidualA.Text = dtElemento.Rows(0).Item("ValorResidualA")
        ' Accounting dates and the residual coefficient are kept only when non-empty. Appending
        ' String.Empty turns the value into text for the length test. The dates stay as strings
        ' until bCrearElementoMaterial converts them with CDate.
        If Length(dtElemento.Rows(0).Item("FechaInicioContabilizacion") & String.Empty) > 0 Then
            Me.mdteFechaInicio = CStr(dtElemento.Rows(0).Item("FechaInicioContabilizacion"))
        End If
        If Length(dtElemento.Rows(0).Item("FechaUltimaContabilizacion") & String.Empty) > 0 Then
            Me.mdteFechaUltima = CStr(dtElemento.Rows(0).Item("FechaUltimaContabilizacion"))
        End If
        If Length(dtElemento.Rows(0).Item("CoeficienteValorResidual") & String.Empty) > 0 Then
            Me.mdblPorcVR = CStr(dtElemento.Rows(0).Item("CoeficienteValorResidual"))
        End If

        Me.fwiTipoElemento.Text = CStr(dtElemento.Rows(0).Item("IDTipoElemento") & String.Empty)
        If Len(Me.fwiTipoElemento.Text) > 0 Then
            Dim oTipo As New TipoElemento()
            Dim dt As DataTable
            ' Looks up the element type description and shows it for both the original and the new
            ' element. The result is checked for Nothing only, so a type code with no matching row
            ' would fail on Rows(0).
            dt = oTipo.Filter(New FilterItem("IDTipoElemento", FilterOperator.Equal, dtElemento.Rows(0).Item("IDTipoElemento")), Nothing, Nothing)
            If dt IsNot Nothing Then
                Me.ulbTipoElemento.Text = dt.Rows(0).Item("DescTipoElemento")
                Me.ulbTipoElementoNuevo.Text = dt.Rows(0).Item("DescTipoElemento")
            End If
        End If

        Me.FwiFamiliaElemento.Text = CStr(dtElemento.Rows(0).Item("IDFamiliaElemento") & String.Empty)
        If Length((Me.FwiFamiliaElemento).Text) > 0 Then
            Dim oFam As New FamiliaElemento()
            Dim dt As DataTable
            Dim flFamElem As New Filter()
            ' The family is looked up by type and family together, so the same family code under
            ' another type does not match.
            flFamElem.Add("IDTipoElemento", FilterOperator.Equal, dtElemento.Rows(0).Item("IDTipoElemento"))
            flFamElem.Add("IDFamiliaElemento", FilterOperator.Equal, dtElemento.Rows(0).Item("IDFamiliaElemento"))
            dt = oFam.Filter(flFamElem, Nothing, Nothing)
            If (Not IsNothing(dt)) And (dt.Rows.Count > 0) Then
                Me.ulbFamiliaElemento.Text = dt.Rows(0).Item("DescFamiliaElemento")
                Me.ulbFamiliaElementoNuevo.Text = dt.Rows(0).Item("DescFamiliaElemento")
            End If
        End If
        ' The new type and family start as copies of the original's.
        Me.FwiTipoElementoNew.Text = CStr(dtElemento.Rows(0).Item("IDTipoElemento") & String.Empty)
        Me.FwiFamiliaElementoNew.Text = CStr(dtElemento.Rows(0).Item("IDFamiliaElemento") & String.Empty)
        ' AddNewForm supplies the blank row that is later saved. Its IdElemento prefills the new
        ' ID, and mdtNew keeps the row until bCrearElementoMaterial fills and saves it.
        Nw = New ElementoAmortizable
        mdtNew = Nw.AddNewForm
        Me.fwiIDElementoNuevo.Text = mdtNew.Rows(0).Item("IdElemento")
        Me.fwiDescElementoNuevo.Text = Me.ulbElemento.Text
        Me.fwiFechaCompraNuevo.Value = Me.fwiFechaCompra.Value
        ' The new element always starts in state V, shown as VIGENTE, whatever the original's
        ' state was.
        Me.fwiIdEstadoNuevo.Text = "V"
        Me.ulbEstadoNuevo.Text = "VIGENTE"
        Me.fwiIdActivoNuevo.Text = Me.fwiIdActivo.Text
        Me.ulbActivoNuevo.Text = Me.ulbActivo.Text
        Me.fwiValorTotalNuevo.Value = Me.fwiValorTotal.Value
        Me.fwiValorTotalRevalElemANuevo.Value = Me.fwiValorTotalRevalElemA.Value
        Me.fwiValorAmortizadoNuevo.Value = Me.fwiValorAmortizado.Value
        Me.fwiNetoContableNuevo.Value = Me.fwiNetoContable.Value
        Me.fwiValorResidualANuevo.Value = Me.fwiValorResidualA.Value

        ' Management centre kept from the source row so it can be copied to the new element, but
        ' only if it is non-empty.
        msIDCentroGestion = CStr(dtElemento.Rows(0).Item("IdCentroGestion") & String.Empty)
    End Sub

    Private msIDCentroGestion As String
    Private mdteFechaInicio As String
    Private mdteFechaUltima As String
    ''' <summary>
    ''' Stays 0 when the source coefficient is empty, and that 0 is then written to the new element.
    ''' </summary>
    Private mdblPorcVR As Double
    Private mdtNew As DataTable
    Private msContador As Long

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim bDatosIncompletos As Boolean
        Dim strTemp As Integer
        ' Each required new-element field that is empty or blank only raises this flag. The
        ' generic message is deferred until the two specific checks below have run.
        If Length(Trim(Me.fwiIDElementoNuevo.Text)) = 0 Then bDatosIncompletos = True
        If Length(Trim(Me.fwiDescElementoNuevo.Text)) = 0 Then bDatosIncompletos = True
        strTemp = Length(Me.fwiFechaCompraNuevo.Value)
        If CDbl(strTemp.ToString) = 0 Then bDatosIncompletos = True
        If Length(Trim(Me.fwiIdGrupoAmortNuevo.Text)) = 0 Then bDatosIncompletos = True
        If Length(Trim(Me.fwiIdTipoAmortNuevo.Text)) = 0 Then bDatosIncompletos = True
        If Length(Trim(CStr(Me.fwiValorTotalNuevo.Value))) = 0 Then bDatosIncompletos = True
        If Length(Trim(Me.fwiIdActivoNuevo.Text)) = 0 Then bDatosIncompletos = True
        If Length(Trim(Me.fwiIdInmovilizadoNuevo.Text)) = 0 Then bDatosIncompletos = True
        If Length(Trim(Me.fwiIdEstadoNuevo.Text)) = 0 Then bDatosIncompletos = True
        If Length(Trim(Me.fwiIdGrupoAmortNuevo.Text)) = 0 Then bDatosIncompletos = True
        ' Write-off date and fiscal year are checked before the generic flag. A missing one gets
        ' its own message even when other fields are also incomplete.
        strTemp = Length(Me.fwiFecha.Value)
        If CDbl(strTemp.ToString) = 0 Then
            ExpertisApp.GenerateMessage("Debe establecer la fecha de baja.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        strTemp = Length(Me.fwIdEjercicio.Value)
        If CDbl(strTemp.ToString) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If bDatosIncompletos = True Then
            ExpertisApp.GenerateMessage("Datos incompletos.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' If the save fails, the dialog stays open and none of the result fields change.
        If bCrearElementoMaterial() = True Then
            msFechaBaja = Me.fwiFecha.Value
            msEjercicio = Me.fwIdEjercicio.Text
            msIdEleAntiguo = Me.fwiIDElemento.Text
            msIdEleNuevo = Me.fwiIDElementoNuevo.Text
            msIdEstadoOld = Me.fwiIdEstado.Text
            mOkBaja = True
            ' Setting DialogResult closes the modal dialog and returns OK to the caller.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub cmbNuevoInmovilizado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNuevoInmovilizado.Click
        Dim frminmov As New frmNuevoInmov
        ' The ID created in the new fixed-asset dialog is used only when that dialog returns OK.
        If frminmov.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.fwiIdInmovilizadoNuevo.Text = frminmov.IDNuevo
        End If
    End Sub

    Private Sub fwiIdInmovilizadoNuevo_SelectionChanged1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdInmovilizadoNuevo.SelectionChanged
        Dim oInmov As Cyrinex.Expertis.Business.Negocio.Inmovilizado
        Dim dt As DataTable
        If Length(Me.fwiIdInmovilizadoNuevo.Value) > 0 Then
            oInmov = New Cyrinex.Expertis.Business.Negocio.Inmovilizado()
            dt = oInmov.Filter(New FilterItem("IDInmovilizado", FilterOperator.Equal, Me.fwiIdInmovilizadoNuevo.Value), Nothing, Nothing)
            ' The purchase date is offered for replacement only when the chosen fixed asset exists
            ' and has a FechaInmovilizado; the user must confirm it.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso Not dt.Rows(0).Item("FechaInmovilizado") Is DBNull.Value Then
                Dim dtFech As Date = CDate(dt.Rows(0).Item("FechaInmovilizado"))
                If ExpertisApp.GenerateMessage("¿Desea actualizar la fecha de compra con la fecha del inmovilizado.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Me.fwiFechaCompraNuevo.Value = dtFech
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a group fills the amortisation type from the group's IdTipoAmortiz, unless that
    ''' column is empty. If the lookup finds no group, the group is cleared. An empty selection
    ''' does nothing.
    ''' </summary>
    Private Sub fwiIdGrupoAmortNuevo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdGrupoAmortNuevo.SelectionChanged
        Dim oGrupo As GrupoAmortizacion
        Dim dt As DataTable
        If Length((Me.fwiIdGrupoAmortNuevo.Value & String.Empty)) <> 0 Then
            oGrupo = New GrupoAmortizacion
            dt = oGrupo.Filter(New FilterItem("IDGrupoAmortiz", FilterOperator.Equal, Me.fwiIdGrupoAmortNuevo.Value), Nothing, Nothing)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ' This type is later written into all three amortisation codes of the new element:
                ' accounting, technical and fiscal.
                If Length(dt.Rows(0).Item("IdTipoAmortiz") & String.Empty) > 0 Then fwiIdTipoAmortNuevo.Text = dt.Rows(0).Item("IdTipoAmortiz")
            Else
                ExpertisApp.GenerateMessage("El Grupo Amortizacion no existe.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                fwiIdGrupoAmortNuevo.Text = String.Empty
            End If
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Try
            ' Closing with Cancel leaves mOkBaja False, as set on Load.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Function bCrearElementoMaterial() As Boolean
        Dim tipoAmort As New TipoAmortizacionCabecera
        Dim dtFNew As DataTable
        dtFNew = New DataTable
        Dim NewElemento As New ElementoAmortizable()
        ' Fills the template row from AddNewForm. IDElementoOrigen links the new element back to
        ' the one it came from.
        mdtNew.Rows(0).Item("IdElemento") = Me.fwiIDElementoNuevo.Text
        mdtNew.Rows(0).Item("IDElementoOrigen") = Me.fwiIDElemento.Text
        mdtNew.Rows(0).Item("DescElemento") = Me.fwiDescElementoNuevo.Text
        mdtNew.Rows(0).Item("IDInmovilizado") = Me.fwiIdInmovilizadoNuevo.Text
        mdtNew.Rows(0).Item("IDActivo") = Me.fwiIdActivoNuevo.Text
        If Len(msIDCentroGestion) > 0 Then
            mdtNew.Rows(0).Item("IdCentroGestion") = msIDCentroGestion
        End If
        mdtNew.Rows(0).Item("IDGrupoAmortizacion") = Me.fwiIdGrupoAmortNuevo.Text
        mdtNew.Rows(0).Item("IDCodigoAmortizacionContable") = Me.fwiIdTipoAmortNuevo.Text
        mdtNew.Rows(0).Item("IDCodigoAmortizacionTecnica") = Me.fwiIdTipoAmortNuevo.Text
        mdtNew.Rows(0).Item("IDCodigoAmortizacionFiscal") = Me.fwiIdTipoAmortNuevo.Text
        ' The declining-balance flag is taken from the type header that matches the chosen type,
        ' with Nz giving False for a null value. If no header matches, the template's value is
        ' kept.
        dtFNew = tipoAmort.Filter(New FilterItem("IDTipoAmortizacion", FilterOperator.Equal, Me.fwiIdTipoAmortNuevo.Text, FilterType.String), Nothing, Nothing)
        If Not IsNothing(dtFNew) AndAlso dtFNew.Rows.Count > 0 Then
            mdtNew.Rows(0).Item("AmortizacionDegresiva") = Nz(dtFNew.Rows(0).Item("AmortizacionDegresiva"), False)
        End If
        mdtNew.Rows(0).Item("IDEstado") = Me.fwiIdEstadoNuevo.Text
        mdtNew.Rows(0).Item("FechaCompra") = Me.fwiFechaCompraNuevo.Text
        mdtNew.Rows(0).Item("ValorTotalElementoA") = CDbl(Me.fwiValorTotalNuevo.Value)
        mdtNew.Rows(0).Item("ValorTotalRevalElementoA") = CDbl(Me.fwiValorTotalRevalElemANuevo.Value)
        mdtNew.Rows(0).Item("ValorAmortizadoElementoA") = CDbl(Me.fwiValorAmortizadoNuevo.Value)
        mdtNew.Rows(0).Item("ValorNetoContableElementoA") = CDbl(Me.fwiNetoContableNuevo.Value)
        mdtNew.Rows(0).Item("ValorResidualA") = CDbl(Me.fwiValorResidualANuevo.Value)
        If Len(Me.mdteFechaInicio & String.Empty) > 0 Then
            mdtNew.Rows(0).Item("FechaInicioContabilizacion") = CDate(Me.mdteFechaInicio)
        End If
        If Len(Me.mdteFechaUltima & String.Empty) > 0 Then
            mdtNew.Rows(0).Item("FechaUltimaContabilizacion") = CDate(Me.mdteFechaUltima)
        End If
        ' Type and family are taken from the original element's fields, not from the New fields,
        ' and the family is written only when a type is present.
        If Len(Me.fwiTipoElemento.Text & String.Empty) > 0 Then
            mdtNew.Rows(0).Item("IDTipoElemento") = Me.fwiTipoElemento.Text
        End If
        If Len(Me.fwiTipoElemento.Text & String.Empty) > 0 Then
            mdtNew.Rows(0).Item("IDFamiliaElemento") = Me.FwiFamiliaElemento.Text
        End If
        If IsNumeric(Me.mdblPorcVR) Then
            mdtNew.Rows(0).Item("CoeficienteValorResidual") = Me.mdblPorcVR
        End If
        Dim dt As DataTable
        ' Success means Update returned a table with at least one row. Otherwise the function
        ' keeps its default of False.
        dt = NewElemento.Update(mdtNew)
        If Not IsNothing(dt) And dt.Rows.Count > 0 Then
            bCrearElementoMaterial = True
        End If
    End Function


End Class
