' A dialog that shows a tarifa's identifier and description and collects an article type, family
' and subfamily plus an active flag. The caller sets IDTarifa and DescTarifa before showing it and
' reads IDTipo, IDFamilia, IDSubFamilia and Activo after it closes. Choosing a type filters the
' family list, and choosing a family filters the subfamily list. Each choice also clears the
' levels below it. Entering a lower combo before its parent is chosen shows a warning and moves
' focus back, and typed text that matches no list item is rejected when the combo is validated.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Public Class FrmAddArtTarifa
    Public WriteOnly Property IDTarifa() As String
        Set(ByVal value As String)
            TxtTarifa.Text = value
        End Set
    End Property
    Public WriteOnly Property DescTarifa() As String
        Set(ByVal value As String)
            TxtDescTarifa.Text = value
        End Set
    End Property
    Public ReadOnly Property IDTipo() As String
        Get
            ' Index 0 counts as no choice unless the combo still holds a non-empty value, so index
            ' 0 with an empty value returns String.Empty.
            If CmbTipo.SelectedIndex >= 1 OrElse Length(CmbTipo.Value) > 0 Then
                Return CmbTipo.Value
            Else
                Return String.Empty
            End If
        End Get
    End Property
    Public ReadOnly Property IDFamilia() As String
        Get
            Return CmbFamilia.Value
        End Get
    End Property
    Public ReadOnly Property IDSubFamilia() As String
        Get
            Return CmbSubFamilia.Value
        End Get
    End Property
    Public ReadOnly Property Activo() As Boolean
        Get
            Return ChkActivo.Checked
        End Get
    End Property
    Private Sub ValidarFamilia()
        If Length(IDTipo) = 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una familia sin haber elegido previamente un tipo.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbTipo.Focus()
        End If
    End Sub
    Private Sub ValidarSubfamilia()
        ' With no type and no family the type warning wins. With a type but no family the family
        ' warning is shown. A family without a type passes silently.
        If Length(IDTipo) = 0 AndAlso Length(IDFamilia) = 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente un tipo y familia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbTipo.Focus()
        ElseIf Length(IDFamilia) = 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente una familia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbFamilia.Focus()
        End If
    End Sub
    Private Sub CmbTipo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbTipo.Validating
        ' A SelectedIndex of -1 with a non-empty value means the typed text matched no item.
        ' Cancelling keeps focus in the combo until the text is corrected or cleared.
        If Length(CmbTipo.Value) > 0 AndAlso CmbTipo.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("El tipo artículo no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Hand)
            e.Cancel = True
        End If
    End Sub
    Private Sub CmbFamilia_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbFamilia.Validating
        If Length(CmbFamilia.Value) > 0 AndAlso CmbFamilia.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("La familia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Hand)
            e.Cancel = True
        End If
    End Sub
    Private Sub CmbSubFamilia_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbSubFamilia.Validating
        If Length(CmbSubFamilia.Value) > 0 AndAlso CmbSubFamilia.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("La subfamilia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Hand)
            e.Cancel = True
        End If
    End Sub
    Private Sub CmbTipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipo.ValueChanged
        Dim Filtro As New Filter
        ' This uses the same index rule as IDTipo. Without a real type, NoRowsFilterItem empties
        ' the family list instead of showing every family.
        If CmbTipo.SelectedIndex >= 1 Then
            Filtro.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
        Else
            Filtro.Add(New NoRowsFilterItem)
        End If
        ' This requires the family DataSource to be a DataView. The composed filter becomes its
        ' ADO RowFilter expression.
        CType(CmbFamilia.DataSource, DataView).RowFilter = Filtro.Compose(New AdoFilterComposer)
        ' Earlier family and subfamily choices may not belong to the new type, so both are
        ' cleared.
        CmbFamilia.Value = Nothing
        CmbSubFamilia.Value = Nothing
    End Sub
    Private Sub CmbFamilia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFamilia.Enter
        ValidarFamilia()
    End Sub
    Private Sub CmbFamilia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFamilia.ValueChanged
        Dim Filtro As New Filter
        ' The subfamily list is filtered on both the type and the family. If either is missing, it
        ' shows no rows.
        If CmbTipo.SelectedIndex >= 1 AndAlso CmbFamilia.SelectedIndex <> -1 Then
            Filtro.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
            Filtro.Add("IDFamilia", FilterOperator.Equal, CmbFamilia.Value, FilterType.String)
        Else
            Filtro.Add(New NoRowsFilterItem)
        End If
        CType(CmbSubFamilia.DataSource, DataView).RowFilter = Filtro.Compose(New AdoFilterComposer)
        CmbSubFamilia.Value = Nothing
    End Sub
    Private Sub CmbSubFamilia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSubFamilia.Enter
        ValidarSubfamilia()
    End Sub
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK.
        ' The caller then reads the selection properties.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
