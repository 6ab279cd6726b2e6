' Grid form for maintaining resources that keeps the Material and Contenedor flags from both being
' set and ties the AlmacenContenedor value to the Material flag. The Load handler starts both
' flags as False. EditingCell only lets AlmacenContenedor be edited on material rows. CellUpdated
' clears it whenever Material is turned off or Contenedor is turned on, so a stored container
' value only survives on material rows. The advanced-search filter limits its lookup to container
' resources. Clicking the Imagen column header opens an image picker for the current resource.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Tab


Public Class MntoRecurso
    Inherits GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Protected Overridable Sub MntoRecurso_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Grid.Columns("Material").DefaultValue = False
        Me.Grid.Columns("Contenedor").DefaultValue = False
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDRecurso"
                ' And is not short-circuiting, so both sides are always evaluated. The key stays
                ' editable only while the row position is -1 or no IDRecurso is stored yet.
                e.Cancel = (Me.Grid.Row <> -1) And Length(CType(Me.Grid.Value("IDRecurso"), Object)) > 0
            Case "AlmacenContenedor"
                ' ButtonStyle belongs to the whole column, so it is set again on every edit. That
                ' hides the lookup button on non-material rows and restores it on material rows.
                If Not Me.Grid.GetValue("Material") Then
                    e.Cancel = True
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = ButtonStyle.Image
                End If
        End Select
    End Sub

    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        Dim hitTestInfo As GridArea = Me.Grid.HitTest()
        ' Only clicks on column headers act here. ColumnFromPoint can return Nothing, which the
        ' next check handles.
        If hitTestInfo = GridArea.ColumnHeader Then
            Dim clickedColumn As GridEXColumn = Me.Grid.ColumnFromPoint()
            If Not IsNothing(clickedColumn) Then
                Select Case clickedColumn.Key
                    Case "Imagen"
                        Dim fGSelImgRecurso As FrmSelImgRecurso = New FrmSelImgRecurso
                        ' The dialog gets the current row's description and ID and runs modally.
                        ' It is disposed once it closes.
                        fGSelImgRecurso.Text = "Seleccione imagen para el recurso: " & Me.Grid.GetValue("DescRecurso")
                        fGSelImgRecurso.IDRecurso = CType(Me.Grid.GetValue("IDRecurso"), String)
                        fGSelImgRecurso.ShowDialog()
                        fGSelImgRecurso.Dispose()
                End Select
            End If
        End If
    End Sub

    Protected Overridable Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "AlmacenContenedor"
                ' The AlmacenContenedor lookup only offers resources whose Contenedor flag is
                ' True.
                e.Filter.Add("Contenedor", FilterOperator.Equal, True)
        End Select
    End Sub

    Protected Overridable Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles Grid.CellUpdated
        Select Case e.Column.Key
            Case "Contenedor"
                ' Ticking Contenedor clears Material and the stored container. For example, a row
                ' with Material True and a container set ends with Material False and
                ' AlmacenContenedor null.
                If CType(Me.Grid.GetValue("Contenedor"), Boolean) Then
                    Me.Grid.SetValue("Material", False)
                    Me.Grid.SetValue("AlmacenContenedor", DBNull.Value)
                End If
            Case "Material"
                ' Turning Material on clears Contenedor. Turning it off drops the stored
                ' container, since only material rows may keep one.
                If CType(Me.Grid.GetValue("Material"), Boolean) Then
                    Me.Grid.SetValue("Contenedor", False)
                Else
                    Me.Grid.SetValue("AlmacenContenedor", DBNull.Value)
                End If
        End Select
    End Sub

End Class
