' Reads settings from the tbParametro table by key and exposes one shared task per key.
' SilicieLeerParametro filters on IDParametro and returns the Valor of the first matching row, or
' Nothing when no row matches. Each getter calls it through ProcessServer.ExecuteTask with a fixed
' key, and Visual Basic converts the Object to the getter's declared return type.
' ActualizarNumeroSerieCertificado writes to the same SIL_NSCERT row that
' SilicieNumeroSerieCertificado reads, and ValidarNumeroMaximoRegistros checks a count against the
' SIL_NUMREG getter.
Imports Cyrinex.Expertis.Engine
Imports  Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class BdgSilicieParametro
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to BusinessHelper, which the Filter calls in this class query.
    ''' </summary>
    Private Const cnEntidad As String = "tbParametro"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    ''' <summary>
    ''' A key with no row gives Nothing rather than an error, so callers must cope with a missing
    ''' value.
    ''' </summary>
    <Task()> Public Shared Function SilicieLeerParametro(ByVal idParametro As String, ByVal services As ServiceProvider) As Object
        Dim dt As DataTable
        Dim oValor As Object = Nothing

        ' Only the Valor column is requested.
        dt = New BdgSilicieParametro().Filter(New StringFilterItem("IDParametro", idParametro), , "Valor")
        ' If several rows share the key, the first row returned is used.
        If dt.Rows.Count > 0 Then
            oValor = dt.Rows(0)("Valor")
        End If
        Return oValor
    End Function


    <Task()> Public Shared Function SilicieHaciendaServicios(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        ' A missing SIL_HACIEN falls back to SilicieHacienda.Estatal through Nz before the value
        ' is converted to Integer.
        Return Nz(ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_HACIEN", services), SilicieHacienda.Estatal)
    End Function

    <Task()> Public Shared Function SilicieNumMaxRegistros(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        ' There is no default here: a missing SIL_NUMREG turns Nothing into 0, and
        ' ValidarNumeroMaximoRegistros would then reject any count of 1 or more.
        Return ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_NUMREG", services)
    End Function

    <Task()> Public Shared Function SilicieRutaFicherosLog(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim ruta As String

        ruta = Nz(ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_LOG", services), String.Empty)
        ' Adds a trailing separator so file names can be appended directly; for example, C:\Logs
        ' becomes C:\Logs\ on Windows, while an empty setting stays empty.
        If ruta.Length > 0 AndAlso Not ruta.EndsWith(System.IO.Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then
            ruta &= IO.Path.DirectorySeparatorChar
        End If

        Return ruta
    End Function

    <Task()> Public Shared Function SilicieNumeroSerieCertificado(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_NSCERT", services)
    End Function

    <Task()> Public Shared Function SilicieSolicitarCertificadoSiempre(ByVal data As Object, ByVal services As ServiceProvider) As Boolean
        ' A missing key yields Nothing, which Visual Basic converts to False; the other Boolean
        ' getters behave the same way.
        Return ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_SOCERT", services)
    End Function

    <Task()> Public Shared Function SilicieEntornoPruebas(ByVal data As Object, ByVal services As ServiceProvider) As Boolean
        Return ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_MODPRU", services)
    End Function

    <Task()> Public Shared Function SilicieModeloPredeterminado(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_MODELO", services)
    End Function

    <Task()> Public Shared Function SilicieSepararVinoBarricaPorTipoDeposito(ByVal data As Object, ByVal services As ServiceProvider) As Boolean
        Return ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_BARRIC", services)
    End Function

    <Task()> Public Shared Function SilicieTipoEnvasePorTipoDeposito(ByVal data As Object, ByVal services As ServiceProvider) As Boolean
        Return ProcessServer.ExecuteTask(Of String, Object)(AddressOf SilicieLeerParametro, "SIL_TIPENV", services)
    End Function

    <Task()> Public Shared Sub ActualizarNumeroSerieCertificado(ByVal numeroSerie As String, ByVal services As ServiceProvider)
        Dim dt As DataTable

        ' IDParametro is kept next to Valor in the table that is passed to UpdateTable.
        dt = New BdgSilicieParametro().Filter(New StringFilterItem("IDParametro", "SIL_NSCERT"), , "IDParametro, Valor")
        ' When no SIL_NSCERT row exists, nothing is written and no row is created.
        If dt.Rows.Count > 0 Then
            dt.Rows(0)("Valor") = numeroSerie
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

    <Task()> Public Shared Sub ValidarNumeroMaximoRegistros(ByVal numAsientos As Integer, ByVal services As ServiceProvider)
        Dim numMax As Integer

        numMax = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf SilicieNumMaxRegistros, Nothing, services)
        ' A count equal to the maximum passes; with SIL_NUMREG at 500, 500 entries pass and 501
        ' raise the error.
        If numAsientos > numMax Then
            ' The quoted maximum is passed along with the message text.
            ApplicationService.GenerateError("No se pueden enviar más de | registros a la vez, deberá paginarlos.", Quoted(numMax))
        End If
    End Sub
End Class
