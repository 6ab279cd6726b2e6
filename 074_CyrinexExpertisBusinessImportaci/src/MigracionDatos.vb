Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data.SqlClient
Imports System.Linq
Imports Cyrinex.Expertis.Engine


''' <summary>
''' Every public method is a static task that takes a ServiceProvider as its last argument, and the
''' tasks call one another through ProcessServer.ExecuteTask rather than directly. The nested
''' classes carry parameters for those tasks, except ProcInfoRegistrosCabecera, which keeps state
''' across calls.
''' </summary>
<Transactional()> _
Public Class MigracionDatos
    Inherits ContextBoundObject
    ''' <summary>
    ''' Suffix of the per-field status columns that ValidarDatosMigracion adds to the imported data:
    ''' field IDArticulo gets IDArticulo_1, which is set to 0 on reset and to 1 by a validator that
    ''' rejects the value. The validators drop columns with this suffix when they list the real data
    ''' columns, so a source column whose name already ends in _1 is treated as a status column.
    ''' </summary>
    Const cnIDColumnsEstado As String = "_1"
    ''' <summary>
    ''' Suffix of the staging table name: table Articulo is staged in Articulo_TEMP. CreateTable,
    ''' GetDatosImportacion, DropTable and UpdateDatosTemporales all have to work with this same
    ''' name.
    ''' </summary>
    Const cnTEMP As String = "_TEMP"

#Region "Getters"

    ''' <summary>
    ''' Resolves a table name to the name of the entity that owns it, and callers pass that name to
    ''' BusinessHelper.CreateBusinessObject. An unknown table is reported through
    ''' ApplicationService.GenerateError with the table name as the message argument, and
    ''' String.Empty is returned only if that call comes back.
    ''' </summary>
    <Task()> Public Shared Function FindEntity(ByVal tabla As String, ByVal servcies As ServiceProvider) As String

        Dim infoEntidad As EntityInfo = AdminData.FindEntity(tabla)
        If Not infoEntidad Is Nothing Then
            Return infoEntidad.Name
        Else
            ApplicationService.GenerateError("La tabla '|' no existe.", tabla)
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Returns the related-field definitions, which are the rows of the view vCamposRelacionados
    ''' whose TablaRel column equals the given table.
    ''' </summary>
    <Task()> Public Shared Function GetColumnasRelacionadas(ByVal tabla As String, ByVal services As ServiceProvider) As DataTable
        Dim f As New Cyrinex.Expertis.Engine.Filter
        f.Add(New Cyrinex.Expertis.Engine.StringFilterItem("TablaRel", tabla))
        Return New DataEngine().Filter("vCamposRelacionados", f, , , , True)
    End Function

    ''' <summary>
    ''' Entry point that runs GetDatosImportacion through the task runner and returns its result
    ''' unchanged.
    ''' </summary>
    <Task()> Public Shared Function DatosImportacion(ByVal datos As ConfigDatosMigracion, ByVal services As ServiceProvider) As DataTable
        Return ProcessServer.ExecuteTask(Of ConfigDatosMigracion, DataTable)(AddressOf GetDatosImportacion, datos, services)

    End Function

    ''' <summary>
    ''' Stages the imported rows. CreateTable makes sure the staging table exists and returns an
    ''' empty table with its columns, CopyDatosTemporales fills that table in memory, and the rows
    ''' are then written to SQL and read back. The returned table therefore carries the
    ''' IDImportacionDatos values given by the identity column and NoMigrado at its default of 0.
    ''' </summary>
    <Task()> Public Shared Function GetDatosImportacion(ByVal datos As ConfigDatosMigracion, ByVal services As ServiceProvider) As DataTable

        Dim dt As DataTable = ProcessServer.ExecuteTask(Of ConfigDatosMigracion, DataTable)(AddressOf CreateTable, datos, services)
        Dim info As New ConfigDatosTemporales

        info.ConfigDatos = datos
        info.dtDatosImportacion = dt
        ProcessServer.ExecuteTask(Of ConfigDatosTemporales)(AddressOf CopyDatosTemporales, info, services)

        ' UpdateDatosTemporales builds its SELECT from the table name, so the name has to be the
        ' SQL staging table's name before that task runs.
        dt.TableName = datos.Tabla & cnTEMP
        info.dtDatosImportacion.TableName = dt.TableName

        ' The staging table is created only when it is missing, so rows from an earlier import of
        ' the same table may still be in it. Truncating before the insert leaves only this
        ' import's rows and also restarts the IDImportacionDatos identity counter.
        AdminData.Execute("TRUNCATE TABLE " & dt.TableName)
        ' Each row reaches the adapter in Added state, because CompletarDatosExcel ends with
        ' SetAdded, so the update issues one INSERT per row.
        ProcessServer.ExecuteTask(Of DataTable, DataTable)(AddressOf UpdateDatosTemporales, info.dtDatosImportacion, services)

        ' Reads the whole staging table back through the data engine, including the identity
        ' values that the inserts generated.
        Return New DataEngine().Filter(dt.TableName)
    End Function

    ''' <summary>
    ''' Parameter carrier for ADDColumns: the template rows, the staging table name (used in a
    ''' constraint name), and the table whose columns decide which template fields become staging
    ''' columns.
    ''' </summary>
    <Serializable()> _
    Public Class infoADDColumns
        Public dtPlantilla As DataTable
        Public tablaTemp As String
        Public dtColumnas As DataTable

        Public Sub New()

        End Sub

        Public Sub New(ByVal dtPlantilla As DataTable, ByVal tablaTemp As String, ByVal dtColumnas As DataTable)
            Me.dtPlantilla = dtPlantilla
            Me.tablaTemp = tablaTemp
            Me.dtColumnas = dtColumnas
        End Sub
    End Class


    ''' <summary>
    ''' Builds and runs one SQL batch that creates the staging table only if no user table of that
    ''' name exists, then returns the staging table with no rows so that callers get its columns.
    ''' Returns Nothing when Tabla is empty or the template has no rows for it. Because an existing
    ''' table is left as it is, a staging table created from an older template keeps its old columns
    ''' until DropTable removes it.
    ''' </summary>
    <Task()> Public Shared Function CreateTable(ByVal datos As ConfigDatosMigracion, ByVal services As ServiceProvider) As DataTable
        Dim dtPantilla As DataTable
        Dim strSQL As String
        Dim tablaTemp As String

        If Length(datos.Tabla) > 0 Then
            ' Template rows ordered by Orden, so the CREATE TABLE lists the fields in template
            ' order after the three control columns.
            dtPantilla = New CamposTablasImportacionDatos().Filter(New StringFilterItem("Tabla", datos.Tabla), "Orden")
            If Not dtPantilla Is Nothing AndAlso dtPantilla.Rows.Count > 0 Then
                tablaTemp = datos.Tabla & cnTEMP

                ' For table X the batch reads: if not exists (… X_TEMP …) BEGIN CREATE TABLE
                ' X_TEMP (columns) ALTER TABLE [X_TEMP] … PRIMARY KEY … END. The primary key is
                ' therefore added only in the same step that creates the table.
                strSQL = "if not exists (select * from sysobjects where id = object_id(N'[" & tablaTemp & "]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)"
                strSQL &= vbCrLf & "BEGIN " & vbCrLf
                strSQL &= "CREATE TABLE " & tablaTemp

                'Creando las columnas
                If Not dtPantilla Is Nothing AndAlso dtPantilla.Rows.Count > 0 Then
                    Dim oinfo As New infoADDColumns(dtPantilla, tablaTemp, datos.dtColumnas)
                    strSQL &= ProcessServer.ExecuteTask(Of infoADDColumns, String)(AddressOf ADDColumns, oinfo, services)
                    strSQL &= vbCrLf & ProcessServer.ExecuteTask(Of String, String)(AddressOf ADDPrimaryKey, tablaTemp, services)
                    strSQL &= vbCrLf & "END"
                End If

                AdminData.Execute(strSQL)

                ' The table name here must match the table created above, since
                ' CopyDatosTemporales creates its rows from the columns of the returned table.
                Return New DataEngine().Filter(datos.Tabla & cnTEMP, New Cyrinex.Expertis.Engine.NoRowsFilterItem)
            Else
                Return Nothing
            End If

        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the column list of the CREATE TABLE, in parentheses. It starts with three control
    ''' columns: the identity key IDImportacionDatos, NoMigrado (bit, default 0, constraint
    ''' DF_&lt;table&gt;_Error) and Errores. Each template field is then added with its SQL type
    ''' when dtColumnas is Nothing or has a column of that name. Example: a string field Nombre with
    ''' Longitud 40 adds [Nombre] [varchar] (40) NULL, and a numeric field becomes Numeric (23,8).
    ''' </summary>
    <Task()> Public Shared Function ADDColumns(ByVal data As infoADDColumns, ByVal services As ServiceProvider) As String
        Dim strColumnas As String = "("
        Dim Lista As List(Of DataRow)
        Dim esta As Boolean
        'Insertamos las columnas de Control del Registro
        strColumnas = strColumnas & "[IDImportacionDatos] int NOT NULL IDENTITY (1, 1)," 'PK
        strColumnas = strColumnas & "[NoMigrado] bit NOT NULL CONSTRAINT DF_" & data.tablaTemp & "_Error DEFAULT 0," 'Error. False por defecto
        strColumnas = strColumnas & "[Errores] Text NULL," 'Errores

        Lista = (From c In data.dtPlantilla Select (c)).ToList


        ' The count is used as a condition, so any non-zero count enters the loop.
        If Not Lista Is Nothing AndAlso Lista.Count Then
            For Each c As DataRow In Lista
                esta = True
                If Not data.dtColumnas Is Nothing Then
                    ' DataColumnCollection.Contains ignores letter case, so a source column named
                    ' nombre admits the template field Nombre.
                    esta = data.dtColumnas.Columns.Contains(c("Campo"))
                End If

                If esta Then
                    strColumnas = strColumnas & "[" & c("Campo") & "]"
                    Select Case CType(c("TipoCampo"), enumTipoCampo)
                        Case enumTipoCampo.TipoBit
                            strColumnas = strColumnas & " [Bit] NULL,"
                        Case enumTipoCampo.TipoNumeric
                            strColumnas = strColumnas & " [Numeric] (23,8) NULL,"
                        Case enumTipoCampo.TipoDate
                            strColumnas = strColumnas & " [DateTime] NULL,"
                        Case enumTipoCampo.TipoInteger
                            strColumnas = strColumnas & " [int] NULL,"
                        Case enumTipoCampo.TipoString
                            strColumnas = strColumnas & " [varchar] (" & c("Longitud") & ") NULL,"
                        Case enumTipoCampo.TipoNCadena
                            strColumnas = strColumnas & " [nvarchar] (" & c("Longitud") & ") NULL,"
                        Case enumTipoCampo.TipoText
                            strColumnas = strColumnas & " [Text] NULL,"
                        Case enumTipoCampo.TipoNText
                            strColumnas = strColumnas & " [NText] NULL,"
                        Case enumTipoCampo.TipoGuid
                            strColumnas = strColumnas & " [uniqueidentifier] NULL,"
                        Case enumTipoCampo.TipoImage
                            strColumnas = strColumnas & " [Image] NULL,"
                    End Select
                End If
            Next
        End If

        ' Every appended column ends with a comma, so dropping the last character removes the
        ' trailing comma before the closing parenthesis. With no template fields admitted, only
        ' the three control columns remain.
        strColumnas = Left(strColumnas, Len(strColumnas) - 1)
        strColumnas = strColumnas & ")"
        Return strColumnas
    End Function

    ''' <summary>
    ''' Returns the ALTER TABLE that makes IDImportacionDatos the clustered primary key, named
    ''' PK_&lt;table&gt;. WITH NOCHECK skips checking existing rows, and a table created in the same
    ''' batch has none.
    ''' </summary>
    <Task()> Public Shared Function ADDPrimaryKey(ByVal tablaTemp As String, ByVal services As ServiceProvider) As String
        Dim strColumnas As String

        strColumnas = " ALTER TABLE [" & tablaTemp & "] WITH NOCHECK ADD"
        strColumnas = strColumnas & vbCrLf & " CONSTRAINT [PK_" & tablaTemp & "] PRIMARY KEY CLUSTERED"
        strColumnas = strColumnas & vbCrLf & "([IDImportacionDatos])"

        Return strColumnas
    End Function

    ''' <summary>
    ''' Drops &lt;tabla&gt;_TEMP when it exists as a user table and does nothing otherwise, so it
    ''' can be called even if the staging table was never created. It takes the base table name, not
    ''' the staging name.
    ''' </summary>
    <Task()> Public Shared Sub DropTable(ByVal tabla As String, ByVal services As ServiceProvider)
        Dim strSQL As String
        strSQL = "if exists (select * from sysobjects where id = object_id(N'[" & tabla & "_TEMP]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)"
        strSQL &= vbCrLf & "BEGIN " & vbCrLf
        strSQL &= "DROP TABLE " & tabla & cnTEMP
        strSQL &= vbCrLf & "END"

        AdminData.Execute(strSQL)
    End Sub


    ''' <summary>
    ''' Parameter carrier for the row-completion tasks. dtPlantilla is the template, drOrigen the
    ''' imported row, drDestino the staging row being filled, Entity the business object whose rules
    ''' are applied (Nothing unless some template field has AplicarBR set), and EntidadInfo the
    ''' parent description.
    ''' </summary>
    Public Class DataCompletarDatos
        Public dtPlantilla As DataTable
        ''' <summary>
        ''' Replaced by the row that ApplyBusinessRule returns, so the later steps of the same task
        ''' work on that row.
        ''' </summary>
        Public drDestino As DataRow
        Public drOrigen As DataRow
        Public Entity As BusinessHelper
        Public EntidadInfo As DataEntidadHija
        Public Sub New(ByVal dtPlantilla As DataTable, ByVal drDestino As DataRow, ByVal drOrigen As DataRow, ByVal Entity As BusinessHelper, ByVal EntidadInfo As DataEntidadHija)
            Me.dtPlantilla = dtPlantilla
            Me.drDestino = drDestino
            Me.drOrigen = drOrigen
            Me.Entity = Entity
            Me.EntidadInfo = EntidadInfo
        End Sub
    End Class

    ''' <summary>
    ''' Cache of parent (header) rows, keyed by the values of their relation fields and shared
    ''' through the ServiceProvider by GetRegistroPadre and GetRegistroPadreRelacion. Keys come from
    ''' GetKey for two values and from GetKeyArray for a list of values, and both key formats go
    ''' into the same dictionary.
    ''' </summary>
    Public Class ProcInfoRegistrosCabecera
        ''' <summary>
        ''' The Dictionary uses the default ordinal string comparer, so Option Compare Text does not
        ''' make key lookups case-insensitive.
        ''' </summary>
        Protected List As New Dictionary(Of String, DataRow)

        Public Sub Clear()
            Me.List.Clear()
        End Sub

        Public Sub ClearCabecera(ByVal ValorCampo1 As String, ByVal ValorCampo2 As String)
            Dim keyCabecera As String = Me.GetKey(ValorCampo1, ValorCampo2)
            Me.List.Remove(keyCabecera)
        End Sub

        ''' <summary>
        ''' Ignores an empty key and keeps the first row stored under a key; a later row with the
        ''' same key is dropped without an error.
        ''' </summary>
        Public Sub AddCabecera(ByVal ValorCampo1 As String, ByVal ValorCampo2 As String, ByVal dr As DataRow)
            Dim keyCabecera As String = Me.GetKey(ValorCampo1, ValorCampo2)
            If Length(keyCabecera) > 0 AndAlso Not Me.List.ContainsKey(keyCabecera) Then
                Me.List.Add(keyCabecera, dr)
            End If
        End Sub

        Public Sub AddCabeceraArray(ByVal ValorCampo1() As String, ByVal dr As DataRow)
            Dim keyCabecera As String = Me.GetKeyArray(ValorCampo1)
            If Length(keyCabecera) > 0 AndAlso Not Me.List.ContainsKey(keyCabecera) Then
                Me.List.Add(keyCabecera, dr)
            End If
        End Sub

        ''' <summary>
        ''' Returns False for an empty key, since ret keeps its default value.
        ''' </summary>
        Public Function ContainsKey(ByVal ValorCampo1 As String, ByVal ValorCampo2 As String) As Boolean
            Dim ret As Boolean
            Dim keyCabecera As String = Me.GetKey(ValorCampo1, ValorCampo2)
            If Length(keyCabecera) > 0 Then
                ret = Me.List.ContainsKey(keyCabecera)
            Else

            End If

            Return ret
        End Function

        Public Function GetRegistroCabecera(ByVal ValorCampo1 As String, ByVal ValorCampo2 As String) As DataRow
            Dim result As DataRow
            Dim keyCabecera As String = Me.GetKey(ValorCampo1, ValorCampo2)
            If Length(keyCabecera) > 0 AndAlso Me.List.ContainsKey(keyCabecera) Then
                result = Me.List.Item(keyCabecera)
            Else

            End If

            Return result
        End Function

        ''' <summary>
        ''' Builds ValorCampo1 alone, or ValorCampo1/ValorCampo2 when the second value is non-empty.
        ''' Values A001 and 3 give A001/3, and values A001 and empty give A001. Appending
        ''' String.Empty turns a Nothing value into an empty string.
        ''' </summary>
        Private Function GetKey(ByVal ValorCampo1 As String, ByVal ValorCampo2 As String) As String
            Dim Ret As String
            Dim key As String = "/"

            Ret = ValorCampo1 & String.Empty

            If Length(ValorCampo2) > 0 Then
                Ret = Ret & key & ValorCampo2 & String.Empty
            End If

            Ret.ToLower()
            Return Ret
        End Function

        Public Function GetRegistroCabeceraArray(ByVal ValorCampo1() As String) As DataRow
            Dim result As DataRow
            Dim keyCabecera As String = Me.GetKeyArray(ValorCampo1)
            If Length(keyCabecera) > 0 AndAlso Me.List.ContainsKey(keyCabecera) Then
                result = Me.List.Item(keyCabecera)
            Else

            End If

            Return result
        End Function

        ''' <summary>
        ''' Joins the values with / and lower-cases the result. The separator is added only after a
        ''' non-empty prefix, so leading empty values disappear: {A, B} gives a/b, {empty, B} gives
        ''' b, and {A, empty, C} gives a//c.
        ''' </summary>
        Private Function GetKeyArray(ByVal ValorCampo1() As String) As String
            Dim Ret As String
            Dim key As String = "/"

            Ret = String.Empty

            For Each v As String In ValorCampo1
                If Length(Ret) > 0 Then
                    Ret &= "/"
                End If
                Ret &= v
            Next

            Return Ret.ToLower()
        End Function
    End Class

    ''' <summary>
    ''' Describes whether an import table is a child of another entity, as ComprobarEntidadHija
    ''' reads it: the parent table and entity, up to two relation fields, and the parent's
    ''' primary-key table. The column names of that key table are the fields copied from the parent
    ''' row.
    ''' </summary>
    Public Class DataEntidadHija
        Public EsHija As Boolean
        Public TablaPadre As String
        Public EntidadPadre As String
        Public CampoRelacion1 As String
        Public CampoRelacion2 As String
        Public PrimaryKeyPadre As DataTable

        ''' <summary>
        ''' Empty names leave the fields at Nothing, and callers test these fields with Length.
        ''' </summary>
        Public Sub New(ByVal EsHija As Boolean, Optional ByVal TablaPadre As String = Nothing, Optional ByVal CampoRelacion1 As String = Nothing, Optional ByVal CampoRelacion2 As String = Nothing)
            Me.EsHija = EsHija
            If Length(TablaPadre) > 0 Then
                Me.TablaPadre = TablaPadre
            End If
            If Length(CampoRelacion1) > 0 Then
                Me.CampoRelacion1 = CampoRelacion1
            End If
            If Length(CampoRelacion2) > 0 Then
                Me.CampoRelacion2 = CampoRelacion2
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Parameter carrier for GetRegistroPadre: the parent description and the imported row that
    ''' holds the relation values.
    ''' </summary>
    Public Class DataGetRegistroPadre
        Public Entidad As DataEntidadHija
        Public Row As DataRow

        Public Sub New(ByVal Entidad As DataEntidadHija, ByVal Row As DataRow)
            Me.Entidad = Entidad
            Me.Row = Row
        End Sub
    End Class

    ''' <summary>
    ''' Adds the child table name, which GetRegistroPadreRelacion needs in order to read the
    ''' relation columns from vTablasRelacionadas.
    ''' </summary>
    Public Class DataGetRegistroPadreRelacion
        Inherits DataGetRegistroPadre
        Public TablaHija As String

        Public Sub New(ByVal Entidad As DataEntidadHija, ByVal Row As DataRow, ByVal TablaHija As String)
            MyBase.New(Entidad, Row)
            Me.TablaHija = TablaHija
        End Sub
    End Class

    ''' <summary>
    ''' Fills the in-memory staging table with one new row per imported row, in source order. Each
    ''' row first gets the imported values from CompletarDatosExcel; in new-data mode it then gets
    ''' template defaults for its empty fields and the parent's key values. The template, the entity
    ''' name and the parent description are resolved once before the loop and shared by all rows.
    ''' </summary>
    <Task()> Public Shared Sub CopyDatosTemporales(ByVal datosConfig As ConfigDatosTemporales, ByVal services As ServiceProvider)

        ' Only Tabla, dtDatos and Tipo are taken from the caller's configuration.
        Dim oConfig As New ConfigDatosMigracion(datosConfig.ConfigDatos.Tabla, datosConfig.ConfigDatos.dtDatos, datosConfig.ConfigDatos.Tipo)
        Dim tabla As String = oConfig.Tabla
        Dim dtDatos As DataTable = oConfig.dtDatos
        Dim dtPlantilla As DataTable = New CamposTablasImportacionDatos().Filter(New StringFilterItem("Tabla", tabla))
        Dim entidad As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf FindEntity, tabla, services)
        Dim EntidadInfo As DataEntidadHija = ProcessServer.ExecuteTask(Of String, DataEntidadHija)(AddressOf ComprobarEntidadHija, tabla, services)
        ' Counts the template fields with AplicarBR set. The business object is created only when
        ' the count is above zero, and CompletarDatosExcel calls Entity.ApplyBusinessRule only for
        ' such fields, so Entity can stay Nothing.
        Dim cntPkPadre As Integer = Aggregate c In dtPlantilla Where Not c.IsNull("AplicarBR") AndAlso c("AplicarBR") = True Into Count(CBool(c("AplicarBR")))

        Dim o As BusinessHelper
        If cntPkPadre > 0 Then
            o = BusinessHelper.CreateBusinessObject(entidad)
        End If

        If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
            Dim Lista As List(Of DataRow) = (From c In dtDatos Select (c)).ToList()
            For Each campo As DataRow In Lista

                Dim newRowTemp As DataRow
                ' The row is added to the staging table before it is filled, and
                ' CompletarDatosExcel later resets its state to Added.
                newRowTemp = datosConfig.dtDatosImportacion.NewRow()
                datosConfig.dtDatosImportacion.Rows.Add(newRowTemp)


                'Grabamos los datos del Control del Proceso del registro
                Dim oCompletarDatos As New DataCompletarDatos(dtPlantilla, newRowTemp, campo, o, EntidadInfo)
                ProcessServer.ExecuteTask(Of DataCompletarDatos)(AddressOf CompletarDatosExcel, oCompletarDatos, services)
                ' Defaults and parent keys are applied only when importing new records; in update
                ' mode only the imported values are staged.
                If oConfig.Tipo = ConfigDatosMigracion.TipoImportacion.NuevosDatos Then
                    ProcessServer.ExecuteTask(Of DataCompletarDatos)(AddressOf CompletarDatosConPlantilla, oCompletarDatos, services)

                    ' Runs after the defaults step, so when the parent is found, its value
                    ' overwrites any template default written into a parent-key column.
                    ProcessServer.ExecuteTask(Of DataCompletarDatos)(AddressOf CompletarEnlacePadre, oCompletarDatos, services)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes the template's default value (ValorPred) into each staging field that is still empty,
    ''' converting it by field type. For example, a numeric field with ValorPred 0 gets the Double
    ''' 0, and a date field gets CDate of the stored text. Fields already filled from the imported
    ''' data are kept, and GUID and image fields get no default.
    ''' </summary>
    <Task()> Public Shared Sub CompletarDatosConPlantilla(ByVal data As DataCompletarDatos, ByVal services As ServiceProvider)
        Dim campo As String
        Dim Lista As List(Of DataRow)

        If Not data.dtPlantilla Is Nothing AndAlso data.dtPlantilla.Rows.Count > 0 Then
            'Insertamos los datos restantes al DataRow para grabar en la BBDD
            Lista = (From c In data.dtPlantilla Where Not c.IsNull("ValorPred") OrElse c.IsNull("EsPK") Select (c)).ToList
            ' Template rows are selected when they have a ValorPred or no EsPK value. Rows without
            ' a ValorPred are then skipped by the ValorPred test below, so only actual defaults
            ' are written.
            If Not Lista Is Nothing AndAlso Lista.Count > 0 AndAlso Not data.drDestino Is Nothing Then
                For Each row As DataRow In Lista
                    'Comprobamos que exista el campo en la tabla de Importación, ya que la plantilla puede cambiar con  el tiempo.
                    campo = row("Campo")
                    If data.drDestino.Table.Columns.Contains(campo) Then
                        ' Length of the current value decides whether the field is empty, so a
                        ' value that came from the imported data is not replaced by the default.
                        If Length(data.drDestino.Item(campo)) = 0 AndAlso Not row.IsNull("ValorPred") Then
                            Select Case CType(row("TipoCampo"), enumTipoCampo)
                                Case enumTipoCampo.TipoBit
                                    data.drDestino.Item(campo) = CBool(row("ValorPred"))
                                Case enumTipoCampo.TipoNumeric
                                    data.drDestino.Item(campo) = CDbl(row("ValorPred"))
                                Case enumTipoCampo.TipoDate
                                    data.drDestino.Item(campo) = CDate(row("ValorPred"))
                                Case enumTipoCampo.TipoInteger
                                    data.drDestino.Item(campo) = CInt(row("ValorPred"))
                                Case enumTipoCampo.TipoString, enumTipoCampo.TipoText, enumTipoCampo.TipoNCadena, enumTipoCampo.TipoNText
                                    data.drDestino.Item(campo) = row("ValorPred")
                            End Select
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' For a child entity, looks up the parent row and copies each of the parent's primary-key
    ''' columns into the staging row; the staging table must have columns with those names. Nothing
    ''' changes when the parent is not found, the table is not a child, or no relation field is
    ''' configured.
    ''' </summary>
    <Task()> Public Shared Sub CompletarEnlacePadre(ByVal data As DataCompletarDatos, ByVal services As ServiceProvider)
        If data.EntidadInfo.EsHija Then
            Dim oParams As New DataGetRegistroPadre(data.EntidadInfo, data.drOrigen)
            Dim RegCabecera As DataRow = ProcessServer.ExecuteTask(Of DataGetRegistroPadre, DataRow)(AddressOf GetRegistroPadre, oParams, services)
            If Not RegCabecera Is Nothing Then
                For Each c As DataColumn In data.EntidadInfo.PrimaryKeyPadre.Columns
                    data.drDestino.Item(c.ColumnName) = RegCabecera.Item(c.ColumnName)
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies the imported values into the staging row, following the template in Orden order and
    ''' only for template fields that also appear as source columns (names compared upper-cased).
    ''' Each value is checked against its field type: strings are trimmed and must fit Longitud,
    ''' dates and numbers that do not parse become DBNull, and image fields are not copied. A child
    ''' row whose parent cannot be found gets no values at all, only its Added state.
    ''' </summary>
    <Task()> Public Shared Sub CompletarDatosExcel(ByVal data As DataCompletarDatos, ByVal services As ServiceProvider)

        ' The row's state is reset here and set to Added at the end, so after this task the row
        ' reads as a new row whatever edits were made in between.
        data.drDestino.AcceptChanges()

        Dim Lista As List(Of DataRow) = (From c In data.dtPlantilla Order By c("Orden") Select (c)).ToList()
        If Lista.Count = 0 Then
            Exit Sub
        End If

        Dim oBO As BusinessData = Nothing

        ' For a child entity the parent row is fetched first. Its key columns are copied into the
        ' staging row, and the row is wrapped in a BusinessData that is passed to business rules
        ' as context. For other entities oBO stays Nothing.
        If data.EntidadInfo.EsHija Then
            Dim oParams As New DataGetRegistroPadre(data.EntidadInfo, data.drOrigen)
            Dim RegCabecera As DataRow = ProcessServer.ExecuteTask(Of DataGetRegistroPadre, DataRow)(AddressOf GetRegistroPadre, oParams, services)
            If Not RegCabecera Is Nothing Then
                oBO = New BusinessData(RegCabecera)
                For Each c As DataColumn In data.EntidadInfo.PrimaryKeyPadre.Columns
                    data.drDestino.Item(c.ColumnName) = RegCabecera.Item(c.ColumnName)
                Next
            End If
        End If

        ' Skips all field copying when the table is a child and its parent was not found.
        If Not (data.EntidadInfo.EsHija AndAlso oBO Is Nothing) Then

            ' Column names of the imported row. The join below keeps only the template rows whose
            ' Campo matches one of these names, ignoring case, and keeps the Orden order of Lista.
            Dim ListaColumnesFields As List(Of String) = (From c In data.drOrigen.Table.Columns _
                                                      Select (CType(c, DataColumn).ColumnName)).Distinct.ToList()

            Dim ListaPlantilla As List(Of DataRow) = (From RegPlantilla As DataRow In Lista _
                                                      Join FieldExcel As String In ListaColumnesFields On UCase(RegPlantilla("Campo")) Equals _
                                                       UCase(FieldExcel) _
                                                      Select RegPlantilla).ToList()
            If ListaPlantilla.Count > 0 Then

                Dim valor As Object
                Dim cntLongitud As Integer
                Dim campo As String
                For Each drPlantilla As DataRow In ListaPlantilla
                    campo = drPlantilla("Campo")
                    ' Longitud is read for every field type but enforced only for string types.
                    cntLongitud = drPlantilla("Longitud")
                    valor = DBNull.Value
                    Select Case CType(drPlantilla("TipoCampo"), enumTipoCampo)
                        Case enumTipoCampo.TipoString, enumTipoCampo.TipoNCadena
                            If Length(data.drOrigen(campo)) <> 0 Then
                                ' Length is measured after trimming, so surrounding spaces do not
                                ' count. With Longitud 5, '  ABC  ' is accepted as ABC, while
                                ' 'ABCDEF' is reported through GenerateError with the field name
                                ' and the limit.
                                If Length(Trim(CStr(data.drOrigen(campo)))) > cntLongitud Then
                                    ApplicationService.GenerateError("Revise el fichero Excel. La longutud del campo '|' excede el máximo permitido (|) en algún registro.", campo, cntLongitud)
                                Else
                                    valor = Trim(CStr(data.drOrigen(campo)))
                                End If
                            End If
                        Case enumTipoCampo.TipoDate
                            If IsDate(data.drOrigen(campo)) Then
                                valor = data.drOrigen(campo)
                            End If
                        ' Bit fields go through the same IsNumeric test as numbers, so a value
                        ' must be numeric to be copied; anything else leaves the field as DBNull.
                        Case enumTipoCampo.TipoNumeric, enumTipoCampo.TipoInteger, enumTipoCampo.TipoBit
                            If IsNumeric(data.drOrigen(campo)) Then
                                valor = data.drOrigen(campo)
                            End If
                        Case enumTipoCampo.TipoGuid
                            If IsGUID(data.drOrigen(campo)) Then
                                valor = data.drOrigen(campo)
                            End If
                        ' Image fields keep valor as DBNull.Value.
                        Case enumTipoCampo.TipoImage
                        Case Else
                            If Length(data.drOrigen(campo)) <> 0 Then
                                valor = Trim(CStr(data.drOrigen(campo)))
                            End If
                    End Select


                    ' The value goes through the entity's business rule with the parent record as
                    ' context. The row the rule returns replaces drDestino. If the rule throws,
                    ' the exception is passed on to the caller.
                    If CBool(drPlantilla("AplicarBR")) Then
                        Try
                            data.drDestino = data.Entity.ApplyBusinessRule(campo, valor, data.drDestino, oBO)
                        Catch ex As Exception
                            Throw
                        End Try
                    Else
                        If Length(valor) Then
                            data.drDestino.Item(drPlantilla("Campo")) = valor
                        End If
                    End If

                Next
            End If
        End If
        ' SetAdded only accepts a row in Unchanged state, which is why AcceptChanges comes first.
        ' The result is an Added row with no original version, so the adapter in
        ' UpdateDatosTemporales inserts it rather than updating it.
        data.drDestino.AcceptChanges()
        data.drDestino.SetAdded()
    End Sub

    ''' <summary>
    ''' Decides whether the import table is a child by looking for a row of tbTablasImportacionDatos
    ''' whose TablaHija is this table; only the first such row is used. For a child, it resolves the
    ''' parent entity and takes a parent business object's primary-key table, whose columns name the
    ''' key fields copied from parent rows. Otherwise it returns a description with EsHija False and
    ''' nothing else set.
    ''' </summary>
    <Task()> Public Shared Function ComprobarEntidadHija(ByVal Tabla As String, ByVal services As ServiceProvider) As DataEntidadHija
        'Mirar si la tabla de importación es una entidad hija
        Dim RsCabecera As DataTable
        Dim objEntidadHija As DataEntidadHija
        Dim o As BusinessHelper
        RsCabecera = New DataEngine().Filter("tbTablasImportacionDatos", New StringFilterItem("TablaHija", Tabla))
        If RsCabecera.Rows.Count > 0 Then
            ' Nz turns a null relation field into Nothing, so it reaches the constructor as an
            ' empty value and the field is left at Nothing.
            objEntidadHija = New DataEntidadHija(True, CStr(RsCabecera.Rows(0).Item("Tabla")), CStr(Nz(RsCabecera.Rows(0).Item("CampoRelacion1"), Nothing)), CStr(Nz(RsCabecera.Rows(0).Item("CampoRelacion2"), Nothing)))

            objEntidadHija.EntidadPadre = ProcessServer.ExecuteTask(Of String, String)(AddressOf FindEntity, objEntidadHija.TablaPadre, services)

            o = BusinessHelper.CreateBusinessObject(objEntidadHija.EntidadPadre)
            objEntidadHija.PrimaryKeyPadre = o.PrimaryKeyTable

        Else
            objEntidadHija = New DataEntidadHija(False)
        End If

        Return objEntidadHija
    End Function

    ''' <summary>
    ''' Finds the parent row of an imported child row by its relation field values, first in the
    ''' shared cache and then in the database through the parent entity's business object. Example:
    ''' CampoRelacion1 value A001 and CampoRelacion2 value 3 give the key A001/3; on a cache miss
    ''' the parent entity is filtered on both fields, and the first row found is cached and
    ''' returned. Returns Nothing when the table is not a child, has no CampoRelacion1, or no parent
    ''' matches; a parent that is not found is not cached, so it is queried again for the next row.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPadre(ByVal data As DataGetRegistroPadre, ByVal services As ServiceProvider) As DataRow
        If data.Entidad.EsHija AndAlso Length(data.Entidad.CampoRelacion1) > 0 Then

            ' Requires the ServiceProvider to hold a ProcInfoRegistrosCabecera instance. Getting
            ' the same instance on each call is what lets one import reuse the parents it has
            ' already found.
            Dim InfoRegPadre As ProcInfoRegistrosCabecera = services.GetService(Of ProcInfoRegistrosCabecera)()
            Dim rPadre As DataRow
            Dim ValorCampo1 As String = data.Row(data.Entidad.CampoRelacion1) & String.Empty
            Dim ValorCampo2 As String = String.Empty

            If Length(data.Entidad.CampoRelacion2) > 0 Then
                ValorCampo2 = data.Row(data.Entidad.CampoRelacion2) & String.Empty
            End If

            rPadre = InfoRegPadre.GetRegistroCabecera(ValorCampo1, ValorCampo2)
            If rPadre Is Nothing Then
                'buscarlo en la BBDD
                Dim f As New Cyrinex.Expertis.Engine.Filter
                ' Only non-empty relation values become filter conditions.
                If Length(data.Row(data.Entidad.CampoRelacion1)) > 0 Then
                    f.Add(New FilterItem(data.Entidad.CampoRelacion1, data.Row(data.Entidad.CampoRelacion1)))
                End If
                If Length(data.Entidad.CampoRelacion2) > 0 AndAlso Length(data.Row(data.Entidad.CampoRelacion2)) > 0 Then
                    f.Add(New FilterItem(data.Entidad.CampoRelacion2, data.Row(data.Entidad.CampoRelacion2)))
                End If

                Dim boPadre As BusinessHelper = BusinessHelper.CreateBusinessObject(data.Entidad.EntidadPadre)

                Dim dtPadre As DataTable = boPadre.Filter(f)

                If dtPadre.Rows.Count > 0 Then
                    rPadre = dtPadre.Rows(0)
                    ' Cached under the same key built above, so the next row with these values
                    ' skips the query.
                    InfoRegPadre.AddCabecera(ValorCampo1, ValorCampo2, rPadre)
                    Return rPadre
                End If
            Else
                Return rPadre
            End If
        Else

        End If

    End Function

    ''' <summary>
    ''' Works like GetRegistroPadre, but the relation columns come from vTablasRelacionadas (rows
    ''' with this parent table and child table, ordered by ColPrim and Orden) instead of the two
    ''' configured fields. Each ColPrim name is read from the child row, so the child table must
    ''' have a column with the same name. The values form both the cache key (through GetKeyArray)
    ''' and the filter on the parent entity. The first matching parent is cached and returned, and
    ''' Nothing is returned when nothing matches or the table is not a child.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPadreRelacion(ByVal data As DataGetRegistroPadreRelacion, ByVal services As ServiceProvider) As DataRow
        If data.Entidad.EsHija AndAlso Length(data.Entidad.CampoRelacion1) > 0 Then

            Dim InfoRegPadre As ProcInfoRegistrosCabecera = services.GetService(Of ProcInfoRegistrosCabecera)()
            Dim rPadre As DataRow
            Dim f As New Cyrinex.Expertis.Engine.Filter

            f.Add("TablaPrim", FilterOperator.Equal, data.Entidad.TablaPadre, FilterType.String)
            f.Add("TablaRel", FilterOperator.Equal, data.TablaHija, FilterType.String)
            Dim dtRelaciones As DataTable = New DataEngine().Filter("vTablasRelacionadas", f, "ColPrim, Orden")

            ' Starts as an empty array with UBound -1, so each ReDim Preserve grows it by one and
            ' the new value goes into the last slot. Two relation rows give a two-element array in
            ' the view's order.
            Dim listaCol() As String = {}
            For Each drPrim As DataRow In dtRelaciones.Rows
                ReDim Preserve listaCol(UBound(listaCol) + 1)
                listaCol(UBound(listaCol)) = data.Row(drPrim("ColPrim"))
            Next

            rPadre = InfoRegPadre.GetRegistroCabeceraArray(listaCol)
            If rPadre Is Nothing Then
                'buscarlo en la BBDD
                Dim f2 As New Cyrinex.Expertis.Engine.Filter
                For Each drPrim As DataRow In dtRelaciones.Rows
                    ' Unlike GetRegistroPadre, every relation column is added to the filter, empty
                    ' values included.
                    f2.Add(New FilterItem(CStr(drPrim("ColPrim")), data.Row(drPrim("ColPrim"))))
                Next

                Dim boPadre As BusinessHelper = BusinessHelper.CreateBusinessObject(data.Entidad.EntidadPadre)

                Dim dtPadre As DataTable = boPadre.Filter(f2)

                If dtPadre.Rows.Count > 0 Then
                    rPadre = dtPadre.Rows(0)
                    InfoRegPadre.AddCabeceraArray(listaCol, rPadre)
                    Return rPadre
                End If
            Else
                Return rPadre
            End If
        Else

        End If

    End Function


    ''' <summary>
    ''' Writes the in-memory rows to the SQL table named by data.TableName and returns that table
    ''' read back. The SqlCommandBuilder derives insert, update and delete commands from the SELECT,
    ''' and the adapter applies them by row state; updates and deletes need the table to have a
    ''' primary key, which staging tables get on IDImportacionDatos. Concurrency and SQL errors are
    ''' rethrown as SystemException with a translated message and the original exception as the
    ''' inner one.
    ''' </summary>
    <Task()> Public Shared Function UpdateDatosTemporales(ByVal data As DataTable, ByVal services As ServiceProvider) As DataTable

        Try
            Dim strSql As String
            strSql = "SELECT * FROM " & data.TableName
            Dim ada As New SqlDataAdapter(strSql, AdminData.GetConnectionInfo.ConnectionString)
            'Creamos el commandbuilder que se encargara del modo concurrente
            Dim dtCommandBuilder As New SqlCommandBuilder(ada)
            'Llamamos a la actualización de datos.
            ada.Update(data)
            ' AdminData.Execute with Fill runs the same SELECT after the update, so the result
            ' reflects what is now stored.
            Return AdminData.Execute(strSql, ExecuteCommand.Fill)
        Catch e As DBConcurrencyException
            'Se ha producido un error de concurrencia.
            Throw New SystemException(AdminData.GetMessageText("Error de concurrencia. Los datos han sido modificados por otro usuario"), e)
        Catch ex As SqlException
            'Error en la base de datos
            Throw New SystemException(AdminData.GetMessageText("Error en Base de Datos.") & vbCrLf & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Entry point that runs ValidarDatosMigracion through the task runner.
    ''' </summary>
    <Task()> Public Shared Function ValidaDatosMigracion(ByVal datos As ConfigDatosMigracion, ByVal services As ServiceProvider) As ConfigDatosMigracion

        Return ProcessServer.ExecuteTask(Of ConfigDatosMigracion, ConfigDatosMigracion)(AddressOf ValidarDatosMigracion, datos, services)

    End Function

    ''' <summary>
    ''' Prepares the caller's imported table for validation, runs the validators on it, and returns
    ''' the same configuration object. It adds Errores (all messages, one per line), one integer
    ''' &lt;Campo&gt;_1 column per template field, and Repetida. Every row is reset first, so
    ''' running it again on the same table starts from clean status values; the validators then
    ''' append messages, set status columns to 1 and set blnErrores to True. Nothing happens when
    ''' the table is Nothing or has no rows.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosMigracion(ByVal info As ConfigDatosMigracion, ByVal services As ServiceProvider) As ConfigDatosMigracion
        Dim dtCams As DataTable
        Dim info2 As ConfigDatosTemporales
        Dim ListColumns As List(Of String)
        Dim ListTemp As List(Of DataRow)
        Dim Lista As List(Of DataRow)
        'Insertamos datos necesarios en la tabla temporal para realizar el tratamiento
        If Not info.dtDatos Is Nothing AndAlso info.dtDatos.Rows.Count > 0 Then
            dtCams = New CamposTablasImportacionDatos().Filter(New StringFilterItem("Tabla", info.Tabla))

            If Not info.dtDatos.Columns.Contains("Errores") Then
                info.dtDatos.Columns.Add("Errores", GetType(String))
            End If

            ListTemp = (From c In dtCams Select (c)).ToList

            For Each rt As DataRow In ListTemp
                ' A status column is added for every template field, whether or not the imported
                ' data has that field.
                If Not info.dtDatos.Columns.Contains(rt("Campo") & cnIDColumnsEstado) Then
                    info.dtDatos.Columns.Add(rt("Campo") & cnIDColumnsEstado, GetType(Integer))
                End If
            Next

            If Not info.dtDatos.Columns.Contains("Repetida") Then
                info.dtDatos.Columns.Add("Repetida", GetType(Integer))
            End If

            ' Finds all status columns by their suffix; since they were just added, there is one
            ' per template field.
            ListColumns = (From c In info.dtDatos.Columns Where Right(CType(c, DataColumn).ColumnName, Length(cnIDColumnsEstado)) = cnIDColumnsEstado Select (CType(c, DataColumn).ColumnName)).Distinct.ToList()
            Lista = (From c In info.dtDatos Select (c)).ToList()
            For Each rTemp As DataRow In Lista
                rTemp("Errores") = String.Empty
                rTemp("Repetida") = DBNull.Value
                For Each columnId As String In ListColumns
                    rTemp(columnId) = 0
                Next

            Next


            info2 = New ConfigDatosTemporales()
            info2.ConfigDatos = info
            info2.dtPlantilla = dtCams
            ' Each validator appends to Errores, so this order sets the order of messages:
            ' required fields, then existing related IDs, then unique values, then duplicate keys.
            ProcessServer.ExecuteTask(Of ConfigDatosTemporales)(AddressOf ValidaCamposObligatorios, info2, services)
            ProcessServer.ExecuteTask(Of ConfigDatosTemporales)(AddressOf ValidaCamposID, info2, services)
            ProcessServer.ExecuteTask(Of ConfigDatosTemporales)(AddressOf ValidaCamposValorUnico, info2, services)
            ' Duplicate keys are checked only for new records. In update mode the rows are meant
            ' to match existing keys, and UpdateMigracion uses those keys to find the records.
            If info.Tipo = ConfigDatosMigracion.TipoImportacion.NuevosDatos Then
                ProcessServer.ExecuteTask(Of ConfigDatosTemporales)(AddressOf ValidaLineasRepetidas, info2, services)
            End If

        End If
        Return info
    End Function

    ''' <summary>
    ''' Flags empty values in required fields, meaning template rows with AceptaNulls and
    ''' EsAutonumerico both False, limited to fields present as columns of the imported data. Key
    ''' fields other than GUIDs are flagged unless the data has an IDContador column and the row has
    ''' a value in it; required fields that are not keys are flagged whenever they are empty. GUID
    ''' key fields and required fields with a null EsPK are not checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidaCamposObligatorios(ByVal info As ConfigDatosTemporales, ByVal services As ServiceProvider)
        Dim Lista As List(Of DataRow)
        Dim ListTemp1 As List(Of DataRow)
        Dim ListTemp2 As List(Of DataRow)
        Dim ListTemp3 As List(Of DataRow)
        Dim obligatorio As Boolean
        If Not info.dtPlantilla Is Nothing AndAlso info.dtPlantilla.Rows.Count > 0 Then
            'Primero recorremos los campos obligatorios
            Lista = (From c In info.dtPlantilla Where Not c.IsNull("AceptaNulls") AndAlso Not c.IsNull("EsAutonumerico") AndAlso c("AceptaNulls") = False AndAlso c("EsAutonumerico") = False Select (c)).ToList
            If Not Lista Is Nothing AndAlso Lista.Count > 0 Then
                Dim ListaColumnsTemp As List(Of DataRow) = (From c In info.ConfigDatos.dtDatos Select (c)).ToList()
                ' Data columns are all columns except the _1 status columns, so Errores and
                ' Repetida are included but match no template field unless one has that name.
                Dim ListColumns As List(Of String) = (From c In info.ConfigDatos.dtDatos.Columns Where Right(CType(c, DataColumn).ColumnName, Length(cnIDColumnsEstado)) <> cnIDColumnsEstado Select (CType(c, DataColumn).ColumnName)).Distinct.ToList()
                ListTemp1 = (From RegPlantilla As DataRow In Lista Join FieldsPantalla As String In ListColumns On UCase(RegPlantilla("Campo")) Equals _
                                UCase(FieldsPantalla) Select (RegPlantilla)).ToList()
                ListTemp2 = (From RegPlantilla As DataRow In ListTemp1 Join FieldsPantalla As String In ListColumns On UCase(RegPlantilla("Campo")) Equals _
                             UCase(FieldsPantalla) Where Not RegPlantilla.IsNull("EsPK") AndAlso RegPlantilla("EsPK") = True AndAlso Not RegPlantilla.IsNull("TipoCampo") AndAlso RegPlantilla("TipoCampo") <> enumTipoCampo.TipoGuid Select (RegPlantilla)).ToList
                For Each c As DataRow In ListTemp2
                    Dim campo As String = c("Campo")

                    'Buscamos las lineas que no tengan el valor
                    Dim ListaTemp As List(Of DataRow) = (From c2 As DataRow In ListaColumnsTemp Where Length(c2(campo)) = 0 Select (c2)).ToList()
                    If Not ListaTemp Is Nothing AndAlso ListaTemp.Count > 0 Then

                        For Each drtemp As DataRow In ListaTemp
                            obligatorio = False
                            ' The field is required in two cases: the IDContador column exists and
                            ' is empty, or there is no IDContador column. A value in IDContador
                            ' exempts the row. Example: an empty key IDArticulo passes when
                            ' IDContador is 5 and fails when IDContador is empty.
                            If info.ConfigDatos.dtDatos.Columns.Contains("IDContador") AndAlso Length(drtemp("IDContador")) = 0 Then
                                If Length(drtemp("IDContador")) = 0 Then
                                    obligatorio = True
                                End If
                            Else
                                If Not info.ConfigDatos.dtDatos.Columns.Contains("IDContador") Then
                                    obligatorio = True
                                End If
                            End If
                            If obligatorio Then
                                drtemp(campo & cnIDColumnsEstado) = 1
                                info.ConfigDatos.blnErrores = True
                                drtemp("Errores") = drtemp("Errores") & ParseFormatString(AdminData.GetMessageText("El campo {0} es un dato obligatorio. "), campo) & vbCrLf
                            End If
                        Next
                    End If
                Next

                ' Required fields that are not keys get no IDContador exemption.
                ListTemp3 = (From RegPlantilla As DataRow In ListTemp1 Where Not RegPlantilla.IsNull("EsPK") AndAlso RegPlantilla("EsPK") = False Select (RegPlantilla)).ToList
                For Each c As DataRow In ListTemp3
                    Dim campo As String = c("Campo")

                    Dim ListaTemp As List(Of DataRow) = (From c2 As DataRow In ListaColumnsTemp Where Length(c2(campo)) = 0 Select (c2)).ToList()
                    If Not ListaTemp Is Nothing AndAlso ListaTemp.Count > 0 Then
                        For Each drtemp As DataRow In ListaTemp
                            drtemp(campo & cnIDColumnsEstado) = 1
                            info.ConfigDatos.blnErrores = True
                            drtemp("Errores") = drtemp("Errores") & ParseFormatString(AdminData.GetMessageText("El campo {0} es un dato obligatorio."), campo) & vbCrLf
                        Next
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks that the values of template fields with a CampoRel exist in the related table: for
    ''' each non-empty value it queries the entity of TablaRel for rows where CampoRel equals the
    ''' value. Example: field IDPais with value XX and no related row holding XX sets IDPais_1 to 1
    ''' and appends a 'does not exist' message. One query runs per non-empty value, repeated values
    ''' included.
    ''' </summary>
    <Task()> Public Shared Sub ValidaCamposID(ByVal info As ConfigDatosTemporales, ByVal services As ServiceProvider)
        Dim Lista As List(Of DataRow)
        Dim ListaTemp As List(Of DataRow)
        If Not info.dtPlantilla Is Nothing AndAlso info.dtPlantilla.Rows.Count > 0 Then
            Dim f As New Cyrinex.Expertis.Engine.Filter
            Dim ListaCampos As List(Of DataRow) = (From c In info.dtPlantilla Where Not c.IsNull("CampoRel") Select (c)).ToList()
            If Not ListaCampos Is Nothing AndAlso ListaCampos.Count > 0 Then
                Dim ListaColumnsTemp As List(Of DataRow) = (From c In info.ConfigDatos.dtDatos Select (c)).ToList()
                Dim ListColumns As List(Of String) = (From c In info.ConfigDatos.dtDatos.Columns Where Right(CType(c, DataColumn).ColumnName, Length(cnIDColumnsEstado)) <> cnIDColumnsEstado Select (CType(c, DataColumn).ColumnName)).Distinct.ToList()
                If ListColumns Is Nothing OrElse ListColumns.Count = 0 Then
                    Exit Sub
                End If

                Lista = (From RegPlantilla As DataRow In ListaCampos Join FieldExcel As String In ListColumns On UCase(RegPlantilla("Campo")) Equals _
                             UCase(FieldExcel) Select (RegPlantilla)).ToList()
                If Not Lista Is Nothing AndAlso Lista.Count > 0 Then

                    For Each c As DataRow In Lista
                        Dim campo As String = c("Campo")
                        Dim campoRel As String = c("CampoRel")

                        ListaTemp = (From DatosValidar As DataRow In ListaColumnsTemp Where Length(DatosValidar(campo)) > 0 Select (DatosValidar)).ToList()
                        For Each row As DataRow In ListaTemp
                            ' The entity and business object are resolved again for each row,
                            ' while the filter f is shared and cleared before each query.
                            Dim strTabla As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf FindEntity, CStr(c("TablaRel")), services)
                            Dim BO As BusinessHelper = BusinessHelper.CreateBusinessObject(strTabla)
                            f.Clear()
                            f.Add(New FilterItem(campoRel, FilterOperator.Equal, row(campo)))

                            Dim dtValido As DataTable = BO.Filter(f)
                            If dtValido.Rows.Count = 0 Then
                                row(campo & cnIDColumnsEstado) = 1
                                info.ConfigDatos.blnErrores = True
                                row("Errores") = row("Errores") & ParseFormatString(AdminData.GetMessageText("El Valor {0} del campo {1} no existe."), Quoted(row(campo)), campo) & vbCrLf
                            End If
                        Next

                    Next
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Flags rows whose key values repeat within the imported data or already exist in the
    ''' database, using the template fields marked EsPK. Only non-empty key fields take part; they
    ''' form both the database filter and a text key joined with $, for example 1$A for the values 1
    ''' and A. The first row with a given key passes the batch check and each later one is flagged,
    ''' while the database check runs for every row that has a key. Rows with all key fields empty
    ''' are not checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidaLineasRepetidas(ByVal info As ConfigDatosTemporales, ByVal services As ServiceProvider)
        If Not info.ConfigDatos.dtDatos Is Nothing AndAlso info.ConfigDatos.dtDatos.Rows.Count > 0 Then
            Dim Lista As List(Of DataRow) = (From c In info.dtPlantilla Where Not c.IsNull("EsPK") AndAlso c("EsPK") = True Select (c)).ToList()
            If Lista.Count > 0 Then
                Dim Tabla As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf FindEntity, info.ConfigDatos.Tabla, services)
                Dim BO As BusinessHelper = BusinessHelper.CreateBusinessObject(Tabla)
                Dim tbAux As New Hashtable
                For Each rDatos As DataRow In info.ConfigDatos.dtDatos.Rows
                    Dim KeyFilter As String = String.Empty
                    Dim f As New Cyrinex.Expertis.Engine.Filter
                    For Each rPlantilla As DataRow In Lista
                        If Length(rDatos.Item(rPlantilla("Campo"))) > 0 Then
                            f.Add(CStr(rPlantilla("Campo")), rDatos.Item(rPlantilla("Campo")))
                            If Length(KeyFilter) > 0 Then
                                KeyFilter = KeyFilter & "$"
                            End If

                            ' GUID values are appended through ToString; other values are
                            ' concatenated directly.
                            If TypeOf (rDatos.Item(rPlantilla("Campo"))) Is Guid Then
                                KeyFilter = KeyFilter & rDatos.Item(rPlantilla("Campo")).ToString
                            Else
                                KeyFilter = KeyFilter & rDatos.Item(rPlantilla("Campo"))
                            End If
                        End If
                    Next
                    If Length(KeyFilter) > 0 Then
                        'Primero revisamos que el registro no esté duplicado en los datos en curso
                        If Not tbAux.Contains(KeyFilter) Then
                            ' Hashtable string keys compare ordinally, so keys that differ only in
                            ' letter case are not duplicates here, despite Option Compare Text.
                            tbAux.Add(KeyFilter, KeyFilter)
                        Else
                            'Si esta duplicado está repetido
                            rDatos("Repetida") = 1 'True
                            info.ConfigDatos.blnErrores = True
                            rDatos("Errores") = rDatos("Errores") & ParseFormatString(AdminData.GetMessageText("Este registro está repetido entre los datos importados.")) & vbCrLf
                        End If

                        'Ahora revisamos que el registro no exista en la BBDD
                        Dim dtExiste As DataTable = BO.Filter(f)
                        ' Any existing record that matches the filled key fields counts, so a row
                        ' with some key fields empty is compared on the remaining fields only.
                        If dtExiste.Rows.Count > 0 Then
                            'Si existe está repetido
                            rDatos("Repetida") = 1 'True
                            info.ConfigDatos.blnErrores = True
                            rDatos("Errores") = rDatos("Errores") & ParseFormatString(AdminData.GetMessageText("Este registro ya existe en la Base de datos.")) & vbCrLf
                        End If

                    End If

                Next
                tbAux.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the fields marked ValorUnico that appear in the imported data: a value must not
    ''' repeat within the data and must not already exist in the database. Rows whose value is null,
    ''' or equal to the template default when there is one, are skipped, so many rows can keep the
    ''' default. For each field, the first row with a value passes the batch check and later ones
    ''' are flagged, while the database check runs on every row considered.
    ''' </summary>
    <Task()> Public Shared Sub ValidaCamposValorUnico(ByVal info As ConfigDatosTemporales, ByVal services As ServiceProvider)
        If Not info.ConfigDatos.dtDatos Is Nothing AndAlso info.ConfigDatos.dtDatos.Rows.Count > 0 Then

            Dim ListColumns As List(Of String) = (From c In info.ConfigDatos.dtDatos.Columns Where Right(CType(c, DataColumn).ColumnName, Length(cnIDColumnsEstado)) <> cnIDColumnsEstado Select (CType(c, DataColumn).ColumnName)).Distinct.ToList()
            If ListColumns Is Nothing OrElse ListColumns.Count = 0 Then
                Exit Sub
            End If
            'Nos creamos un listcolumns con los campos a validar.
            Dim Lista As List(Of DataRow) = (From RegPlantilla As DataRow In info.dtPlantilla Join FieldValidar As String In ListColumns On UCase(RegPlantilla("Campo")) Equals _
                                                               UCase(FieldValidar) Where Not RegPlantilla.IsNull("ValorUnico") AndAlso RegPlantilla("ValorUnico") = True Select (RegPlantilla)).ToList()
            If Not Lista Is Nothing AndAlso Lista.Count > 0 Then
                Dim Tabla As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf FindEntity, info.ConfigDatos.Tabla, services)
                Dim BO As BusinessHelper = BusinessHelper.CreateBusinessObject(Tabla)
                Dim tbAux As New Hashtable 'Para controlar los valores repetidos
                Dim cnVlReg As Integer = 0
                ' cnVlReg is the largest database count accepted for a value.
                If info.ConfigDatos.Tipo = ConfigDatosMigracion.TipoImportacion.ActualizarDatosExistentes Then
                    cnVlReg = 1
                End If

                For Each drValidar As DataRow In Lista
                    ' The set of seen values is kept per field, so the same value in two different
                    ' unique fields is not a conflict.
                    tbAux.Clear()
                    ' The <> comparison follows Option Compare Text for strings, so a value that
                    ' differs from ValorPred only in letter case counts as the default and is
                    ' skipped.
                    Dim ListaTemp As List(Of DataRow) = (From c As DataRow In info.ConfigDatos.dtDatos Where Not c.IsNull(drValidar("Campo")) AndAlso (drValidar.IsNull("ValorPred") OrElse c(drValidar("Campo")) <> drValidar("ValorPred")) Select (c)).ToList()
                    If Not ListaTemp Is Nothing AndAlso ListaTemp.Count > 0 Then
                        For Each drtemp As DataRow In ListaTemp

                            'Primero revisamos que el registro no esté duplicado en los datos en curso
                            If Not tbAux.Contains(drtemp(drValidar("Campo"))) Then
                                ' The Hashtable compares string values ordinally, unlike the
                                ' default comparison above.
                                tbAux.Add(drtemp(drValidar("Campo")), drtemp(drValidar("Campo")))
                            Else
                                'Si esta duplicado está repetido
                                info.ConfigDatos.blnErrores = True
                                drtemp(drValidar("Campo") & cnIDColumnsEstado) = 1
                                drtemp("Errores") = drtemp("Errores") & ParseFormatString(AdminData.GetMessageText("El valor {0} del campo {1} no es un valor único entre los datos importados."), Quoted(drtemp(drValidar("Campo"))), drValidar("Campo")) & vbCrLf
                            End If

                            'Ahora revisamos que el registro no exista en la BBDD
                            'Que no exista en otro registro de la BBDD, distinto al que se está modificando
                            Dim f As New Cyrinex.Expertis.Engine.Filter
                            f.Add(CStr(drValidar("Campo")), drtemp(drValidar("Campo")))
                            ' The third argument requests COUNT(*) over the records with this
                            ' value, and the count is read from the first cell of the first row.
                            Dim dtExiste As DataTable = BO.Filter(f, , "COUNT(*)")
                            ' In update mode the record being updated already holds its own value,
                            ' so a count of up to 1 is accepted. Example: update mode, count 0 or 1
                            ' passes and count 2 fails; new-data mode, any count above 0 fails.
                            If dtExiste.Rows.Count > 0 AndAlso dtExiste.Rows(0)(0) > cnVlReg Then
                                'Si existe está repetido
                                info.ConfigDatos.blnErrores = True
                                drtemp(drValidar("Campo") & cnIDColumnsEstado) = 1
                                drtemp("Errores") = drtemp("Errores") & ParseFormatString(AdminData.GetMessageText("El valor {0} del campo {1} ya existe en la Base de Datos."), Quoted(drtemp(drValidar("Campo"))), drValidar("Campo")) & vbCrLf
                            End If
                        Next
                    End If

                Next
                tbAux.Clear()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Entry point that runs InsertDatosMigracion through the task runner.
    ''' </summary>
    <Task()> Public Shared Function AddDatosMigracion(ByVal datos As ConfigDatosMigracion, ByVal services As ServiceProvider) As ConfigDatosMigracion

        Return ProcessServer.ExecuteTask(Of ConfigDatosMigracion, ConfigDatosMigracion)(AddressOf InsertDatosMigracion, datos, services)

    End Function

    ''' <summary>
    ''' Saves the imported data only when it passes validation. It validates again, which resets and
    ''' recomputes every status column, then inserts in new-data mode or updates in update mode. The
    ''' returned configuration carries blnErrores and, in update mode, the rows that were not
    ''' migrated; an empty table or an empty Tabla returns the configuration as it came.
    ''' </summary>
    <Task()> Public Shared Function InsertDatosMigracion(ByVal info As ConfigDatosMigracion, ByVal services As ServiceProvider) As ConfigDatosMigracion

        Dim dt As DataTable
        Dim newinfo As DataInsert
        dt = info.dtDatos

        If dt.Rows.Count > 0 AndAlso Length(info.Tabla) > 0 Then
            info = ProcessServer.ExecuteTask(Of ConfigDatosMigracion, ConfigDatosMigracion)(AddressOf ValidarDatosMigracion, info, services)
            ' Any flagged row blocks the whole save, so no row is written when blnErrores is True.
            If Not info.blnErrores Then
                If info.Tipo = ConfigDatosMigracion.TipoImportacion.NuevosDatos Then
                    newinfo = New DataInsert()
                    newinfo.dt = dt
                    newinfo.Tabla = info.Tabla
                    ProcessServer.ExecuteTask(Of DataInsert)(AddressOf InsertMigracion, newinfo, services)
                ElseIf info.Tipo = ConfigDatosMigracion.TipoImportacion.ActualizarDatosExistentes Then
                    ProcessServer.ExecuteTask(Of ConfigDatosMigracion)(AddressOf UpdateMigracion, info, services)
                End If
            End If
        End If
        Return info
    End Function
