' Maintenance form for a procedure record. It registers a form action that hands the current
' procedure code to a business task that copies check types, and it lets the user pick a document
' file path into TxtArchivo. Clicking the observations icon on a revision row opens a text editor
' for that row. The advanced search on each of the two check grids is limited to its own check
' type. Option Compare Text makes the string comparisons below, such as column keys,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class MntoProcedimiento

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        'Todo el código de inicialización se ha colocado después de la llamada a InitializeComponent
    End Sub

#End Region

    Private Sub AccionCopiarTiposChequeo()
        Dim blRes As Boolean
        ' Concatenating Nothing turns a Nothing Text into an empty string before the length check,
        ' so the task runs only when a procedure code is present.
        If Length(Me.CntProcedimiento.Text & Nothing) > 0 Then
            blRes = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf ProcedimientoChequeo.CopiarTiposDeChequeo, CntProcedimiento.Text)
        End If
    End Sub
    Private Function AbrirExplorador() As String
        Dim filedlgExaminar As New OpenFileDialog
        Dim strTexto As String = String.Empty
        ' Starts browsing at C:\ when that check passes, otherwise at the application path.
        filedlgExaminar.InitialDirectory = IIf([Global].FileExists("C:\"), "C:\", ExpertisApp.Path)
        ' Index 1 preselects the first filter, Word .doc files.
        filedlgExaminar.FilterIndex = 1
        filedlgExaminar.Title = "AdjuntarDocumento"
        filedlgExaminar.Filter = "Documento de Microsft Word (*.doc)|*.doc|Formato RTF (*.rtf)|*.rtf|Archivo PDF (*.pdf)|*.pdf|Documento de text  (*.txt)|*.txt|Todos los archivos (*.*)|*.*"
        If filedlgExaminar.ShowDialog() = DialogResult.OK Then
            strTexto = filedlgExaminar.FileName
        End If
        ' Debemos eliminar el control,
        filedlgExaminar.Dispose()
        ' Y devolver el resultado
        Return strTexto
    End Function


    Private Sub MntoProcedimiento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The label is what the user sees in the form's action list; selecting it runs
        ' AccionCopiarTiposChequeo.
        Me.FormActions.Add("Copiar Tipos de Chequeo", AddressOf AccionCopiarTiposChequeo)

    End Sub

    Private Sub CmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPath.Click
        ' A cancelled dialog returns an empty string, which leaves the current file path.
        Dim strRuta As String = AbrirExplorador()
        If Length(strRuta) > 0 Then Me.TxtArchivo.Text = strRuta
    End Sub

    Private Sub GridRevision_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRevision.Click
        With Me.GridRevision
            Dim areaPulsada As Janus.Windows.GridEX.GridArea = .HitTest()
            ' Clicks on headers, scrollbars or empty space are ignored; only data cells and row
            ' headers reach the column check.
            If areaPulsada = Janus.Windows.GridEX.GridArea.Cell Or areaPulsada = Janus.Windows.GridEX.GridArea.RowHeader Then
                Dim colClickeada As Janus.Windows.GridEX.GridEXColumn
                colClickeada = .ColumnFromPoint()
                If Not IsNothing(colClickeada) Then

                    Select Case colClickeada.Key
                        Case "IconoObservaciones"

                            Dim frmTexto As New FormularioTexto
                            frmTexto.SoloLectura = False
                            ' Edits the current row's Texto; appending String.Empty forces a
                            ' string value for the editor.
                            frmTexto.Texto = .GetValue("Texto") & String.Empty
                            If frmTexto.ShowDialog() = DialogResult.OK Then
                                ' Only OK writes the edited text back; cancelling leaves the row
                                ' unchanged.
                                .SetValue("Texto", frmTexto.Texto & String.Empty)
                            End If
                            ' A form shown with ShowDialog is not disposed on close, so it is
                            ' released here.
                            frmTexto.Dispose()
                    End Select
                End If
            End If
        End With

    End Sub

    Private Sub GridChequeoImplantacion_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridChequeoImplantacion.AdvSearchSetPredefinedFilter
        If e.Key = "IDChequeo" Then
            ' When searching the IDChequeo column, only implantation checks are offered.
            e.Filter.Add("tipochequeo", FilterOperator.Equal, enumTipoChequeo.Implantacion)
        End If
    End Sub

    Private Sub GridChequeoCalidad_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridChequeoCalidad.AdvSearchSetPredefinedFilter
        If e.Key = "IDChequeo" Then
            ' Same filter as the implantation grid, but restricted to quality checks.
            e.Filter.Add("tipochequeo", FilterOperator.Equal, enumTipoChequeo.Calidad)
        End If
    End Sub
End Class
