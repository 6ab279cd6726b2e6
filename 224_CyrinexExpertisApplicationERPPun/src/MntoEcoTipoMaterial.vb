' Maintains material types in the main grid and, beside it, the sub-material types of whichever
' type is selected, as a linked master-detail pair. Both grids reject a new record whose key is
' blank or already listed, and once a record exists its key cell cannot be edited. Each selection
' change re-queries the detail grid with a filter on the selected key and turns its add, edit and
' delete permissions on or off. Option Compare Text makes string comparisons here, including the
' Select Case column keys, case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DSO
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Public Class MntoEcoTipoMaterial
    Inherits GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        GrdTipoSubMaterial.ParentData = Grid

        ' The detail rows are tied to the master through the same column name on both sides,
        ' IDTipoMaterial.
        GrdTipoSubMaterial.LinkFields = New String() {"IDTipoMaterial"}
        GrdTipoSubMaterial.ParentLinkFields = New String() {"IDTipoMaterial"}
    End Sub

    Private Sub MntoBajas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ConfigResize()
    End Sub

#Region "Resize"

    Private Sub ConfigResize()
        ' Gives the detail grid half the form width when the form loads; CInt rounds half to even,
        ' so an 801-pixel form gives 400 (from 400.5).
        GrdTipoSubMaterial.Width = CInt(Me.Width / 2)
    End Sub

#End Region

#Region "Tipo Material"

    ''' <summary>
    ''' A new material type needs a non-empty key that is not already in the grid's table; either
    ''' failure shows a warning and cancels the add.
    ''' </summary>
    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        If Length(Grid.GetValue("IDTipoMaterial")) > 0 Then
            ' With no records yet there is nothing to collide with, so the lookup is skipped.
            If Grid.RecordCount > 0 Then
                Dim drm() As DataRow
                Dim dtb As DataTable
                dtb = CType(Grid.DataSource, DataTable)
                ' Single quotes are doubled so that a key such as O'Neil becomes the filter
                ' literal 'O''Neil' and does not break the expression.
                drm = dtb.Select("IDTipoMaterial = '" & Replace(CStr(Grid.GetValue("IDTipoMaterial")), "'", "''") & "'")
                If drm.Length > 0 Then
                    ExpertisApp.GenerateMessage("El Tipo Material introducido ya existe en la lista.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("El Tipo Material es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' No se permite modificar el Tipo Material.
            Case "IDTipoMaterial"
                ' The key may only be typed while Row is -1; on any other row the edit is
                ' cancelled, so stored records keep their key.
                If Not Grid.Row = -1 Then e.Cancel = True
        End Select
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' Only a selected row with a non-empty key loads and unlocks the detail grid.
        If Not Grid.Row = -1 And Length(Grid.Value("IDTipoMaterial")) > 0 Then
            Dim filter As New Filter
            filter.Add(New StringFilterItem("IDTipoMaterial", Grid.Value("IDTipoMaterial")))
            GrdTipoSubMaterial.ReQuery(filter)

            ' New sub-material rows start with the parent's key already filled in, so they join
            ' the selected type.
            GrdTipoSubMaterial.Columns("IDTipoMaterial").DefaultValue = Grid.Value("IDTipoMaterial")
            GrdTipoSubMaterial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            GrdTipoSubMaterial.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            GrdTipoSubMaterial.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Else
            ' With nothing selected, the detail grid is emptied and locked so that no orphan rows
            ' can be added.
            GrdTipoSubMaterial.DataSource = Nothing

            GrdTipoSubMaterial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            GrdTipoSubMaterial.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            GrdTipoSubMaterial.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        End If
    End Sub

#End Region

#Region "Tipo SubMaterial"

    ''' <summary>
    ''' Applies the same blank and duplicate checks to sub-material keys, searched only within the
    ''' rows loaded for the current parent.
    ''' </summary>
    Private Sub GrdTipoSubMaterial_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdTipoSubMaterial.AddingRecord
        If Length(GrdTipoSubMaterial.GetValue("IDTipoSubMaterial")) > 0 Then
            If GrdTipoSubMaterial.RecordCount > 0 Then
                Dim drm() As DataRow
                Dim dtb As DataTable
                dtb = CType(GrdTipoSubMaterial.DataSource, DataTable)
                drm = dtb.Select("IDTipoSubMaterial = '" & Replace(CStr(GrdTipoSubMaterial.GetValue("IDTipoSubMaterial")), "'", "''") & "'")
                If drm.Length > 0 Then
                    ExpertisApp.GenerateMessage("El Tipo SubMaterial introducido ya existe en la lista.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("El Tipo SubMaterial es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub GrdTipoSubMaterial_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles GrdTipoSubMaterial.EditingCell
        Select Case e.Column.Key
            ' No se permite modificar el Tipo SubMaterial.
            Case "IDTipoSubMaterial"
                ' Same rule as the master grid: the sub-material key is fixed once the row is not
                ' at index -1.
                If Not GrdTipoSubMaterial.Row = -1 Then e.Cancel = True
        End Select
    End Sub

#End Region

End Class
