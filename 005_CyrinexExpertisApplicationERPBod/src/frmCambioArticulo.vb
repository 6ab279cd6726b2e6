' Dialog for choosing a replacement article and/or lot for a deposit's current ones. The caller
' sets TipoMovimiento, and optionally UsarBarricaComoLote, then calls AbrirCambioArticulo, which
' fills in the previous article and lot and shows the form modally. For wine displacements the new
' article is picked from a combo loaded with the deposit's other articles; otherwise an advanced
' search is used that excludes the previous article. Accepting validates the article through
' BdgVino.ValidarArticuloVino and keeps the chosen article and lot in private fields. The Closing
' handler blocks any non-Cancel close that has neither value set.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI

Public Class frmCambioArticulo
    Dim TipoMov As Cyrinex.Expertis.Business.Bodega.TipoMovimiento
    Dim mblnUsarBarricaComoLote As Boolean

    Public Property TipoMovimiento() As Cyrinex.Expertis.Business.Bodega.TipoMovimiento
        Get
            Return TipoMov
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.Bodega.TipoMovimiento)
            TipoMov = value
        End Set
    End Property

    ''' <summary>
    ''' When true, the lot can only come from picking a barrel: the barrel search is shown and the
    ''' lot textbox is disabled, and AdvIDBarrica_SelectionChanged then writes the barrel ID into
    ''' it.
    ''' </summary>
    Public Property UsarBarricaComoLote() As Boolean
        Get
            Return mblnUsarBarricaComoLote
        End Get
        Set(ByVal value As Boolean)
            mblnUsarBarricaComoLote = value
            lblBarrica.Visible = value
            Me.AdvIDBarrica.Visible = value
            txtNuevoLote.Enabled = Not value
        End Set
    End Property

    ''' <summary>
    ''' The form is shown only if a previous article or lot is given. For example, Nothing and ""
    ''' return Cancel without the dialog ever appearing.
    ''' </summary>
    Public Function AbrirCambioArticulo(ByVal strIDDeposito As String, Optional ByVal strArticuloAnterior As String = Nothing, Optional ByVal strLoteAnterior As String = Nothing) As System.Windows.Forms.DialogResult
        Dim dtDescArticulo As DataTable

        If strArticuloAnterior IsNot Nothing Then Me.txtArticuloAnterior.Text = strArticuloAnterior
        If strLoteAnterior IsNot Nothing Then Me.txtLoteAnterior.Text = strLoteAnterior

        If Length(strArticuloAnterior) > 0 Or Length(strLoteAnterior) > 0 Then
            If Length(strArticuloAnterior) > 0 Then

                ' The Load handler makes only one of the combo or the advanced search visible, so
                ' both are placed at the same spot.
                Me.AdvNuevoArticulo.Location = cbxNuevoArticulo.Location

                dtDescArticulo = (New Articulo).Filter(New FilterItem("IDArticulo", FilterOperator.Equal, strArticuloAnterior), , "DescArticulo")
                ' If no row matches, the previous description label keeps whatever text it had.
                If Not dtDescArticulo Is Nothing AndAlso dtDescArticulo.Rows.Count > 0 Then
                    ulDescArticuloAnterior.Text = dtDescArticulo.Rows(0).Item("DescArticulo") & String.Empty
                End If

                ' Si es un desplazamiento de vino cargamos los cmbArticulosMovto con los artículos del depósito origen filtrados por el vino actual
                If TipoMov = TipoMovimiento.DesplazamientoVino Then
                    Dim filArticulo As New Filter, dtArticulosMovto As DataTable
                    filArticulo.Add(New StringFilterItem("IDDeposito", strIDDeposito))
                    ' The Distinct operator keeps the previous article out of the combo, so the
                    ' user cannot pick the same article again.
                    filArticulo.Add(New StringFilterItem("IDArticulo", FilterOperator.Distinct, strArticuloAnterior))

                    Dim strConsulta As String
                    strConsulta = "frmBdgOperacionArticulo"

                    dtArticulosMovto = (New BE.DataEngine).Filter(strConsulta, filArticulo, , , False, False)
                    ' cbxNuevoArticulo_ValueChanged casts this DataSource back to a DataTable, so
                    ' it must stay a DataTable.
                    cbxNuevoArticulo.DataSource = dtArticulosMovto
                End If
            End If

            ' ShowDialog raises Load, which reads TipoMov, so TipoMovimiento must be set before
            ' this call.
            ShowDialog()
        Else
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If

        Return Me.DialogResult
    End Function


    Private Sub frmCambioArticulo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TipoMov = TipoMovimiento.DesplazamientoVino Then
            cbxNuevoArticulo.Visible = True
        Else
            cbxNuevoArticulo.Visible = False
        End If
        Me.AdvNuevoArticulo.Visible = Not cbxNuevoArticulo.Visible

    End Sub

    Private Sub AdvNuevoArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvNuevoArticulo.SetPredefinedFilter
        If Length(txtArticuloAnterior.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDArticulo", FilterOperator.Distinct, txtArticuloAnterior.Text))
        Else
            ' With no previous article to exclude, the search is made to return no rows at all.
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub AdvNuevoArticulo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvNuevoArticulo.SelectionChanged
        If e.Selected IsNot Nothing Then
            ulDescArticuloNuevo.Text = e.Selected.Rows(0)("DescArticulo") & String.Empty
        End If
    End Sub

    Private Sub AdvIDBarrica_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDBarrica.SelectionChanged
        If e.Selected IsNot Nothing Then
            txtNuevoLote.Text = e.Selected.Rows(0)("IDBarrica") & String.Empty
        End If
    End Sub

    Private Sub cbxNuevoArticulo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxNuevoArticulo.ValueChanged
        If Length(cbxNuevoArticulo.Value) > 0 Then
            Dim dvArtMovto As DataView
            ' The view filters a copy, so setting RowFilter leaves the combo's bound table
            ' unfiltered. Doubling quotes keeps the value a literal: O'X becomes 'O''X'.
            dvArtMovto = New DataView((CType(cbxNuevoArticulo.DataSource, DataTable)).Copy)
            dvArtMovto.RowFilter = "IDArticulo= '" & CStr(cbxNuevoArticulo.Value).Replace("'", "''") & "'"
            If dvArtMovto.Count > 0 Then
                ulDescArticuloNuevo.Text = dvArtMovto(0).Row("DescArticulo") & String.Empty
            Else
                ulDescArticuloNuevo.Text = String.Empty
            End If
        Else
            ulDescArticuloNuevo.Text = String.Empty
        End If
    End Sub

    Dim mstrNuevoArticulo As String
    Dim mstrNuevoLote As String
    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Both values are reset on every click, so a result left from an earlier rejected attempt
        ' cannot carry over.
        mstrNuevoArticulo = String.Empty
        mstrNuevoLote = String.Empty
        If Length(AdvNuevoArticulo.Text) > 0 Or Length(cbxNuevoArticulo.Value) > 0 Or Length(txtNuevoLote.Text) > 0 Then

            If Length(AdvNuevoArticulo.Text) > 0 Then mstrNuevoArticulo = Me.AdvNuevoArticulo.Text
            ' If both controls hold a value, the combo's value wins because it is assigned last.
            If Length(cbxNuevoArticulo.Value) > 0 Then mstrNuevoArticulo = cbxNuevoArticulo.Value
            ' Length returns a number, and any nonzero length counts as True here.
            If Length(mstrNuevoArticulo) Then
                Dim vino As New BdgVino

                ' If validation fails, the handler returns with DialogResult untouched and the
                ' form stays open.
                If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.ValidarArticuloVino, mstrNuevoArticulo) Then
                    Exit Sub
                End If
            End If
            If Length(txtNuevoLote.Text) > 0 Then
                mstrNuevoLote = txtNuevoLote.Text
            End If

            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        Else
            ExpertisApp.GenerateMessage("Para cambiar de Artículo y/o Lote es necesario indicar el nuevo Artículo y/o el nuevo Lote.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub frmCambioArticulo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A close is only let through when a new article or lot was stored, or when the result is
        ' Cancel.
        If Length(mstrNuevoArticulo) = 0 And Length(mstrNuevoLote) = 0 And Me.DialogResult <> System.Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
        End If
    End Sub

    Private Sub AdvNuevoArticulo_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles AdvNuevoArticulo.NotInList

        ' Because of Option Compare Text, this comparison ignores case, so "abc" matches "ABC" and
        ' the field is cleared.
        If e.Value = txtArticuloAnterior.Text Then
            ExpertisApp.GenerateMessage("Escoja un artículo diferente si desea cambiarlo o dejelo en blanco si no desea cambiar el artículo")
            AdvNuevoArticulo.Text = ""
        Else
            ExpertisApp.GenerateMessage("Artículo no seleccionable")
        End If
        ' Both flags are set on every path, whichever message was shown.
        e.Handled = True
        e.Cancel = True
    End Sub
End Class
