' Lists online help questions for the current enterprise in a grid that cannot be edited directly,
' and lets the user read or edit question and answer texts and add new questions. The query
' handler builds a filter from the form's combos and date boxes and fetches the rows through
' HelpOnline.ConsultaDatos. Grid clicks open a text dialog. UpdateData sends the bound table back
' through HelpOnline.Update. A new question is stored through HelpOnline.NuevaPregunta and then
' the list is queried again. With Option Compare Text, string comparisons here ignore letter case,
' so an edit that only changes case is not detected as a change.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIIncidencias
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Fields"

    Private mIDOficio As String

#End Region

#Region "Load"
    Private Sub CIIncidencias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then

            ' The grid starts as not editable. Text changes only enter the table through the
            ' dialogs opened from Grid_Click.
            RecordsState = UI.RecordsState.NoEditable
            LoadEnums()
            FormActions.Add("Nueva pregunta", AddressOf AccionNuevaPregunta, UI.ExpertisApp.GetIcon("about.ico", Nothing))
            GridFormatStyle.CrearFormatos(Grid, GridFormatStyle.TipoFormato.ErroresAduanas, True)
        End If
    End Sub

    Private Sub LoadEnums()
        cbxConforme.DataSource = New UI.EnumData("enumBoolean")
        ' The same default is restored when the filter is cleared, so both places must stay in
        ' step.
        cbxConforme.Value = 2

        cbxEstado.DataSource = New UI.EnumData("enumEstadoIncidenciaCRM")
        ' Fills the grid's Estado column with the same enum the state combo uses, so the column
        ' shows captions instead of raw values.
        UI.EnumData.PopulateValueList("enumEstadoIncidenciaCRM", Grid.Columns("Estado"))
    End Sub
#End Region

#Region "Query"

    Private Sub CIIncidencias_QueryExecuting(ByVal sender As Object, _
                                             ByRef e As UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Dim dt As DataTable

        ' Cancels the base query so the form can load and bind the data itself.
        e.Cancel = True

        e.Filter.Add("Estado", FilterOperator.Equal, cbxEstado.Value, FilterType.String)
        If cbxConforme.Value <> BusinessEnum.enumBoolean.Todos Then
            e.Filter.Add("RespuestaValidada", FilterOperator.Equal, cbxConforme.Value, FilterType.String)
        End If

        ' Each date field gets an inclusive range, with one filter item for the lower bound and
        ' one for the upper.
        e.Filter.Add("FechaRegistro", FilterOperator.GreaterThanOrEqual, cbxFechaRegistroDesde.Value, FilterType.DateInterval)
        e.Filter.Add("FechaRegistro", FilterOperator.LessThanOrEqual, cbxFechaRegistroHasta.Value, FilterType.DateInterval)

        e.Filter.Add("FechaRespuesta", FilterOperator.GreaterThanOrEqual, cbxFechaRespuestaDesde.Value, FilterType.DateInterval)
        e.Filter.Add("FechaRespuesta", FilterOperator.LessThanOrEqual, cbxFechaRespuestaHasta.Value, FilterType.DateInterval)

        ' Limits the rows to the enterprise of the logged-in token.
        e.Filter.Add(New GuidFilterItem("EnterpriseSaasId", Engine.UI.ExpertisApp.Token.Enterprise.EnterpriseID))

        dt = UI.ExpertisApp.ExecuteTask(Of Engine.Filter, DataTable)(AddressOf Business.Help.HelpOnline.ConsultaDatos, e.Filter.InnerFilter)
        BindEditEvents(dt)
        Grid.DataSource = dt
        ' The state is reset after binding, so rebinding leaves the grid non-editable.
        RecordsState = UI.RecordsState.NoEditable
    End Sub
    Private Sub CIIncidencias_FilterCleared(sender As Object, e As System.EventArgs) Handles Me.FilterCleared
        cbxFechaRegistroDesde.TextBox.Clear()
        cbxFechaRegistroHasta.TextBox.Clear()
        cbxFechaRespuestaDesde.TextBox.Clear()
        cbxFechaRespuestaHasta.TextBox.Clear()
        cbxConforme.Value = 2
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim gridHit As Janus.Windows.GridEX.GridArea
        Dim ColClick As Janus.Windows.GridEX.GridEXColumn
        Dim strTexto As String
        Dim strCaption As String
        Dim blnValida As Boolean
        Dim strTextoNoConformidad As String
        With Grid


            gridHit = .HitTest()

            ' Only clicks on a row or cell are handled. Header or empty-area clicks fall through.
            If (gridHit = Janus.Windows.GridEX.GridArea.Row Or gridHit = Janus.Windows.GridEX.GridArea.Cell) Then
                ColClick = .ColumnFromPoint()
                If Not IsNothing(ColClick) Then
                    Select Case ColClick.Key

                        Case "AbrirPregunta"
                            strCaption = Grid.Columns("DescIncidencia").Caption
                            ' The dialog is editable. The text is written back only when it
                            ' differs, which avoids marking an unchanged row as modified.
                            strTexto = AbrirFormObservaciones(.Value("DescIncidencia") & String.Empty, False, strCaption)
                            If (.Value("DescIncidencia") & String.Empty) <> strTexto Then .SetValue("DescIncidencia", strTexto)


                        Case "AbrirRespuesta"

                            strCaption = Grid.Columns("Texto").Caption
                            ' The answer is shown read-only, so the returned text is ignored.
                            AbrirFormObservaciones(.Value("Texto") & String.Empty, True, strCaption)

                        Case "TextoNoConformidad"
                            blnValida = False
                            ' A null value counts as not validated. Non-conformity comments stay
                            ' editable until the answer is validated, and are read-only
                            ' afterwards.
                            blnValida = Nz(.Value("RespuestaValidada"), False)

                            strTextoNoConformidad = AbrirFormObservaciones(.Value("TextoNoConformidad") & String.Empty, blnValida, UI.ExpertisApp.Traslate("Comentarios no conformidad"))
                            If (.Value("TextoNoConformidad") & String.Empty) <> strTextoNoConformidad Then .SetValue("TextoNoConformidad", strTextoNoConformidad)

                    End Select
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns the dialog text whichever way the dialog was closed. The form is disposed only after
    ''' that value is read.
    ''' </summary>
    Public Function AbrirFormObservaciones(ByVal strTexto As String, ByVal blnSoloLectura As Boolean, Optional ByVal Caption As String = Nothing) As String
        Using frm As New FormularioTexto()

        If Caption IsNot Nothing Then
            frm.Text = Caption
        End If

        frm.CrearObservaciones = False
        frm.Texto = strTexto
        frm.SoloLectura = blnSoloLectura
        frm.ShowDialog()

        Return frm.Texto
        End Using
    End Function

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' Sends the whole table bound to the grid to the business update.
        UI.ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Help.HelpOnline.Update, CType(Grid.DataSource, DataTable))
    End Sub
    Private Sub AccionNuevaPregunta()
        Using frm As New frmNuevaConsultaOnline()
        ' Nothing is created unless the dialog is accepted with OK.
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


            Dim values As New Business.Help.HelpOnline.dataNuevaPregunta(frm.txtPregunta.Text)
            UI.ExpertisApp.ExecuteTask(Of Business.Help.HelpOnline.dataNuevaPregunta)(AddressOf Business.Help.HelpOnline.NuevaPregunta, values)


            ' The query runs again so the grid includes the question just created.
            Execute()

        End If
        End Using
    End Sub
#End Region

End Class
