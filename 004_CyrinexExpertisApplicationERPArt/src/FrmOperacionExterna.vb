' Lets a user maintain, for one operation and centre, a grid of supplier rows (GridRP) and, under
' the selected supplier, a child grid of rows with QDesde and PrecioA (GridRPL). The two grids are
' linked by IdRutaOp. A caller sets the public properties and fields, then calls
' AccionAbrirVentana, which chooses the entity, view and filter and shows the form modally. On
' Load, LoadDatos fills value lists, new-row defaults, the accounting year and the account digit
' count. Selecting a supplier row requeries the child grid, and OK saves only when the supplier
' grid is empty or has a principal row. Option Compare Text makes the Select Case key tests
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX

Public Class FrmOperacionExterna
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Dim Dt As New DataTable
    Public MBlnActualizar As Boolean
    ''' <summary>
    ''' When True, AccionAbrirVentana loads RutaAlternativo filtered by both IDRutaOp and MLngID
    ''' instead of Ruta by IDRutaOp alone. It has no property, so callers set the field directly.
    ''' </summary>
    Public MBlnAlternativa As Boolean
    Public MLngIdRutaOp As Long
    Public MLngID As Long
    Private MStrIDOperacion As String
    Private MStrDescOperacion As String
    Private MStrIDCentro As String
    ''' <summary>
    ''' Reset to False in LoadDatos and overwritten with the Principal cell value whenever that cell
    ''' changes.
    ''' </summary>
    Private MBlnNoPrincipal As Boolean
    Private mstrEjercicio As String
    Dim ClsRutas As New Business.Negocio.Ruta
    Dim DtRutas As New DataTable

    Dim StrIDCContable As String
    Dim MStrIDUDInterna As String
    Dim MStrIDArticulo As String
    ''' <summary>
    ''' Zero means no digit count is known yet; LoadDatos then reads it from the accounting year.
    ''' </summary>
    Private mintDigitosAuxiliar As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Ties the child grid to the parent's current row through IdRutaOp, so child rows follow
        ' the selected supplier row.
        GridRPL.LinkFields = New String() {"IdRutaOp"}
        GridRPL.ParentLinkFields = New String() {"IdRutaOp"}
        GridRPL.ParentData = GridRP
    End Sub

    Public Property Actualizar() As Boolean
        Get
            Return MBlnActualizar
        End Get
        Set(ByVal Value As Boolean)
            MBlnActualizar = Value
        End Set
    End Property

    Public Property IDOperacion() As String
        Get
            Return MStrIDOperacion
        End Get
        Set(ByVal Value As String)
            MStrIDOperacion = Value
        End Set
    End Property

    Public Property DescOperacion() As String
        Get
            Return MStrDescOperacion
        End Get
        Set(ByVal Value As String)
            MStrDescOperacion = Value
        End Set
    End Property

    Public Property IDCentro() As String
        Get
            Return MStrIDCentro
        End Get
        Set(ByVal Value As String)
            MStrIDCentro = Value
        End Set
    End Property

    Public Property IDRutaOp() As Long
        Get
            Return MLngIdRutaOp
        End Get
        Set(ByVal Value As Long)
            MLngIdRutaOp = Value
        End Set
    End Property

    Public Property ID() As Long
        Get
            Return MLngID
        End Get
        Set(ByVal value As Long)
            MLngID = value
        End Set
    End Property

    Public Property Ejercicio() As String
        Get
            Return mstrEjercicio
        End Get
        Set(ByVal value As String)
            mstrEjercicio = value
        End Set
    End Property

    Public Property DigitosAuxiliar() As Integer
        Get
            Return mintDigitosAuxiliar
        End Get
        Set(ByVal value As Integer)
            mintDigitosAuxiliar = value
        End Set
    End Property

    Public Property IDCContable() As String
        Get
            Return StrIDCContable
        End Get
        Set(ByVal Value As String)
            StrIDCContable = Value
        End Set
    End Property

    Public WriteOnly Property IDUDInterna() As String
        Set(ByVal Value As String)
            MStrIDUDInterna = Value
        End Set
    End Property

    Public WriteOnly Property IDArticulo() As String
        Set(ByVal Value As String)
            MStrIDArticulo = Value
        End Set
    End Property

    ''' <summary>
    ''' Set IDRutaOp, IDCentro and, for the alternative case, ID before calling. ShowDialog blocks
    ''' until OK or Cancel sets DialogResult. The supplier grid is always limited to the current
    ''' centre.
    ''' </summary>
    Public Sub AccionAbrirVentana()
        Dim Filt As New Filter
        Filt.Add("IDRutaOp", FilterOperator.Equal, MLngIdRutaOp)
      
        If MBlnAlternativa Then
            Filt.Add("ID", FilterOperator.Equal, MLngID)
            EntityName = "RutaAlternativo"
            ViewName = "vFrmArticuloRutaAlternativa"
            FilterCriteria = Filt
        Else
            EntityName = "Ruta"
            ViewName = "tbRuta"
            FilterCriteria = Filt
        End If
        Dim FiltRP As New Filter
        FiltRP.Add("IdCentro", FilterOperator.Equal, MStrIDCentro, FilterType.String)
        GridRP.Filter = FiltRP
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' LoadDatos passes the Actualizar flag, so with False the grids and production fields stay
    ''' read-only for the whole session.
    ''' </summary>
    Private Sub ActualizarCampos(ByVal BlnEnable As Boolean)
        Me.GridRP.Enabled = BlnEnable
        Me.GridRPL.Enabled = BlnEnable
        Me.CmbUDProduccion.Enabled = BlnEnable
        Me.NtbFactorProduccion.Enabled = BlnEnable
    End Sub

    Private Sub LoadDatos()
        Dim Dt As DataTable
        MBlnNoPrincipal = False
        ' Shows operation code, description and centre in one label, separated by fixed runs of
        ' spaces.
        LblOperacion.Text = MStrIDOperacion & "      " & MStrDescOperacion & "    " & MStrIDCentro
        EnumData.PopulateValueList("enumortiempo", GridRP.Columns("UDTiempoPlazo"))
        EnumData.PopulateValueList("enumsino", GridRP.Columns("Principal"))
        ActualizarCampos(MBlnActualizar)
        GridRPL.Columns("QDesde").DefaultValue = 0
        GridRPL.Columns("PrecioA").DefaultValue = 0

        ' Every new supplier row inherits the operation, the centre and the currently chosen
        ' production unit, with UdValoracion and UDTiempoPlazo both starting at 1.
        GridRP.Columns("IDRutaOp").DefaultValue = MLngIdRutaOp
        GridRP.Columns("UdValoracion").DefaultValue = 1
        GridRP.Columns("IDCentro").DefaultValue = MStrIDCentro
        GridRP.Columns("IDUDProduccion").DefaultValue = Me.CmbUDProduccion.Value
        GridRP.Columns("UDTiempoPlazo").DefaultValue = 1

        ' With no year passed in, the default accounting year is asked for with an empty date.
        If Length(mstrEjercicio) = 0 Then
            mstrEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(Nothing))
        End If

        ' The digit count is read from the year only when the caller did not pass one.
        ' MaxLength of the account box is then set from the digit count.
        If mintDigitosAuxiliar = 0 Then
            Dim BEjercicio As New EjercicioContable
            Dt = BEjercicio.SelOnPrimaryKey(mstrEjercicio)
            If Not IsNothing(Dt) AndAlso Dt.Rows.Count > 0 Then
                ' The digit count is taken from the first row of the year lookup. If the lookup
                ' returns nothing, the value stays 0 and the MaxLength step below is skipped.
                mintDigitosAuxiliar = Dt.Rows(0)("DigitosAuxiliar")
            End If
        End If
        If mintDigitosAuxiliar > 0 Then Me.AdvCContable.MaxLength = Me.mintDigitosAuxiliar

        ' Makes the first supplier principal by default. With an empty grid a new row gets
        ' Principal 1; with one or more rows it gets 0. GridRP_RecordAdded repeats this after each
        ' insert.
        If GridRP.RecordCount > 0 Then
            Me.GridRP.Columns("Principal").DefaultValue = 0
        Else
            Me.GridRP.Columns("Principal").DefaultValue = 1
        End If
    End Sub

    ''' <summary>
    ''' Scans the supplier grid's table and returns True at the first row whose Principal is true.
    ''' An empty table gives False. Select() with no arguments returns current rows, so rows deleted
    ''' in the grid are not counted.
    ''' </summary>
    Private Function ComprobarPrincipal() As Boolean
        Dim DtRP As DataTable = DirectCast(Me.GridRP.DataSource, DataTable)
        Dim DrRP As DataRow
        For Each DrRP In DtRP.Select
            If DrRP("Principal") = True Then Return True
        Next
        Return False
    End Function

    Private Sub FrmOperacionExterna_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadDatos()
    End Sub

    Private Sub AdvCContable_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvCContable.SetPredefinedFilter
        ' When a year is known, the account search only offers accounts of that year.
        If Length(Ejercicio) > 0 Then e.Filter.Add("IdEjercicio", FilterOperator.Equal, Ejercicio)
    End Sub

    Private Sub AdvCContable_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCContable.Leave
        ' On leaving the box, the typed account is replaced by whatever CommonMembers.PuntoPorCero
        ' returns for it, given the digit count and year.
        Me.AdvCContable.Text = CommonMembers.PuntoPorCero(Me.AdvCContable.Text, mintDigitosAuxiliar, Ejercicio)
    End Sub

    Private Sub GridRPL_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridRPL.EditingCell
        ' QDesde can be typed only on the new-record row (Row = -1 in GridEX); on existing child
        ' rows it is locked.
        If Me.GridRPL.Row = -1 Then
            Me.GridRPL.Columns("QDesde").EditType = EditType.TextBox
        Else
            Me.GridRPL.Columns("QDesde").EditType = EditType.NoEdit
        End If
    End Sub

    Private Sub GridRP_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridRP.AddingRecord
        ' A supplier row cannot be inserted without a supplier code; the add is cancelled and a
        ' warning is shown.
        If Length(GridRP("IDProveedor")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El Proveedor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
    End Sub

    Private Sub GridRP_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridRP.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IdProveedor"
                ' The supplier search in the grid is restricted to suppliers of the form's centre.
                e.Filter.Add("IDCentro", FilterOperator.Equal, MStrIDCentro)
        End Select
    End Sub

    Private Sub GridRP_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridRP.AdvSearchSelectionChanged
        With GridRP
            Select Case e.Key
                Case "IdProveedor"
                    ' After a supplier is picked, its description is copied into the row. If the
                    ' code is not found, a warning is shown and the description is left unchanged.
                    If Length(.GetValue("IdProveedor")) > 0 Then
                        Dim oDT As DataTable
                        Dim BP As New Business.Negocio.Proveedor
                        oDT = BP.SelOnPrimaryKey(.GetValue("IdProveedor"))
                        If oDT.Rows.Count = 0 Then
                            ExpertisApp.GenerateMessage("El Proveedor | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            .SetValue("DescProveedor", oDT.Rows(0)("DescProveedor"))
                        End If
                    End If
            End Select
        End With
    End Sub

    Private Sub GridRP_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridRP.EditingCell
        ' The supplier code can be entered only on the new-record row, so an existing row keeps
        ' its supplier.
        If Me.GridRP.Row = -1 Then
            Me.GridRP.Columns("IdProveedor").EditType = EditType.TextBox
        Else
            Me.GridRP.Columns("IdProveedor").EditType = EditType.NoEdit
        End If
    End Sub

    ''' <summary>
    ''' Drives the child grid from the selected supplier row. For a row with IdRutaOp 12, supplier
    ''' P1 and centre C, the child grid is requeried on those three values, and new child rows
    ''' default to P1 and C. If any of the three is empty, the child grid is left as it was. On the
    ''' new-record row, the child grid is unbound and disabled.
    ''' </summary>
    Private Sub GridRP_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRP.SelectionChanged
        Dim FiltRPL As New Filter
        If Me.GridRP.Row <> -1 Then
            If Length(GridRP.GetValue("IdRutaOp")) > 0 AndAlso Length(GridRP.GetValue("IdProveedor")) > 0 AndAlso Length(MStrIDCentro) > 0 Then
                If Not Me.GridRP.GetValue("IdRutaOp") Is DBNull.Value Then
                    FiltRPL.Add("IdRutaOp", FilterOperator.Equal, Me.GridRP.GetValue("IdRutaOp"))
                Else
                    FiltRPL.Add("IdRutaOp", FilterOperator.Equal, -1)
                End If
                FiltRPL.Add("IDProveedor", FilterOperator.Equal, Me.GridRP.GetValue("IDProveedor"), FilterType.String)
                FiltRPL.Add("IDCentro", FilterOperator.Equal, MStrIDCentro, FilterType.String)
                With GridRPL
                    .Columns("IDProveedor").DefaultValue = GridRP.GetValue("IdProveedor")
                    .Columns("IDcentro").DefaultValue = MStrIDCentro
                    .ReQuery(FiltRPL)
                    .Enabled = True
                End With
            End If
        Else
            GridRPL.Columns("IDProveedor").DefaultValue = System.DBNull.Value.ToString
            GridRPL.Columns("IDcentro").DefaultValue = System.DBNull.Value.ToString
            Me.GridRPL.RemoveFilters()
            Me.GridRPL.DataSource = Nothing
            Me.GridRPL.Enabled = False
        End If
    End Sub

    Private Sub GridRP_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridRP.CellUpdated
        With Me.GridRP
            Select Case e.Column.Key
                Case "Principal"
                    ' Mirrors the principal supplier into the form. Ticking Principal copies the
                    ' row's PlazoSub into NtbPlazoSub (0 when null); unticking resets the box to
                    ' 0.
                    MBlnNoPrincipal = .GetValue("Principal")
                    If .GetValue("Principal") Then
                        Me.NtbPlazoSub.Value = Nz(.GetValue("PlazoSub"), 0)
                    Else
                        Me.NtbPlazoSub.Value = 0
                    End If
                Case "PlazoSub"
                    If Length(.GetValue("PlazoSub")) > 0 Then
                        ' PlazoSub edits on a non-principal row do not touch the form box.
                        If .GetValue("Principal") Then Me.NtbPlazoSub.Value = Nz(.GetValue("PlazoSub"), 0)
                    End If
                Case "UDTiempoPlazo"
                    If Length(.GetValue("UDTiempoPlazo")) > 0 Then
                        ' The principal row's UDTiempoPlazo is written into the first row of the
                        ' form's current data, with 0 when null.
                        If .GetValue("Principal") Then Me.CurrentData.Rows(0)("UDTiempoPlazo") = Nz(.GetValue("UDTiempoPlazo"), 0)
                    End If
            End Select
        End With
    End Sub

    Private Sub GridRP_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRP.RecordAdded
        ' Runs after an insert, so once one row exists, further new rows default to non-principal.
        If GridRP.RecordCount > 0 Then
            Me.GridRP.Columns("Principal").DefaultValue = 0
        Else
            Me.GridRP.Columns("Principal").DefaultValue = 1
        End If
    End Sub

    Private Sub CmbUDProduccion_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbUDProduccion.Validating
        ' A value typed outside the list blocks leaving the combo until a listed item is chosen.
        If CmbUDProduccion.NotInList Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un elemento de la lista.|Por favor, escoja uno del listado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
            e.Cancel = True
        End If
    End Sub

    Private Sub CmbUDProduccion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUDProduccion.Validated
        ' New supplier rows take the newly validated production unit, and the grid is refetched.
        Me.GridRP.Columns("IDUDProduccion").DefaultValue = Me.CmbUDProduccion.Value
        Me.GridRP.Refetch()
    End Sub

    Private Sub CmOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmOK.Click
        ' With supplier rows but none principal, a warning is shown and the form stays open
        ' unsaved. With no rows, or with a principal row, the form saves through UpdateData(True)
        ' and closes with OK.
        If GridRP.RecordCount > 0 Then
            If ComprobarPrincipal() Then
                Me.UpdateData(True)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ExpertisApp.GenerateMessage("Tiene que haber un Proveedor principal.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Me.UpdateData(True)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub CmbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCancel.Click
        ' Closes without calling UpdateData, so pending edits are not saved here.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
