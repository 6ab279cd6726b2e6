' Shows a grid of revision levels for one article, titled with the article's code and description.
' Editing the "Texto" column opens a separate text dialog, and only a changed value is written
' back to the grid. On closing, any in-progress edit is committed and the form saves only when the
' bound table holds changes.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum


   ''' <summary>
   ''' Formulario de captura de niveles de revisión
   ''' </summary>
Public Class frmNivelRevision
       Inherits Cyrinex.Expertis.Engine.UI.FormBase

       ''' <summary>
       ''' Set through the properties before the form is shown, because the Load handler reads these
       ''' fields to build the title.
       ''' </summary>
       Private _Articulo As String
       Private _DescArticulo As String


       ''' <summary>
       ''' Obtiene o establece el codigo del Artículo
       ''' </summary>
       Public Property Articulo() As String
           Get
               Return _Articulo
           End Get
           Set(ByVal Value As String)
               _Articulo = Value
           End Set
       End Property

       ''' <summary>
       ''' Obtiene o establece la descripcion del artículo
       ''' </summary>
       Public Property DescArticulo() As String
           Get
               Return _DescArticulo
           End Get
           Set(ByVal Value As String)
               _DescArticulo = Value
           End Set
       End Property

       Private Sub frmNivelRevision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
           Try
               ' For example, with "A1" and "Tornillo" this adds " - [Artículo: A1 - Tornillo]" to
               ' the existing caption.
               Me.Text = Me.Text + String.Format(" - [Artículo: {0} - {1}]", _Articulo, _DescArticulo)
           Catch ex As Exception
               MessageBox.Show(ex.Message)
           End Try

       End Sub

       Private Sub jngGrid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngGrid.ColumnButtonClick
           Try
               With jngGrid
                   ' Only the button of the "Texto" column is handled; buttons in other columns do
                   ' nothing.
                   Select Case e.Column.Index
                       Case .Columns("Texto").Index
                           Dim objFormTexto As New FormularioTexto

                           ' Concatenating String.Empty turns an empty cell into a string for the
                           ' dialog.
                           objFormTexto.Texto = .Value("Texto") & String.Empty
                           objFormTexto.Text = .Columns("Texto").Caption
                           objFormTexto.ButtonOK.Enabled = True
                           ' With Cancel hidden, the dialog result is never checked; the text
                           ' comparison below decides whether to write back.
                           objFormTexto.ButtonCancel.Visible = False

                           objFormTexto.ShowDialog()

                           ' The ordinal comparison is case-sensitive despite Option Compare Text,
                           ' so an edit that only changes letter case is still stored.
                           If Not String.Equals(.Value("Texto") & String.Empty, objFormTexto.Texto, System.StringComparison.Ordinal) Then
                               .SetValue(.Columns("Texto").Index, objFormTexto.Texto)
                           End If
                           objFormTexto.Dispose()
                   End Select
               End With
           Catch ex As Exception
               MessageBox.Show(ex.Message)
           End Try
       End Sub

       Private Sub frmNivelRevision_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

           ' Commits any cell still being edited, so GetChanges below sees it.
           jngGrid.UpdateData()
           If Not jngGrid.DataSource Is Nothing Then
               ' GetChanges returns Nothing when the table is unchanged, so closing without edits
               ' triggers no save.
               If Not CType(jngGrid.DataSource, DataTable).GetChanges Is Nothing Then
                   If CType(jngGrid.DataSource, DataTable).GetChanges.Rows.Count > 0 Then
                       Me.UpdateData(True)
                   End If
               End If
           End If

       End Sub

   End Class
