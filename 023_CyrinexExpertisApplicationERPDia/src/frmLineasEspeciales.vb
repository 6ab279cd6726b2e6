Option Explicit On

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmLineasEspeciales

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New(ByVal dtPlantillaBalance As DataTable)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Dim fltPlantillas As New Engine.Filter
        Dim dvPlantillas As DataView

        ' Only template lines with Tipo 4 are shown, ordered by Secuencia then DH; the view wraps
        ' the rows of the caller's table.
        fltPlantillas.Add(New Engine.NumberFilterItem("Tipo", Engine.FilterOperator.Equal, 4))
        dvPlantillas = New DataView(dtPlantillaBalance, fltPlantillas.Compose(New Engine.AdoFilterComposer), _
            "Secuencia,DH", DataViewRowState.CurrentRows)
        jngLineasEspeciales.DataSource = dvPlantillas
    End Sub

#End Region

    Dim mdvImportes As DataView

    Public ReadOnly Property ImportesLineasEspeciales() As DataView
        Get
            Return mdvImportes
        End Get
    End Property

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' Hands back the grid's own bound view, not a copy. It stays Nothing if the form closes
        ' any other way.
        mdvImportes = jngLineasEspeciales.DataSource
        Me.Close()
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        mdvImportes = Nothing
        Me.Close()
    End Sub
End Class
End Namespace
