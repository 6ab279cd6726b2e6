' Shows a searchable list of programs and lets the user pick one by double-clicking. LoadData
' fetches the list through ExpertisApp.ExecuteTask and binds it to GridProgram. Typing in
' txtTextoBusqueda narrows the rows with a LIKE filter. A double-click on a row with a non-empty
' Alias stores that row's Alias and FormCaption, sets DialogResult to OK and closes the form.
' Callers then read AliasPrograma and Descripcion.
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Ficheros.FicherosModeloInfo
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class frmSelecProgram
    Inherits FormBase

    ''' <summary>
    ''' Set by a successful double-click or through the public properties; otherwise they keep their
    ''' earlier values.
    ''' </summary>
    Protected mAlias As String
    Protected mDescripcion As String

#Region "Area de inicializacion"

#Region " Constructores "

    Public Sub New()
        MyBase.New()
        'Llamada necesaria para Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

#End Region

    Public Property AliasPrograma() As String
        Get
            Return mAlias
        End Get
        Set(ByVal value As String)
            mAlias = value
        End Set
    End Property

    Public Property Descripcion() As String
        Get
            Return mDescripcion
        End Get
        Set(ByVal value As String)
            mDescripcion = value
        End Set
    End Property

    Protected Overridable Sub frmSelecProgram_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips the data fetch while the form is shown in the designer.
        If Not Me.DesignMode Then
            Call LoadData()
        End If
    End Sub

    Protected Overridable Sub LoadData()
        Dim dtProgramas As DataTable

        ' GetPrograms runs through ExecuteTask with no argument and returns the table that is then
        ' bound.
        dtProgramas = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf GetPrograms, Nothing)
        Me.GridProgram.DataSource = dtProgramas
    End Sub

    Protected Overridable Sub GridProgram_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridProgram.DoubleClick
        Dim Col As GridEXColumn

        Select Case DirectCast(Me.GridProgram, GridEX).HitTest
            Case GridArea.Cells, GridArea.Row
                Col = DirectCast(Me.GridProgram, GridEX).ColumnFromPoint()
                If Col IsNot Nothing AndAlso _
                  Length(Me.GridProgram.Value("Alias")) > 0 Then
                    mAlias = Me.GridProgram.Value("Alias")
                    mDescripcion = Me.GridProgram.Value("FormCaption") & String.Empty
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
        End Select
    End Sub

    Protected Overridable Sub txtTextoBusqueda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTextoBusqueda.TextChanged
        ' Text typed before LoadData has bound a table is ignored.
        If Me.GridProgram.DataSource Is Nothing Then Exit Sub
        Dim MiFilter As Filter
        Dim caracterComodin As String = "%"
        If Length(Me.txtTextoBusqueda.Text) > 0 Then
            Dim ValorBusqueda As String
            ' Typing "fact" gives "%fact%", which matches the text anywhere in the column.
            ValorBusqueda = caracterComodin & Me.txtTextoBusqueda.Text & caracterComodin

            ' With Or, a row stays visible if any one of the three columns matches.
            MiFilter = New Filter(FilterUnionOperator.Or)

            MiFilter.Add(New LikeFilterItem("Alias", ValorBusqueda))
            MiFilter.Add(New LikeFilterItem("Caption", ValorBusqueda))
            MiFilter.Add(New LikeFilterItem("FormCaption", ValorBusqueda))

            CType(Me.GridProgram.DataSource, DataTable).DefaultView.RowFilter = Nothing
            ' AdoFilterComposer turns the filter into the expression text that DataView.RowFilter
            ' expects.
            CType(Me.GridProgram.DataSource, DataTable).DefaultView.RowFilter = MiFilter.Compose(New AdoFilterComposer)
        Else
            ' An empty search box removes the filter and shows every row again.
            CType(Me.GridProgram.DataSource, DataTable).DefaultView.RowFilter = Nothing
        End If
    End Sub

End Class
