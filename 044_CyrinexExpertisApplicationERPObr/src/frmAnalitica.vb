''' <summary>
''' The analytic split of a project or of one of its works among cost centres (a percentage each):
''' the lines of the grid's entity for the origin (FilterCriteria), edited and saved through that
''' entity's business object; a new line takes the origin's key (IDObra, or IDTrabajo and its project).
''' Read only, it shows them without saving.
''' </summary>
Public Class frmAnalitica
    Inherits DialogoObra

    Public ReadOnly TxtOrigen As New System.Windows.Forms.TextBox With {.ReadOnly = True}
    Public ReadOnly DescOrigen As New System.Windows.Forms.TextBox With {.ReadOnly = True}
    Public ReadOnly Grid As New Cyrinex.Expertis.Engine.UI.Grid

    Public SoloLectura As Boolean
    Public IDMoneda As String
    Public Fecha As Date
    Public EntityName As String
    Public ViewName As String
    Public IDOrigen As Integer
    Public OrigenObra As Boolean
    Public FilterCriteria As IFilter

    Public Sub New()
        MyBase.New()
        Me.Text = "Analítica"
        Me.ClientSize = New System.Drawing.Size(560, 400)
        AddCampo("Origen", "TxtOrigen", TxtOrigen)
        AddCampo("Descripción", "DescOrigen", DescOrigen)
        Grid.Name = "Grid"
        Grid.Dock = DockStyle.Bottom
        Grid.Height = 260
        Me.Controls.Add(Grid)
    End Sub

    ''' <summary>Shows the origin's lines and, unless read only, saves them when accepted (their percentages add up to 100).</summary>
    Public Sub LoadForm()
        Dim dt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter(Grid.ViewName, FilterCriteria)
        Dim dtTabla As DataTable = BusinessHelper.CreateBusinessObject(Grid.EntityName).Filter(FilterCriteria)
        Grid.AllowAddNew = IIf(SoloLectura, Janus.Windows.GridEX.InheritableBoolean.False, Janus.Windows.GridEX.InheritableBoolean.True)
        Grid.AllowEdit = Grid.AllowAddNew
        Grid.AllowDelete = Grid.AllowAddNew
        Grid.DataSource = dtTabla
        btnAceptar.Enabled = Not SoloLectura
        If Me.ShowDialog() <> DialogResult.OK OrElse SoloLectura Then Exit Sub

        Dim dblTotal As Double
        For Each dr As DataRow In dtTabla.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            If dr.RowState = DataRowState.Added Then
                If OrigenObra Then
                    dr("IDObra") = IDOrigen
                Else
                    dr(Grid.PrimaryDataFields) = IDOrigen
                End If
            End If
            dblTotal += Nz(dr("Porcentaje"), 0)
        Next
        If dtTabla.Select().Length > 0 AndAlso Math.Round(dblTotal, 2) <> 100 Then
            ExpertisApp.GenerateMessage("Los porcentajes de la analítica deben sumar 100.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        BusinessHelper.CreateBusinessObject(Grid.EntityName).Update(dtTabla)
    End Sub

End Class
