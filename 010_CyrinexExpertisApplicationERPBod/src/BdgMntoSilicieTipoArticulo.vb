' A maintenance form, built on CIMnto, whose grid only shows rows whose IDTipo equals the text in
' AdvIDTipo. When it loads outside design mode, it adds a grid action that opens the article type
' of the current row. A click on the Familia column opens the family for that row's IDTipo and
' DescTipo. Option Compare Text makes the string comparisons case-insensitive, including the
' column-key match in Grid_Click.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.Enums

Public Class BdgMntoSilicieTipoArticulo
    Inherits CIMnto

#Region "Constantes"

    Protected cnABRIR_TIPOARTICULO As String = "Abrir Tipo de Artículo"

#End Region

#Region " Windows Forms Diseñador "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Métodos del CIMnto"

    Protected Overridable Sub BdgMntoSilicieTipoArticulo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add(cnABRIR_TIPOARTICULO, New ActionProcedure(AddressOf AccionAbrirTipoArticulo), ExpertisApp.GetIcon("xTipoArticulos.ico"))

    End Sub

    Protected Overridable Sub AccionAbrirTipoArticulo()
        ' Appending String.Empty turns the cell value into a String, giving an empty string when
        ' it is Nothing.
        GeneralSilicie.AbrirTipoArticulo(Me.Grid.GetValue("IDTipo") & String.Empty)
    End Sub

    ''' <summary>
    ''' This is not a grid action; Grid_Click calls it when a Familia cell or header is clicked.
    ''' </summary>
    Protected Overridable Sub AccionAbrirFamiliaArticulo()
        GeneralSilicie.AbrirFamiliaArticulo(Me.Grid.GetValue("IDTipo") & String.Empty, Me.Grid.Value("DescTipo") & String.Empty)
    End Sub

    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' Clicks before data has loaded do nothing, so the handler never reads values from an
        ' empty grid.
        If RecordsState = RecordsState.DataLoaded Then
            Dim Columna As Janus.Windows.GridEX.GridEXColumn
            ' Only clicks on a column header or a record count; clicks on other grid areas are
            ' ignored.
            If Grid.HitTest = Janus.Windows.GridEX.GridArea.ColumnHeader Or Grid.HitTest = Janus.Windows.GridEX.GridArea.Records Then
                Columna = Grid.ColumnFromPoint()
                ' The column can be Nothing when the click falls outside every column.
                If Not Columna Is Nothing Then
                    Select Case Columna.Key
                        Case "Familia"
                            Me.AccionAbrirFamiliaArticulo()
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compared as a String, unlike the numeric filter on the delivery-note form.
    ''' </summary>
    Protected Overridable Sub BdgMntoSilicieTipoArticulo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        'Se filtran solo los registros correspondientes al valor indicado en el Adv.
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvIDTipo.Value, FilterType.String)

    End Sub

#End Region

End Class
