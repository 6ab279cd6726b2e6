' Maintains, per entity, the default document type and up to three field names used to label
' documents. Field-change rules keep Entidad, NomDoc1, NomDoc2 and NomDoc3 as an ordered chain:
' each field needs the one before it, and changing a field clears the fields after it and the
' default flag. Validation requires IDTipoDocumento and Entidad and rejects an insert whose key
' pair already exists. GetTipoDocumentoPredeterminado reads the default row for an entity and
' builds a description from that entity's record. Option Compare Text makes the string comparisons
' here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Partial Public Class DcmTipoDocumentoLineaPred

#Region "Tareas"

#Region "Cambios en el fichero"
    ''' <summary>
    ''' Ties each column to the handler run when that column changes; columns not listed have no
    ''' change rule.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim rules As New BusinessRules

        rules.Add("Entidad", AddressOf CambioEntidad)
        rules.Add("NomDoc1", AddressOf CambioNomDoc1)
        rules.Add("NomDoc2", AddressOf CambioNomDoc2)
        rules.Add("NomDoc3", AddressOf CambioNomDoc3)
        rules.Add("Predeterminado", AddressOf CambioPredeterminado)

        Return rules

    End Function

    ''' <summary>
    ''' The comparison is case-insensitive under Option Compare Text, so "ABC" to "abc" counts as no
    ''' change. The NomDoc columns hold column names of the entity's own record, so they no longer
    ''' apply once the entity changes.
    ''' </summary>
    <Task()> Public Shared Sub CambioEntidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If data.Current("Entidad") <> data.Value Then
            data.Current("NomDoc1") = System.DBNull.Value
            data.Current("NomDoc2") = System.DBNull.Value
            data.Current("NomDoc3") = System.DBNull.Value
            data.Current("Predeterminado") = False
        End If

    End Sub

    ''' <summary>
    ''' Clearing NomDoc1 is always allowed; only a non-empty value needs Entidad. If the error
    ''' returns, Exit Sub skips the clearing below.
    ''' </summary>
    <Task()> Public Shared Sub CambioNomDoc1(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Length(data.Current("Entidad")) = 0 Then
                ApplicationService.GenerateError("Primero debe de introducir la Entidad.")
                Exit Sub
            End If
        End If

        ' The later name fields and the default flag are reset, because they depend on the earlier
        ' fields.
        data.Current("NomDoc2") = System.DBNull.Value
        data.Current("NomDoc3") = System.DBNull.Value
        data.Current("Predeterminado") = 0

    End Sub

    ''' <summary>
    ''' Same chain rule one step further: NomDoc2 needs NomDoc1, and it resets only NomDoc3 and the
    ''' default flag.
    ''' </summary>
    <Task()> Public Shared Sub CambioNomDoc2(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Length(data.Current("NomDoc1")) = 0 Then
                ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
                Exit Sub
            End If
        End If

        data.Current("NomDoc3") = System.DBNull.Value
        data.Current("Predeterminado") = 0

    End Sub

    ''' <summary>
    ''' NomDoc3 is last in the chain, so only the default flag is reset.
    ''' </summary>
    <Task()> Public Shared Sub CambioNomDoc3(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Length(data.Current("NomDoc2")) = 0 Then
                ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
                Exit Sub
            End If
        End If

        data.Current("Predeterminado") = 0

    End Sub

    ''' <summary>
    ''' Marking a row as default needs Entidad; nothing else is cleared.
    ''' </summary>
    <Task()> Public Shared Sub CambioPredeterminado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Length(data.Current("Entidad")) = 0 Then
                ApplicationService.GenerateError("Primero debe de introducir la Entidad.")
                Exit Sub
            End If
        End If

    End Sub

#End Region

#Region "Validar"

    ''' <summary>
    ''' The base tasks run first, then the mandatory-field check, then the duplicate-key check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)

    End Sub

    ''' <summary>
    ''' Both checks run, so a row missing both fields reaches both errors unless the first one stops
    ''' the task.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDTipoDocumento")) = 0 Then
            ApplicationService.GenerateError("El Tipo Documento es un dato obligatorio.")
        End If

        If Length(data("Entidad")) = 0 Then
            ApplicationService.GenerateError("La Entidad es un dato obligatorio.")
        End If

    End Sub

    ''' <summary>
    ''' Only new rows are checked, because an edited row already owns its key pair (IDTipoDocumento,
    ''' Entidad).
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            Dim obj As New DcmTipoDocumentoLineaPred
            Dim dt As DataTable
            dt = obj.SelOnPrimaryKey(data("IDTipoDocumento"), data("Entidad"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El registro con Tipo Documento {0} y Entidad {1} ya existe.", data("IDTipoDocumento"), data("Entidad"))
            End If
        End If

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Example: for entity E, the default row has NomDoc1 "Num", NomDoc2 empty and NomDoc3 "Serie",
    ''' and E's record has Num=15 and Serie="A"; the result is IDTipoDocumento from the row and
    ''' DescDocumento "E_15_A". With no entity or no default row, IDTipoDocumento stays -1 and
    ''' DescDocumento is not set.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDocumentoPredeterminado(ByVal data As DataGetTipoDocPred, ByVal services As ServiceProvider) As BusinessData
        Dim IDTipoDocumento As Integer = -1
        Dim DescDocumento As String = String.Empty
        Dim oData As New BusinessData

        If Length(data.Entidad) <> 0 Then
            Dim fil As New Filter
            fil.Add("Entidad", FilterOperator.Equal, data.Entidad)
            fil.Add("Predeterminado", FilterOperator.Equal, True)
            Dim dt As DataTable = New DcmTipoDocumentoLineaPred().Filter(fil)

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ' If several rows are flagged as default, the first row returned is used.
                IDTipoDocumento = dt.Rows(0)("IDTipoDocumento")

                Dim NomDoc1, NomDoc2, NomDoc3 As String
                ' Concatenating with an empty string turns a DBNull into "", so an unset name
                ' field is skipped below.
                NomDoc1 = dt.Rows(0)("NomDoc1") & String.Empty
                NomDoc2 = dt.Rows(0)("NomDoc2") & String.Empty
                NomDoc3 = dt.Rows(0)("NomDoc3") & String.Empty

                ' Loads the record of the entity named in Entidad by the caller's key table.
                Dim objBH As BusinessHelper = BusinessHelper.CreateBusinessObject(data.Entidad)
                Dim dtPK As DataTable = objBH.SelOnPrimaryKey(data.PK)

                DescDocumento = data.Entidad
                If Not IsNothing(dtPK) AndAlso dtPK.Rows.Count > 0 Then
                    If Len(NomDoc1) > 0 Then
                        DescDocumento &= "_" & dtPK.Rows(0)(NomDoc1)
                    End If
                    If Len(NomDoc2) > 0 Then
                        DescDocumento &= "_" & dtPK.Rows(0)(NomDoc2)
                    End If
                    If Len(NomDoc3) > 0 Then
                        DescDocumento &= "_" & dtPK.Rows(0)(NomDoc3)
                    End If
                Else
                    Dim cont As Integer = 0
                    ' If the record is not found, the key values themselves are appended in column
                    ' order; this path reads row 0, so PK must have a row.
                    For Each col As DataColumn In data.PK.Columns
                        DescDocumento &= "_" & data.PK.Rows(0)(col.ColumnName)
                        cont += 1
                    Next
                End If
            End If
        End If

        oData("IDTipoDocumento") = IDTipoDocumento
        ' DescDocumento is added only when it is non-empty, so callers must check that the key
        ' exists.
        If Length(DescDocumento) > 0 Then
            oData("DescDocumento") = DescDocumento
        End If

        Return oData

    End Function

    ''' <summary>
    ''' Arguments for GetTipoDocumentoPredeterminado. PK is a one-row table of the target record's
    ''' key columns.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetTipoDocPred

        Public Entidad As String
        Public PK As DataTable

        Public Sub New()
        End Sub

        Public Sub New(ByVal Entidad As String, ByVal PK As DataTable)
            Me.Entidad = Entidad
            Me.PK = PK
        End Sub

    End Class

End Class
