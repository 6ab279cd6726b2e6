' Keeps one register row per generated declaration file and, under it, one result line per field
' of the file layout, holding the computed and declared values. AltaDeclaracion looks up the
' register row by file type, name and path, then updates that row or inserts a new one. After
' saving, it runs GuardarDatosDeclaracion with the resulting IDDeclaracion. That routine either
' rebuilds the result lines from the layout detail or only refreshes their declared values. Every
' value written goes through AplicarFormatoCampo. RecuperarDatosDeclaracion reads the saved
' results back and falls back to the bare layout when none exist.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

Public Class FicherosModeloDeclaracion
  Inherits BusinessHelper

#Region " Business "

  Private Const cnEntidad As String = "tbFicherosModeloDeclaracion"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  ''' <summary>
  ''' Adds key assignment after the base update tasks, so every row saved through this entity gets
  ''' an IDDeclaracion if it has none.
  ''' </summary>
  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(New BusinessProcesses.Task(Of DataRow)(AddressOf AsignarClavePrimaria))
  End Sub

  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added Then
      ' The double negation means the ID is assigned only when IDDeclaracion is empty, so IDs
      ' already set, such as the one AltaDeclaracion assigns, are kept.
      If Not Length(data("IDDeclaracion")) <> 0 Then
        data("IDDeclaracion") = AdminData.GetAutoNumeric
      End If
    End If
  End Sub

#End Region

