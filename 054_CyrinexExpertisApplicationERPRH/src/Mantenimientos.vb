Option Compare Text

Imports System.ComponentModel
Imports Janus.Windows.GridEX

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoPatologia

    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        With Me.Grid
            Select Case e.Column.Key
                Case "IDPatologia"
                    ' An existing row whose code already holds a value cannot have that code
                    ' edited. Row -1, and any row with an empty code, stay editable. For
                    ' example, an existing row with code "A1" is locked, while an existing row
                    ' with a blank code can still be typed into.
                    e.Cancel = (Not (.Row = -1) And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With

    End Sub

    Private Sub LoadConfigToolbar()
        ' Ocultamos el botón de ejecutar tareas
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub MntoPatologia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub
End Class

Partial Public Class MntoRangosEdad

    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        With Me.Grid
            Select Case e.Column.Key
                Case "IdRango"
                    ' Same rule as the other grids: IdRango is editable only on row -1 or
                    ' while it is empty.
                    e.Cancel = (Not (.Row = -1) And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With

    End Sub

    Private Sub MntoRangosEdad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

    Private Sub LoadConfigToolbar()
        ' Ocultamos el botón de ejecutar tareas
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub
End Class

Partial Public Class MntoResponsable

    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        With Me.Grid
            Select Case e.Column.Key
                Case "IdResponsable"
                    ' IdResponsable is locked once it holds a value, except on row -1.
                    e.Cancel = (Not (.Row = -1) And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With

    End Sub

    Private Sub MntoResponsable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

    Private Sub LoadConfigToolbar()
        ' Ocultamos el botón de ejecutar tareas
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub
End Class

Partial Public Class MntoRHOficio

    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    ' Cargar valores por defecto para los nuevos registros.
    Private Sub MntoRHOficio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        ' Data is only loaded at run time, so the form designer never queries the database.
        If Not DesignMode Then
            dt = New DataEngine().Filter("tbDatosEmpresa", CType(Nothing, IFilter), Nothing, Nothing, False, False)
            ' The company default is set only when exactly one company row comes back; with
            ' none or several, IDEmpresa gets no default.
            If Not dt Is Nothing AndAlso dt.Rows.Count = 1 Then
                Me.Grid.Columns("IDEmpresa").DefaultValue = dt.Rows(0).Item("IDEmpresa")
            End If
            Me.Grid.Columns("EvalDesempeño").DefaultValue = False
            Me.Grid.Columns("EvalRiesgo").DefaultValue = False

            ' Requery runs after the defaults are set.
            Me.Requery.InvokeOnClick()
        End If

    End Sub


    ''' <summary>
    ''' Editing IDEmpresa shows an ellipsis button with the first ImageList1 image, so
    ''' ImageList1 needs at least one image. The cell is not cancelled and stays editable.
    ''' </summary>
    Private Sub MntoRHOficio_Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles MyBase.Grid_EditingCell
        Select Case e.Column.Key
            Case "IDEmpresa"
                Grid.Columns("IDEmpresa").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                Grid.Columns("IDEmpresa").ButtonImage = ImageList1.Images(0)

        End Select

    End Sub


End Class
