' Shows one article's structures in an editable grid and then returns the article's main structure
' to the caller. AbrirEstructura fills the header fields and binds the grid to ArticuloEstructura
' records filtered by the article ID. It then shows the form modally, and only after the form
' closes does it run EstructuraPpal to fill the ByRef result. Accept saves pending changes before
' closing, while Cancel closes without calling UpdateData.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessComposer

Public Class frmArticuloEstructura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        jngArticuloEstructura.RelationMode = RelationMode.Includes

    End Sub

#End Region

    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.Always
        End Get
    End Property

    Public Sub AbrirEstructura(ByVal strIDArticulo As String, ByVal strDescArticulo As String, ByRef strEstructuraPrincipal As String)

        fwiIdArticulo.Text = strIDArticulo
        fwiDescArticulo.Text = strDescArticulo

        Dim objFilter As Filter

        With jngArticuloEstructura
            .EntityName = "ArticuloEstructura"
            .ViewName = "tbArticuloEstructura"

            ' New grid rows inherit this ID, so they always belong to the article being shown.
            .Columns("IDArticulo").DefaultValue = strIDArticulo

            objFilter = New Filter
            objFilter.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, strIDArticulo))
            .Filter = objFilter

            ' ShowDialog blocks until the form closes, so the main structure is read after any
            ' accepted edits.
            Me.ShowDialog()

            strEstructuraPrincipal = ExpertisApp.ExecuteTask(Of String, String)(AddressOf ArticuloEstructura.EstructuraPpal, strIDArticulo)

        End With

    End Sub
    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Me.UpdateData(True)
        Me.Close()
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub


    Private Sub jngArticuloEstructura_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngArticuloEstructura.EditingCell
        Try
            With jngArticuloEstructura
                Select Case e.Column.Key
                    Case "IDEstructura"
                        ' Once a row has an IDEstructura, that key is locked, so only new or blank
                        ' rows can set it. Any error during the check also cancels the edit.
                        If Not (.Row = -1) And Length(.Value("IDEstructura")) > 0 Then
                            e.Cancel = True
                        End If
                End Select
            End With
        Catch ex As Exception
            e.Cancel = True
        End Try

    End Sub

    Private Sub jngArticuloEstructura_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jngArticuloEstructura.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDRuta"
                ' Limits the IDRuta advanced search to the article typed in the header.
                e.Filter.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.fwiIdArticulo.Text))
        End Select
    End Sub
End Class
