''' <summary>
''' Asks one record of an entity through its advanced search: LoadTexto is the label, LoadAdvEntidad
''' and LoadAdvVista the entity and view searched, LoadAdvFiltro the filter the search is limited
''' to, LoadAdvCampoValor the field whose value is returned and LoadAdvCampoMostrar the one shown in
''' the box. After Aceptar (DialogResult.OK) ReturnAdvValorSelec holds the chosen record's value.
''' </summary>
Public Class frmSeleccionarValorAdv

    Private mCampoValor As String
    Private mCampoMostrar As String
    Private mValorSelec As Object

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public WriteOnly Property LoadTexto() As String
        Set(ByVal Value As String)
            Me.lblTexto.Text = Value
            Me.Text = Value
        End Set
    End Property

    Public WriteOnly Property LoadAdvEntidad() As String
        Set(ByVal Value As String)
            Me.AdvValor.EntityName = Value
        End Set
    End Property

    Public WriteOnly Property LoadAdvVista() As String
        Set(ByVal Value As String)
            Me.AdvValor.ViewName = Value
        End Set
    End Property

    Public WriteOnly Property LoadAdvCampoValor() As String
        Set(ByVal Value As String)
            mCampoValor = Value
            Me.AdvValor.PrimaryDataFields = Value
            Me.AdvValor.SecondaryDataFields = Value
        End Set
    End Property

    Public WriteOnly Property LoadAdvCampoMostrar() As String
        Set(ByVal Value As String)
            mCampoMostrar = Value
            Me.AdvValor.DisplayField = Value
        End Set
    End Property

    Public WriteOnly Property LoadAdvFiltro() As IFilter
        Set(ByVal Value As IFilter)
            ' Applied both to the search window and to a value typed in the box.
            Me.AdvValor.PredefinedFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' The LoadAdvCampoValor value of the record chosen; Nothing until one is accepted.
    ''' </summary>
    Public ReadOnly Property ReturnAdvValorSelec() As Object
        Get
            Return mValorSelec
        End Get
    End Property

    ''' <summary>
    ''' Shows the description of the record chosen, when the view has one besides the two fields.
    ''' </summary>
    Private Sub AdvValor_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvValor.SelectionChanged
        Me.lblDescValor.Text = String.Empty
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Exit Sub
        For Each col As DataColumn In e.Selected.Columns
            If col.ColumnName.StartsWith("Desc", StringComparison.OrdinalIgnoreCase) Then
                Me.lblDescValor.Text = e.Selected.Rows(0)(col) & String.Empty
                Exit For
            End If
        Next
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim valor As Object = Me.AdvValor.Value
        If Cyrinex.Expertis.Engine.[Global].Length(valor) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un valor.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.AdvValor.Focus()
            Exit Sub
        End If
        mValorSelec = valor
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