#Region " Datos para alta de declaración "
  ''' <summary>
  ''' EstDatos is created with the instance, but EstDatosF is not initialised here, so callers must
  ''' fill it before AltaDeclaracion reads it.
  ''' </summary>
  <Serializable()> Public Class DataAltaDeclaracion
    'Datos campos del fichero
    Public EstDatos As FicherosModeloDetalle.EstDatosFichero = New FicherosModeloDetalle.EstDatosFichero
    'Datos finales para generar el fichero
    Public EstDatosF As FicherosModeloDetalle.EstFinalDataFile
  End Class

  <Task()> Public Shared Function AltaDeclaracion(ByVal data As DataAltaDeclaracion, ByVal services As ServiceProvider) As Integer
    Dim oFicherosModeloDeclaracion As New FicherosModeloDeclaracion
    Dim dsDatos As DataTable
    Dim oFil As New Filter

    ' The same type, name and path mean the same file was generated again, so its existing
    ' register row is reused instead of adding another.
    oFil.Add("IDTipoFichero", FilterOperator.Equal, data.EstDatosF.IDTipoFichero)
    oFil.Add("NombreFichero", FilterOperator.Equal, data.EstDatos.StrFichero)
    oFil.Add("RutaFichero", FilterOperator.Equal, data.EstDatos.StrRutaFichero)
    dsDatos = oFicherosModeloDeclaracion.Filter(oFil)

    ' Only the first matching row is changed. Ejercicio, Mes, Trimestre, TextoTrimestre and Filtro
    ' are written only on insert and stay as first stored.
    If dsDatos.Rows.Count > 0 Then
      'ACTUALIZAR
      dsDatos.Rows(0)("FechaDeclaracion") = Today.Date
      dsDatos.Rows(0)("CodAdmon") = data.EstDatosF.CodAdmon
      ' An empty NumDecla leaves the stored number in place rather than clearing it.
      If Length(data.EstDatos.NumDecla) > 0 Then dsDatos.Rows(0)("NumDecla") = data.EstDatos.NumDecla
      dsDatos.Rows(0)("DeclaComp") = IIf(Length(data.EStDatosF.DeclaComplemen) > 0, True, False)
      dsDatos.Rows(0)("DeclaSust") = IIf(Length(data.EStDatosF.DeclaSustit) > 0, True, False)
      ' Values equal to Nothing, which is the default of their type, are skipped, so the column
      ' keeps its previous content.
      If Not data.EstDatosF.AñoDeclaracionIVA = Nothing Then dsDatos.Rows(0)("AñoDeclaracionIVA") = data.EstDatosF.AñoDeclaracionIVA
      If Not data.EstDatosF.NDeclaracionIVA = Nothing Then dsDatos.Rows(0)("NDeclaracionIVA") = data.EStDatosF.NDeclaracionIVA
      ' Empty dates and Date.MinValue are both treated as "no date" and leave the column
      ' untouched.
      If Length(data.EstDatosF.FechaDesde) > 0 AndAlso data.EstDatosF.FechaDesde <> Date.MinValue Then dsDatos.Rows(0)("FechaDesde") = data.EStDatosF.FechaDesde
      If Length(data.EstDatosF.FechaHasta) > 0 AndAlso data.EstDatosF.FechaHasta <> Date.MinValue Then dsDatos.Rows(0)("FechaHasta") = data.EStDatosF.FechaHasta
    Else
      'INSERTAR
      Dim dRowDatosG As DataRow

      dRowDatosG = dsDatos.NewRow
      ' The key is set here rather than left to AsignarClavePrimaria so that it can be read back
      ' from the row after saving.
      dRowDatosG("IDDeclaracion") = AdminData.GetAutoNumeric
      dRowDatosG("IDTipoFichero") = data.EstDatosF.IDTipoFichero
      dRowDatosG("FechaDeclaracion") = Today.Date
      dRowDatosG("Ejercicio") = data.EstDatosF.Año
      If Length(data.EstDatosF.Mes) > 0 AndAlso data.EStDatosF.Mes <> 0 Then dRowDatosG("Mes") = data.EstDatosF.Mes
      If Length(data.EstDatosF.Trimestre) > 0 AndAlso data.EStDatosF.Trimestre <> 0 Then dRowDatosG("Trimestre") = data.EstDatosF.Trimestre
      dRowDatosG("NombreFichero") = data.EstDatos.StrFichero
      dRowDatosG("RutaFichero") = data.EstDatos.StrRutaFichero
      dRowDatosG("TextoTrimestre") = data.EstDatosF.TextoTrimestre
      dRowDatosG("CodAdmon") = data.EstDatosF.CodAdmon
      If Not data.EstDatosF.AñoDeclaracionIVA = Nothing Then dRowDatosG("AñoDeclaracionIVA") = data.EstDatosF.AñoDeclaracionIVA
      If Not data.EstDatosF.NDeclaracionIVA = Nothing Then dRowDatosG("NDeclaracionIVA") = data.EStDatosF.NDeclaracionIVA
      If Length(data.EstDatosF.FechaDesde) > 0 AndAlso data.EstDatosF.FechaDesde <> Date.MinValue Then dRowDatosG("FechaDesde") = data.EStDatosF.FechaDesde
      If Length(data.EstDatosF.FechaHasta) > 0 AndAlso data.EstDatosF.FechaHasta <> Date.MinValue Then dRowDatosG("FechaHasta") = data.EStDatosF.FechaHasta
      ' The invoice filter is stored only when it has at least one item.
      If Not data.EstDatosF.FiltroFacturae Is Nothing AndAlso data.EStDatosF.FiltroFacturae.Count > 0 Then dRowDatosG("Filtro") = AdminData.ComposeFilter(data.EstDatosF.FiltroFacturae)
      If Length(data.EStDatos.NumDecla) > 0 Then dRowDatosG("NumDecla") = data.EStDatos.NumDecla
      dsDatos.Rows.Add(dRowDatosG)
    End If

    ' The register row is saved first so the result lines written next refer to an existing
    ' declaration.
    oFicherosModeloDeclaracion.Update(dsDatos)

    Dim DatosGuardar As New DataGuardarDatosDeclaracion
    DatosGuardar.EstDatos = data.EStDatos
    DatosGuardar.EstDatosF = data.EstDatosF
    ' Rows(0) is right in both branches: it is the updated row, or the only row because the filter
    ' returned none.
    DatosGuardar.IDDeclaracion = dsDatos.Rows(0)("IDDeclaracion")
    ProcessServer.ExecuteTask(Of DataGuardarDatosDeclaracion)(AddressOf GuardarDatosDeclaracion, DatosGuardar, services)
    Return dsDatos.Rows(0)("IDDeclaracion")
  End Function

#End Region

