''' <summary>
''' The new lines of one kind (materials, labour, work centres, expenses, other costs,
''' measurements) for a work of a budget (MntoObraPresup's NuevoMaterial ... NuevaMedicion): a grid
''' on the columns of the screen's view of that kind, whose new rows take the business object's new
''' values (the line's key), the budget, the work and the values the screen hands over. Aceptar
''' returns the rows (in the view's column order, as the screen adds them by position); Cancelar or
''' no rows, Nothing.
''' </summary>
Public Class frmAddConceptos
    Inherits System.Windows.Forms.Form

    Friend grdLineas As New DataGridView
    Friend WithEvents cmdAceptar As New System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As New System.Windows.Forms.Button
    Private mEntidad As Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private mVista As String
    Private mValores As New Dictionary(Of String, Object)

    Public Sub New(ByVal titulo As String, ByVal entidad As Cyrinex.Expertis.Engine.BE.BusinessHelper, ByVal vista As String)
        mEntidad = entidad
        mVista = vista
        Me.Text = titulo
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(720, 320)
        grdLineas.Name = "grdLineas"
        grdLineas.SetBounds(8, 8, 704, 266)
        grdLineas.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        cmdAceptar.SetBounds(536, 284, 84, 26) : cmdAceptar.Text = "Aceptar" : cmdAceptar.DialogResult = DialogResult.OK
        cmdCancelar.SetBounds(628, 284, 84, 26) : cmdCancelar.Text = "Cancelar" : cmdCancelar.DialogResult = DialogResult.Cancel
        cmdAceptar.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cmdCancelar.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton = cmdCancelar
        Me.Controls.AddRange(New Control() {grdLineas, cmdAceptar, cmdCancelar})
    End Sub

    ''' <summary>Shows the dialog for work IDTrabajoPresup of budget IDPresup; the new lines or Nothing.</summary>
    Protected Function AbrirAlta(ByVal IDPresup As Integer, ByVal IDTrabajoPresup As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String, ByVal ParamArray valores() As Object) As DataTable
        mValores("IDPresup") = IDPresup
        mValores("IDTrabajoPresup") = IDTrabajoPresup
        mValores("CodTrabajo") = CodTrabajo
        mValores("DescTrabajo") = DescTrabajo
        For i As Integer = 0 To valores.Length - 2 Step 2
            mValores(CStr(valores(i))) = valores(i + 1)
        Next
        Me.Text &= " - " & CodTrabajo & " " & DescTrabajo
        Dim dt As DataTable = New DataEngine().Filter(mVista, New NoRowsFilterItem, Nothing, Nothing, False, False)
        AddHandler dt.TableNewRow, AddressOf NuevaLinea
        grdLineas.DataSource = dt
        If Me.ShowDialog() <> DialogResult.OK Then Return Nothing
        grdLineas.EndEdit()
        dt.AcceptChanges()
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt
    End Function

    Private Sub NuevaLinea(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        Dim nuevo As DataTable = mEntidad.AddNewForm()
        If nuevo IsNot Nothing AndAlso nuevo.Rows.Count > 0 Then
            For Each dc As DataColumn In nuevo.Columns
                If e.Row.Table.Columns.Contains(dc.ColumnName) AndAlso Not nuevo.Rows(0).IsNull(dc) Then e.Row(dc.ColumnName) = nuevo.Rows(0)(dc)
            Next
        End If
        For Each par As KeyValuePair(Of String, Object) In mValores
            If e.Row.Table.Columns.Contains(par.Key) Then e.Row(par.Key) = If(par.Value, DBNull.Value)
        Next
    End Sub

End Class

''' <summary>The materials of a work (NuevoMaterial): the work's quantity, the budget's date and client.</summary>
Public Class frmAddMateriales
    Inherits frmAddConceptos
    Public Sub New()
        MyBase.New("Nuevos Materiales", New Cyrinex.Expertis.Business.Obra.ObraPresupMaterial, "vFrmObraPresupMateriales")
    End Sub
    Public Function AbrirAltaMateriales(ByVal IDPresup As Integer, ByVal IDTrabajoPresup As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String, ByVal QPresupTrabajo As Double, ByVal FechaPresup As Date, ByVal IDCliente As String) As DataTable
        Return AbrirAlta(IDPresup, IDTrabajoPresup, CodTrabajo, DescTrabajo, "QPresupTrabajo", QPresupTrabajo, "FechaPresup", FechaPresup, "IDCliente", IDCliente)
    End Function
End Class

''' <summary>The labour of a work (NuevoMOD): the work's quantity and the default hour type.</summary>
Public Class frmAddMOD
    Inherits frmAddConceptos
    Public Sub New()
        MyBase.New("Nueva Mano de Obra", New Cyrinex.Expertis.Business.Obra.ObraPresupMOD, "vFrmObraPresupMOD")
    End Sub
    Public Function AbrirAltaMOD(ByVal IDPresup As Integer, ByVal IDTrabajoPresup As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String, ByVal QPresupTrabajo As Double, ByVal IDHora As String, ByVal DescHora As String) As DataTable
        Return AbrirAlta(IDPresup, IDTrabajoPresup, CodTrabajo, DescTrabajo, "QPresupTrabajo", QPresupTrabajo, "IDHora", IDHora, "DescHora", DescHora)
    End Function
End Class

''' <summary>The work centres of a work (NuevoCentro): the work's quantity.</summary>
Public Class frmAddCentros
    Inherits frmAddConceptos
    Public Sub New()
        MyBase.New("Nuevos Centros", New Cyrinex.Expertis.Business.Obra.ObraPresupCentro, "vFrmObraPresupCentro")
    End Sub
    Public Function AbrirAltaCentros(ByVal IDPresup As Integer, ByVal IDTrabajoPresup As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String, ByVal QPresupTrabajo As Double) As DataTable
        Return AbrirAlta(IDPresup, IDTrabajoPresup, CodTrabajo, DescTrabajo, "QPresupTrabajo", QPresupTrabajo)
    End Function
End Class

''' <summary>The expenses of a work (NuevoGasto).</summary>
Public Class frmAddGastos
    Inherits frmAddConceptos
    Public Sub New()
        MyBase.New("Nuevos Gastos", New Cyrinex.Expertis.Business.Obra.ObraPresupGasto, "vFrmObraPresupGasto")
    End Sub
    Public Function AbrirAltaGastos(ByVal IDPresup As Integer, ByVal IDTrabajoPresup As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String) As DataTable
        Return AbrirAlta(IDPresup, IDTrabajoPresup, CodTrabajo, DescTrabajo)
    End Function
End Class

''' <summary>The other costs of a work (NuevoVarios).</summary>
Public Class frmAddVarios
    Inherits frmAddConceptos
    Public Sub New()
        MyBase.New("Nuevos Varios", New Cyrinex.Expertis.Business.Obra.ObraPresupVarios, "vFrmObraPresupVarios")
    End Sub
    Public Function AbrirAltaVarios(ByVal IDPresup As Integer, ByVal IDTrabajoPresup As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String) As DataTable
        Return AbrirAlta(IDPresup, IDTrabajoPresup, CodTrabajo, DescTrabajo)
    End Function
End Class

''' <summary>The measurements of a work (NuevaMedicion).</summary>
Public Class frmAddMediciones
    Inherits frmAddConceptos
    Public Sub New()
        MyBase.New("Nuevas Mediciones", New Cyrinex.Expertis.Business.Obra.ObraPresupMedicion, "vFrmObraPresupMedicion")
    End Sub
    Public Function AbrirAltaMediciones(ByVal IDPresup As Integer, ByVal IDTrabajoPresup As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String) As DataTable
        Return AbrirAlta(IDPresup, IDTrabajoPresup, CodTrabajo, DescTrabajo)
    End Function
End Class
