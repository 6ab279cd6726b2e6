Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class frmRemplazar

#Region "Enumeraciones Pubicas"
    ''' <summary>
    ''' Indicador de que se ha seleccionado para el remplazo
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TipoReemplazo
        ''' <summary>
        ''' Values are implicit, from 0 to 3, and do not follow the order the radio buttons appear
        ''' in.
        ''' </summary>
        ReplaceSelectedRecord
        ReplaceAllErrors
        ReplaceAllEqualErrors
        Cancelar
        ' The import screen's names (CIRecuperarDatos) of the same choices.
        SelectedRecord = ReplaceSelectedRecord
        AllErrors = ReplaceAllErrors
        AllEqualErrors = ReplaceAllEqualErrors
    End Enum
#End Region

#Region "Atributos"
    ''' <summary>
    ''' Defaults to Cancelar, so closing the window from the title bar reports a cancel.
    ''' </summary>
    Private TipoReempSelec As Integer = TipoReemplazo.Cancelar
#End Region

#Region "Propiedades"

    Public ReadOnly Property ValorNuevo() As String
        Get
            ' This holds the lookup's text even after a cancel, so callers should check the
            ' returned type first.
            Return AdvRemplazarPor.Text
        End Get
    End Property

    Public ReadOnly Property DevolverTipoReempSelec() As Integer
        Get
            Return Me.TipoReempSelec
        End Get
    End Property
#End Region


#Region "Métodos Públicos"
    ''' <summary>
    ''' Abre la ventana de remplazado
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AbrirRemplazar(ByVal strReemplazar As String, ByVal strTabla As String, ByVal strKeyTabla As String) As TipoReemplazo

        Dim strNombreEntidad As String = _
            ExpertisApp.ExecuteTask(Of String, String)( _
                AddressOf Business.ImportacionDatos.MigracionDatos.FindEntity, _
                    strTabla)
        Me.txtEntidad.Text = strNombreEntidad

        Me.AdvRemplazarPor.EntityName = strNombreEntidad
        Me.AdvRemplazarPor.DisplayField = strKeyTabla
        ' The key field is both shown and returned, so the chosen value is the key.
        Me.AdvRemplazarPor.PrimaryDataFields = strKeyTabla

        Me.txtBuscar.Text = strReemplazar

        Me.ShowDialog()

        ' ShowDialog blocks until one of the buttons or the title bar closes the form.
        Return CType(TipoReempSelec, TipoReemplazo)

    End Function

#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' Cambia el valor del campo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReplace.Click


        If (Me.optReplaceSelectedRecord.Checked) Then
            TipoReempSelec = TipoReemplazo.ReplaceSelectedRecord
        ElseIf (Me.opReplaceAllEqualErrors.Checked) Then
            TipoReempSelec = TipoReemplazo.ReplaceAllEqualErrors
        ElseIf (Me.opReplaceAllErrors.Checked) Then
            TipoReempSelec = TipoReemplazo.ReplaceAllErrors
        End If

        Me.Close()
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        TipoReempSelec = TipoReemplazo.Cancelar
        Me.Close()
    End Sub


#End Region

End Class