#End Region

    ''' <summary>
    ''' Parameter carrier for InsertMigracion: the import table name and the validated rows.
    ''' </summary>
    <Serializable()> _
    Public Class DataInsert
        Public Tabla As String
        Public dt As DataTable
        Public CamposAutonumericos() As String
    End Class

    ''' <summary>
    ''' Inserts validated rows. For a table that is not a child, rows are saved one at a time: each
    ''' is copied into an empty clone, its empty autonumeric fields get values from
    ''' AdminData.GetAutoNumeric, and the clone is saved through BusinessHelper.UpdateTable when the
    ''' import is set for direct insertion, or through the entity's business object otherwise. For a
    ''' child table, rows are grouped by parent record, and each group is saved together with its
    ''' parent in one DataEngine.Update. The staging table is dropped at the end on both paths.
    ''' </summary>
    <Task()> Public Shared Sub InsertMigracion(ByVal info As DataInsert, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim dtKey As DataTable
        Dim o As BusinessHelper
        Dim tabla As String
        Dim EntidadInfo As DataEntidadHija
        Dim objSel As Cyrinex.Expertis.Engine.Filter
        Dim cn As CamposTablasImportacionDatos
        Dim dtCampos As DataTable
        Dim datosGP As DataGetRegistroPadreRelacion
        Dim rGP As DataRow
        Dim Key As String
        Dim dtTableTemp As DataTable

        tabla = ProcessServer.ExecuteTask(Of String, String)(AddressOf FindEntity, info.Tabla, services)
        EntidadInfo = ProcessServer.ExecuteTask(Of String, DataEntidadHija)(AddressOf ComprobarEntidadHija, info.Tabla, services)
        o = BusinessHelper.CreateBusinessObject(tabla)
        ' The rows are saved under the entity name, and the clone made below keeps this name.
        info.dt.TableName = tabla

        objSel = New Cyrinex.Expertis.Engine.Filter
        objSel.Add(New StringFilterItem("Tabla", info.Tabla))
        objSel.Add(New BooleanFilterItem("EsAutonumerico", True))
        cn = New CamposTablasImportacionDatos
        ' Template fields marked EsAutonumerico for this table. Only empty ones are filled, so
        ' values taken from the import are kept.
        dtCampos = cn.Filter(objSel, , )

        dt = info.dt.Clone

        'Grabamos en BBDD
        Dim oId As New TablasImportacionDatos
        ' Import settings row for this table; its InsercionDirecta flag chooses the save path.
        dtKey = oId.SelOnPrimaryKey(info.Tabla)

        If Not EntidadInfo.EsHija Then
            For Each r As DataRow In info.dt.Rows
                dt.Rows.Add(r.ItemArray)

                If Not dtCampos Is Nothing AndAlso dtCampos.Rows.Count > 0 Then
                    For Each CampoAutoNumerico As DataRow In dtCampos.Rows
                        ' At this point dt holds only the current row, so only that row is filled.
                        Dim drInsert As List(Of DataRow) = (From c As DataRow In dt Where c.IsNull(CampoAutoNumerico("Campo")) Select (c)).ToList
                        If Not drInsert Is Nothing AndAlso drInsert.Count > 0 Then
                            For Each drINS As DataRow In drInsert
                                drINS.Item(CampoAutoNumerico("Campo")) = AdminData.GetAutoNumeric
                            Next
                        End If
                    Next

                End If

                If dtKey.Rows.Count > 0 AndAlso Nz(dtKey.Rows(0)("InsercionDirecta"), False) Then
                    'No usamos el CreateTable para insertar las filas ya que esto llama a un SP que realiza
                    'trabajo que no es necesario. Usamos el SqlBulkCopy.
                    BusinessHelper.UpdateTable(dt)
                Else
                    o.Update(dt)
                End If


                ' Emptying the clone limits each save to the row just added.
                dt.Rows.Clear()
            Next

        Else
            Dim dtImportacionDatos() As DataRow
            ' Select with no filter returns all rows as an array.
            dtImportacionDatos = info.dt.Select
            For Each r As DataRow In dtImportacionDatos


                datosGP = New DataGetRegistroPadreRelacion(EntidadInfo, r, info.Tabla)
                ' Parents are looked up through the relation view, and rows that share a parent
                ' hit the cache after the first lookup.
                rGP = ProcessServer.ExecuteTask(Of DataGetRegistroPadreRelacion, DataRow)(AddressOf GetRegistroPadreRelacion, datosGP, services)
                If Not rGP Is Nothing Then
                    ' The parent table's layout comes from the first parent found, and later
                    ' parents are imported into that same table.
                    If dtTableTemp Is Nothing Then
                        dtTableTemp = rGP.Table.Clone()
                    End If

                    Dim fl As New Cyrinex.Expertis.Engine.Filter
                    For Each c As DataColumn In EntidadInfo.PrimaryKeyPadre.Columns
                        fl.Add(New FilterItem(c.ColumnName, rGP(c.ColumnName)))
                    Next
                    If fl.Count > 0 Then
                        ' The parent key is turned into a DataTable.Select expression, so each
                        ' parent enters dtTableTemp once, however many child rows point to it.
                        Key = fl.Compose(New AdoFilterComposer)
                        Dim drFirm() As DataRow = dtTableTemp.Select(Key)
                        If drFirm Is Nothing OrElse drFirm.Length = 0 Then
                            dtTableTemp.ImportRow(rGP)
                        End If
                    End If
                End If


                ' Every child row is collected whether or not a parent was found; only rows that
                ' match a collected parent key are saved below.
                dt.Rows.Add(r.ItemArray)
            Next

            If Not dtTableTemp Is Nothing AndAlso Not dt Is Nothing Then
                Dim de As New Cyrinex.Expertis.Engine.BE.DataEngine
                Dim dtImportT As DataTable = dtTableTemp.Clone
                Dim dtTempCabeceraT As DataTable = dt.Clone
                Dim oFil As New Cyrinex.Expertis.Engine.Filter
                Dim key1 As String
                ' One save per distinct parent: dtImportT holds that parent, and dtTempCabeceraT
                ' holds the child rows whose parent-key columns equal it, selected from dt with
                ' the same key expression.
                For Each de2 As DataRow In dtTableTemp.Rows
                    dtImportT.ImportRow(de2)
                    oFil.Clear()
                    For Each c As DataColumn In EntidadInfo.PrimaryKeyPadre.Columns
                        oFil.Add(New FilterItem(c.ColumnName, de2(c.ColumnName)))
                    Next
                    If oFil.Count > 0 Then
                        Dim drCab() As DataRow
                        key1 = oFil.Compose(New AdoFilterComposer)
                        drCab = dt.Select(key1)
                        For Each dr1 As DataRow In drCab
                            dtTempCabeceraT.ImportRow(dr1)
                        Next
                        'Sólo grabamos los registros de las entidades hija que se van a grabar.
                        'De esta forma evitamos que se graben todos los datos de las Entidades padres relacionadas
                        Dim eU As New Cyrinex.Expertis.Engine.UpdatedData
                        Dim uD As New Cyrinex.Expertis.Engine.UpdateData
                        eU.Data = dtTempCabeceraT
                        eU.EntityName = tabla
                        uD.Data = dtImportT
                        uD.EntityName = EntidadInfo.EntidadPadre

                        ' The child rows are attached to the parent's update, so both go through a
                        ' single DataEngine.Update call.
                        uD.UpdateDataInfo.Add(eU)
                        de.Update(uD, New RetrieveData)

                        ' Both holding tables are emptied so the next parent is saved with only
                        ' its own children.
                        dtImportT.Rows.Clear()
                        dtTempCabeceraT.Rows.Clear()
                    End If


                Next

            End If
        End If

        ' Runs after saving; on the child path this happens even when no parent was found and
        ' nothing was saved.
        ProcessServer.ExecuteTask(Of String)(AddressOf DropTable, info.Tabla, services)
    End Sub

    ''' <summary>
    ''' Updates existing records from the imported rows, matching them on the template fields marked
    ''' EsPK. Each row's key becomes a filter stored in a new Filtro column, all keys are combined
    ''' into one query, and each matched record receives the row's non-empty values for the columns
    ''' the entity has. Rows with no match are marked NoMigrado; if there are any, the configuration
    ''' gets blnRegistrosNoMigrados and a table holding just those rows and the staging table is
    ''' kept, otherwise the staging table is dropped. Nothing happens when the template has no key
    ''' fields.
    ''' </summary>
    <Task()> Public Shared Sub UpdateMigracion(ByVal info As ConfigDatosMigracion, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim dtKey As DataTable
        Dim o As BusinessHelper
        Dim tabla As String
        tabla = ProcessServer.ExecuteTask(Of String, String)(AddressOf FindEntity, info.Tabla, services)
        o = BusinessHelper.CreateBusinessObject(tabla)
        dt = info.dtDatos
        dt.TableName = tabla

        'Grabamos en BBDD
        Dim OId As New TablasImportacionDatos
        dtKey = OId.SelOnPrimaryKey(info.Tabla)
        Dim f As New Cyrinex.Expertis.Engine.Filter
        Dim dtPlantilla As DataTable
        f.Add(New StringFilterItem("Tabla", info.Tabla))
        f.Add(New BooleanFilterItem("EsPK", True))
        dtPlantilla = New CamposTablasImportacionDatos().Filter(f)
        If dtPlantilla.Rows.Count > 0 Then
            f.Clear()
            ' This filter joins the per-row key filters with Or, so one query returns every
            ' existing record that matches any imported row.
            Dim fAND As New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.Or)
            'Creamos la columna de filtro
            dt.Columns.Add("Filtro", GetType(String))
            For Each RTable As DataRow In dt.Rows
                Dim f2 As New Cyrinex.Expertis.Engine.Filter
                'hay que crearse un filtro compuesto
                For Each drPrim As DataRow In dtPlantilla.Rows
                    f2.Add(CStr(drPrim("Campo")), RTable.Item(drPrim("Campo")))
                Next
                ' The row's key as a DataTable.Select expression, used below to find its record
                ' among the query results.
                RTable.Item("Filtro") = f2.Compose(New AdoFilterComposer)
                fAND.Add(f2)
            Next

            Dim dtUpdate As DataTable = o.Filter(fAND)

            'Por cada valor del datatable de partida buscamos la primary key y actualizamos si hay registro.
            If dtUpdate.Rows.Count > 0 AndAlso Length(dtUpdate.Rows.Count) > 0 Then
                Dim temp() As DataRow

                For Each rData As DataRow In dt.Rows
                    ' When several records match, only the first one is updated.
                    temp = dtUpdate.Select(rData.Item("Filtro"))

                    If temp.Length > 0 Then
                        For Each Column As DataColumn In dt.Columns
                            ' Empty imported values do not overwrite existing data, and columns
                            ' the entity lacks, such as Filtro, Errores and the _1 status columns,
                            ' are skipped.
                            If Length(rData.Item(Column.ColumnName)) > 0 Then
                                If dtUpdate.Columns.Contains(Column.ColumnName) Then
                                    temp(0).Item(Column.ColumnName) = rData.Item(Column.ColumnName)
                                End If
                            End If
                        Next
                    Else
                        ' Requires a NoMigrado column in the imported table, which the staging
                        ' table provides.
                        rData("NoMigrado") = True
                    End If
                Next

                ' With direct insertion, empty autonumeric fields of the matched records get new
                ' values first and the records are saved through BusinessHelper.UpdateTable;
                ' otherwise the entity's business object saves them.
                If dtKey.Rows.Count > 0 AndAlso Nz(dtKey.Rows(0)("InsercionDirecta"), False) Then

                    Dim cn As CamposTablasImportacionDatos
                    Dim dtCampos As DataTable
                    Dim objSel As Cyrinex.Expertis.Engine.Filter

                    objSel = New Cyrinex.Expertis.Engine.Filter
                    objSel.Add(New StringFilterItem("Tabla", info.Tabla))
                    objSel.Add(New BooleanFilterItem("EsAutonumerico", True))
                    cn = New CamposTablasImportacionDatos
                    dtCampos = cn.Filter(objSel, , )

                    If Not dtCampos Is Nothing AndAlso dtCampos.Rows.Count > 0 Then
                        Dim drInsert As List(Of DataRow)
                        For Each CampoAutoNumerico As DataRow In dtCampos.Rows
                            drInsert = (From c As DataRow In dtUpdate Where c.IsNull(CampoAutoNumerico("Campo")) Select (c)).ToList
                            If Not drInsert Is Nothing AndAlso drInsert.Count > 0 Then
                                For Each drINS As DataRow In drInsert
                                    drINS.Item(CampoAutoNumerico("Campo")) = AdminData.GetAutoNumeric
                                Next
                            End If
                        Next

                    End If

                    BusinessHelper.UpdateTable(dtUpdate)

                Else
                    o.Update(dtUpdate)
                End If

                ' Rows marked NoMigrado by this run, or rows that already carried that mark in the
                ' data received.
                Dim listaNoMigrados As List(Of DataRow) = (From c As DataRow In dt Where Not c.IsNull("NoMigrado") And c("NoMigrado") = True Select (c)).ToList()
                If listaNoMigrados Is Nothing OrElse listaNoMigrados.Count = 0 Then
                    ' Every row found its record, so the staging table is no longer needed.
                    ProcessServer.ExecuteTask(Of String)(AddressOf DropTable, info.Tabla, services)
                Else
                    info.blnRegistrosNoMigrados = True
                    ' The returned configuration now holds only the unmatched rows, with the same
                    ' columns, Filtro included.
                    info.dtDatos = dt.Clone
                    For Each drNoM As DataRow In listaNoMigrados
                        info.dtDatos.ImportRow(drNoM)
                    Next
                End If

            Else
                ' No imported key matched any record, so every row is marked as not migrated,
                ' nothing is saved, and dtDatos keeps all its rows.
                For Each rData As DataRow In dt.Rows
                    rData("NoMigrado") = True
                Next
                info.blnRegistrosNoMigrados = True
            End If
        End If

    End Sub
End Class
