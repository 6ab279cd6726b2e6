Imports Cyrinex.Expertis.Engine.BE

''' <summary>
''' Clase ReportAuxiliarTable
''' </summary>
Public Class ReportAuxiliarTable

    ' Objeto de tipo 'DataObject' que establece el origen de datos de la tabla auxiliar
    Private mDataSource As Object

    ' Entidad de vínculo de datos
    Private mEntityName As String

    ' Identificador único del proceso
    Private mProcess As Guid = Guid.NewGuid

    ' Ajustes de configuración para una tabla auxiliar
    Private mSettings As Cyrinex.Expertis.Engine.UI.AuxiliarTableSettings

    ' Imformación relativa al tipo de datos del campo de enlace
    Private mLinkFieldType As Type

    ' Columnas predeterminadas de la tabla auxiliar
    Public Shared ReadOnly ProcessKey As String = "IdProcess"
    Public Shared ReadOnly NumericLinkKey As String = "NumericLink"
    Public Shared ReadOnly TextLinkKey As String = "TextLink"
    Public Shared ReadOnly NumberOfCopiesKey As String = "NumberOfCopies"

    ''' <summary>
    ''' Each instance gets its own process id at construction, and every row it writes carries
    ''' that id, so DeleteData only removes this instance's rows.
    ''' </summary>
    Public Sub New()
        mSettings = New AuxiliarTableSettings
    End Sub


    Public Sub New(ByVal EntityName As String)
        Me.New()
        SetLinkField(EntityName)
    End Sub

    ''' <summary>
    ''' Returns Nothing when source is Nothing.
    ''' </summary>
    Private Function ConvertToDataTable(ByVal source As System.Data.DataView) As DataTable
        If Not source Is Nothing Then
            ' Clone copies the schema without rows, so only the rows visible through the view
            ' are copied, in the view's sort order.
            Dim table As DataTable = source.Table.Clone
            For Each view As DataRowView In source
                Dim row As DataRow = table.NewRow
                row.ItemArray = view.Row.ItemArray
                table.Rows.Add(row)
            Next
            Return table
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing for a Nothing or empty array, because the schema is taken from the first
    ''' row's table.
    ''' </summary>
    Private Function ConvertToDataTable(ByVal source As DataRow()) As DataTable
        If Not source Is Nothing Then
            If source.Length > 0 Then
                Dim table As DataTable = source(0).Table.Clone
                For Each srcRow As DataRow In source
                    Dim dstRow As DataRow = table.NewRow
                    dstRow.ItemArray = srcRow.ItemArray
                    table.Rows.Add(dstRow)
                Next
                Return table
            End If
        End If
    End Function

    Private Function ConvertToDataTable(ByVal source As Janus.Windows.GridEX.GridEX) As DataTable
        If Not source Is Nothing AndAlso Not source.DataSource Is Nothing Then
            ' The grid's DataSource must be a DataTable. Any other bound object fails the
            ' cast.
            Return CType(source.DataSource, DataTable).Copy
        End If
    End Function

    Private Function ConvertToDataTable(ByVal source As DataSet) As DataTable
        If Not source Is Nothing AndAlso source.Tables.Count > 0 Then
            ' Only the first table of the DataSet is used. The others are ignored.
            Return source.Tables(0).Copy
        End If
    End Function

    ''' <summary>
    ''' Propiedad para definir el origen de datos de la tabla de impresión auxiliar
    ''' </summary>
    Public Property DataSource() As Object
        Get
            Return mDataSource
        End Get
        Set(ByVal Value As Object)
            If Not IsNothing(Value) Then
                ' DataSet and DataView need an exact type match, so subclasses of them are
                ' rejected. Any DataTable subclass is accepted. Nothing is ignored and keeps
                ' the previous source.
                If Not TypeOf (Value) Is DataTable _
                    And Not (Value.GetType Is GetType(DataSet)) _
                    And Not (Value.GetType Is GetType(DataView)) _
                    And Not TypeOf (Value) Is Janus.Windows.GridEX.GridEX _
                    And Not TypeOf (Value) Is DataRow() Then
                    Dim app As New ApplicationService
                    Throw New Exception(app.GetMessageText("El tipo de dato no es válido como origen de datos de un informe de tipo impresión auxiliar."))
                End If
                mDataSource = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' An empty entity name throws before the key lookup.
    ''' </summary>
    Private Sub SetLinkField(ByVal entityName As String)
        mEntityName = entityName

        ' establece el campo de vínculo a datos a partir del campo 
        ' de la primary key de la entidad definida
        If Len(mEntityName) = 0 Then
            Dim app As New ApplicationService
            Throw New Exception(app.GetMessageText("No se puede establecer el campo de enlace. La entidad pasada como argumento no tiene ningún valor."))
        End If

        Dim dts As New Cyrinex.Expertis.Engine.BE.DataEngine
        Dim dt As DataTable = dts.GetPrimaryKey(mEntityName)
        ' Only the first primary key column becomes the link field. If no key information
        ' comes back, LinkField stays unset and TransformData later throws.
        If Not dt Is Nothing AndAlso dt.Columns.Count > 0 Then
            ' ajuste por defecto del campo usado como enlace a datos
            mSettings.LinkField = dt.Columns(0).ColumnName
            mLinkFieldType = dt.Columns(0).DataType
        End If
    End Sub

    ''' <summary>
    ''' Propiedad de sólo lectura que devuelve el identificador del proceso 
    ''' </summary>
    Public ReadOnly Property Process() As Guid
        Get
            Return mProcess
        End Get
    End Property


    ''' <summary>
    ''' Propiedad de sólo lectura que devuelve el nombre de la entidad de vinculación a datos
    ''' </summary>
    Public ReadOnly Property EntityName() As String
        Get
            Return mEntityName
        End Get
    End Property

    ''' <summary>
    ''' Propiedad que devuelve un valor de tipo 'AuxiliarTableSettings' para definir
    ''' los ajustes de la tabla de impresión auxiliar.
    ''' </summary>
    Public ReadOnly Property Settings() As AuxiliarTableSettings
        Get
            Return mSettings
        End Get
    End Property

    ''' <summary>
    ''' Método para obtener el esquema posteriormente usado para rellenar la tabla de impresión auxiliar.
    ''' </summary>
    ''' <returns>Una instancia de tipo DataTable con la estructura de la de impresión auxiliar.</returns>
    Private Function CreateSchema() As DataTable

        ' The column names and types here make up the layout the server insert receives.
        ' Renaming a key or changing a type changes that contract.
        Dim table As New RemoteDataTable

        table.Columns.Add(ProcessKey, GetType(Guid))
        table.Columns.Add(NumericLinkKey, GetType(Int32))
        table.Columns.Add(TextLinkKey, GetType(String))
        table.Columns.Add(NumberOfCopiesKey, GetType(Int32))

        Return table
    End Function

    ''' <summary>
    ''' Método que transforma el origen de datos en una tabla con la estructura
    ''' de la tabla de impresión auxiliar.
    ''' </summary>
    ''' <returns>Una instancia de tipo DataTable con una fila por cada registro del
    ''' origen de datos, con su valor de enlace y el número de copias a imprimir.</returns>
    Public Function TransformData() As DataTable

        ' Returns Nothing when no data source has been set.
        If Not IsNothing(mDataSource) Then

            ' crea una nueva instancia de tipo DataTable,
            ' con la misma estructura que la tabla de impresión auxiliar
            Dim auxTable As DataTable = CreateSchema()

            ' obtiene el contenido del origen de datos para ser transformado
            ' en una instancia de DataTable
            Dim fromDataTable As DataTable = Nothing
            If TypeOf (mDataSource) Is DataTable Then
                ' The caller's table is copied so the loop below never reads it directly.
                fromDataTable = CType(mDataSource, DataTable).Copy()
            ElseIf mDataSource.GetType Is GetType(DataSet) Then
                fromDataTable = ConvertToDataTable(CType(mDataSource, DataSet))
            ElseIf mDataSource.GetType Is GetType(DataView) Then
                fromDataTable = ConvertToDataTable(CType(mDataSource, DataView))
            ElseIf TypeOf mDataSource Is Janus.Windows.GridEX.GridEX Then
                fromDataTable = ConvertToDataTable(CType(mDataSource, Janus.Windows.GridEX.GridEX))
            ElseIf TypeOf mDataSource Is DataRow() Then
                fromDataTable = ConvertToDataTable(CType(mDataSource, DataRow()))
            End If

            ' obtiene el campo usado para vincular los datos de la tabla auxiliar
            ' con el informe
            Dim mLinkFieldName As String = mSettings.LinkField
            If Len(mLinkFieldName) = 0 Then
                ' ha ocurrido algún error al determinar el campo de enlace de los datos,
                ' por lo que no es posible crear la tabla de impresión auxiliar
                Dim app As New ApplicationService
                Throw New Exception(app.GetMessageText("Se ha producido el siguiente error en el vínculo a datos de la tabla auxiliar. No se ha podido obtener el campo de enlace."))
            Else
                If fromDataTable Is Nothing Then
                    Return auxTable
                ElseIf fromDataTable.Columns.Contains(mLinkFieldName) Then
                    ' The link type is taken from the source column, not from the entity key,
                    ' so the column's actual type decides which link column is filled.
                    mLinkFieldType = fromDataTable.Columns(mLinkFieldName).DataType
                Else
                    Dim app As New ApplicationService
                    Dim sMsg As String = app.GetMessageText("No se ha encontrado el campo de enlace | en la tabla |.")
                    Throw New Exception(ParseFormatString(sMsg, Quoted(mLinkFieldName), Quoted(fromDataTable.TableName)))
                End If
            End If

            ' obtiene el valor predeterminado para el número de copias
            Dim copies As Int32 = 1
            Dim copiesSource As String = Nothing

            ' obtiene el valor predeterminado para las copias que debe ser aplicado
            copies = mSettings.CopiesDefaultvalue

            ' busca la columna de donde deberá tomarse el número de copias para
            ' cada fila de datos
            Dim obj As Object = mSettings.CopiesSource
            ' CopiesSource accepts a column name, a DataColumn, a grid column or a CheckField.
            ' Each one is reduced to the column name used to look up the value in every row.
            If Not IsNothing(obj) Then
                If obj.GetType Is GetType(String) Then
                    copiesSource = CType(obj, String)
                Else
                    If TypeOf (obj) Is DataColumn Then
                        copiesSource = CType(obj, DataColumn).ColumnName
                    ElseIf TypeOf (obj) Is Janus.Windows.GridEX.GridEXColumn Then
                        copiesSource = CType(obj, Janus.Windows.GridEX.GridEXColumn).Key
                    ElseIf TypeOf (obj) Is CheckField Then
                        copiesSource = CType(obj, CheckField).ColumnName
                    End If
                End If
            End If

            For Each srcRow As DataRow In fromDataTable.Rows
                ' obtiene una fila de la tabla auxiliar
                Dim row As DataRow = auxTable.NewRow()

                ' establece el indentificador de proceso
                row(ProcessKey) = mProcess

                ' establece valor para el campo del enlace
                If mLinkFieldType Is GetType(Int32) OrElse mLinkFieldType Is GetType(Int16) _
                    OrElse mLinkFieldType Is GetType(Int64) OrElse mLinkFieldType Is GetType(Byte) _
                    OrElse mLinkFieldType Is GetType(Decimal) Then
                    row(NumericLinkKey) = srcRow(mLinkFieldName)
                    row(TextLinkKey) = DBNull.Value
                ElseIf mLinkFieldType Is GetType(String) Then
                    row(TextLinkKey) = srcRow(mLinkFieldName)
                    row(NumericLinkKey) = DBNull.Value
                End If

                ' establece el número de copias
                row(NumberOfCopiesKey) = copies
                ' A per-row copies value replaces the default only when it is numeric and
                ' greater than 1. For example, with a default of 3, a row value of 5 gives 5,
                ' while a row value of 1, 0 or text gives 3.
                If Len(copiesSource) > 0 Then
                    ' toma como referencia para obtener el valor aplcable de copias
                    ' la columna indicada
                    If fromDataTable.Columns.Contains(copiesSource) Then
                        If IsNumeric(srcRow(copiesSource)) Then
                            If srcRow(copiesSource) > 1 Then
                                row(NumberOfCopiesKey) = srcRow(copiesSource)
                            End If
                        End If
                    End If
                End If

                ' añade la fila a la tabla auxiliar
                auxTable.Rows.Add(row)

            Next

            ' ya tenemos la tabla auxiliar
            Return auxTable

        End If

    End Function

    ''' <summary>
    ''' Rows are inserted only when the transformed table has at least one row. Otherwise
    ''' nothing is sent and Guid.Empty is returned. Any failure, including a missing link field,
    ''' is rethrown with a translated prefix and only the inner message.
    ''' </summary>
    Public Function UpdateData() As Guid
        Try
            Dim transformed As DataTable = Me.TransformData()
            If Not IsNothing(transformed) Then
                If transformed.Rows.Count > 0 Then
                    Dim dts As New Cyrinex.Expertis.Engine.BE.DataEngine
                    dts.InsertAssistantTable(transformed)
                    Return mProcess
                End If
            End If
        Catch ex As Exception
            Dim app As New ApplicationService
            Throw New Exception(ParseFormatString(app.GetMessageText("Se ha producido el siguiente error en el proceso de actualización de la tabla de impresión auxiliar: |"), ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Removes the server rows written under this instance's process id. Call it after the
    ''' report has consumed them.
    ''' </summary>
    Public Sub DeleteData()
        Try
            If mProcess.Equals(Guid.Empty) = False Then
                ' si el identificador de proceso existe, llamar a la función del
                ' servidor que elimina los registros generados en el intercambio
                Dim dts As New Cyrinex.Expertis.Engine.BE.DataEngine
                dts.DeleteAssistantTable(mProcess)
            End If
        Catch ex As Exception
            Dim app As New ApplicationService
            Throw New Exception(app.GetMessageText("Se ha producido el siguiente error en el proceso de eliminación de registros en la tabla de impresión auxiliar: ") & ex.Message)
        End Try
    End Sub

End Class
