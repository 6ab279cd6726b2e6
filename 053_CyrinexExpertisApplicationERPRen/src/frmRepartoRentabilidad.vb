' Shows a modal dialog where the user splits a percentage across partida rows in two grids, one
' tagged Cliente and one Artículo, for a list of origin IDs of one origin type. AbrirReparto
' builds both grids from a blank three-column table, or from copies of the tables in Propuesta,
' and then shows the form. On load, each grid's TipoPartida column is passed to
' EnumData.PopulateValueList, and the selected tab sets the row defaults. On Aceptar, each grid's
' percentage sum is checked against [0,100], the rows are merged into one table and passed with
' the IDs and origin type to AddPartidaImputacion through ExpertisApp.ExecuteTask.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Partial Public Class frmRepartoRentabilidad
#Region "Atributos"
    ''' <summary>
    ''' Origin IDs passed unchanged to AddPartidaImputacion; the shown code puts no constraint on
    ''' the element type.
    ''' </summary>
    Private mIDOrigen As List(Of Object)
    Private mTipoOrigen As Business.BusinessEnum.PartidaOrigen
    ''' <summary>
    ''' Read only by CreateDataSource, so it must be set before AbrirReparto; setting it afterwards
    ''' does not change grids that are already built.
    ''' </summary>
    Private mPropuesta As Business.Rentabilidad.PartidaImputacion.DataPropuestaReparto

#End Region


#Region "Constructores"

#End Region

#Region "Propiedades"


    Public Property IDOrigenes() As List(Of Object)
        Get
            Return mIDOrigen
        End Get
        Set(ByVal Value As List(Of Object))
            mIDOrigen = Value
        End Set
    End Property

    Public Property TipoOrigen() As Business.BusinessEnum.PartidaOrigen
        Get
            Return mTipoOrigen
        End Get
        Set(ByVal Value As Business.BusinessEnum.PartidaOrigen)
            mTipoOrigen = Value
        End Set
    End Property

    Public Property Propuesta() As Business.Rentabilidad.PartidaImputacion.DataPropuestaReparto
        Get
            Return mPropuesta
        End Get
        Set(ByVal value As Business.Rentabilidad.PartidaImputacion.DataPropuestaReparto)
            mPropuesta = value
        End Set
    End Property

#End Region

#Region "Metodos Publicos"
    ''' <summary>
    ''' Assigns IDOrigenes before the grids are built and blocks until the dialog closes; the result
    ''' is OK only after Aceptar passes validation, and Cancelar gives Cancel.
    ''' </summary>
    Public Function AbrirReparto(ByVal IDOrigenes As List(Of Object), ByVal TipoOrigen As Business.BusinessEnum.PartidaOrigen) As DialogResult
        Me.IDOrigenes = IDOrigenes
        Me.CreateDataSource()
        Me.TipoOrigen = TipoOrigen
        Return Me.ShowDialog()
    End Function
#End Region

#Region "Metodos Generados Automaticamente"

#End Region

