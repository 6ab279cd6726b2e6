' Lets the user edit the stored parameters whose IDParametro begins with "347" and save them.
' CargarDatos reads those rows once, puts each Valor into its control and keeps the table in
' DtParametros. Each control's Validating handler then writes its content back into the matching
' row through PonerValorFila. Accepting passes the whole table to Parametro.Update and closes the
' form.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Public Class frmUpdateParameters

    ''' <summary>
    ''' Set only at the end of a load that found rows; until then it is Nothing, so PonerValorFila's
    ''' Select raises an exception that its own handler shows.
    ''' </summary>
    Private DtParametros As DataTable

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region


    ''' <summary>
    ''' Any exception from CargarDatos, such as a CBool failure, is shown as a message and the form
    ''' stays open with whatever controls were filled before it.
    ''' </summary>
    Private Sub fwi347Dec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CargarDatos()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The table is saved as a whole, so every row changed by the Validating handlers is included,
    ''' not only the last edit.
    ''' </summary>
    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbAceptar.Click
        Dim oBus As New Parametro
        oBus.Update(DtParametros)
        Close()
    End Sub

    ''' <summary>
    ''' Each Validating handler copies one control into the row for its parameter ID. None sets
    ''' e.Cancel, so focus always moves on.
    ''' </summary>
    Private Sub fwiNomContacto_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiNomContacto.Validating
        PonerValorFila("347NOMCONT", fwiNomContacto.Text)

    End Sub

    Private Sub fwiTlfnContacto_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiTlfnContacto.Validating
        PonerValorFila("347TLFCONT", fwiTlfnContacto.Text)
    End Sub

    Private Sub fwiTipoSoporte_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiTipoSoporte.Validating
        PonerValorFila("347TSOPORT", fwiTipoSoporte.Text)
    End Sub

    Private Sub fwiMoneda_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiMoneda.Validating
        PonerValorFila("347MONEDA", CStr(fwiMoneda.Value))
    End Sub

    Private Sub fwiCodPais_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiCodPais.Validating
        PonerValorFila("347CODPAIS", CStr(fwiCodPais.Value))

    End Sub

    Private Sub fwi347Dec_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwi347Dec.Validating
        PonerValorFila("347DEC", CStr(fwi347Dec.Value))
    End Sub

    Private Sub fwiDeclaSustitutiva_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiDeclaSustitutiva.Validating
        ' CStr of a Boolean gives "True" or "False", which CargarDatos turns back into a check
        ' with CBool.
        PonerValorFila("347DECSUST", CStr(fwiDeclaSustitutiva.Checked))
    End Sub


    Private Sub CargarDatos()
        Dim oBus As New Parametro
        ' The expression keeps only rows whose IDParametro starts with the three characters 347.
        Dim dtParam As DataTable = oBus.Filter(, "LEFT(IDParametro,3)='347'")
        If Not dtParam Is Nothing AndAlso dtParam.Rows.Count > 0 Then
            ' Every parameter follows the same pattern: select by ID and take the first row's
            ' Valor. Nothing means the row is absent, which raises a warning and moves on to the
            ' next parameter.
            Dim drParam() As DataRow = dtParam.Select("IDParametro='347TSOPORT'")
            Dim strValor As String = ObtenerValorFila(drParam)
            If Not strValor Is Nothing Then
                fwiTipoSoporte.Text = strValor
            Else : ExpertisApp.GenerateMessage("No existe el parámetro 347TSOPORT en la tabla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            drParam = dtParam.Select("IDParametro='347TLFCONT'")
            strValor = ObtenerValorFila(drParam)
            If Not strValor Is Nothing Then
                fwiTlfnContacto.Text = strValor
            Else : ExpertisApp.GenerateMessage("No existe el parámetro 347TLFCONT en la tabla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            drParam = dtParam.Select("IDParametro='347NOMCONT'")
            strValor = ObtenerValorFila(drParam)
            If Not strValor Is Nothing Then
                fwiNomContacto.Text = strValor
            Else : ExpertisApp.GenerateMessage("No existe el parámetro 347NOMCONT en la tabla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            drParam = dtParam.Select("IDParametro='347MONEDA'")
            strValor = ObtenerValorFila(drParam)
            If Not strValor Is Nothing Then
                fwiMoneda.Value = strValor
            Else : ExpertisApp.GenerateMessage("No existe el parámetro 347MONEDA  en la tabla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            drParam = dtParam.Select("IDParametro='347DECSUST'")
            strValor = ObtenerValorFila(drParam)
            If Not strValor Is Nothing Then
                ' An empty value leaves the box unchecked; other stored text must be something CBool
                ' accepts, such as "True", "False" or a number, or it throws and stops the rest of the load.
                fwiDeclaSustitutiva.Checked = (strValor.Length > 0 AndAlso CBool(strValor))
            Else : ExpertisApp.GenerateMessage("No existe el parámetro 347DECSUST en la tabla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            drParam = dtParam.Select("IDParametro='347CODPAIS'")
            strValor = ObtenerValorFila(drParam)
            If Not strValor Is Nothing Then
                fwiCodPais.Value = strValor
            Else : ExpertisApp.GenerateMessage("No existe el parámetro 347CODPAIS en la tabla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' The enum list is bound before the stored value is assigned. A missing or non-numeric
            ' 347DEC produces no warning and leaves the list's default selection.
            fwi347Dec.DataSource = EnumData.EnumView("enumInformeDec347")
            drParam = dtParam.Select("IDParametro='347DEC'")
            strValor = ObtenerValorFila(drParam)
            If Not strValor Is Nothing Then
                If IsNumeric(strValor) Then fwi347Dec.Value = CInt(strValor)
            End If

            ' Reached only when rows exist; if none are found, DtParametros keeps its previous
            ' value.
            DtParametros = dtParam
        Else
            ExpertisApp.GenerateMessage("No se encuentran datos en parámetros para la generación del fichero, por favor, actualícelos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' A Valor that is DBNull gives "" through ToString, so a null value reads as empty rather than
    ''' missing; only a row that is not found returns Nothing.
    ''' </summary>
    Private Function ObtenerValorFila(ByVal dr() As DataRow) As String
        If Not dr Is Nothing AndAlso dr.GetLength(0) > 0 Then
            Return dr(0).Item("Valor").ToString()
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' For example, "347MONEDA" becomes the filter IDParametro='347MONEDA'. If no row matches, the
    ''' value is dropped silently.
    ''' </summary>
    Private Sub PonerValorFila(ByVal nombParametro As String, ByVal valor As String)
        Try
            Dim dr() As DataRow = DtParametros.Select(String.Format("IDParametro='{0}'", nombParametro))
            If Not dr Is Nothing AndAlso dr.GetLength(0) > 0 Then
                dr(0).Item("Valor") = valor
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
