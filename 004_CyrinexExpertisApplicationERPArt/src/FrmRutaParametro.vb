' Lets the user view and edit the parameter rows that belong to one route operation, shown in
' GridRutaParametro. The IDRutaOp, IDOperacion and SoloLectura properties are read only when the
' form loads or the user searches, so callers set them before showing the form. On load, the
' read-only flag locks or unlocks the grid, and the grid is requeried for the chosen route
' operation. Picking a parameter, either by typing its code or through the advanced search, copies
' its description and value into the row. OK saves pending changes before closing.
Option Explicit On

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Public Class frmRutaParametro
    Inherits FormBase

    ''' <summary>
    ''' Defaults to False, so the grid stays editable unless SoloLectura is set to True before Load
    ''' runs.
    ''' </summary>
    Protected esSoloLectura As Boolean
    Private MLngIdRutaOp As Long
    Public Property IDRutaOp() As Long
        Get
            Return Me.MLngIdRutaOp
        End Get
        Set(ByVal value As Long)
            Me.MLngIdRutaOp = value
        End Set
    End Property

    Private MStrIdOperacion As String
    Public Property IDOperacion() As String
        Get
            Return Me.MStrIdOperacion
        End Get
        Set(ByVal value As String)
            Me.MStrIdOperacion = value
        End Set
    End Property

    Public WriteOnly Property SoloLectura() As Boolean
        Set(ByVal Value As Boolean)
            esSoloLectura = Value
        End Set
    End Property

    ''' <summary>
    ''' All three grid permissions follow one flag, so a read-only form allows no adding, editing or
    ''' deleting of rows.
    ''' </summary>
    Private Sub FrmRutaParametro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim filtro As New Filter
        With GridRutaParametro
            .AllowAddNew = IIf(esSoloLectura, Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True)
            .AllowEdit = IIf(esSoloLectura, Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True)
            .AllowDelete = IIf(esSoloLectura, Janus.Windows.UI.InheritableBoolean.False, Janus.Windows.UI.InheritableBoolean.True)

            ' The filter limits rows to the current route operation, and ReQuery is run after it
            ' so the grid loads with that filter applied.
            filtro.Add("IDRutaOp", FilterOperator.Equal, Me.MLngIdRutaOp)
            .Filter = filtro
            .ReQuery()
            ' New rows get the same IDRutaOp as the loaded rows, so they belong to this route
            ' operation without the user typing it.
            .Columns("IDRutaOp").DefaultValue = Me.MLngIdRutaOp
        End With
    End Sub

    Private Sub GridRutaParametro_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridRutaParametro.AdvSearchSetPredefinedFilter
        ' When IDOperacion is empty, no predefined filter is added and the search is not narrowed
        ' by operation.
        If Length(Me.MStrIdOperacion) > 0 Then
            e.Filter.Add(New FilterItem("IdOperacion", FilterOperator.Equal, Me.MStrIdOperacion))
        End If
    End Sub

    Private Sub GridRutaParametro_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridRutaParametro.AdvSearchSelectionChanged
        With GridRutaParametro
            ' Only the first selected row is copied, so any further rows in the selection are
            ' ignored.
            .SetValue("IdParametro", e.Selected.Rows(0).Item("IdParametro"))
            .SetValue("DescParametro", e.Selected.Rows(0).Item("DescParametro"))
            .SetValue("Valor", e.Selected.Rows(0).Item("Valor"))
        End With
    End Sub

    Private Sub GridRutaParametro_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridRutaParametro.UpdatingCell
        Dim oOpDet As OperacionDetalle
        Dim dt As DataTable
        With GridRutaParametro
            Select Case e.Column.Index
                Case .Columns("IdParametro").Index
                    ' An empty code skips the lookup and is accepted as it is.
                    If Length(.GetValue(e.Column.Index)) > 0 Then
                        oOpDet = New OperacionDetalle
                        dt = oOpDet.SelOnPrimaryKey(.GetValue(e.Column.Index))
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                            ' Cancelling the update keeps the cell's previous value when the code
                            ' has no matching OperacionDetalle record.
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("El parámetro <|> no existe.", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation, .Value(e.Column.Index))
                        Else
                            .SetValue("DescParametro", dt.Rows(0).Item("DescParametro"))
                            .SetValue("Valor", dt.Rows(0).Item("Valor"))
                        End If
                    End If
            End Select

        End With
    End Sub

    Private Sub CmOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmOK.Click
        ' GetChanges is checked for Nothing first, so UpdateData runs only when rows were added,
        ' edited or deleted.
        If Not DirectCast(GridRutaParametro.DataSource, DataTable).GetChanges Is Nothing AndAlso _
            DirectCast(GridRutaParametro.DataSource, DataTable).GetChanges.Rows.Count > 0 Then
            Me.UpdateData(True)
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub CmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCancel.Click
        ' Changes made in the grid are not saved by this button.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
