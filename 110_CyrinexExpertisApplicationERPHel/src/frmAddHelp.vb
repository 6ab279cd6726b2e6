' Collects a help entry (alias, description, help file, type and order) in a dialog; the caller
' sets Orden before showing it, and Load copies that value into txtOrden. Accept returns OK only
' when every field is filled.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmAddHelp

  Dim mOrden As Integer = 0
#Region " Propiedades "
  Public WriteOnly Property Orden() As Integer
    Set(ByVal Value As Integer)
      Me.mOrden = Value
    End Set
  End Property
#End Region

  Private Sub frmAddHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    cbxHelpType.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumHelpType")

    txtOrden.Value = Me.mOrden

  End Sub

  Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
    'comprobar que se han rellenado todos los cameros

    Me.DialogResult = Windows.Forms.DialogResult.None
    ' DialogResult is reset to None first so the dialog stays open unless all checks pass; the
    ' order must also be zero or more, so -1 brings up the warning.
    If Length(txtAlias.Text) > 0 AndAlso Length(txtDescAyuda.Text) > 0 AndAlso _
    Length(txtFileHelp.Text) > 0 AndAlso Length(cbxHelpType.Value) > 0 AndAlso _
    Length(txtOrden.Value) > 0 AndAlso txtOrden.Value >= 0 Then
      Me.DialogResult = Windows.Forms.DialogResult.OK
    Else
      ExpertisApp.GenerateMessage("Debe de rellenar todos los campos. El Orden tiene que ser un valor igual o superior a cero.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End If
  End Sub

  Private Sub cmbRutaHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRutaHelp.Click

    OpenFileDialog1.InitialDirectory = ExpertisApp.Path + "/Ayuda"
    Me.OpenFileDialog1.ShowDialog()
    ' An empty file name keeps the existing path in txtFileHelp.
    If Me.OpenFileDialog1.FileName <> String.Empty Then
      txtFileHelp.Text = OpenFileDialog1.FileName
    End If
  End Sub

End Class
