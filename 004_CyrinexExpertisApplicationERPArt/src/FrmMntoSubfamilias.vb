' Runs a modal dialog for editing the subfamilies of one family. AbrirSubFamilias must be called
' to open it: it fills the family header, shows or hides the bodega-related columns, and points
' the grid at the subfamily view. The grid is filtered and given default values for the type and
' family, so new rows belong to that family. Accept saves the grid and closes, Cancel just closes,
' and EditingCell locks the key column once a row exists.
Option Compare Text
Imports Cyrinex.Expertis.Engine

Partial Public Class frmMntoSubfamilias
    Inherits Engine.UI.FormBase

    ''' <summary>
    ''' Key of one of the bodega-related columns toggled by ConfigureGridColumnsBodega.
    ''' </summary>
    Private Const CN_PrecintasKey As String = "Precinta"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        jngSubfamilia.RelationMode = RelationMode.None
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Public Overrides ReadOnly Property RequeryRecords() As Engine.RequeryMode
        Get
            Return RequeryMode.None
        End Get
    End Property

    Private Sub jngSubfamilia_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngSubfamilia.EditingCell
        Try
            With jngSubfamilia
                Select Case e.Column.Key
                    Case "IDSubFamilia"
                        ' Editing is allowed only when Row is -1 and the cell is still empty, so a
                        ' subfamily key cannot be changed once set.
                        If (Not .Row = -1) _
                            Or Cyrinex.Expertis.Engine.Length(.Value("IDSubFamilia")) > 0 Then
                            e.Cancel = True
                        End If
                End Select
            End With
        Catch Ex As Exception
            ' Any failure while checking also blocks the edit, then shows the error text.
            e.Cancel = True
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    Public Sub AbrirSubFamilias(ByVal strIDTipo As String, ByVal strIDFamilia As String, ByVal strDescFamilia As String)
        Me.txtIDFamilia.Text = strIDFamilia
        Me.ulDescFamilia.Text = strDescFamilia

        ' Whether the parameter reports bodega management decides if those columns appear.
        ConfigureGridColumnsBodega(New Business.General.Parametro().GestionBodegas())
        Dim ofilt As Filter
        With Me.jngSubfamilia
            .EntityName = "Subfamilia"
            .ViewName = "tbMaestroSubfamilia"
            ' Default values make new rows take this type and family, matching the filter below.
            .Columns("IDTipo").DefaultValue = strIDTipo
            .Columns("IDFamilia").DefaultValue = strIDFamilia

            ofilt = New Filter
            ofilt.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, strIDTipo))
            ofilt.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, strIDFamilia))
            .Filter = ofilt

            ' An empty Filter binds the code dropdown to every codification header.
            .Columns("IDCodigo").DropDown.SetDataBinding(New Business.Negocio.CodificacionCabecera().Filter(New Filter), Nothing)

            ' Blocks until Accept or Cancel closes the form.
            Me.ShowDialog()
        End With
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Saves the grid's changes before closing, so accepted edits are stored.
        Me.UpdateData(True)
        Me.Close()
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    Private Sub ConfigureGridColumnsBodega(ByVal show As Boolean)
        With Me.jngSubfamilia
            ' Each Contains check skips a column the grid layout lacks instead of failing.
            If .Columns.Contains(CN_PrecintasKey) Then
                .Columns(CN_PrecintasKey).Visible = show
            End If
            If .Columns.Contains("PorcMermaMaxima") Then
                .Columns("PorcMermaMaxima").Visible = show
            End If
            If .Columns.Contains("ConsejoRegulador") Then
                .Columns("ConsejoRegulador").Visible = show
            End If
            If .Columns.Contains("SeguimientoPrecinta") Then
                .Columns("SeguimientoPrecinta").Visible = show
            End If
        End With
    End Sub

End Class
