' Dialog that offers the fields of an entity that are not yet in a given field table, lets the
' user tick some and stores them for the import table. On load it reads the entity's fields
' through DatosSistema.GetCampos, drops those whose Campo already appears in Campos, and binds the
' rest to a checkable grid. Accept builds an OR filter of the ticked names, fetches their rows for
' Tabla and passes them to CamposTablasImportacionDatos.Update. Entidad, Tabla and Campos must be
' set before the form loads.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.ImportacionDatos
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General


Public Class frmAddCampos
    Inherits FormBase

    Private mEntidad As String
    Private mTabla As String
    Private mCampos As DataTable
    Public WriteOnly Property Entidad() As String
        Set(ByVal Value As String)
            mEntidad = Value
        End Set
    End Property

    Public Property Tabla() As String
        Get
            Return mTabla
        End Get

        Set(ByVal Value As String)
            mTabla = Value
        End Set
    End Property
    Public WriteOnly Property Campos() As DataTable
        Set(ByVal Value As DataTable)
            mCampos = Value
        End Set
    End Property

    Private Sub frmAddCampos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Dim dtDatos As DataTable
        Dim dr As DataRow
        Dim f As New Filter
        Dim drs() As DataRow
        ' Skips data access while the form is open in the designer.
        If Not Me.DesignMode Then
            dt = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf DatosSistema.GetCampos, mEntidad)
            dtDatos = New DataTable
            dtDatos.Columns.Add("Campo", GetType(String))
            For Each dr In dt.Rows
                ' The same filter is reused for each row, so it is cleared to test only the
                ' current field name.
                f.Clear()
                f.Add(New StringFilterItem("Campo", dr("Campo")))
                drs = mCampos.Select(f.Compose(New AdoFilterComposer))
                ' A field is listed only when no row in mCampos has the same Campo; with existing
                ' A, B and entity fields A, B, C, only C is listed.
                If drs Is Nothing OrElse drs.Length = 0 Then
                    dtDatos.Rows.Add(dr("Campo"))
                End If
            Next
            Grid1.AddCheckColumnToDataSource(dtDatos)
            Grid1.DataSource = dtDatos
            BindEditEvents(dtDatos)
            ' When every field is already present the grid is empty and Accept stays disabled.
            cmbAceptar.Enabled = Me.Grid1.RecordCount > 0
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim cst As CamposTablasImportacionDatos
        Dim dgc As CamposTablasImportacionDatos.DataGetCampos
        Dim dt As DataTable
        Dim f As Filter

        If grid1.CheckedRecordsCount > 0 Then
            ' The Or union returns rows that match any ticked field name.
            f = New Filter(FilterUnionOperator.Or)
            For Each dr As DataRow In Grid1.CheckedRecords.Rows
                f.Add(New StringFilterItem("Campo", dr("Campo")))
            Next
            dgc = New CamposTablasImportacionDatos.DataGetCampos(mTabla, f)
            dt = ExpertisApp.ExecuteTask(Of CamposTablasImportacionDatos.DataGetCampos, DataTable)(AddressOf CamposTablasImportacionDatos.GetCampos, dgc)
            cst = New CamposTablasImportacionDatos
            cst.Update(dt)
            Me.DialogResult = DialogResult.OK
        Else
            ' With nothing ticked, a message is shown and the dialog stays open.
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe seleccionar algún campo a insertar.")
        End If
    End Sub
End Class
