' Keeps a single grid of product types in which each new row needs a non-blank key not already
' present in the grid's table, and an existing row's key cannot be edited. Option Compare Text
' makes the column-key match case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DSO
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Public Class MntoEcoTipoProducto
    Inherits GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub


#Region "Tipo Producto"

    ''' <summary>
    ''' Shows a warning and cancels the add when the key is empty or already in the grid's table; an
    ''' empty grid skips the duplicate lookup.
    ''' </summary>
    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        If Length(Grid.GetValue("IDTipoProducto")) > 0 Then
            If Grid.RecordCount > 0 Then
                Dim drm() As DataRow
                Dim dtb As DataTable
                dtb = CType(Grid.DataSource, DataTable)
                ' Doubling single quotes keeps a key such as D'Or a valid literal, 'D''Or', in the
                ' Select filter.
                drm = dtb.Select("IDTipoProducto = '" & CStr(Grid.GetValue("IDTipoProducto")).Replace("'", "''") & "'")
                If drm.Length > 0 Then
                    ExpertisApp.GenerateMessage("El Tipo Producto introducido ya existe en la lista.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("El Tipo Producto es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' No se permite modificar el Tipo Producto.
            Case "IDTipoProducto"
                ' The key cell is editable only while Row is -1; on any other row the edit is
                ' cancelled.
                If Not Grid.Row = -1 Then e.Cancel = True
        End Select
    End Sub

#End Region

End Class