#Region " Datos para guardar Declaración "

  <Serializable()>
  Public Class DataGuardarDatosDeclaracion
    Inherits FicherosModeloDeclaracion.DataAltaDeclaracion
    ''' <summary>
    ''' The declaration whose result lines are rebuilt or refreshed.
    ''' </summary>
    Public IDDeclaracion As Integer
  End Class

  <Task()> Public Shared Sub GuardarDatosDeclaracion(ByVal data As DataGuardarDatosDeclaracion, ByVal services As ServiceProvider)

    ' When DeclararResultadoTabla is false, the result lines are regenerated from scratch.
    ' Otherwise only the declared values of the stored lines are overwritten.
    If Not data.EstDatosF.DeclararResultadoTabla Then
      ' The old lines are deleted even if no new ones follow, so an empty Log leaves the
      ' declaration with no result lines.
      AdminData.Execute("DELETE tbFicherosModeloResultado WHERE IDDeclaracion = " & data.IDDeclaracion, ExecuteCommand.NoAction, False)

      If Not data.EstDatos.Log Is Nothing AndAlso data.EstDatos.Log.List.Count > 0 Then 'existe el objeto Log

        'Obtenemos los datos del detalle del fichero
        Dim dtDetalleFicheroResultado As DataTable = New FicherosModeloDetalle().Filter(New StringFilterItem("IDTipoFichero", data.EstDatos.IDFichero))

        'Si existen campos en la tabla de detalle de fichero, se insertan datos
        If dtDetalleFicheroResultado.Rows.Count > 0 Then

          'Cargamos los datos de la tabla de Resultados del fichero
          Dim dtResultados As DataTable = New FicherosModeloResultado().Filter(New NoRowsFilterItem)

          'Transponemos los datos de tbFicherosModeloDetalle a tbFicherosModeloResultado
          For Each rowMovDetalleFichero As DataRow In dtDetalleFicheroResultado.Rows
            Dim rowResultado As DataRow
            ' One result line is created per detail row of the layout, copying every column whose
            ' name exists in both tables.
            rowResultado = dtResultados.NewRow

            For Each c As DataColumn In dtDetalleFicheroResultado.Columns
              If dtResultados.Columns.Contains(c.ColumnName) Then
                rowResultado(c.ColumnName) = rowMovDetalleFichero(c.ColumnName)
              End If
            Next

            ' Each line gets a new ID and is tied to the declaration, whatever ID columns the
            ' detail row supplied.
            rowResultado("IDLineaDeclaracion") = AdminData.GetAutoNumeric
            rowResultado("IDDeclaracion") = data.IDDeclaracion
            dtResultados.Rows.Add(rowResultado)

          Next

          'Rellenamos los datos de la columna de Valores del fichero en la Tabla de Resultados
          For Each log As DataFicheroTextoInfo In data.EstDatos.Log.List

            ' A log entry is matched to its line by page, number and position. Entries with no
            ' matching line are ignored, and only the first match is filled.
            Dim row As DataRow = (From x As DataRow In dtResultados _
                                  Where x("Pagina") = log.Pagina AndAlso x("Numero") = log.Numero AndAlso x("Posicion") = log.Posicion _
                                  Select x).FirstOrDefault

            If Not row Is Nothing Then
              ' On a fresh build, the calculated and declared values start out identical, each
              ' formatted by a separate call to AplicarFormatoCampo.
              row("ValorCalculado") = ProcessServer.ExecuteTask(Of DataFicheroTextoInfo, String)(AddressOf AplicarFormatoCampo, log, services)
              row("ValorDeclarado") = ProcessServer.ExecuteTask(Of DataFicheroTextoInfo, String)(AddressOf AplicarFormatoCampo, log, services)
            End If

          Next
          ' This save is reached only when the layout had detail rows.
          BusinessHelper.UpdateTable(dtResultados)
        End If
      End If
    Else
      ' Reloads the stored lines so that ValorCalculado from the original build is kept and only
      ' ValorDeclarado is replaced.
      Dim dtResultados As DataTable = New FicherosModeloResultado().Filter(New NumberFilterItem("IDDeclaracion", data.IDDeclaracion))

      If dtResultados.Rows.Count > 0 AndAlso Not data.EstDatos.Log Is Nothing Then
        'Rellenamos los datos de la columna de Valores del fichero en la Tabla de Resultados
        For Each log As DataFicheroTextoInfo In data.EstDatos.Log.List

          Dim row As DataRow = (From x As DataRow In dtResultados _
                                Where x("Pagina") = log.Pagina AndAlso x("Numero") = log.Numero AndAlso x("Posicion") = log.Posicion _
                                Select x).FirstOrDefault

          If Not row Is Nothing Then
            row("ValorDeclarado") = ProcessServer.ExecuteTask(Of DataFicheroTextoInfo, String)(AddressOf AplicarFormatoCampo, log, services)
          End If

        Next
      End If

      ' Runs even when nothing was loaded or changed.
      BusinessHelper.UpdateTable(dtResultados)
    End If

  End Sub

#End Region

  ''' <summary>
  ''' Returns the raw value unchanged when it is empty or its type has no case below. Numeric
  ''' results use Format "N2", so decimal and group separators follow the current culture.
  ''' </summary>
  <Task()> Public Shared Function AplicarFormatoCampo(ByVal data As DataFicheroTextoInfo, ByVal services As ServiceProvider) As String
    Dim ValorDevolver As String = data.Valor

    If Length(ValorDevolver) <> 0 Then
      Select Case data.TipoDato

        Case EnumTipoCampoDeclaracion.TipoTexto, EnumTipoCampoDeclaracion.TipoCodigoPostal
          'Si es texto, quitamos espacios por delante y detrás
          ValorDevolver = Trim(data.Valor)

        ' Without a DividirPor divisor, money, signed numeric and percentage values are returned
        ' as read, with no formatting.
        Case EnumTipoCampoDeclaracion.TipoMoneda, EnumTipoCampoDeclaracion.TipoNumericoSigno, EnumTipoCampoDeclaracion.TipoPorcentaje
          'Si esta dividir por, lo división
          If Length(data.DividirPor) > 0 Then
            'Si es negativo, se pone un "N" delante del número.
            If Mid(data.Valor, 1, 1) = "N" Then
              ValorDevolver = (-Mid(data.Valor, 2)) / CDbl(data.DividirPor)
            Else
              ValorDevolver = (ValorDevolver) / CDbl(data.DividirPor)
            End If

            ValorDevolver = Format(CDbl(ValorDevolver), "N2")
          End If

        ' Unlike the money case, formatting happens even without a divisor, so the raw value must
        ' then convert to Double.
        Case Is = EnumTipoCampoDeclaracion.NumericoSignoEspecial
          ' Length is used as a Boolean here, so any non-empty divisor enables the division.
          If Length(data.DividirPor) Then
            'Si es positivo, se pone un "+" delante del número, si es negativo, se pone un "-" delante del número, si es 0, se pone un "0".
            If Mid(data.Valor, 1, 1) = "+" Then
              ValorDevolver = CDbl(Mid(data.Valor, 2)) / CDbl(data.DividirPor)
            ElseIf Mid(data.Valor, 1, 1) = "-" Then
              ValorDevolver = CDbl(-Mid(data.Valor, 2)) / CDbl(data.DividirPor)
            Else
              ' Any value without a leading "+" or "-", including an unsigned number, becomes 0.
              ' For example, "+000500" / "100" gives "5.00", while "000500" gives "0.00".
              ValorDevolver = 0
            End If
          End If
          ValorDevolver = Format(CDbl(ValorDevolver), "N2")

        Case Is = EnumTipoCampoDeclaracion.TipoDecimal
          If Length(data.DividirPor) Then
            'Si es negativo, se pone un "-" delante del número.
            If Mid(data.Valor, 1, 1) = "-" Then
              ValorDevolver = CDbl(-Mid(data.Valor, 2)) / CDbl(data.DividirPor)
            Else
              ValorDevolver = CDbl(data.Valor) / CDbl(data.DividirPor)
            End If
          End If
          ValorDevolver = Format(CDbl(ValorDevolver), "N2")

      End Select
    End If

    Return ValorDevolver
  End Function


#Region " Recuperar Datos Fichero"

  ''' <summary>
  ''' Identifies the layout and the declaration whose stored data is requested.
  ''' </summary>
  <Serializable()> Public Class DataRecuperarDatosDeclaracion
    Public IDTipoFichero As String
    Public IDDeclaracion As Integer

    Public Sub New(ByVal IDTipoFichero As String, ByVal IDDeclaracion As Integer)
      Me.IDTipoFichero = IDTipoFichero
      Me.IDDeclaracion = IDDeclaracion
    End Sub

  End Class

  <Task()> Public Shared Function RecuperarDatosDeclaracion(ByVal data As DataRecuperarDatosDeclaracion, ByVal services As ServiceProvider) As DataTable
    Dim dt As DataTable = Nothing

    ' Saved results for this declaration are tried first.
    dt = AdminData.Execute("spDatosFicheroDeclaracionResultado", False, data.IDTipoFichero, data.IDDeclaracion)

    ' With no saved results, the bare layout is returned instead, with an added ValorFichero
    ' column so the caller has somewhere to put values. The two result shapes therefore differ in
    ' columns.
    If dt.Rows.Count = 0 Then
      dt = AdminData.Execute("spDatosFicheroDeclaracion", False, data.IDTipoFichero)

      'Añadimos una columna para poder asignar datos
      dt.Columns.Add("ValorFichero", GetType(Object))
    End If

    Return dt
  End Function

#End Region

End Class