#Region "Metodos Personalizados"

    Private Sub frmRepartoRentabilidad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadEnums()
            ' Calling the handler directly gives the initially selected tab's grid its defaults
            ' without waiting for a tab change.
            Me.TabCriteriosReparto_SelectedTabChanged(Me.TabCriteriosReparto, Nothing)
        End If
    End Sub

    Private Sub LoadEnums()
        Dim values As String
        ' Creates a boxed zero of the enum only to read its type name, so values holds the name of
        ' the enum type, not a list of its values.
        values = [Enum].ToObject(GetType(Business.BusinessEnum.TipoPartida), 0).GetType.Name
        EnumData.PopulateValueList(values, Me.GridRepartoCliente.Columns.Item("TipoPartida"))

        values = [Enum].ToObject(GetType(Business.BusinessEnum.TipoPartida), 0).GetType.Name
        EnumData.PopulateValueList(values, Me.GridRepartoArticulo.Columns.Item("TipoPartida"))
    End Sub

    ''' <summary>
    ''' Each grid gets its own copy, so edits in one never reach the other. Proposal tables, when
    ''' present, replace the blank ones and are copied too, so grid edits leave the Propuesta tables
    ''' unchanged.
    ''' </summary>
    Private Sub CreateDataSource()
        Dim dt As New DataTable
        dt.Columns.Add("IDPartida", GetType(String))
        dt.Columns.Add("Porcentaje", GetType(Double))
        dt.Columns.Add("TipoPartida", GetType(Integer))

        'Cliente
        Me.GridRepartoCliente.DataSource = dt.Copy

        'Articulo 
        Me.GridRepartoArticulo.DataSource = dt.Copy

        If Not Me.mPropuesta Is Nothing Then
            If Not Me.mPropuesta.PropCliente Is Nothing Then
                Me.GridRepartoCliente.DataSource = Me.mPropuesta.PropCliente.Copy
            End If
            If Not Me.mPropuesta.PropArticulo Is Nothing Then
                Me.GridRepartoArticulo.DataSource = Me.mPropuesta.PropArticulo.Copy
            End If
        End If



    End Sub

    ''' <summary>
    ''' A new row in g starts with this TipoPartida as an Integer, matching the column type, and
    ''' with 100 percent, so a single added row already makes a full split.
    ''' </summary>
    Private Sub LoadDefaultValues(ByVal g As Grid, ByVal TipoPartida As Business.BusinessEnum.TipoPartida)

        g.Columns.Item("TipoPartida").DefaultValue = CInt(TipoPartida)
        g.Columns.Item("Porcentaje").DefaultValue = 100
        g.Refresh()

    End Sub

    ''' <summary>
    ''' The Cliente, PartesTrabajo and Gastos tabs all act on the client grid, and any other key
    ''' changes nothing. A grid gets its defaults only once its tab has been selected. For example,
    ''' with the Cliente tab shown first, new article rows have no defaults until the Artículo tab
    ''' is opened.
    ''' </summary>
    Private Sub TabCriteriosReparto_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabCriteriosReparto.SelectedTabChanged
        Dim SelectKey As String = TabCriteriosReparto.SelectedTab.Key
        Select Case SelectKey
            Case "TabPageCliente", "TabPagePartesTrabajo", "TabPageGastos"
                Me.LoadDefaultValues(Me.GridRepartoCliente, Business.BusinessEnum.TipoPartida.Cliente)
            Case "TabPageArticulo"
                Me.LoadDefaultValues(Me.GridRepartoArticulo, Business.BusinessEnum.TipoPartida.Articulo)
        End Select
    End Sub

    Private Sub GridRepartoCliente_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridRepartoCliente.EditingCell
        ' Blocks edits to TipoPartida, so each row keeps the type that came from the grid default
        ' or from the proposal.
        Select Case e.Column.Key
            Case "TipoPartida"
                e.Cancel = True
        End Select
    End Sub

    Private Sub GridRepartoArticulo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridRepartoArticulo.EditingCell
        ' Same lock as the client grid.
        Select Case e.Column.Key
            Case "TipoPartida"
                e.Cancel = True
        End Select
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' On failure the messages have already been shown, and the form stays open with no result
        ' set.
        If ValidarRepartoPorcentaje() Then
            Me.DialogResult = DialogResult.OK

            'Poblamos la propuestaReparto 
            Dim dt As DataTable = CType(Me.GridRepartoCliente.DataSource.Copy, DataTable)
            Dim dt2 As List(Of DataRow) = CType(Me.GridRepartoArticulo.DataSource, DataTable).AsEnumerable.ToList
            If dt2.Count > 0 Then
                For Each dr As DataRow In dt2
                    dt.ImportRow(dr)
                Next
            End If
            Dim datos As New Business.Rentabilidad.PartidaImputacion.DataAddPartidaImputacion(Me.IDOrigenes, dt, mTipoOrigen)
            ' Runs while the dialog is still open; DialogResult is already OK at this point.
            ExpertisApp.ExecuteTask(Of Business.Rentabilidad.PartidaImputacion.DataAddPartidaImputacion)(AddressOf Business.Rentabilidad.PartidaImputacion.AddPartidaImputacion, datos)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Checks each grid's Porcentaje sum on its own, and both checks always run, so two messages
    ''' can appear. For example, article rows of 60 and 50 sum to 110 and fail, while client rows of
    ''' 40 and 60 sum to 100 and pass, since both bounds are inclusive.
    ''' </summary>
    Private Function ValidarRepartoPorcentaje() As Boolean
        Dim valido As Boolean = True

        Dim Porcentaje As Double
        Porcentaje = CType(Me.GridRepartoArticulo.GetTotal(Me.GridRepartoArticulo.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum), Double)
        If Porcentaje > 100 OrElse Porcentaje < 0 Then
            Dim strArticulo As String = ExpertisApp.Traslate("Artículo")
            ExpertisApp.GenerateMessage("El Porcentaje asignado por Partida de {0} debe ser un valor entre [0,100]. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, Engine.[Global].Quoted(strArticulo))
            valido = False
        End If

        Porcentaje = CType(Me.GridRepartoCliente.GetTotal(Me.GridRepartoCliente.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum), Double)
        If Porcentaje > 100 OrElse Porcentaje < 0 Then
            Dim strCliente As String = ExpertisApp.Traslate("Cliente")
            ExpertisApp.GenerateMessage("El Porcentaje asignado por Partida de {0} debe ser un valor entre [0,100]. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, Engine.[Global].Quoted(strCliente))
            valido = False
        End If
        Return valido
    End Function

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Closes without calling AddPartidaImputacion.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
