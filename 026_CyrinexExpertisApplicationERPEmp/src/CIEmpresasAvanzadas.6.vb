' Resets and tracks the search filters of a company query form and keeps three cached WHERE
' strings (mstrWhereGeneral, mstrWhereAvanzada, mstrWhereConsulta) in step with them by setting
' them to Nothing whenever a filter changes. The form has general filter boxes and four special
' criteria for company, activity, category and person, each with a checkbox, an operator,
' criterion text and view and delete buttons. Criterion text is edited in a modal text dialog, and
' clearing a criterion restyles the advanced tab and disables the filter buttons once no
' meaningful criterion is left. Clicking an icon column in the activity grid opens either an
' activity detail form or a note editor.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.DlgEmailMarketing
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.General
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine.DataAccess

Partial Public Class CIEmpresasAvanzadas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Private Sub CIEmpresasAvanzadas_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        'vaciamos los filtros generales
        Me.AdvIDEmpresa.Text = String.Empty
        Me.AdvIDCNAE.Text = String.Empty
        ' The Robinson list combo goes back to No rather than to an empty value, so a cleared form
        ' still holds a value for it.
        Me.cbxListaRobinson.Value = enumBoolean.No
        Me.advCodPostal.Text = String.Empty
        Me.txtPoblacion.Text = String.Empty
        Me.txtProvincia.Text = String.Empty
        Me.advIDCentroGestion.Text = String.Empty
        Me.advIDZona.Text = String.Empty


        'Vaciamos los filtros especiales
        VaciarFiltrosEspeciales("Empresa")
        VaciarFiltrosEspeciales("EmpresaActividad")
        VaciarFiltrosEspeciales("EmpresaCategoria")
        VaciarFiltrosEspeciales("EmpresaPersona")

        Me.advIDArticulo.Text = String.Empty
        Me.advIDTipo.Text = String.Empty
        Me.advIDFamilia.Text = String.Empty
        Me.advIDSubFamilia.Text = String.Empty
        Me.cbxFechaDesde.TextBox.Clear()
        Me.cbxFechaHasta.TextBox.Clear()
        Me.txtImporteDesde.Value = DBNull.Value
        Me.txtImporteHasta.Value = DBNull.Value


        'Vaciamos todo el resto
        mstrWhereConsulta = Nothing
        mstrWhereAvanzada = Nothing
        mstrWhereGeneral = Nothing

        Me.btnAbrirFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' A change to any listed general filter sets the general and combined clauses to Nothing;
    ''' mstrWhereAvanzada is kept because the special criteria have not changed.
    ''' </summary>
    Private Sub CambiosFiltrosGenerales(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDEmpresa.TextChanged, AdvIDCNAE.TextChanged, cbxListaRobinson.TextChanged, advCodPostal.TextChanged, txtProvincia.TextChanged, txtPoblacion.TextChanged
        mstrWhereGeneral = Nothing
        mstrWhereConsulta = Nothing
    End Sub

    ''' <summary>
    ''' With all four criteria empty the tab gets a regular font, the Generales tab's colour and the
    ''' caption Avanzados; otherwise bold red AVANZADOS. Because = treats Nothing as an empty
    ''' string, passing either one gives the default caption.
    ''' </summary>
    Private Sub CambiarNombrePestaña(Optional ByVal strDesc As String = Nothing)

        Dim fontTab As Font
        Dim forecolor As Color


        With TabCriterios
            ' The colour is taken from the Generales tab so that an emptied advanced tab looks the
            ' same as it.
            forecolor = .TabPages("Generales").StateStyles.FormatStyle.ForeColor


            If Length(txtCriterioEmpresa.Text) = 0 And Length(txtCriterioActividad.Text) = 0 And _
                Length(txtCriterioCategoria.Text) = 0 And Length(txtCriterioPersona.Text) = 0 Then
                fontTab = New Font("verdana", 8, FontStyle.Regular)
                If strDesc = Nothing Then strDesc = "Avanzados"
            Else
                fontTab = New Font("verdana", 8, FontStyle.Bold)
                If strDesc = Nothing Then strDesc = "AVANZADOS"
                forecolor = Color.Red
            End If

            .TabPages("Avanzados").Text = strDesc
            .TabPages("Avanzados").StateStyles.FormatStyle.Font = fontTab
            .TabPages("Avanzados").StateStyles.FormatStyle.ForeColor = forecolor
        End With
    End Sub

    ''' <summary>
    ''' The late-bound Tag of the clicked button must equal one of the Case keys in
    ''' VaciarFiltrosEspeciales; with any other value no group is cleared and only the closing
    ''' length check runs.
    ''' </summary>
    Private Sub btnBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteFiltroCategoria.Click, btnDeleteFiltroActividad.Click, btnDeleteFiltroEmpresa.Click, btnDeleteFiltroPersona.Click

        VaciarFiltrosEspeciales(sender.tag)
    End Sub

    ''' <summary>
    ''' Clears and disables one criterion group picked by the entity key. It then sets the cached
    ''' advanced state to Nothing only if every criterion has become too short to count.
    ''' </summary>
    Private Sub VaciarFiltrosEspeciales(ByVal Entidad As String)
        Select Case Entidad
            Case "Empresa"
                Me.chkEmpresa.Checked = False
                Me.cmbOperadorEmpresa.Value = Nothing
                Me.txtInNotInEmpresa.Text = Nothing
                Me.txtCriterioEmpresa.Text = Nothing
                Me.txtOrAndEmpresa.Text = Nothing
                Me.chkEmpresa.Enabled = False
                Me.cmbOperadorEmpresa.Enabled = False
                Me.txtCriterioEmpresa.Enabled = False
                Me.btnVerFiltroEmpresa.Enabled = False
                Me.btnDeleteFiltroEmpresa.Enabled = False
            Case "EmpresaActividad"
                Me.chkActividad.Enabled = False
                Me.cmbOperadorActividad.Enabled = False
                Me.txtCriterioActividad.Enabled = False
                Me.btnVerFiltroActividad.Enabled = False
                Me.btnDeleteFiltroActividad.Enabled = False

                Me.chkActividad.Checked = False
                Me.cmbOperadorActividad.Value = Nothing
                Me.txtInNotInActividad.Text = Nothing
                Me.txtCriterioActividad.Text = Nothing
                Me.txtOrAndActividad.Text = Nothing
            Case "EmpresaCategoria"
                Me.chkCategoria.Enabled = False
                Me.cmbOperadorCategoria.Enabled = False
                Me.txtCriterioCategoria.Enabled = False
                Me.btnVerFiltroCategoria.Enabled = False
                Me.btnDeleteFiltroCategoria.Enabled = False


                Me.chkCategoria.Checked = False
                Me.cmbOperadorCategoria.Value = Nothing
                Me.txtInNotInCategoria.Text = Nothing
                Me.txtCriterioCategoria.Text = Nothing
                Me.txtOrAndCategoria.Text = Nothing
            Case "EmpresaPersona"
                Me.chkPersona.Enabled = False
                Me.cmbOperadorPersona.Enabled = False
                Me.txtCriterioPersona.Enabled = False
                Me.btnVerFiltroPersona.Enabled = False
                Me.btnDeleteFiltroPersona.Enabled = False

                Me.chkPersona.Checked = False
                Me.cmbOperadorPersona.Value = Nothing
                Me.txtInNotInPersona.Text = Nothing
                Me.txtCriterioPersona.Text = Nothing
                Me.txtOrAndPersona.Text = Nothing
        End Select

        ' A criterion counts only when it is longer than two characters. For example, "ab" (2) is
        ' treated as empty, while "a=1" (3) keeps the cached clauses and the enabled buttons.
        If Length(txtCriterioPersona.Text) > 2 OrElse Length(txtCriterioCategoria.Text) > 2 OrElse Length(txtCriterioActividad.Text) > 2 OrElse Length(txtCriterioEmpresa.Text) > 2 Then
            'No hacemos nada
        Else

            mstrWhereConsulta = Nothing
            mstrWhereAvanzada = Nothing
            Me.btnAbrirFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.False
            ' Save and delete of stored filters are disabled together with the open-filter button,
            ' since no criterion is left to keep.
            Me.Save1.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.DeleteFiltros1.Enabled = Janus.Windows.UI.InheritableBoolean.False
            CambiarNombrePestaña()
        End If
    End Sub

    Private Sub btnVerFiltroEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnVerFiltroEmpresa.Click

        TratarCriterioSQL(Me.txtCriterioEmpresa, Me.txtCriterioEmpresa.Text)
    End Sub

    Private Sub btnVerFiltroActividad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFiltroActividad.Click
        TratarCriterioSQL(Me.txtCriterioActividad, Me.txtCriterioActividad.Text)
    End Sub

    Private Sub btnVerFiltroCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFiltroCategoria.Click
        TratarCriterioSQL(Me.txtCriterioCategoria, Me.txtCriterioCategoria.Text)
    End Sub

    Private Sub btnVerFiltroPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFiltroPersona.Click
        TratarCriterioSQL(Me.txtCriterioPersona, Me.txtCriterioPersona.Text)
    End Sub

    ''' <summary>
    ''' Only controlTexto.Text is read; the edited result replaces it and sets the advanced and
    ''' combined clauses to Nothing.
    ''' </summary>
    Private Sub TratarCriterioSQL(ByVal controlTexto As Cyrinex.Expertis.Engine.UI.TextBox, ByVal textoFiltro As String)
        Dim strSQL As String

        strSQL = VerSQL(controlTexto.Text)

        ' Under Option Compare Text this = is case-insensitive, so an edit that changes only
        ' letter case leaves the box and the cached clauses untouched.
        If Not controlTexto.Text = strSQL Then
            controlTexto.Text = strSQL
            mstrWhereAvanzada = Nothing
            mstrWhereConsulta = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows a modal text dialog with the observation button and entity panel hidden and vertical
    ''' scrolling. It reads Texto after ShowDialog returns and before Using disposes the form.
    ''' </summary>
    Private Function VerSQL(ByVal strTexto As String) As String
        Using frmItt As New FormularioTexto

            frmItt.Text = "Editor de texto"
            frmItt.Texto = strTexto
            frmItt.btnCrearObservacion.Visible = False
            frmItt.TextBox.ScrollBars = ScrollBars.Vertical
            frmItt.pnlEntidad.Visible = False
            frmItt.ShowDialog()

            Return frmItt.Texto
        End Using
    End Function

    Private Sub GridActividades_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles GridActividades.Click
        Dim oHitTest As Janus.Windows.GridEX.GridArea
        Dim oColumn As Janus.Windows.GridEX.GridEXColumn

        With Me.GridActividades
            oHitTest = .HitTest()

            ' Both data cells and column headers qualify, so a header click on an icon column also
            ' uses the current row's values.
            If oHitTest = Janus.Windows.GridEX.GridArea.Cell Or oHitTest = Janus.Windows.GridEX.GridArea.Column Then
                oColumn = .ColumnFromPoint()

                If Not IsNothing(oColumn) Then
                    Select Case oColumn.Key
                        Case "IconoActividad"
                            ' The activity form opens only when the current row has a non-empty
                            ' IDActividad, so clicks on an empty row do nothing.
                            If Length(.GetValue("IDActividad")) > 0 Then
                                Using frmFicha As New FrmFichaEmpresa
                                    frmFicha.IDActividad = .GetValue("IDActividad")
                                    frmFicha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Actividad
                                    frmFicha.ShowDialog()
                                End Using
                            End If

                        Case "IconoTexto"
                            ' Concatenating String.Empty turns a Nothing or DBNull note into ""
                            ' before it goes to the editor.
                            Dim strObservaciones As String = AbrirFormObservaciones(.Value("Texto") & String.Empty)

                            ' String.Equals compares ordinally despite Option Compare Text, so
                            ' a note edited only in letter case is also written back. The cell
                            ' is written only when the text really differs.
                            If Not String.Equals(.Value("Texto") & String.Empty, strObservaciones & String.Empty) Then
                                .SetValue("Texto", strObservaciones)
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the shared text form in editable mode and returns its Texto once the modal dialog
    ''' closes. The caller decides whether to store the result.
    ''' </summary>
    Public Function AbrirFormObservaciones(ByVal strTexto As String) As String
        Using frmItt As New CommonClasses.FormularioTexto()

            frmItt.Texto = strTexto
            frmItt.SoloLectura = False
            frmItt.ShowDialog()

            Return frmItt.Texto
        End Using
    End Function

    ''' <summary>
    ''' Signature for sending mail to marked activity rows: mail options, the DataView of marked
    ''' rows, subject, message, attachment and message file, returning a LogProcess.
    ''' </summary>
    Private Delegate Function EnviarMailsActividades(ByVal Data As MailOptionsInfo, _
    ByVal dvMarcados As DataView, ByVal Asunto As String, ByVal Mensaje As String, _
    ByVal Adjunto As String, ByVal FicheroMensaje As String) As LogProcess

    ''' <summary>
    ''' Same signature as EnviarMailsActividades, declared separately for sending mail to marked
    ''' person rows.
    ''' </summary>
    Private Delegate Function EnviarMailsPersonas(ByVal Data As MailOptionsInfo, _
    ByVal dvMarcados As DataView, ByVal Asunto As String, ByVal Mensaje As String, _
    ByVal Adjunto As String, ByVal FicheroMensaje As String) As LogProcess

End Class
