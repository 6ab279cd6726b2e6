' Customer query form. On load, it binds the identity-document-type enum to the grid column
' dropdown and to the filter combo, and adds a grid action that opens the customer maintenance
' form for the current row. Every query run adds equality filters taken from the customer,
' country, document type and legal representative NIF controls. Saving unchecks all records, sends
' the grid's DataTable to an update task and then re-runs the query. Every business call the form
' raises is cancelled.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Comon
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business


Public Class CIClientes

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Protected cnACCION_ABRIR_CLIENTE As String = "Abrir Cliente"

    ''' <summary>
    ''' The table is named after the grid's entity before the update task receives it. The query is
    ''' clicked again afterwards, so the grid reloads the saved rows instead of keeping the edited
    ''' copy.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)

        Me.UnCheckAllRecords()

        Dim oDs As DataTable = CType(Grid.DataSource, DataTable)
        oDs.TableName = Me.Grid.EntityName
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, oDs)
        Me.ExecuteQuery.InvokeOnClick()

    End Sub

    Protected Overridable Sub CIClientes_BusinessCalling(ByVal sender As Object, _
         ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' Setting Cancel on every BusinessCalling event stops the base form from making its own
        ' business call.
        e.Cancel = True
    End Sub

    Protected Overridable Sub CIClientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enums and actions are only loaded at run time, never while the form is open in the
        ' designer.
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadGridActions()
        End If

    End Sub

    Protected Overridable Sub LoadEnums()
        ' The grid column and the filter combo use the same enum view, so grid values and filter
        ' choices share the same codes.
        CType(Grid.Columns("TipoDocIdentidad").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(EnumData.EnumView("enumTipoDocIdent"), Nothing)
        CmbDocIdent.DataSource = EnumData.EnumView("enumTipoDocIdent")
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.AddSeparator()
        Grid.Actions.Add(cnACCION_ABRIR_CLIENTE, AddressOf AccionGridAbrirCliente, ExpertisApp.GetIcon("xClientes.ico"))

    End Sub

    Protected Overridable Sub CIClientes_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The four filters are all equality tests built from the current control values each time
        ' the query runs.
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.String)
        e.Filter.Add("IDPais", FilterOperator.Equal, Me.AdvPais.Value, FilterType.String)
        e.Filter.Add("TipoDocIdentidad", FilterOperator.Equal, CmbDocIdent.Value, FilterType.Numeric)
        e.Filter.Add("NIFRepresentanteLegal", FilterOperator.Equal, TxtNIFRepresen.Text, FilterType.String)

    End Sub

    Protected Overridable Sub AccionGridAbrirCliente()

        ' The action does nothing when the current row has no IDCliente. An already open MCLIENTE
        ' form is closed first, so the reopened form is filtered to this customer.
        If Length(Grid.GetValue("IDCliente")) > 0 Then
            Dim formId As String = "MCLIENTE"
            If ExpertisApp.IsFormOpen(formId) Then ExpertisApp.CloseForm(formId)
            ExpertisApp.OpenForm(formId, New Cyrinex.Expertis.Engine.FilterItem("IDCliente", Grid.GetValue("IDCliente")))
        End If
    End Sub

End Class
