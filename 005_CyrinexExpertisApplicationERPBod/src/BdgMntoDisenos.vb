' Maintains designs through a grid of variables. On load, the grid gets an action that opens the
' variables form filtered to the selected row's IDVariable. When a row is added, its Orden is set
' to one past the table's highest Orden. The add is cancelled when IDVariable is blank or already
' present in the grid's table.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Obra

Public Class BdgMntoDisenos
    Inherits SimpleMnto
    ''' <summary>
    ''' Form key used both to test for, close and open the variables form.
    ''' </summary>
    Private Const CN_VARIABLES As String = "BDGVAR"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

        ' Definición de la columnas de busqueda avanzada.
        Me.grdVariables.AdvSearchColumns = New AdvSearchColumns( _
            New AdvSearchColumn() { _
                New AdvSearchColumn( _
                    "IdVariable", "BdgVariable", "IdVariable", _
                    New ASSelectedColumns( _
                        New ASSelectedColumn() {New ASSelectedColumn("DescVariable", "DescVariable")}), _
                    "advBdgVariable")})
    End Sub

    Private Sub BdgMntoDiseños_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.grdVariables.Actions.Add("Abrir Variable", AddressOf AbrirVariable)
    End Sub
    Private Sub AbrirVariable()
        ' An open instance is closed first so the form is opened again with the filter for the
        ' current row.
        If ExpertisApp.IsFormOpen(CN_VARIABLES) Then ExpertisApp.CloseForm(CN_VARIABLES)
        ExpertisApp.OpenForm(CN_VARIABLES, _
                      New StringFilterItem("IDVariable", Me.grdVariables.GetValue("IDVariable")), Nothing, Nothing)
    End Sub
    Private Sub grdVariables_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdVariables.AddingRecord
        Dim MaxOrden As Integer = 0
        Dim dt As DataTable = grdVariables.DataSource

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Orders 1, 2 and 5 give 5 here, so the new row gets 6; Nz maps a null maximum to 0.
            MaxOrden = Nz(dt.Compute("MAX(Orden)", ""), 0)
        End If

        grdVariables.SetValue("Orden", MaxOrden + 1)

        If Length(grdVariables.GetValue("IDVariable")) = 0 OrElse _
            Not ValidarRegistroNuevo(grdVariables.GetValue("IDVariable"), dt) Then

            e.Cancel = True

        Else
        End If
    End Sub
    Private Function ValidarRegistroNuevo(ByVal strIDVariable As String, ByVal dttSource As DataTable) As Boolean
        ' A missing or empty table cannot hold a duplicate, so any ID passes.
        If dttSource Is Nothing OrElse dttSource.Rows.Count = 0 Then Return True

        Dim oFilter As New Filter
        oFilter.Add(New StringFilterItem("IDVariable", strIDVariable))

        Dim arr() As DataRow = dttSource.Select(oFilter.Compose(New AdoFilterComposer))

        ' True only when no existing row has this IDVariable.
        Return Not (Not arr Is Nothing AndAlso arr.Length > 0)
    End Function
End Class
