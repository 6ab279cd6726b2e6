' Option Compare Text makes string comparisons in this file case-insensitive, including the Select
' Case tests on column and tab keys. Grid clicks, tab changes and panel resizes here drive the
' copy-route/structure maintenance form. In the substitution grid, a header click on "Sustituido"
' shows the current row's error text. A right-click picks which of the two "Ver Componente"
' commands is visible, and those commands lead through a shared helper that opens article
' maintenance filtered by one article ID. Two nested classes copy DataRow fields into node
' objects, reading optional columns only when the row's table has them.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business
Imports Janus.Windows.UI.CommandBars

Partial Public Class MntoCopiaRutaEstructura
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

#End Region

#Region " Acciones GridSustitucionComp "
    Private Sub GridSustitucionComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSustitucionComp.Click
        ' Only a click on the header row is handled; clicks on data rows or other grid areas do
        ' nothing here.
        Dim area As Janus.Windows.GridEX.GridArea = GridSustitucionComp.HitTest()
        If area = Janus.Windows.GridEX.GridArea.HeaderRow Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = GridSustitucionComp.ColumnFromPoint()
            If Not col Is Nothing Then
                Select Case col.Key
                    Case "Sustituido"
                        ' The text comes from the grid's current row, not from the clicked column,
                        ' and the dialog opens only when that text is non-empty.
                        If Length(GridSustitucionComp.Value("MensajeError")) > 0 Then
                            Dim frm As New FormularioTexto
                            frm.SoloLectura = True
                            frm.Texto = GridSustitucionComp.Value("MensajeError")
                            frm.ShowDialog()
                        End If
                End Select
            End If
        End If
    End Sub

    Private Sub GridSustitucionComp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridSustitucionComp.MouseUp
        ' Only the right button sets command visibility, before the grid's context menu is used.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            With GridSustitucionComp
                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not col Is Nothing Then
                    ' Exactly one command is visible for an ID column, and neither for any other
                    ' column, so the menu never offers an article the click did not point at.
                    Select Case col.Key
                        Case "IDComponente"
                            .UiCommandManager1.Commands("Ver Componente").Visible = Janus.Windows.UI.InheritableBoolean.True
                            .UiCommandManager1.Commands("Ver Componente Padre").Visible = Janus.Windows.UI.InheritableBoolean.False
                        Case "IDComponentePadre"
                            .UiCommandManager1.Commands("Ver Componente").Visible = Janus.Windows.UI.InheritableBoolean.False
                            .UiCommandManager1.Commands("Ver Componente Padre").Visible = Janus.Windows.UI.InheritableBoolean.True
                        Case Else
                            .UiCommandManager1.Commands("Ver Componente").Visible = Janus.Windows.UI.InheritableBoolean.False
                            .UiCommandManager1.Commands("Ver Componente Padre").Visible = Janus.Windows.UI.InheritableBoolean.False
                    End Select
                End If
            End With
        End If
    End Sub

    Private Sub AccionGridAbrirComponente()
        ' The grid's current row supplies the ID, so this relies on the current row being the one
        ' the user chose.
        AbrirMntoArticulo(GridSustitucionComp.Value("IDComponente"))
    End Sub

    Private Sub AccionGridAbrirComponentePadre()
        AbrirMntoArticulo(GridSustitucionComp.Value("IDComponentePadre"))
    End Sub

    Private Sub AbrirMntoArticulo(ByVal strIDArticulo As String)
        ' The article form opens filtered by IDArticulo; the two trailing arguments are passed as
        ' Nothing.
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", strIDArticulo), Nothing, Nothing)
    End Sub
#End Region

