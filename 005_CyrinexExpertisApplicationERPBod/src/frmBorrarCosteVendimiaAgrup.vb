' Collects a harvest and an article for deleting grouped harvest costs, and reports them to the
' caller through the Vendimia, IDArticulo and Cancel properties once the form closes. On load an
' empty harvest is filled with the latest harvest, fetched through a business task. The article
' search is narrowed to articles that appear in the elaboration cost list for the chosen harvest.
' Accept checks that both values are present, then clears the cancel flag and closes with
' DialogResult.OK.
Option Compare Text
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Collections.Generic
Imports System.Linq
Imports System.ComponentModel


Public Class frmBorrarCosteVendimiaAgrup
    Inherits FormBase

    ''' <summary>
    ''' Starts True and is cleared only after Accept passes validation, so closing by the Cancel
    ''' button or the window still reports a cancellation.
    ''' </summary>
    Private blnCancel As Boolean = True

    Private Sub frmBorrarCosteVendimiaAgrup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only an empty harvest gets the default, so a harvest set through Vendimia before the
        ' form loads is kept.
        If Engine.[Global].Length(cboIDVendimia.Value) = 0 Then
            cboIDVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(
              AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object())
        End If

    End Sub

#Region " Propiedades "

    Public Property Vendimia() As Long
        Get
            Return CType(Me.cboIDVendimia.Value, Long)
        End Get
        Set(ByVal Value As Long)
            Me.cboIDVendimia.Value = Value
        End Set
    End Property

    Public Property IDArticulo() As String
        Get
            Return Me.AdvIdArticulo.Text
        End Get
        Set(ByVal Value As String)
            Me.AdvIdArticulo.Text = Value
        End Set
    End Property
    Public ReadOnly Property Cancel() As Boolean
        Get
            Return Me.blnCancel
        End Get
    End Property

#End Region


#Region " Eventos "
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The harvest is checked before the article, so only the first missing value is reported
        ' and the dialog stays open.
        If Engine.[Global].Length(Me.cboIDVendimia.Value) = 0 Then
            Dim strMessage As String
            strMessage = "La Vendimia es obligatoria."
            ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Engine.[Global].Length(Me.AdvIdArticulo.Text) = 0 Then
            Dim strMessage As String
            strMessage = "El Artículo es obligatorio."
            ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            blnCancel = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()

    End Sub

    Private Sub AdvIdArticulo_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles AdvIdArticulo.NotInList
        ' Marks the event as cancelled before showing the warning.
        e.Cancel = True
        Dim strMessage As String
        strMessage = "El Artículo no existe o no se ha usado en Costes de Elaboración."
        ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub


    Private Sub AdvIdArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIdArticulo.SetPredefinedFilter
        ' With no harvest selected, no filter is added and the article search is not narrowed.
        If Engine.[Global].Length(Me.cboIDVendimia.Value) > 0 Then
            Dim stVendimia As New BdgVinoMaterial.StListaArticulosCosteElaboracion(CLng(cboIDVendimia.Value))
            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of _
                                              BdgVinoMaterial.StListaArticulosCosteElaboracion, DataTable)(
                            AddressOf BdgVinoMaterial.ListaArticulosCosteElaboracion,
                            stVendimia)
            ' Distinct keeps one entry per article when the cost list has several rows for it.
            Dim lstArticulos As List(Of Object) = (From c As DataRow In dt
                                                           Select c("IDArticulo")).Distinct().ToList()
            ' An empty list adds no filter, so the search then offers every article rather than
            ' none.
            If Not lstArticulos Is Nothing AndAlso lstArticulos.Count > 0 Then
                e.Filter.Add(New Engine.InListFilterItem("IDArticulo", lstArticulos.ToArray(), FilterType.String))
            End If

        End If
    End Sub

#End Region

End Class
