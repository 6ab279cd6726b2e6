' Opens a modal dialog that shows and edits the route rows of a single article. AbrirRuta fills
' the header fields, binds the grid to the ArticuloRuta entity and filters it to that article,
' then blocks until the dialog closes. After the dialog closes, it returns the article's main
' route through its ByRef argument by running RutaPpal as a task. Accept runs UpdateData before
' closing, while Cancel only closes.
Option Compare Text

#Region " Directivas "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio.ArticuloRuta

#End Region

Partial Public Class frmArticuloRuta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Miembros"
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'agregar cualquier inicialización después de la llamada a InitializeComponent()
        jngArticuloRuta.RelationMode = RelationMode.AccessDetails
    End Sub

#Region "Propiedades"
    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.AllDetailRecords
        End Get
    End Property
#End Region
#End Region

#Region "Metodos"
    ''' <summary>
    ''' strRutaPrincipal is assigned only after ShowDialog returns, whether the user accepted or
    ''' cancelled.
    ''' </summary>
    Public Sub AbrirRuta(ByVal strIDArticulo As String, ByVal strDescArticulo As String, ByRef strRutaPrincipal As String)
        fwiIdArticulo.Text = strIDArticulo
        fwiDescArticulo.Text = strDescArticulo

        With jngArticuloRuta
            .EntityName = "ArticuloRuta"
            .ViewName = "tbArticuloRuta"

            ' Poner el artículo por defecto para que no pueda modificarse
            .Columns("IDArticulo").DefaultValue = strIDArticulo

            ' This filter limits the grid to the rows of this one article.
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, strIDArticulo))

            .Filter = f

            Me.ShowDialog()

            strRutaPrincipal = ExpertisApp.ExecuteTask(Of String, String)(AddressOf RutaPpal, strIDArticulo)
        End With
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' The update runs before Close because the Cancel handler skips it.
        UpdateData(True)
        Me.Close()
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub
#End Region

#Region " Eventos de los Controles "

    Private Sub jngArticuloRuta_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngArticuloRuta.EditingCell
        Try
            With jngArticuloRuta
                Select Case e.Column.Key.ToUpper()
                    Case "IDRUTA"
                        ' A route id that is already set on a current row cannot be edited. A row
                        ' without a route id can still take one.
                        If .Row <> -1 And Length(.Value("IDRuta")) > 0 Then
                            e.Cancel = True
                        End If
                End Select
            End With
        Catch ex As Exception
            ' Any error during the check cancels the edit rather than allowing it.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
