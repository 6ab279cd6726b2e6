' Maintains company categories in a grid, and binds a list of entities as the Entidad column's
' dropdown once the form loads outside design mode. Editing is limited per column: the category
' key can be edited only while the current row index is -1, and Entidad only when the row's
' ObligatorioID value is true.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Janus.Windows.GridEX

Public Class MntoCategoriaEmpresa

    Public Sub New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub MntoCategoriaEmpresa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            CargarEntidades()
        End If
    End Sub

#Region "Carga software"
    Private Sub CargarEntidades()
        Dim dtEntidades As DataTable
        ' GetAllEntitys takes no input here, so Nothing is passed as the task argument.
        dtEntidades = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf CategoriaEmpresa.GetAllEntitys, Nothing)
        DirectCast(Me.Grid.Columns("Entidad").DropDown, GridEX).SetDataBinding(dtEntidades, String.Empty)
    End Sub
#End Region

#Region "Eventos"

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDCategoriaEmpresa"
                e.Cancel = Me.Grid.Row <> -1

            Case "Entidad"
                If Not Me.Grid.GetValue("ObligatorioID") Then
                    e.Cancel = True
                End If
        End Select

    End Sub

#End Region

End Class
