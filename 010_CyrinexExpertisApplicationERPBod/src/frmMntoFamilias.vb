' Shows a modal grid of Familia records limited to one IDTipo. AbrirFamilias sets the grid's
' entity, view and filter before ShowDialog; Aceptar calls UpdateData(True) before closing, and
' Cancelar closes without that call.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosInforme
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class frmMntoFamilias
    Inherits FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This comes after InitializeComponent, the designer-generated routine that sets up the
        ' form's controls.
        GridFamilia.RelationMode = RelationMode.LookUp

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            Return RequeryMode.Requery
        End Get
    End Property
    Public Sub AbrirFamilias(ByVal strIDTipo As String, ByVal strDescTipo As String)

        Dim Filtro As Filter
        With GridFamilia
            txtIDTipo.Text = strIDTipo
            ulDescTipo.Text = strDescTipo
            .EntityName = "Familia"
            .ViewName = "tbMaestroFamilia"
            Filtro = New Filter
            ' For strIDTipo "A", only rows whose IDTipo equals "A" are listed.
            Filtro.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, strIDTipo))
            .Filter = Filtro
            ' ShowDialog blocks until the form closes, so the grid source and filter must be set
            ' before this call.
            Me.ShowDialog()
        End With
    End Sub

    Protected Overridable Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Pending grid edits are committed before the form closes.
        UpdateData(True)
        Me.Close()
    End Sub

    Protected Overridable Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

End Class