#Region " Funciones Tabs "

    Private Sub Tab1_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles Tab1.SelectedTabChanged
        HabilitarToolbarActions()
    End Sub

    Private Sub HabilitarToolbarActions()
        ' Only the "SustituirComponente" tab shows the check-all commands and enables the
        ' substitute and delete actions; every other tab hides or disables them.
        Select Case Tab1.SelectedTab.Key
            Case "SustituirComponente"
                ToolBar.Commands("CheckAll").Visible = Janus.Windows.UI.InheritableBoolean.True
                ToolBar.Commands("UnCheckAll").Visible = Janus.Windows.UI.InheritableBoolean.True
                ' ExecuteActions may be Nothing, and each command is looked up with Contains
                ' first, so a missing command is skipped rather than indexed.
                If Not ExecuteActions Is Nothing Then
                    If ExecuteActions.Commands.Contains("Sustituir Componente") Then _
                        ExecuteActions.Commands("Sustituir Componente").Enabled = Janus.Windows.UI.InheritableBoolean.True
                    If ExecuteActions.Commands.Contains("Eliminar Componente") Then _
                        ExecuteActions.Commands("Eliminar Componente").Enabled = Janus.Windows.UI.InheritableBoolean.True
                End If
            Case Else
                ToolBar.Commands("CheckAll").Visible = Janus.Windows.UI.InheritableBoolean.False
                ToolBar.Commands("UnCheckAll").Visible = Janus.Windows.UI.InheritableBoolean.False
                If Not ExecuteActions Is Nothing Then
                    If ExecuteActions.Commands.Contains("Sustituir Componente") Then _
                        ExecuteActions.Commands("Sustituir Componente").Enabled = Janus.Windows.UI.InheritableBoolean.False
                    If ExecuteActions.Commands.Contains("Eliminar Componente") Then _
                        ExecuteActions.Commands("Eliminar Componente").Enabled = Janus.Windows.UI.InheritableBoolean.False
                End If
        End Select

    End Sub

#End Region

#Region " Resizes "

    Private Sub pnlArboles_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlArboles.Resize
        ' The Double quotient is converted to the integer Height with banker's rounding, e.g. 301
        ' / 2 = 150.5 gives 150 and 303 / 2 = 151.5 gives 152.
        Me.pnlEstructuras.Height = Me.pnlArboles.Height / 2
    End Sub

    Private Sub UiTabPageDetalles_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UiTabPageDetalles.Resize
        ' Keeps the detail panel the same height as the structure tree each time the tab page
        ' resizes.
        Me.pnlDetalleEstructura.Height = Me.tvwEstructuras.Height
    End Sub
#End Region

