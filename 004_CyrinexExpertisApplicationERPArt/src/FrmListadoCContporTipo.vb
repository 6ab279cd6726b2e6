' Modal dialog that displays a type code with its description and limits the form's listing to
' records whose IDTipo matches that code.
Option Compare Text
Public Class FrmListadoCContporTipo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region
    Public Sub AbrirListadoContables(ByVal IDTipo As String, ByVal DescTipo As String)
        'Formatear los campos
        Me.TxtTipo.Text = IDTipo
        Me.ULblDescTipo.Text = DescTipo

        'Crear el filtro de la entidad
        Dim f As New Engine.Filter
        f.Add(New Engine.StringFilterItem("IDTipo", Engine.FilterOperator.Equal, IDTipo))
        ' Set before ShowDialog, which blocks until the dialog closes, so the filter is in place
        ' before the form appears.
        Me.FilterCriteria = f
        Me.ShowDialog()

    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel does the same as Accept here and only closes the dialog.
    ''' </summary>
    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub
End Class
