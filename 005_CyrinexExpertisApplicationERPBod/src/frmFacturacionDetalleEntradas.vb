' Shows the entry detail for billing: on load it turns the first row's numeric TipoVariedad into
' its enum display text and adds a grid action that opens the selected entry's form.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Business.Bodega

Public Class frmFacturacionDetalleEntradas
    Inherits Engine.UI.FormBase

    Private Sub frmDesgloseVto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tipoVariedad As New Engine.UI.EnumData(GetType(BdgTipoVariedad).Name)
        ' Needs at least one row in CurrentData.
        Dim value As Integer = CurrentData.Rows(0).Item("TipoVariedad")
        For Each dr As DataRowView In tipoVariedad.EnumView
            If value = dr.Item("Value") Then
                Me.ulbTipoVariedad.Text = dr.Item("Text")
                ' If no enum value matches, the label keeps its earlier text.
                Exit For
            End If
        Next
        Me.Grid.Actions.Add("Abrir Entrada", AddressOf AccionAbrirEntrada)
    End Sub

    Public Overrides ReadOnly Property RequeryRecords() As Engine.RequeryMode
        Get
            Return Engine.RequeryMode.None
        End Get
    End Property

    Private Sub AccionAbrirEntrada()
        ' Rows without an IDEntrada open nothing.
        If Not IsDBNull(Me.Grid.GetValue("IDEntrada")) Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("BDGENTR", New Engine.FilterItem("IDEntrada", Me.Grid.GetValue("IDEntrada")), Nothing, Nothing)
        End If
    End Sub
End Class