#Region " Clases Definidas "
    ''' <summary>
    ''' Holds the values of one structure tree node, built from either a structure header row or a
    ''' component row.
    ''' </summary>
    Private Class NodoEstructura
        Public IDArticulo As String
        Public DescArticulo As String
        Public IDArticuloPadre As String
        Public IDEstructura As String
        Public IDEstructuraPadre As String
        Public IDTipoEstructura As String
        Public IDArticuloFilter As String
        Public IDEstructuraFilter As String
        Public IDTipoEstructuraFilter As String
        Public IDUDInterna As String
        Public EsComponente As Boolean
        Public IDEstrComp As Integer
        Public TipoNodo As IconIndex

        Public Cantidad As Double
        Public Merma As Double
        Public Factor As Double
        Public CantidadProduccion As Double
        Public IDUdMedidaProduccion As String
        Public DescTipoEstructura As String
        Public Principal As Boolean

        Public Sub New(ByVal drNodo As DataRow, _
                ByVal objTipoNodo As IconIndex, _
                Optional ByVal strIDTipoEstructura As String = Nothing, _
                Optional ByVal strDescTipoEstructura As String = Nothing)

            If Not drNodo Is Nothing Then

                ' IDEstrComp stays 0 unless the column exists and holds a non-empty value.
                If drNodo.Table.Columns.Contains("IDEstrComp") AndAlso Length(drNodo("IDEstrComp")) > 0 Then IDEstrComp = drNodo("IDEstrComp")

                ' Concatenating with String.Empty turns a DBNull field into an empty string.
                Me.IDArticulo = drNodo("IDArticulo") & String.Empty
                Me.IDEstructura = drNodo("IDEstructura") & String.Empty
                ' The row's own article is saved as the parent before a component row replaces
                ' IDArticulo, so for a component row IDArticuloPadre is the owning article and
                ' IDArticulo is the component.
                Me.IDArticuloPadre = Me.IDArticulo
                ' The target is a String, so a null value is stored as "0".
                If drNodo.Table.Columns.Contains("IDUDInterna") Then Me.IDUDInterna = Nz(drNodo("IDUDInterna"), 0)

                If drNodo.Table.Columns.Contains("IDComponente") Then
                    Me.IDArticulo = drNodo("IDComponente") & String.Empty
                    If drNodo.Table.Columns.Contains("DescComponente") Then Me.DescArticulo = drNodo("DescComponente") & String.Empty
                    Me.Cantidad = Nz(drNodo("Cantidad"), 0)
                    Me.Merma = Nz(drNodo("Merma"), 0)
                    If drNodo.Table.Columns.Contains("IDUdMedidaProduccion") Then Me.IDUdMedidaProduccion = drNodo("IDUdMedidaProduccion") & String.Empty
                    If drNodo.Table.Columns.Contains("CantidadProduccion") Then Me.CantidadProduccion = Nz(drNodo("CantidadProduccion"), 0)
                    If drNodo.Table.Columns.Contains("Factor") Then Me.Factor = Nz(drNodo("Factor"), 0)


                    ' Only rows whose table has an IDComponente column are marked as components
                    ' and get quantities.
                    Me.EsComponente = True
                End If
                Me.IDEstructuraPadre = Me.IDEstructura
                Me.IDEstructuraFilter = Me.IDEstructura
                ' The filter defaults to the row's structure and is replaced by
                ' IDEstructuraComponente when that column exists.
                If drNodo.Table.Columns.Contains("IDEstructuraComponente") Then Me.IDEstructuraFilter = drNodo("IDEstructuraComponente") & String.Empty
                If drNodo.Table.Columns.Contains("Principal") Then Me.Principal = Nz(drNodo("Principal"), False)
            End If

            ' Type ID and description come only from the arguments; empty or missing arguments
            ' leave them Nothing.
            If Length(strIDTipoEstructura) > 0 Then Me.IDTipoEstructura = strIDTipoEstructura
            If Length(strDescTipoEstructura) > 0 Then Me.DescTipoEstructura = strDescTipoEstructura
            Me.IDTipoEstructuraFilter = Me.IDTipoEstructura
            ' Set after the component override, so a component row filters by the component, e.g.
            ' a row with IDArticulo "A" and IDComponente "B" gives IDArticuloFilter "B" and
            ' IDArticuloPadre "A".
            Me.IDArticuloFilter = Me.IDArticulo

            Me.TipoNodo = objTipoNodo

        End Sub
    End Class

    ''' <summary>
    ''' Values are consecutive from 0, so ArticuloEstructura is 1 and SustitucionNotOK is 11.
    ''' </summary>
    Public Enum IconIndex As Integer
        RegistroSeleccionado = 0
        ArticuloEstructura
        ArticuloTipoEstructura
        ArticuloCompra
        ArticuloVenta
        ArticuloFabricacion
        ArticuloRuta
        ArticuloTipoRuta
        Operaciones
        Articulo
        SustitucionOK
        SustitucionNotOK
    End Enum


    ''' <summary>
    ''' Holds the values of one route tree node; operation columns are read only if the row's table
    ''' has them.
    ''' </summary>
    Private Class NodoRuta
        Public IDArticulo As String
        Public IDRuta As String
        Public IDTipoRuta As String
        Public IDOperacion As String
        Public DescOperacion As String
        Public Secuencia As Integer
        Public Principal As Boolean


        Public Sub New(ByVal drNodo As DataRow, _
                Optional ByVal strIDTipoRuta As String = Nothing)
            If Not drNodo Is Nothing Then
                Me.IDArticulo = drNodo("IDArticulo") & String.Empty
                Me.IDRuta = drNodo("IDRuta") & String.Empty
                If drNodo.Table.Columns.Contains("IDOperacion") Then Me.IDOperacion = drNodo("IDOperacion") & String.Empty
                If drNodo.Table.Columns.Contains("DescOperacion") Then Me.DescOperacion = drNodo("DescOperacion") & String.Empty
                ' A null Secuencia becomes 0, and Principal defaults to False when the column is
                ' missing or null.
                If drNodo.Table.Columns.Contains("Secuencia") Then Me.Secuencia = Nz(drNodo("Secuencia"), 0)
                If drNodo.Table.Columns.Contains("Principal") Then Me.Principal = Nz(drNodo("Principal"), False)
            End If

            ' The route type comes only from the argument, not from the row.
            If Length(strIDTipoRuta) > 0 Then Me.IDTipoRuta = strIDTipoRuta

        End Sub
    End Class
#End Region

End Class
