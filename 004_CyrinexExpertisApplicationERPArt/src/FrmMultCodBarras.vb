' Dialog for listing, adding and removing the barcodes of one article in a bound grid. The caller
' sets IDArticulo before showing it, because the Load handler queries by that value. New codes
' come from the text box or from grid edits, and each passes the same duplicate check against
' stored codes and the grid's pending rows. Accept saves inserts and modifications before
' deletions; Cancel only closes the form and writes nothing.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmMultCodBarras

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Propiedades"
    Private MIDArticulo As String
    ''' <summary>
    ''' Also sets the caption. It must be assigned before the form loads, or LoadData filters on
    ''' Nothing.
    ''' </summary>
    Public WriteOnly Property IDArticulo() As String
        Set(ByVal Value As String)
            MIDArticulo = Value
            Me.Text = "Códigos de Barras de Artículo: " & MIDArticulo
        End Set
    End Property
#End Region

#region "Rutinas ExpertisApp"

    Private Sub LoadData()
        Dim dtb As DataTable = (New Business.Negocio.ArticuloCodigoBarras).Filter(New FilterItem("IDArticulo", FilterOperator.Equal, MIDArticulo))
        ' When no codes are stored, a fresh table from AddNew is bound instead, so later code that
        ' casts the grid's DataSource to DataTable still has a table to work with.
        If (dtb Is Nothing) OrElse (dtb.Rows.Count = 0) Then
            dtb = (New Business.Negocio.ArticuloCodigoBarras).AddNew()
        End If
        Me.GrdCodBarras.DataSource = dtb
        ' Rows typed straight into the grid get the current article without the user entering it.
        Me.GrdCodBarras.Columns("IDArticulo").DefaultValue = MIDArticulo
    End Sub

    Private Sub SaveData()

        Dim dtb As DataTable = CType(Me.GrdCodBarras.DataSource, DataTable)
        Dim obj As New Business.Negocio.ArticuloCodigoBarras()
        ' Added and modified rows are validated and saved first; deletions are handled separately
        ' below.
        Dim dtbMod As DataTable = dtb.GetChanges(DataRowState.Added Or DataRowState.Modified)
        If (dtbMod IsNot Nothing) AndAlso (dtbMod.Rows.Count > 0) Then
            obj.Validate(dtbMod)
            obj.Update(dtbMod)
        End If

        dtbMod = dtb.GetChanges(DataRowState.Deleted)
        If (dtbMod IsNot Nothing) AndAlso (dtbMod.Rows.Count > 0) Then
            ' Deleted rows cannot be read through their current values, so their changes are
            ' rejected to restore the field values before the rows are passed to Delete.
            dtbMod.RejectChanges()
            obj.Delete(dtbMod)
        End If
    End Sub

#end Region

#Region "Rutinas de acceso a datos"

    Private Sub CheckAddCodBarras()
        ' An empty box does nothing. This makes a button click harmless when it follows the box
        ' losing focus, which has already added the code and cleared the box.
        If (Me.TxtCodBarras.Text.Length > 0) Then
            Dim dtb As DataTable = (New Business.Negocio.ArticuloCodigoBarras).Filter(New FilterItem("CodigoBarras", _
                FilterOperator.Equal, Me.TxtCodBarras.Text))
            ' The stored lookup covers every article, so a code already saved for this one is
            ' reported too, along with its owning article. The grid check then catches codes added
            ' here but not yet saved.
            If (dtb IsNot Nothing) AndAlso (dtb.Rows.Count > 0) Then
                ExpertisApp.GenerateMessage("El Código de barras: |, ya se añadió al artículo: |.", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    Me.TxtCodBarras.Text, dtb.Rows(0)("IDArticulo"))
            ElseIf GridContainsCodBarras(Me.TxtCodBarras.Text) Then
                ExpertisApp.GenerateMessage("El Código de barras: |, ya se añadió al artículo: |.", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, _
                    Me.TxtCodBarras.Text, MIDArticulo)
            Else
                Dim dtb2 As DataTable = CType(Me.GrdCodBarras.DataSource, DataTable)
                Dim row As DataRow = dtb2.NewRow
                row("IDArticulo") = MIDArticulo
                row("CodigoBarras") = Me.TxtCodBarras.Text
                dtb2.Rows.Add(row)
                Me.GrdCodBarras.DataSource = dtb2
                Me.TxtCodBarras.Text = String.Empty
                Me.TxtCodBarras.Focus()
            End If
        End If
    End Sub

    Private Function GridContainsCodBarras(ByVal codbarras As String) As Boolean
        Dim dtbGrid As DataTable = CType(Me.GrdCodBarras.DataSource, DataTable)
        For Each r As DataRow In dtbGrid.Rows
            ' Deleted rows still sit in Rows, so they are skipped, which lets a removed code be
            ' entered again. Null codes are skipped too.
            If (r.RowState <> DataRowState.Deleted) AndAlso (Not r.IsNull("CodigoBarras")) _
                AndAlso (CStr(r("CodigoBarras")) = codbarras) Then
                Return True
            End If
        Next
        Return False
    End Function

#End Region

#Region "Acciones sobre tablas de datos"

    Private Sub FrmMultCodBarras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
#End Region

#region " Acciones sobre el formulario "

    Private Sub TxtCodBarras_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodBarras.LostFocus
        CheckAddCodBarras()
    End Sub

    Private Sub BtnAddCodBarras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCodBarras.Click
        CheckAddCodBarras()
    End Sub

    Private Sub GrdCodBarras_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdCodBarras.UpdatingCell
        Dim codbarras As String = CType(e.Value, String)
        Dim dtb2 As DataTable = CType(Me.GrdCodBarras.DataSource, DataTable)
        Dim dtb As DataTable = (New Business.Negocio.ArticuloCodigoBarras).Filter(New FilterItem("CodigoBarras", _
            FilterOperator.Equal, codbarras))
        If (dtb IsNot Nothing) AndAlso (dtb.Rows.Count > 0) Then
            ExpertisApp.GenerateMessage("El Código de barras: |, ya se añadió al artículo: |.", _
                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                codbarras, dtb.Rows(0)("IDArticulo"))
            ' Cancelling rejects the new value for the cell.
            e.Cancel = True
        ElseIf GridContainsCodBarras(codbarras) Then
            ExpertisApp.GenerateMessage("El Código de barras: |, ya se añadió al artículo: |.", _
                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                codbarras, MIDArticulo)
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        SaveData()
        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#end Region


End Class
