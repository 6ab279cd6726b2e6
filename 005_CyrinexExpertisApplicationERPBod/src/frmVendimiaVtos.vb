' Dialog whose grid, Grid1, offers the BdgTipoVto enumeration values in its TipoVto column. Accept
' calls UpdateData(True) and then closes, while Cancel only closes.
Imports Cyrinex.Expertis.Engine.UI

Public Class frmVendimiaVtos
    Inherits FormBase

    Public Sub New()
        MyBase.new()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Runs after InitializeComponent, because Grid1 and its columns are created there.
        EnumData.PopulateValueList(GetType(Business.Bodega.BdgTipoVto), Grid1.Columns("TipoVto"))

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        UpdateData(True)
        Me.Close()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub
End Class
