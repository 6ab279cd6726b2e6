' Dialog form that collects the data for generating a parte: a date, a work subtype, a parent
' finca, an optional child finca, a field objective and a group. On load it reads a Bodega
' parameter that sets whether a child finca is required. The child finca search is narrowed to the
' chosen parent. The accept button closes the dialog with OK only after validation passes, and
' callers then read the type, work type and subtype from the selected subtype row.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Business.Bodega
Public Class frmGenerarParte
    Inherits FormBase

    ''' <summary>
    ''' True when the parameter says management is not by parent finca. It is set on load and makes
    ''' the child finca mandatory in ValidarCampos.
    ''' </summary>
    Private mGestionPorFincaHija As Boolean

    ''' <summary>
    ''' These properties read columns of the selected subtype row, so they rely on a row being
    ''' selected. ValidarCampos only checks that the subtype text is not empty.
    ''' </summary>
    Public ReadOnly Property IDTipoObra() As String
        Get
            Return CStr(Me.advIDSubTipoTrabajo.SelectedRow()("IDTipoObra"))
        End Get
    End Property
    Public ReadOnly Property IDTipoTrabajo() As String
        Get
            Return CStr(Me.advIDSubTipoTrabajo.SelectedRow()("IDTipoTrabajo"))
        End Get
    End Property
    Public ReadOnly Property IDSubTipoTrabajo() As String
        Get
            Return CStr(Me.advIDSubTipoTrabajo.SelectedRow()("IDSubTipoTrabajo"))
        End Get
    End Property

    Private Sub frmGenerarParte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mGestionPorFincaHija = Not (New BdgParametro).GestionPorFincaPadre()
    End Sub

    Private Sub advIDFinca_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFinca.SetPredefinedFilter
        ' Filters the parent finca search on whether IDFincaPadre and IDObraCampaña are null, with
        ' opposite flags for the two columns.
        e.Filter.Add(New IsNullFilterItem("IDFincaPadre", True))
        e.Filter.Add(New IsNullFilterItem("IDObraCampaña", False))
    End Sub

    Private Sub advIDFincaHija_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFincaHija.SetPredefinedFilter
        ' With no parent chosen, NoRowsFilterItem keeps the child list empty, so a child cannot be
        ' picked before its parent.
        If Length(Me.advIDFinca.Value) > 0 Then
            e.Filter.Add(New GuidFilterItem("IDFincaPadre", Me.advIDFinca.Value))
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' DialogResult is set only when validation succeeds, so an invalid form stays open.
        If ValidarCampos() Then
            DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Joins the label of every empty required field into one list separated by ", " and shows a
    ''' single warning. For example, a missing date and group give "&lt;date label&gt;, &lt;group
    ''' label&gt;" with the plural message.
    ''' </summary>
    Private Function ValidarCampos() As Boolean
        Dim mensaje As String = String.Empty
        Dim numCampos As Integer = 0
        If Length(Me.cbxFecha.Value) = 0 Then
            If Length(mensaje) > 0 Then mensaje &= ", "
            mensaje &= lblFecha.Text
            numCampos += 1
        End If
        If Length(Me.advIDSubTipoTrabajo.Text) = 0 Then
            If Length(mensaje) > 0 Then mensaje &= ", "
            mensaje &= lblSubTipo.Text
            numCampos += 1
        End If
        ' The finca fields are tested against Guid.Empty rather than by text length.
        If CType(Me.advIDFinca.Value, Guid).Equals(Guid.Empty) Then
            If Length(mensaje) > 0 Then mensaje &= ", "
            mensaje &= lblFinca.Text
            numCampos += 1
        End If
        If mGestionPorFincaHija AndAlso CType(Me.advIDFincaHija.Value, Guid).Equals(Guid.Empty) Then
            If Length(mensaje) > 0 Then mensaje &= ", "
            mensaje &= lblFincaHija.Text
            numCampos += 1
        End If
        If Length(Me.advIDObjetivoCampo.Text) = 0 Then
            If Length(mensaje) > 0 Then mensaje &= ", "
            mensaje &= lblIDObjetivoCampo.Text
            numCampos += 1
        End If
        If Length(Me.advIDGrupo.Text) = 0 Then
            If Length(mensaje) > 0 Then mensaje &= ", "
            mensaje &= lblGrupo.Text
            numCampos += 1
        End If
        ' The count of missing fields picks the singular or plural message, and the label list
        ' fills its "|" placeholder.
        If numCampos = 0 Then
            Return True
        ElseIf numCampos = 1 Then
            ExpertisApp.GenerateMessage("El campo | es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning, mensaje)
        Else
            ExpertisApp.GenerateMessage("Los campos | son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Warning, mensaje)
        End If
        Return False
    End Function
End Class
