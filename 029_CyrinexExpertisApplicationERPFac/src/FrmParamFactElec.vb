' Edits electronic-invoice settings. On Load, a FacturaElecInfo is fetched through
' ExpertisApp.ExecuteTask, and LoadDatos copies its fields into the controls. BtnAceptar writes
' the controls back into that same object and saves it with another task. MBlnLoad brackets the
' loading so the change handlers ignore those programmatic edits, while user edits set MBlnCambio.
' That flag decides whether Accept validates and saves or just closes, and whether Cancel asks for
' confirmation.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Ficheros

Public Class FrmParamFactElec
#Region "Atributos"

    ''' <summary>
    ''' Set by the change handlers after a user edit and never cleared here, so after one edit
    ''' Accept always goes through validation and saving.
    ''' </summary>
    Dim MBlnCambio As Boolean
    ''' <summary>
    ''' True only while LoadDatos fills the controls, so the TextChanged and CheckedChanged events
    ''' that filling raises do not count as user edits.
    ''' </summary>
    Dim MBlnLoad As Boolean
    ''' <summary>
    ''' Loaded once in LoadDatos and reused by GrabarDatos, which overwrites its fields from the
    ''' controls, so GrabarDatos relies on LoadDatos having run first.
    ''' </summary>
    Dim MFacturaElecInfo As FacturaElecInfo
#End Region

#Region "Métodos"

    Private Sub LoadDatos()

        MBlnLoad = True
        MFacturaElecInfo = ExpertisApp.ExecuteTask(Of Object, FacturaElecInfo)(AddressOf FacturaElec.LoadFacturaElecInfo, New Object)

        Me.TxtDirecPDF.Text = MFacturaElecInfo.DirectorioFacturasPDF

        ' An empty XML directory is treated as the Facturae file not being configured: the user is
        ' warned and the XML browse button is disabled, though the text box stays editable.
        If [Global].Length(MFacturaElecInfo.DirectorioFacturasXML) > 0 Then

            Me.TxtDirecXML.Text = MFacturaElecInfo.DirectorioFacturasXML
        Else

            ExpertisApp.GenerateMessage("No se ha encontrado la configuración del fichero Facturae en la plantilla de Ficheros.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.BtnDirecXML.Enabled = False
        End If

        Me.RdFormatoFactXL.Checked = MFacturaElecInfo.FormatXADESXL
        ' The two radio buttons always mirror each other, and only the XL state is stored back, as
        ' FormatXADESXL.
        Me.RdFormatoFactEPES.Checked = Not Me.RdFormatoFactXL.Checked

        Me.TxtURLTS.Text = MFacturaElecInfo.URLServidorTS
        Me.ChkUseLastCer.Checked = MFacturaElecInfo.UsarUltimoCertificado

        MBlnLoad = False
    End Sub

    Private Function ComprobarDatos() As Boolean
        Dim StrMensaje As String = String.Empty

        ' Only the PDF directory is required; the XML directory and the timestamp URL may be
        ' empty.
        If [Global].Length(TxtDirecPDF.Text) = 0 Then StrMensaje = "El Directorio de facturas electrónicas es obligatorio."

        If [Global].Length(StrMensaje) > 0 Then
            ExpertisApp.GenerateMessage(StrMensaje, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return False
        Else
            Return True
        End If
    End Function

    Private Sub GrabarDatos()

        MFacturaElecInfo.UsarUltimoCertificado = Me.ChkUseLastCer.Checked
        MFacturaElecInfo.DirectorioFacturasPDF = Me.TxtDirecPDF.Text
        MFacturaElecInfo.DirectorioFacturasXML = Me.TxtDirecXML.Text
        MFacturaElecInfo.URLServidorTS = Me.TxtURLTS.Text

        ' Choosing EPES is saved as FormatXADESXL = False.
        MFacturaElecInfo.FormatXADESXL = Me.RdFormatoFactXL.Checked

        ExpertisApp.ExecuteTask(Of FacturaElecInfo)(AddressOf FacturaElec.SaveFacturaElecInfo, MFacturaElecInfo)

    End Sub
#End Region

    Private Sub FrmParamFactElec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub

    Private Sub TxtDirecPDF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDirecPDF.TextChanged, _
                                                                                TxtDirecXML.TextChanged
        If Me.MBlnLoad = False Then Me.MBlnCambio = True
    End Sub

    Private Sub TxtURLTS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtURLTS.TextChanged
        If Me.MBlnLoad = False Then Me.MBlnCambio = True
    End Sub

    Private Sub ChkUseLastCer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkUseLastCer.CheckedChanged, _
                                                                                RdFormatoFactXL.CheckedChanged, RdFormatoFactEPES.CheckedChanged
        If Me.MBlnLoad = False Then Me.MBlnCambio = True
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' Without edits the form closes without validating or saving. When validation fails, this
        ' message follows the one from ComprobarDatos and the form stays open.
        If MBlnCambio = True Then
            If ComprobarDatos() = True Then
                GrabarDatos()
                Me.Close()
            Else
                ExpertisApp.GenerateMessage("Todos los Parámetros son datos obligatorios. Por favor, revise los datos", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' OrElse skips the prompt when nothing changed; otherwise the form closes only on Yes,
        ' discarding the edits.
        If MBlnCambio = False OrElse ExpertisApp.GenerateMessage("No se han confirmado los cambios introducidos. ¿Desea salir de todos modos?", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Me.Close()
    End Sub

    Private Sub BtnDirecPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDirecPDF.Click
        ' Both browse buttons share this one dialog and start it in the folder currently typed in
        ' the box.
        OpenFlDiag.InitialDirectory = TxtDirecPDF.Text

        If OpenFlDiag.ShowDialog = DialogResult.OK Then
            ' Keeps everything before the last backslash of the chosen file, so picking
            ' C:\Fact\PDF\a.pdf sets C:\Fact\PDF.
            TxtDirecPDF.Text = OpenFlDiag.FileName.Substring(0, OpenFlDiag.FileName.LastIndexOf("\"))
        End If
    End Sub

    Private Sub BtnDirecXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDirecXML.Click
        OpenFlDiag.InitialDirectory = TxtDirecXML.Text

        If OpenFlDiag.ShowDialog = DialogResult.OK Then
            Me.TxtDirecXML.Text = OpenFlDiag.FileName.Substring(0, OpenFlDiag.FileName.LastIndexOf("\"))
        End If
    End Sub

    Private Sub BtnVerCertUsuario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVerCertUsuario.Click
        If ExpertisApp.GenerateMessage("¿Desea comprobar un Certificado del Almacén Personal?", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The prompt offers checking one certificate of the personal store; the other button
            ' passes True after asking about all of them.
            FacturacionElectronicaGeneral.VerificarCertificadosUsuario(False)
        End If
    End Sub

    Private Sub BtnVerCertTodos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVerCertTodos.Click
        If ExpertisApp.GenerateMessage("¿Desea comprobar todos los Certificados del Amacén Personal?", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            FacturacionElectronicaGeneral.VerificarCertificadosUsuario(True)
        End If
    End Sub

End Class
