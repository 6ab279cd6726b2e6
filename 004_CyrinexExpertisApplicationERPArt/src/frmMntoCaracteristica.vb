' Option Compare Text makes string comparisons in this file case-insensitive. The form is a modal
' dialog for editing the characteristics assigned to one family. A caller passes a type, a family
' code and its description to AbrirSubFamilias. That method binds the grid to the
' family-characteristic entity and sets those codes as defaults for new rows. It then filters the
' grid to the type and family pair and shows the dialog. Aceptar calls UpdateData before closing,
' while Cancelar only closes.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.DataEntities

Public Class frmMntoCaracteristica
    Inherits FormBase
#Region "Ctor. y Dtor."

    ' Respecto al dispose de este formulario, ya se hace correctamente.
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Añadir cualquier inicialización después de la llamada a InitializeComponent()
        jngCaracteristica.RelationMode = Cyrinex.Expertis.Engine.RelationMode.WithoutRelations
    End Sub

#End Region

    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            Return Cyrinex.Expertis.Engine.RequeryMode.NeverRequery
        End Get
    End Property

    Private Sub jngCaracteristica_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngCaracteristica.EditingCell
        Try
            With Me.jngCaracteristica
                Select Case e.Column.Key
                    Case "IDCaracteristica"
                        ' The characteristic key can be picked only on a new or still-empty row,
                        ' which shows an ellipsis button. Once a row has a key, editing that cell
                        ' is cancelled, so the key cannot change.
                        If .Row = -1 Or Len(.Value("IDCaracteristica")) = 0 Then
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                        Else
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            e.Cancel = True
                        End If
                End Select
            End With
        Catch ex As Exception
            ' Any error while preparing the edit cancels it and shows the message.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub AbrirSubFamilias(ByVal strIDTipo As String, ByVal strIDFamilia As String, ByVal strDescFamilia As String)
        Dim fl As Filter
        Me.txtIDFamilia.Text = strIDFamilia
        Me.ulDescFamilia.Text = strDescFamilia
        With jngCaracteristica
            .EntityName = "FamiliaCaracteristica"
            .ViewName = "tbMaestroFamiliaCaracteristica"
            ' These defaults let new rows take the type and family without the user typing them.
            .Columns.Item("IDTipo").DefaultValue = strIDTipo
            .Columns.Item("IDFamilia").DefaultValue = strIDFamilia
            'Filtro solo por los atirbutos de la familia
            fl = New Filter
            fl.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, strIDTipo))
            fl.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, strIDFamilia))
            .Filter = fl
            ' ShowDialog blocks, so this method returns only after Aceptar or Cancelar closes the
            ' form.
            ShowDialog()
        End With
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Cancelar differs from this handler only in skipping this UpdateData call.
        Me.UpdateData(True)
        Me.Close()
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub
End Class
