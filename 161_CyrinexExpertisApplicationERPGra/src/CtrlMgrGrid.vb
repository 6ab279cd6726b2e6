' A grid control that shows the rows of a data source picked by IDGrafico, with a chosen set of
' columns and sort keys. Its settings arrive either as a tagged string, which GetOptionsSource
' parses and SetSource then applies, or through the FrmConfigGrids dialog, which opens on a
' right-click or from MostrarConfiguracion while design state is on. MOptionsSource holds the
' shared state: SetSource, the dialog code and SetToolTip all read it, and an accepted dialog
' writes it back. The dialog can instead ask for removal, which raises BorrarControl with the
' stored layout column and row.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.GridEX

Public Class CtrlMgrGrid

    ''' <summary>
    ''' Raised only from AbrirForm when the dialog asks for removal, passing MLayoutSource.Col and
    ''' MLayoutSource.Row; the control does not remove itself, so a handler must do that.
    ''' </summary>
    Public Event BorrarControl(ByVal Col As Integer, ByVal Row As Integer)

    ''' <summary>
    ''' Everything needed to rebuild the grid: the visible field names in display order, the source
    ''' ID and its description, entity, area and sort fields.
    ''' </summary>
    Public Structure DataOptionsSource
        Dim StrCampos() As String
        Dim IDGrafico As Integer
        Dim DescOrigen As String
        Dim CamposOrders() As DataOrdersSource
        Dim Entidad As String
        Dim Area As Integer
        Sub New(ByVal StrCampos() As String, ByVal IDGrafico As Integer, ByVal DescOrigen As String, ByVal Entidad As String, ByVal Area As Integer, ByVal CamposOrders() As DataOrdersSource)
            Me.StrCampos = StrCampos
            Me.IDGrafico = IDGrafico
            Me.DescOrigen = DescOrigen
            Me.Entidad = Entidad
            Me.Area = Area
            Me.CamposOrders = CamposOrders
        End Sub
    End Structure

    ''' <summary>
    ''' Of these members, this class reads only Row and Col, and only to report which cell to clear
    ''' in BorrarControl.
    ''' </summary>
    Public Structure DataLayoutSource
        Dim Row As Integer
        Dim Col As Integer
        Dim RowSpan As Integer
        Dim ColSpan As Integer
        Sub New(ByVal Row As Integer, ByVal Col As Integer, ByVal RowSpan As Integer, ByVal ColSpan As Integer)
            Me.Row = Row
            Me.Col = Col
            Me.RowSpan = RowSpan
            Me.ColSpan = ColSpan
        End Sub
    End Structure

    ''' <summary>
    ''' A TipoOrder of 0 means ascending, and any other value means descending, both for grid
    ''' sorting and in the tooltip text.
    ''' </summary>
    Public Structure DataOrdersSource
        Dim Campo As String
        Dim TipoOrder As Integer
        Sub New(ByVal Campo As String, ByVal TipoOrder As Integer)
            Me.Campo = Campo
            Me.TipoOrder = TipoOrder
        End Sub
    End Structure

    Private MOptionsSource As DataOptionsSource
    Private MLayoutSource As DataLayoutSource
    ''' <summary>
    ''' Gates every way of opening the configuration dialog, through MostrarConfiguracion and the
    ''' right-click handler alike.
    ''' </summary>
    Private MEstadoDiseño As Boolean
    ''' <summary>
    ''' Copied from the dialog's UpdateForm after an accepted edit, and stays False until then.
    ''' </summary>
    Private MUpdate As Boolean

    Public Property OptionsSource() As DataOptionsSource
        Get
            Return Me.MOptionsSource
        End Get
        Set(ByVal Value As DataOptionsSource)
            Me.MOptionsSource = Value
        End Set
    End Property

    Public Property LayoutSource() As DataLayoutSource
        Get
            Return Me.MLayoutSource
        End Get
        Set(ByVal Value As DataLayoutSource)
            Me.MLayoutSource = Value
        End Set
    End Property

    Public WriteOnly Property EstadoDiseño() As Boolean
        Set(ByVal Value As Boolean)
            Me.MEstadoDiseño = Value
        End Set
    End Property

    Public ReadOnly Property UpdateForm() As Boolean
        Get
            Return Me.MUpdate
        End Get
    End Property

    ''' <summary>
    ''' Finds each tag pair by the first IndexOf and takes the text between the opening tag's end
    ''' and the closing tag's start. Fields, orders and types use numbered tags 1 to 25, so higher
    ''' numbers are ignored and gaps are closed up. For example,
    ''' "&lt;IDGrafico&gt;7&lt;/IDGrafico&gt;&lt;Field1&gt;Nombre&lt;/Field1&gt;&lt;Field3&gt;Total&lt;/Field3&gt;&lt;Order1&gt;Total&lt;/Order1&gt;&lt;TypeOrder1&gt;1&lt;/TypeOrder1&gt;"
    ''' gives ID 7, fields {Nombre, Total} and one descending order on Total.
    ''' </summary>
    Public Function GetOptionsSource(ByVal StrOptions As String) As DataOptionsSource
        Dim DtOrigen As DataTable
        Dim NewOptionsSource As DataOptionsSource
        Dim StrID As String = String.Empty
        ' 11 is the length of "<IDGrafico>"; the offsets 9 and 13 below match "<Entidad>" and
        ' "<AreaGrafico>" in the same way.
        If StrOptions.IndexOf("<IDGrafico>") <> -1 Then StrID = StrOptions.Substring(StrOptions.IndexOf("<IDGrafico>") + 11, StrOptions.IndexOf("</IDGrafico>") - (StrOptions.IndexOf("<IDGrafico>") + 11))
        Dim StrEntidad As String = String.Empty
        If StrOptions.IndexOf("<Entidad>") <> -1 Then StrEntidad = StrOptions.Substring(StrOptions.IndexOf("<Entidad>") + 9, StrOptions.IndexOf("</Entidad>") - (StrOptions.IndexOf("<Entidad>") + 9))
        Dim StrArea As String = Nothing
        If StrOptions.IndexOf("<AreaGrafico>") <> -1 Then StrArea = StrOptions.Substring(StrOptions.IndexOf("<AreaGrafico>") + 13, StrOptions.IndexOf("</AreaGrafico>") - (StrOptions.IndexOf("<AreaGrafico>") + 13))
        Dim Contador As Integer = 0
        Dim ContadorOrder As Integer = 0
        Dim ContadorTypeOrder As Integer = 0
        Dim StrFields() As String
        Dim StrOrders() As String
        Dim StrTypeOrder() As String
        For Ind As Integer = 1 To 25
            If StrOptions.IndexOf("<Field" & Ind & ">") <> -1 Then
                ReDim Preserve StrFields(Contador)
                StrFields(Contador) = StrOptions.Substring(StrOptions.IndexOf("<Field" & Ind & ">") + ("<Field" & Ind & ">").Length, StrOptions.IndexOf("</Field" & Ind & ">") - (StrOptions.IndexOf("<Field" & Ind & ">") + ("<Field" & Ind & ">").Length))
                Contador += 1
            End If
            If StrOptions.IndexOf("<Order" & Ind & ">") <> -1 Then
                ReDim Preserve StrOrders(ContadorOrder)
                StrOrders(ContadorOrder) = StrOptions.Substring(StrOptions.IndexOf("<Order" & Ind & ">") + ("<Order" & Ind & ">").Length, StrOptions.IndexOf("</Order" & Ind & ">") - (StrOptions.IndexOf("<Order" & Ind & ">") + ("<Order" & Ind & ">").Length))
                ContadorOrder += 1
            End If
            If StrOptions.IndexOf("<TypeOrder" & Ind & ">") <> -1 Then
                ReDim Preserve StrTypeOrder(ContadorTypeOrder)
                StrTypeOrder(ContadorTypeOrder) = StrOptions.Substring(StrOptions.IndexOf("<TypeOrder" & Ind & ">") + ("<TypeOrder" & Ind & ">").Length, StrOptions.IndexOf("</TypeOrder" & Ind & ">") - (StrOptions.IndexOf("<TypeOrder" & Ind & ">") + ("<TypeOrder" & Ind & ">").Length))
                ContadorTypeOrder += 1
            End If
        Next
        NewOptionsSource = New DataOptionsSource
        ' The IDGrafico tag is required here, because CInt of an empty StrID raises an exception.
        NewOptionsSource.IDGrafico = CInt(StrID)
        NewOptionsSource.StrCampos = StrFields
        NewOptionsSource.Entidad = StrEntidad
        NewOptionsSource.Area = CInt(Nz(StrArea, -1))
        ' Order and TypeOrder values are paired by position. When no TypeOrder tag exists at all,
        ' TipoOrder keeps its default of 0, which is ascending.
        If StrOrders IsNot Nothing AndAlso StrOrders.Length > 0 Then
            Dim CamposOrders(StrOrders.Length - 1) As DataOrdersSource
            For Ind As Integer = 0 To StrOrders.Length - 1
                CamposOrders(Ind).Campo = StrOrders(Ind)
                If StrTypeOrder IsNot Nothing AndAlso StrTypeOrder.Length > 0 Then CamposOrders(Ind).TipoOrder = CInt(StrTypeOrder(Ind))
            Next
            NewOptionsSource.CamposOrders = CamposOrders
        End If

        ' The description comes from the Graficos row with this ID; with no match DescOrigen stays
        ' Nothing.
        DtOrigen = New Graficos().Filter(New FilterItem("IDGrafico", FilterOperator.Equal, NewOptionsSource.IDGrafico), Nothing, Nothing)
        If Not DtOrigen Is Nothing AndAlso DtOrigen.Rows.Count > 0 Then
            NewOptionsSource.DescOrigen = CStr(DtOrigen.Rows(0)("Descripcion"))
        End If
        Return NewOptionsSource
    End Function

    ''' <summary>
    ''' Fetches the rows through CuadroMando.GetGridDataIDGrafico and rebuilds the columns and sort
    ''' keys from the source. It then binds the table only when it has rows, so an empty result
    ''' leaves column headers with no data. It does not refresh the tooltip.
    ''' </summary>
    Public Sub SetSource(ByVal Source As DataOptionsSource)
        Dim DtOrigen As DataTable
        OptionsSource = Source
        DtOrigen = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf CuadroMando.GetGridDataIDGrafico, OptionsSource.IDGrafico)
        Grid1.RootTable.Caption = OptionsSource.DescOrigen

        ' The grid is unbound before its columns are cleared, so the rebuild never runs against
        ' the previous table.
        Grid1.DataSource = Nothing
        Grid1.RootTable.Columns.Clear()

        ' Columns follow the StrCampos order, not the table's, and any name missing from the
        ' result is skipped. Because of Option Compare Text, the name match ignores case.
        For Each field As String In MOptionsSource.StrCampos
            For Each Col As DataColumn In DtOrigen.Columns
                If field = Col.ColumnName Then
                    Grid1.RootTable.Columns.Add(Col.ColumnName, ColumnType.Text, EditType.NoEdit)
                    ' Header sorting is turned off so that only the configured sort keys decide
                    ' row order.
                    Grid1.RootTable.Columns(Grid1.RootTable.Columns.Count - 1).AllowSort = False
                    Exit For
                End If
            Next
        Next

        Grid1.RootTable.SortKeys.Clear()
        If MOptionsSource.CamposOrders IsNot Nothing AndAlso MOptionsSource.CamposOrders.Length > 0 Then
            For Each Order As DataOrdersSource In MOptionsSource.CamposOrders
                Grid1.RootTable.SortKeys.Add(Order.Campo, CType(IIf(Order.TipoOrder = 0, Janus.Windows.GridEX.SortOrder.Ascending, Janus.Windows.GridEX.SortOrder.Descending), Janus.Windows.GridEX.SortOrder))
            Next
        End If

        If Not DtOrigen Is Nothing AndAlso DtOrigen.Rows.Count > 0 Then Grid1.DataSource = DtOrigen
    End Sub

    ''' <summary>
    ''' Without design state nothing opens and the function returns its default, False.
    ''' </summary>
    Public Function MostrarConfiguracion() As Boolean
        If MEstadoDiseño = True Then
            Return AbrirForm()
        End If
    End Function

    ''' <summary>
    ''' Returns True once the dialog is accepted and its chosen origin exists in Graficos, whether
    ''' it applied settings or asked for removal. It returns False when the dialog is cancelled or
    ''' that origin has no row.
    ''' </summary>
    Private Function AbrirForm() As Boolean
        Using FrmConGrid As New FrmConfigGrids
        Dim DtOrigen As DataTable

        ' A control that was never configured has StrCampos = Nothing, so the dialog opens without
        ' prefilled values.
        If Not MOptionsSource.StrCampos Is Nothing AndAlso Length(MOptionsSource.IDGrafico) > 0 Then
            FrmConGrid.OrigenDatos = MOptionsSource.IDGrafico
            FrmConGrid.DescOrigenDatos = MOptionsSource.DescOrigen
            FrmConGrid.Campos = MOptionsSource.StrCampos
            FrmConGrid.CamposOrders = MOptionsSource.CamposOrders
            FrmConGrid.Entidad = MOptionsSource.Entidad
            FrmConGrid.Area = MOptionsSource.Area
        End If

        If FrmConGrid.ShowDialog() = DialogResult.OK Then
            DtOrigen = New Graficos().Filter(New FilterItem("IDGrafico", FilterOperator.Equal, FrmConGrid.OrigenDatos), Nothing, Nothing)
            If Not DtOrigen Is Nothing AndAlso DtOrigen.Rows.Count > 0 Then
                Dim Datos As DataTable
                ' The data is fetched before the branch, so the removal path loads it too.
                Datos = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf CuadroMando.GetGridDataIDGrafico, FrmConGrid.OrigenDatos)
                If FrmConGrid.BorrarControl = False Then
                    MOptionsSource.IDGrafico = FrmConGrid.OrigenDatos
                    MOptionsSource.DescOrigen = FrmConGrid.DescOrigenDatos
                    MOptionsSource.Entidad = FrmConGrid.Entidad
                    ' The existing Area is kept unless the dialog supplies one.
                    If Length(FrmConGrid.Area) > 0 Then MOptionsSource.Area = FrmConGrid.Area
                    Grid1.RootTable.Caption = FrmConGrid.DescOrigenDatos
                    MOptionsSource.StrCampos = FrmConGrid.Campos
                    MOptionsSource.CamposOrders = FrmConGrid.CamposOrders
                    MUpdate = FrmConGrid.UpdateForm

                    'Columnas Grilla
                    Grid1.DataSource = Nothing
                    ' This rebuild repeats the one in SetSource, so both must change together.
                    Grid1.RootTable.Columns.Clear()
                    For Each field As String In MOptionsSource.StrCampos
                        For Each Col As DataColumn In Datos.Columns
                            If field = Col.ColumnName Then
                                Grid1.RootTable.Columns.Add(Col.ColumnName, ColumnType.Text, EditType.NoEdit)
                                Grid1.RootTable.Columns(Grid1.RootTable.Columns.Count - 1).AllowSort = False
                                Exit For
                            End If
                        Next
                    Next

                    'Orders Grilla
                    Grid1.RootTable.SortKeys.Clear()
                    ' Unlike SetSource, this loop has no Nothing check, so the dialog must return
                    ' an array here, even an empty one.
                    For Each Order As DataOrdersSource In MOptionsSource.CamposOrders
                        Grid1.RootTable.SortKeys.Add(Order.Campo, CType(IIf(Order.TipoOrder = 0, Janus.Windows.GridEX.SortOrder.Ascending, Janus.Windows.GridEX.SortOrder.Descending), Janus.Windows.GridEX.SortOrder))
                    Next

                    'DataSource Grilla
                    If Not Datos Is Nothing AndAlso Datos.Rows.Count > 0 Then Grid1.DataSource = Datos

                    ' Only this path refreshes the tooltip after a change.
                    SetToolTip()

                    Return True
                ElseIf FrmConGrid.BorrarControl = True Then
                    RaiseEvent BorrarControl(MLayoutSource.Col, MLayoutSource.Row)
                    Return True
                End If
                Return True
            End If
        Else
            Return False
        End If
        End Using

    End Function

    ''' <summary>
    ''' Builds a multi-line tip showing the entity and area, the origin description, each visible
    ''' field, and then any sort fields with their direction. StrCampos must be set, because it is
    ''' looped without a check.
    ''' </summary>
    Public Sub SetToolTip()
        Dim StrTips As String = String.Empty
        StrTips &= "Entidad: " & MOptionsSource.Entidad & " / Área: " & MOptionsSource.Area & vbNewLine & vbNewLine
        StrTips &= "Origen de Datos: " & MOptionsSource.DescOrigen & vbNewLine & vbNewLine
        StrTips &= "Campos Visibles: " & vbNewLine
        For Each Str As String In MOptionsSource.StrCampos
            StrTips &= "               - " & Str & "." & vbNewLine
        Next
        StrTips &= vbNewLine
        If Not MOptionsSource.CamposOrders Is Nothing AndAlso MOptionsSource.CamposOrders.Length > 0 Then
            StrTips &= "Campos Ordenamiento: " & vbNewLine
            For Each DataOrder As DataOrdersSource In MOptionsSource.CamposOrders
                StrTips &= "                    - " & DataOrder.Campo & " / Orden: " & IIf(DataOrder.TipoOrder = 0, "Ascendente", "Descendente") & "." & vbNewLine
            Next
        End If
        Tips.SetToolTip(Grid1, StrTips)
    End Sub

    ''' <summary>
    ''' A right-click on the grid in design state opens the dialog, and its return value is
    ''' discarded.
    ''' </summary>
    Private Sub CtrlMgrGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If MEstadoDiseño = True Then
                AbrirForm()
            End If
        End If
    End Sub

End Class
