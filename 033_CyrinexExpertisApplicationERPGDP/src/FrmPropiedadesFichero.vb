' Shows a caller-supplied property table in a grid, filtered to one document, and lets the user
' keep or discard edits. Both public fields must be set before the form loads.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Validaciones
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Business.General
Imports System.Data
Imports System.Windows.Forms

Public Class FrmPropiedadesFichero : Inherits FormBase

    Public dtpropiedadesfichero As DataTable

    Public NumDocumento As String

#Region " Windows Form Designer generated code "

    Private Sub PropiedadesFichero_Load(ByVal sender As Object, _
          ByVal e As System.EventArgs) Handles MyBase.Load

        InitializeComponent()

        Grid.View = 0

        ' Commits any pending changes first, so Cancel undoes only edits made in this form.
        dtpropiedadesfichero.AcceptChanges()

        Grid.DataSource = dtpropiedadesfichero

        ' Shows only rows whose first column equals NumDocumento.
        Grid.Tables(0).ApplyFilter(New _
        Janus.Windows.GridEX.GridEXFilterCondition(Grid.Columns(0), _
            Janus.Windows.GridEX.ConditionOperator.Equal, NumDocumento))

    End Sub

#End Region

    Private Sub bAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAceptar.Click

        dtpropiedadesfichero.AcceptChanges()

        Me.Close()

    End Sub

    Private Sub bCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCancelar.Click
        ' Rolls back to the state committed at load.
        dtpropiedadesfichero.RejectChanges()
        Me.Close()
    End Sub
End Class
