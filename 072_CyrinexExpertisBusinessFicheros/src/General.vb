' Builds per-customer and per-supplier tables from declared operations. GenerarCartas347 runs the
' report task, takes its "Declarado" table and passes it to
' CompletarInformacionClientesProveedores. That method makes sure the contact columns exist and
' groups the table twice through AgruparDatosImportes347, first with key "B" for customers and
' then with "A" for suppliers. Grouping folds all rows of each declared NIF into one row and fills
' its contact data through RecuperarDatosCliente or RecuperarDatosProveedor. GetDatosEmpresa reads
' the company's own data separately.
Option Compare Text

Imports System.Data.DataTableExtensions

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Validations
Imports enumProcessResult = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessResult
Imports Cyrinex.Expertis.Business.Negocio
Imports Lornezo.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class General
    ''' <summary>
    ''' Result of GenerarCartas347: one grouped table for key "B" rows and one for key "A" rows,
    ''' both with the source table's schema.
    ''' </summary>
    <Serializable()> Public Class DataGenerarCartas
        Public dtClientes As DataTable
        Public dtProveedores As DataTable
    End Class

    ''' <summary>
    ''' Input for AgruparDatosImportes347: the rows to group and the ClaveOperacion value a row must
    ''' carry to be included. The subclass type decides where contact data is looked up.
    ''' </summary>
    Public Class DataAgruparDatosImportes347
        Public Sub New(ByVal datosAgrupables As DataTable, ByVal claveOperacion As String)
            Me.DatosAgrupables = datosAgrupables
            Me.ClaveOperacion = claveOperacion
        End Sub
        Public Property DatosAgrupables As DataTable
        Public Property ClaveOperacion As String
    End Class
    ''' <summary>
    ''' Fixes the key to "B"; AgruparDatosImportes347 tests for this exact type to search customers.
    ''' </summary>
    Public Class DataAgruparDatosImportes347Clientes
        Inherits DataAgruparDatosImportes347
        Public Sub New(ByVal datosAgrupables As DataTable)
            MyBase.New(datosAgrupables, "B")
        End Sub
    End Class
    ''' <summary>
    ''' Fixes the key to "A"; any instance that is not the customer subclass is searched among
    ''' suppliers.
    ''' </summary>
    Public Class DataAgruparDatosImportes347Proveedores
        Inherits DataAgruparDatosImportes347
        Public Sub New(ByVal datosAgrupables As DataTable)
            MyBase.New(datosAgrupables, "A")
        End Sub
    End Class
    ''' <summary>
    ''' Reads the listed company columns through DatosEmpresa with a Filter that has no conditions
    ''' added; the data argument is not read.
    ''' </summary>
    <Task()> Public Shared Function GetDatosEmpresa(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable

        Dim f As New Filter
        Dim bh As New DatosEmpresa
        Dim strSelect As String
        strSelect = "DescEmpresa,Cif,Direccion,CodPostal,Poblacion,Provincia,Telefono,Fax,Email," & _
                    "DatosRegistrales,IDPais,Grupo,IDCAE,web,Libro,RegistroMercantil,Hoja,Folio,Seccion,Tomo"
        dt = bh.Filter(f, , strSelect)

        Return dt
    End Function
    ''' <summary>
    ''' Returns Nothing when the report gives no DataSource, no tables or no table named
    ''' "Declarado". Otherwise it returns the grouped tables built from that table.
    ''' </summary>
    <Task()> Public Shared Function GenerarCartas347(ByVal data As FicherosModeloDetalle.EstFinalDataFile, ByVal services As ServiceProvider) As DataGenerarCartas
        Dim dataImpFich As FicherosModeloDetalle.DataImprimirInformesFicherosResult = ProcessServer.ExecuteTask(Of FicherosModeloDetalle.EstFinalDataFile, FicherosModeloDetalle.DataImprimirInformesFicherosResult) _
            (AddressOf FicherosModeloDetalle.ImprimirInformesFicheros, data, services)
        If Not dataImpFich.DataSource Is Nothing AndAlso
            Not dataImpFich.DataSource.Tables Is Nothing AndAlso
            dataImpFich.DataSource.Tables.Count > 0 Then
            If dataImpFich.DataSource.Tables.Contains("Declarado") Then
                Return ProcessServer.ExecuteTask(Of DataTable, DataGenerarCartas) _
                    (AddressOf CompletarInformacionClientesProveedores, dataImpFich.DataSource.Tables("Declarado"), services)
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Both passes use the same dtDatos and change its accumulating rows in place. Keys "B" and "A"
    ''' select disjoint rows, so the customer pass leaves untouched the rows the supplier pass
    ''' reads.
    ''' </summary>
    <Task()> Public Shared Function CompletarInformacionClientesProveedores(ByVal dtDatos As DataTable, ByVal services As ServiceProvider) As DataGenerarCartas
        Dim result As New DataGenerarCartas
        Dim data As DataAgruparDatosImportes347
        ' Grouping writes Identificador, Descripcion and Email, so missing columns are added here
        ' as string columns; the clones made during grouping then include them.
        If Not dtDatos.Columns.Contains("Identificador") Then
            dtDatos.Columns.Add("Identificador")
        End If
        If Not dtDatos.Columns.Contains("Descripcion") Then
            dtDatos.Columns.Add("Descripcion")
        End If
        If Not dtDatos.Columns.Contains("Email") Then
            dtDatos.Columns.Add("Email")
        End If
        data = New DataAgruparDatosImportes347Clientes(dtDatos)
        result.dtClientes = ProcessServer.ExecuteTask(Of DataAgruparDatosImportes347, DataTable) _
            (AddressOf AgruparDatosImportes347, data, services)
        data = New DataAgruparDatosImportes347Proveedores(dtDatos)
        result.dtProveedores = ProcessServer.ExecuteTask(Of DataAgruparDatosImportes347, DataTable) _
            (AddressOf AgruparDatosImportes347, data, services)
        Return result
    End Function
    ''' <summary>
    ''' Keeps only rows whose ClaveOperacion is not null and equals data.ClaveOperacion, then groups
    ''' them by NifDeclarado. The first row of each NIF is the accumulator, and the six amount
    ''' columns of every other matching row (different ID) are added into it, with nulls counted as
    ''' 0. Example: three rows for one NIF with ImpOperaciones 100, 50 and null leave 150 in the
    ''' first row. The result has one row per distinct NIF, or none.
    ''' </summary>
    <Task()> Public Shared Function AgruparDatosImportes347(ByVal data As DataAgruparDatosImportes347, ByVal services As ServiceProvider) As DataTable
        ' Clone copies only the schema, so the result starts empty with the same columns.
        Dim dtAgrupado As DataTable = data.DatosAgrupables.Clone
        'Obtenemos los distintos NIF declarados
        Dim ClavesDeclarados = _
            (From row In data.DatosAgrupables _
             Where Not row.IsNull("ClaveOperacion") AndAlso row("ClaveOperacion") = data.ClaveOperacion _
             Select CStr(row("NifDeclarado"))).Distinct.ToList
        Dim es347Clientes As Boolean = TypeOf data Is DataAgruparDatosImportes347Clientes
        If ClavesDeclarados.Count > 0 Then
            'Lo recorremos
            For Each declarado In ClavesDeclarados
                'Obtenemos la primera fila del NIF declarado que se corresponda con la operación
                Dim daCurrentDeclarado As DataRow = _
                    (From row In data.DatosAgrupables _
                     Where Not row.IsNull("ClaveOperacion") AndAlso row("ClaveOperacion") = data.ClaveOperacion _
                        AndAlso row("NifDeclarado") = declarado).FirstOrDefault
                'Y todas las filas del NIF declarado que se corresponden con la operación y que no son la de arriba
                Dim dtDeclarado As List(Of DataRow) = _
                    (From row In data.DatosAgrupables _
                     Where Not row.IsNull("ClaveOperacion") AndAlso row("ClaveOperacion") = data.ClaveOperacion _
                        AndAlso row("NifDeclarado") = declarado _
                        And row("ID") <> daCurrentDeclarado("ID")).ToList
                'Las recorremos
                For Each rowDeclarado In dtDeclarado
                    'Para irlas sumando en la primera
                    daCurrentDeclarado("ImpOperaciones") = Nz(daCurrentDeclarado("ImpOperaciones"), 0) + Nz(rowDeclarado("ImpOperaciones"), 0)
                    ' After the first addition the accumulator holds a number even if both values
                    ' were null. A NIF with a single row keeps its original values, nulls
                    ' included.
                    daCurrentDeclarado("ImpInmuebles") = Nz(daCurrentDeclarado("ImpInmuebles"), 0) + Nz(rowDeclarado("ImpInmuebles"), 0)
                    daCurrentDeclarado("ImpOperacionesT1") = Nz(daCurrentDeclarado("ImpOperacionesT1"), 0) + Nz(rowDeclarado("ImpOperacionesT1"), 0)
                    daCurrentDeclarado("ImpOperacionesT2") = Nz(daCurrentDeclarado("ImpOperacionesT2"), 0) + Nz(rowDeclarado("ImpOperacionesT2"), 0)
                    daCurrentDeclarado("ImpOperacionesT3") = Nz(daCurrentDeclarado("ImpOperacionesT3"), 0) + Nz(rowDeclarado("ImpOperacionesT3"), 0)
                    daCurrentDeclarado("ImpOperacionesT4") = Nz(daCurrentDeclarado("ImpOperacionesT4"), 0) + Nz(rowDeclarado("ImpOperacionesT4"), 0)
                Next
                Dim dtClienteProveedor As DataTable
                'Si es clientes
                If es347Clientes Then
                    'Recupera los datos del cliente relacionado con el NIF
                    dtClienteProveedor = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf RecuperarDatosCliente, declarado, services)
                Else 'Si es un proveedor
                    'Recupera los datos del proveedor asociado con el NIF
                    dtClienteProveedor = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf RecuperarDatosProveedor, declarado, services)
                End If
                ' With no match, the contact columns keep whatever the row already had. With
                ' several matches, only the first is used.
                If dtClienteProveedor.Rows.Count > 0 Then
                    'Guarda los datos del destinatario en el DataTable
                    daCurrentDeclarado("Identificador") = dtClienteProveedor.Rows(0)("ID")
                    ' RazonSocial is preferred; Descripcion is used only when RazonSocial is null.
                    daCurrentDeclarado("Descripcion") = Nz(dtClienteProveedor.Rows(0)("RazonSocial"), dtClienteProveedor.Rows(0)("Descripcion"))
                    daCurrentDeclarado("Email") = dtClienteProveedor.Rows(0)("Email")
                End If
                'Guarda la declaración en el DataTable
                dtAgrupado.ImportRow(daCurrentDeclarado)
            Next
        End If
        Return dtAgrupado
    End Function
    ''' <summary>
    ''' Matches CifCliente against the NIF and aliases the columns to ID and Descripcion, so the
    ''' grouping reads the same names as for suppliers.
    ''' </summary>
    <Task()> Public Shared Function RecuperarDatosCliente(ByVal cif As String, ByVal services As ServiceProvider) As DataTable
        Dim fCliCif As New Cyrinex.Expertis.Engine.Filter
        Dim cliente As New Cyrinex.Expertis.Business.Negocio.Cliente

        fCliCif.Add("CifCliente", FilterOperator.Equal, cif, FilterType.String)
        Return cliente.Filter(fCliCif, , "IDCliente AS ID, DescCliente AS Descripcion, RazonSocial, Email")
    End Function
    ''' <summary>
    ''' Supplier counterpart matching CifProveedor, with the same column aliases.
    ''' </summary>
    <Task()> Public Shared Function RecuperarDatosProveedor(ByVal cif As String, ByVal services As ServiceProvider) As DataTable
        Dim fProCif As New Cyrinex.Expertis.Engine.Filter
        Dim proveedor As New Cyrinex.Expertis.Business.Negocio.Proveedor

        fProCif.Add("CifProveedor", FilterOperator.Equal, cif, FilterType.String)
        Return proveedor.Filter(fProCif, , "IDProveedor AS ID, DescProveedor AS Descripcion, RazonSocial, Email")
    End Function
End Class
