' Lets the user edit EDI format lines in a grid. On load, the Entidad and TipoFormato columns get
' value lists from their enums. Clicking a directory cell opens a picker whose choice is written
' back into that cell. The advanced search on IDVersion is narrowed by the current row's Entidad.
' Option Compare Text makes the column-key comparisons below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.EDI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business

Public Class MntoFormatosEDI

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Eventos Del Formulario "

    Private Sub MntoFormatosEDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both value lists are filled on load, so they are in place before the user edits any row.
        Call EnumData.PopulateValueList("enumEntidad", Me.GridFormatoLineas.Columns("Entidad"))
        Call EnumData.PopulateValueList("enumFormatosEDI", Me.GridFormatoLineas.Columns("TipoFormato"))
    End Sub

#End Region

#Region "Eventos Grid Lineas"

    Private Sub GridFormatoLineas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFormatoLineas.Click

        Dim hi As Janus.Windows.GridEX.GridArea

        ' Only a click on a cell goes further; clicks on headers or other grid areas do nothing.
        hi = GridFormatoLineas.HitTest()

        Select Case hi

            Case Janus.Windows.GridEX.GridArea.Cell

                'Rutinas Para cambiar el Directorio de Origenes
                Dim Col As Janus.Windows.GridEX.GridEXColumn
                Col = GridFormatoLineas.ColumnFromPoint()

                ' ColumnFromPoint can return Nothing, and that case is skipped.
                If Not IsNothing(Col) Then

                    Select Case Col.Key
                        Case "DirectorioFichero"
                            Dim Result As Integer

                            ' An empty cell leaves the dialog's starting location as it was;
                            ' otherwise browsing starts from the stored value.
                            If Length(GridFormatoLineas.GetValue("DirectorioFichero")) > 0 Then
                                OpenDialog.InitialDirectory = GridFormatoLineas.GetValue("DirectorioFichero")
                            End If

                            Result = OpenDialog.ShowDialog()

                            ' Cancel, or an empty file name, leaves the cell unchanged.
                            If Result = Windows.Forms.DialogResult.OK Then

                                If Length(OpenDialog.FileName) > 0 Then
                                    GridFormatoLineas.SetValue("DirectorioFichero", OpenDialog.FileName)
                                End If
                            End If

                        ' This column stores a folder rather than a file, so the folder dialog is
                        ' used.
                        Case "DirectorioCopia"
                            Dim Result As Integer

                            If Length(GridFormatoLineas.GetValue("DirectorioCopia")) > 0 Then
                                FolderDialog.SelectedPath = GridFormatoLineas.GetValue("DirectorioCopia")
                            End If

                            Result = FolderDialog.ShowDialog()

                            If Result = Windows.Forms.DialogResult.OK Then
                                If Length(FolderDialog.SelectedPath) > 0 Then
                                    GridFormatoLineas.SetValue("DirectorioCopia", FolderDialog.SelectedPath)
                                End If
                            End If
                    End Select

                End If

        End Select

    End Sub

    Private Sub GridFormatoLineas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridFormatoLineas.AdvSearchSetPredefinedFilter

        Select Case e.Key

            Case "IDVersion"

                ' The row's Entidad picks which flag column must equal 1. For example, a Factura
                ' row only offers versions whose Factura is 1. Any other Entidad adds no filter.
                Select Case CType(GridFormatoLineas.Value("Entidad"), Integer)
                    Case enumEntidad.Factura
                        e.Filter.Add("Factura", FilterOperator.Equal, 1)
                    Case enumEntidad.Albaran
                        e.Filter.Add("Albaran", FilterOperator.Equal, 1)
                    Case enumEntidad.Pedido
                        e.Filter.Add("Pedido", FilterOperator.Equal, 1)
                End Select

        End Select

    End Sub

#End Region

End Class
