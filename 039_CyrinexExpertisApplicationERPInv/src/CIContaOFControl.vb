' Lists production order route records in a grid, filtered by article, order, work center and
' operation, and lets the user post the checked rows to accounting. On load it fills the
' operation-type value list and registers one form action and three grid actions. The other load
' steps are empty overridable hooks. Posting collects the IDOrdenRuta of every checked row and
' opens the accounting simulation form with them. When that form closes, this form runs Execute
' again. Every query first clears the checked rows and then adds the four filter values.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Contabilizador de Entradas y Salidas de OF
''' </summary>
Public Class CIContaOFControl
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    ' Acciones
    Protected Const cnABRIR_ARTICULO As String = "Abrir Artículo"
    Protected Const cnABRIR_ORDEN As String = "Abrir Orden Fabricación"
    Protected Const cnABRIR_CENTRO As String = "Abrir Centro"

    ' Procedimientos de formulario
    Protected Const cnCONTABILIZAR As String = "Contabilizar"

    ''' <summary>
    ''' The DesignMode check keeps the designer from running data loading and action registration.
    ''' At run time the five setup steps always run in this fixed order.
    ''' </summary>
    Protected Overridable Sub CIContaMovtos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            'Metemos la carga de datos específicos de ERP
            Me.LoadERPData()
            ' Cargamos los parámetros
            Me.LoadEnums()
            Me.LoadFormActions()
            Me.LoadGridActions()
            Me.LoadFormParams()
        End If
    End Sub

    Protected Overridable Sub LoadEnums()
        'Pasamos los datos de los enumerados del campo "TipoOperacion" (opcional)
        EnumData.PopulateValueList("enumtrTipoOperacion", Me.Grid.Columns("TipoOperacion"))
    End Sub

    Protected Overridable Sub LoadERPData()
        'Pasamos los elementos por defecto (opcional)
    End Sub

    Protected Overridable Sub LoadFormActions()
        ' The caption constant is the key the action is registered under, so renaming it changes
        ' the action's name.
        Me.FormActions.Add(cnCONTABILIZAR, AddressOf Me.AccionContabilizar)
    End Sub

    Protected Overridable Sub LoadGridActions()
        ' Each grid action opens a detail form for the key in the current row, shown with its own
        ' icon.
        Me.Grid.Actions.Add(cnABRIR_ORDEN, AddressOf Me.AccionVerOF, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIR_ARTICULO, AddressOf Me.AccionVerArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIR_CENTRO, AddressOf Me.AccionVerCentro, ExpertisApp.GetIcon("xCentroTrabajo.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadFormParams()
        'Trasladamos los datos a los controles (opcional)
    End Sub

    Protected Overridable Sub AccionContabilizar()
        Dim dt As DataTable
        ' An upper bound of -1 makes the array start empty, so it holds exactly one ID per checked
        ' row.
        Dim IdsOrdenRuta(-1) As Integer
        Dim formSimulacion As Windows.Forms.Form
        Dim ds As DataSimulacionContableInfoOFControl
        If Me.Grid.CheckedRecordsCount > 0 Then
            dt = Me.Grid.CheckedRecords
            For Each dr As DataRow In dt.AsEnumerable()
                ' Resizing the upper bound to the current Length adds one slot: with 2 IDs the
                ' bound becomes 2, giving 3 elements, and the new ID goes at index 2.
                ReDim Preserve IdsOrdenRuta(IdsOrdenRuta.Length)
                IdsOrdenRuta(IdsOrdenRuta.Length - 1) = _
                    CType(dr("IDOrdenRuta"), Integer)
            Next

            ' Inicializamos la contabilización con los formularios correspondientes
            ds = New DataSimulacionContableInfoOFControl(enumTipoContabilizacion.eMovPersistentes, IdsOrdenRuta)
            ds.Caption = ExpertisApp.Traslate("Simulación Contable - PRODUCTO EN CURSO -")
            ' The simulation is given today's date as its posting date and a translated caption.
            ds.FechaApunte = Today
            formSimulacion = ExpertisApp.OpenForm("CISIMUCONT", Nothing, ds, Me)
            ' This handler is what makes the grid reload once the user closes the simulation form.
            AddHandler formSimulacion.Closed, AddressOf Me.FrmActionClosed
        Else
            ExpertisApp.GenerateMessage("No hay datos para contabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frm As Windows.Forms.Form
        frm = sender
        ' The handler detaches itself from the closed form before calling Execute.
        RemoveHandler frm.Closed, AddressOf Me.FrmActionClosed
        Me.Execute()
    End Sub

    Protected Overridable Sub AccionVerOF()
        Dim frmname As String
        frmname = "MORDFABR"
        ' Ver OF
        If Nz(Me.Grid.GetValue("IDOrden"), Nothing) > 0 Then
            ' Any open order form is closed first, so it reopens filtered on the selected order.
            If ExpertisApp.IsFormOpen(frmname) Then
                ExpertisApp.CloseForm(frmname)
            End If
            ExpertisApp.OpenForm(frmname, New NumberFilterItem("IDOrden", Me.Grid.GetValue("IDOrden")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub AccionVerArticulo()
        Dim frmname As String
        frmname = "MARTICULO"
        ' Ver Artículo
        If Not Length(Me.Grid.GetValue("IDArticulo")) <= 0 Then
            ExpertisApp.OpenForm(frmname, New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub AccionVerCentro()
        Dim frmname As String
        frmname = "MC"
        ' Ver Centro
        If Not Length(Me.Grid.GetValue("IDCentro")) <= 0 Then
            If ExpertisApp.IsFormOpen(frmname) Then ExpertisApp.CloseForm(frmname)
            ExpertisApp.OpenForm(frmname, New StringFilterItem("IDCentro", Me.Grid.GetValue("IDCentro")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub CIContaMovtos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Checks from the previous result set are cleared before the new query runs.
        If Me.Grid.CheckedRecordsCount > 0 Then
            Me.UnCheckAllRecords()
        End If

        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advArticulo.Value, FilterType.String)
        ' Only the order filter is numeric; article, center and operation are compared as strings.
        e.Filter.Add("IDOrden", FilterOperator.Equal, Me.AdvOrden.Value, FilterType.Numeric)
        e.Filter.Add("IDCentro", FilterOperator.Equal, Me.AdvCentro.Value, FilterType.String)
        e.Filter.Add("IDOperacion", FilterOperator.Equal, Me.AdvOperacion.Value, FilterType.String)

    End Sub
End Class
