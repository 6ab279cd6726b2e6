' A dialog for viewing and editing two folder paths kept as warehouse parameters. On load, the
' paths are read into two text boxes. Each browse button can replace its box's path with a chosen
' folder. Accept writes both boxes back to the parameter rows and closes with OK, while Cancel
' closes without saving.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]

Public Class FrmConfigRutasParams

#Region " Load - Save Data "


    ''' <summary>
    ''' Nz turns a missing parameter value into an empty string, so the text boxes never receive
    ''' Nothing.
    ''' </summary>
    Private Sub LoadData()
        Dim ln As New Business.Bodega.BdgParametro

        TxtRutaOrigen.Text = Nz(ln.PathExcelAnalisisOrigen, String.Empty)
        TxtRutaDestino.Text = Nz(ln.PathExcelAnaliticaDestino, String.Empty)

    End Sub

    ''' <summary>
    ''' Saving works on the raw parameter rows rather than the properties LoadData reads. The Or
    ''' filter fetches rows whose IDParametro matches either ID. A row that does not exist is not
    ''' created, so its path is not stored.
    ''' </summary>
    Private Sub SaveData()
        Dim ln As New Business.Bodega.BdgParametro
        Dim dtParams As DataTable
        Dim f As Filter
        f = New Filter(FilterUnionOperator.Or)
        f.Add("IDParametro", FilterOperator.Equal, "PHXLSFNOR")
        f.Add("IDParametro", FilterOperator.Equal, "PHXLSFNDES")
        dtParams = ln.Filter(f, Nothing, Nothing)
        For Each dr As DataRow In dtParams.Select
            ' Because of Option Compare Text, these string cases match regardless of letter case.
            Select Case dr("IDParametro")
                Case "PHXLSFNOR"
                    dr("Valor") = TxtRutaOrigen.Text
                Case "PHXLSFNDES"
                    dr("Valor") = TxtRutaDestino.Text
            End Select
        Next
        ' A single Update call writes both edited rows.
        ln.Update(dtParams)
    End Sub

#End Region

#Region " Eventos del formulario"

    Private Sub FrmConfigRutasParams_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub BtnRutaOrigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaOrigen.Click
        Dim fol As New FolderBrowserDialog
        With fol
            'Establecemos que la carpeta de inicio de la búsqueda será el Escritorio
            .RootFolder = Environment.SpecialFolder.Desktop
            'Establecemos que no se pueda crear una nueva carpeta
            .ShowNewFolderButton = False
        End With
        ' The path changes only when the user confirms with OK, so closing the dialog otherwise
        ' keeps the previous path.
        If fol.ShowDialog() = DialogResult.OK Then
            TxtRutaOrigen.Text = fol.SelectedPath
        End If

    End Sub

    Private Sub BtnRutaDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaDestino.Click
        Dim fol As New FolderBrowserDialog
        With fol
            'Establecemos que la carpeta de inicio de la búsqueda será el Escritorio
            .RootFolder = Environment.SpecialFolder.Desktop
            'Establecemos que no se pueda crear una nueva carpeta
            .ShowNewFolderButton = False
        End With
        If fol.ShowDialog() = DialogResult.OK Then
            TxtRutaDestino.Text = fol.SelectedPath
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' SaveData runs before DialogResult is set, so if saving throws, the form stays open.
        SaveData()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Nothing is written, so any edits in the text boxes are discarded.
        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

#End Region

End Class
