''' <summary>
''' The categories under which the articles are published (tbMKRMaestroCategoria: IDCategoria,
''' DescCategoria, DescCategoriaLarga, the parent category IDPadre, its level Nivel and its place
''' among its siblings Secuencia), a tree kept by 163's MntoCategorias; the articles of each are
''' MKRArticuloCategoria.
''' </summary>
Public Class MKRCategoria
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMKRMaestroCategoria"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Deletes a category of the tree with the branch below it: its subcategories, at every
    ''' level, and the articles placed in any of them.
    ''' </summary>
    <Task()> Public Shared Sub DeleteCategoria(ByVal data As String, ByVal services As ServiceProvider)
        If Length(data) = 0 Then Exit Sub
        Dim categorias As New MKRCategoria
        For Each hija As DataRow In categorias.Filter(New StringFilterItem("IDPadre", data)).Rows
            ProcessServer.ExecuteTask(Of String)(AddressOf DeleteCategoria, hija("IDCategoria") & String.Empty, services)
        Next
        Dim articulos As New MKRArticuloCategoria
        Dim dtArticulos As DataTable = articulos.Filter(New StringFilterItem("IDCategoria", data))
        If dtArticulos.Rows.Count > 0 Then articulos.Delete(dtArticulos)
        Dim dt As DataTable = categorias.SelOnPrimaryKey(data)
        If dt.Rows.Count > 0 Then categorias.Delete(dt)
    End Sub
End Class
