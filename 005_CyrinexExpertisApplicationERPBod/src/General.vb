' Keeps shared helpers for the winery screens. It stores per-control settings in small text files
' under the user's ApplicationData folder: trace options go in as one line of name=value pairs
' that are mapped by reflection onto the fields of DataOpcionesTraza, and panel sizes go in as a
' single integer. It caches unit conversion factors in one module-wide DataTable, which is filled
' on demand from a server task. It also decides whether a farm edit gets a history snapshot, turns
' generic lists into DataTables, reopens forms with new filters, reads a scale and builds tank
' diagram objects. Option Compare Text makes every = and <> string comparison in this module
' ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Application.ERP.BodegaBascula
Imports System.IO

Module General

#Region " Public Constants "
    Public Const cnIMG_NAME_PLANIFICADAS As String = "data_edit.ico"
    Public Const cnIMG_NAME_REALES As String = "data_replace.ico"
    Public Const SepX As Integer = 40
    Public Const MargenX As Integer = 30
    Public Const SepY As Integer = 40
    Public Const MargenY As Integer = 30
    Public Const w As Integer = 120
    Public Const h As Integer = 70
    Public Const penw As Integer = 3
#End Region

#Region " Public Variables "
    'Esta variable es única en toda la aplicación
    Public dtFactoresUDS As DataTable
#End Region

#Region " Métodos auxiliares para Trabajar con el Archivo ParametrosTraza.txt "

    ''' <summary>
    ''' The folder is relative to the user's ApplicationData folder, and each control gets its own
    ''' file inside it.
    ''' </summary>
    Public Const cTRAZABILIDAD_FOLDER As String = "Cyrinex\Expertis\OrigenVino"
    Public Const cTRAZABILIDAD_FILENAME As String = "ParametrosTraza.txt"
    Public Const cTRAZABILIDAD_CHAR_SEPARATOR As String = ";"
    ''' <summary>
    ''' Filled in lazily by the first GetParameters or SaveParameters call. If it is set before
    ''' that, both methods use the set folder instead.
    ''' </summary>
    Public mstrRutaTrazabilidad As String

    ''' <summary>
    ''' Overwrites every public field of data with the value from the control's file and returns the
    ''' same object. A missing file returns data untouched, while an empty first line returns
    ''' Nothing, so callers must handle both. Any exception is swallowed and data is returned,
    ''' possibly with only some fields already set.
    ''' </summary>
    Public Function GetParameters(ByVal strControlName As String, ByVal data As DataOpcionesTraza) As DataOpcionesTraza
        ' Function que Carga los Opciones del Archivo ParametrosTraza.txt
        Try
            ' *-*-*-*-*-*-*-*-*-*-*-
            ' Instrucciones a Ejecutar
            ' 1.- Definir la Ruta del archivo ParametrosTraza.txt, y si éste no existe, retorna los datos recibidos
            If Length(mstrRutaTrazabilidad) = 0 Then mstrRutaTrazabilidad = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), cTRAZABILIDAD_FOLDER)
            ' For a control named frmA the path is
            ' ApplicationData\Cyrinex\Expertis\OrigenVino\frmA.ParametrosTraza.txt.
            Dim strFilePath As String = System.IO.Path.Combine(mstrRutaTrazabilidad, strControlName & "." & cTRAZABILIDAD_FILENAME)
            If Not System.IO.File.Exists(strFilePath) Then Return data
            '
            ' 2.- Leer el archivo y crear un Diccionario : Nombre Parametro, Valor, en caso que se hayan cargado datos,...
            Dim streamR As StreamReader = New StreamReader(strFilePath)
            ' Only the first line is read, which is enough because SaveParameters writes
            ' everything on a single line.
            Dim sData As String = streamR.ReadLine() ' No Preguntar Por Qué, pero este es el único que me sirvió para leer el archivo,
            ' Leer Elemento por elemento genera problemas de Memoria.
            streamR.Close()
            If Length(sData) = 0 Then Return Nothing
            '
            ' 3.- Crear el Diccionario con los Datos leidos kla linea...
            Dim arrRegs As String() = sData.Split(cTRAZABILIDAD_CHAR_SEPARATOR)
            Dim Dic As New Dictionary(Of String, Object)
            For Each strReg As String In arrRegs
                If Length(strReg) > 0 Then
                    ' A value that itself contains "=" splits into more than two parts, so that
                    ' entry is dropped. A repeated name makes Dic.Add throw, which ends the load
                    ' before any field is set.
                    Dim arrValues As String() = strReg.Split("=")
                    If Not arrValues Is Nothing AndAlso arrValues.Length = 2 Then
                        Dic.Add(arrValues(0), arrValues(1))
                    End If
                End If
            Next
            ' 4.- Retornar un Objeto DataOpcionesTraza con los Valores del Archivo...
            For Each fli As Reflection.FieldInfo In GetType(DataOpcionesTraza).GetFields
                ' A field whose name is absent from the file is not left alone: CInt(Nothing)
                ' gives 0, CBool(Nothing) gives False, and any other type is set to Nothing.
                Dim objValue As Object = Nothing
                If Dic.ContainsKey(fli.Name) Then
                    objValue = Dic(fli.Name)
                End If
                If Not fli.FieldType Is GetType(Boolean) Then
                    ' Por Cada tipo existente debe existir un If, si no es un Boolean
                    If fli.FieldType Is GetType(Integer) Then
                        ' For example, "Nivel=3" gives 3 here. A non-numeric text throws, so
                        ' fields processed earlier keep their new values and the later ones keep
                        ' their old values.
                        objValue = CInt(objValue)
                    End If
                Else
                    objValue = CBool(objValue)
                End If
                fli.SetValue(data, objValue)
            Next
        Catch ex As Exception
        End Try
        Return data
    End Function

    ''' <summary>
    ''' Replaces the control's file with a single line such as "Activo=True;Nivel=3;", creating the
    ''' folder first if needed. Values are written with VB string conversion, which CBool and CInt
    ''' in GetParameters read back. Errors are swallowed.
    ''' </summary>
    Public Sub SaveParameters(ByVal data As DataOpcionesTraza, ByVal strControlName As String)
        ' Method que Guarda los Opciones en el Archivo ParametrosTraza.txt
        Try
            ' *-*-*-*-*-*-*-*-*-*-*-
            ' Instrucciones a Ejecutar
            ' 1.- Definir la Ruta del archivo ParametrosTraza.txt, y si éste no existe, crearlo
            If Length(mstrRutaTrazabilidad) = 0 Then mstrRutaTrazabilidad = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), cTRAZABILIDAD_FOLDER)
            If Not System.IO.Directory.Exists(mstrRutaTrazabilidad) Then System.IO.Directory.CreateDirectory(mstrRutaTrazabilidad)
            Dim strFilePath As String = System.IO.Path.Combine(mstrRutaTrazabilidad, strControlName & "." & cTRAZABILIDAD_FILENAME)
            '
            ' 2.- Crear el Archivo, en caso que exista, reemplazarlo..
            Using objBuffer As System.IO.StreamWriter = System.IO.File.CreateText(strFilePath)
            '
            ' 3.- Escribir el contenido del Buffer en el Archivo... :-S con ";"
            Dim strBuffer As String
            For Each fli As Reflection.FieldInfo In GetType(DataOpcionesTraza).GetFields
                ' strBuffer starts as Nothing, and &= treats that as an empty string on the first
                ' pass.
                strBuffer &= fli.Name & "=" & fli.GetValue(data) & cTRAZABILIDAD_CHAR_SEPARATOR
            Next
            ' With no fields nothing is written, leaving an empty file that GetParameters turns
            ' into Nothing.
            If Length(strBuffer) > 0 Then objBuffer.Write(strBuffer)
            objBuffer.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Métodos auxiliares para Trabajar con Datos de los Paneles Horizontales de Expertis "

    Private Const cPANELFOLDER As String = "Cyrinex\Expertis\CommandManager"
    Private Const cPANELFILENAME As String = "SizePanel.txt"
    ''' <summary>
    ''' A separate lazily resolved folder from mstrRutaTrazabilidad, under
    ''' ApplicationData\Cyrinex\Expertis\CommandManager.
    ''' </summary>
    Private mstrRuta As String

    ''' <summary>
    ''' Returns 0 when the control has no saved file, because Nothing converts to 0 for Integer.
    ''' Otherwise it returns CInt of the first line; there is no Try, so non-numeric content throws
    ''' to the caller.
    ''' </summary>
    Public Function GetSizePanel(ByVal strControlName As String) As Integer
        ' Retorna el tamaño del panel para un Formulario del FrameWork de Expertis
        '
        If Length(mstrRuta) = 0 Then mstrRuta = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
        Dim strFilePath As String = System.IO.Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
        '
        If Not System.IO.File.Exists(strFilePath) Then Return Nothing
        Dim streamR As StreamReader = New StreamReader(strFilePath)
        Dim sData As String = streamR.ReadLine()
        streamR.Close()
        '
        Return CInt(sData)
    End Function

    ''' <summary>
    ''' Writes only the integer text, replacing any previous file, so GetSizePanel can read it back
    ''' with CInt.
    ''' </summary>
    Public Sub SaveSizePanel(ByVal iSize As Integer, ByVal strControlName As String)
        ' Almacena el Tamaño del Panel para un Formulario Específico.
        '
        ' 1.- Definir la Ruta del archivo SizePanel.txt, y si éste no existe, crearlo
        If Length(mstrRuta) = 0 Then mstrRuta = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
        If Not System.IO.Directory.Exists(mstrRuta) Then System.IO.Directory.CreateDirectory(mstrRuta)
        Dim strFilePath As String = System.IO.Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
        '
        ' 2.- Crear el Archivo, en caso que exista, reemplazarlo..
        Dim objBuffer As System.IO.StreamWriter = System.IO.File.CreateText(strFilePath)
        objBuffer.Write(iSize)
        objBuffer.Close()
    End Sub

#End Region

#Region " Métodos de negocios "

#Region "Datatable para guardar factores de conversión"
    ''' <summary>
    ''' Creates the shared cache only once, so repeated calls are cheap and never clear factors
    ''' already stored. Every reader must call this first, as CalcularFactor does.
    ''' </summary>
    Public Sub CreateDatatableFactores()
        If Not dtFactoresUDS Is Nothing Then Exit Sub
        Dim dtFactores As DataTable
        dtFactores = New DataTable
        With dtFactores
            .Columns.Add("IDUDInterna", GetType(String))
            .Columns.Add("IDUDMedida", GetType(String))
            .Columns.Add("Factor", GetType(Double))
        End With
        dtFactoresUDS = dtFactores
    End Sub

    ''' <summary>
    ''' Returns the factor for the ordered pair (A, B), taken from the shared cache or fetched once
    ''' from UnidadAB.FactorDeConversion and then cached. (A, B) and (B, A) are separate cache
    ''' entries.
    ''' </summary>
    Public Function CalcularFactor(ByVal IDUdMedidaA As String, ByVal IDUdMedidaB As String) As Double

        Dim f As New Filter
        f.Add(New StringFilterItem("IDUDInterna", IDUdMedidaA))
        f.Add(New StringFilterItem("IDUDMedida", IDUdMedidaB))

        CreateDatatableFactores()
        ' The view is built over a copy, so the filter never touches the shared table, but the
        ' whole cache is copied on every call.
        Dim dvFactores As New DataView(dtFactoresUDS.Copy)
        ' The two equality items are composed into an ADO RowFilter expression that matches both
        ' unit columns.
        dvFactores.RowFilter = f.Compose(New AdoFilterComposer)

        If dvFactores.Count > 0 Then
            ' Rows are only added on a miss, so a pair is normally found once and the first row is
            ' taken.
            Return CDbl(dvFactores(0)("Factor"))
        Else
            Dim objData As New UnidadAB.UnidadMedidaInfo()
            objData.IDUdMedidaA = IDUdMedidaA
            objData.IDUdMedidaB = IDUdMedidaB
            Dim dblFactor As Double = ExpertisApp.ExecuteTask(Of UnidadAB.UnidadMedidaInfo, Double)(AddressOf UnidadAB.FactorDeConversion, objData)
            Dim dr As DataRow
            dr = dtFactoresUDS.NewRow
            dr("IDUDInterna") = IDUdMedidaA
            dr("IDUDMedida") = IDUdMedidaB
            dr("Factor") = dblFactor
            ' Adds a new row built from dr's values. dr itself stays detached from the table.
            dtFactoresUDS.Rows.Add(dr.ItemArray)
            Return dblFactor
        End If
    End Function
#End Region
    ''' <summary>
    ''' Unlike CalcularFactor, nothing is cached here, so each call runs the server task again.
    ''' </summary>
    Public Function GetFactorConversion(ByVal IDArticulo As String, ByVal UdOrigen As String, ByVal UdDestino As String) As Double
        'Factor de conversión para el artículo, si no tiene específico se obtiene el genérico.
        Dim objData As New ArticuloUnidadAB.DatosFactorConversion(IDArticulo, UdOrigen, UdDestino, True)
        Return ExpertisApp.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, objData)
    End Function

    ''' <summary>
    ''' GetChanges returns Nothing when no row is added, deleted or modified, and the Nothing check
    ''' covers that case. A Nothing table throws.
    ''' </summary>
    Public Function CambiosPendientes(ByVal dttSource As DataTable) As Boolean
        ' Function que Recibe un DataTable a Evaluar, y se evalua si posee cambios No Grabados...
        Dim cmpChanges As DataTable = dttSource.GetChanges(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified)
        Return (Not cmpChanges Is Nothing AndAlso cmpChanges.Rows.Count > 0)
    End Function

#Region "Histórico Fincas"
    ''' <summary>
    ''' Carries the farm row being edited together with its related clone rows, which
    ''' ComprobarCambiosHistorico checks for pending changes.
    ''' </summary>
    Public Class stComprobarCambiosHistorico
        Public RegistroFinca As DataRow
        Public Clones As DataTable
    End Class
    ''' <summary>
    ''' Returns True only when a tracked field or the clone table changed and the user agrees to
    ''' keep history. If a history row for today already exists, the user must also agree to
    ''' overwrite it. Rows that were added or deleted have no original values to compare, so they
    ''' return False.
    ''' </summary>
    Public Function ComprobarCambiosHistorico(ByVal data As stComprobarCambiosHistorico) As Boolean
        If data.RegistroFinca.RowState = DataRowState.Added Or data.RegistroFinca.RowState = DataRowState.Deleted Then
            Return False
        End If
        If Not data.RegistroFinca.HasVersion(DataRowVersion.Original) Then
            Return False
        End If
        Dim blnGrabar As Boolean = False
        ' Nz turns DBNull into "" or 0, so going from null to empty does not count as a change.
        ' Because of Option Compare Text, a change of case alone is not detected.
        If Nz(data.RegistroFinca("IDVariedad"), String.Empty) <> Nz(data.RegistroFinca("IDVariedad", DataRowVersion.Original), String.Empty) _
        Then blnGrabar = True
        If Nz(data.RegistroFinca("IDMarco"), String.Empty) <> Nz(data.RegistroFinca("IDMarco", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("Superficieviñedo"), 0) <> Nz(data.RegistroFinca("Superficieviñedo", DataRowVersion.Original), 0) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("NCepas"), 0) <> Nz(data.RegistroFinca("NCepas", DataRowVersion.Original), 0) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDOrientacion"), String.Empty) <> Nz(data.RegistroFinca("IDOrientacion", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDPortaInjerto"), String.Empty) <> Nz(data.RegistroFinca("IDPortaInjerto", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDTipoViñedo"), String.Empty) <> Nz(data.RegistroFinca("IDTipoViñedo", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDRiego"), String.Empty) <> Nz(data.RegistroFinca("IDRiego", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDPoda"), String.Empty) <> Nz(data.RegistroFinca("IDPoda", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        ' Changes in the clone table alone are enough to ask for a snapshot. A Nothing Clones
        ' throws inside CambiosPendientes.
        If CambiosPendientes(data.Clones) Then
            blnGrabar = True

        End If
        If blnGrabar Then
            If ExpertisApp.GenerateMessage("¿Desea guardar un registro histórico para esta modificación?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No _
                Then Return False

            'Se valida que no haya un registro de histórico para la fecha de hoy
            Dim filtroHist As New Filter
            filtroHist.Add(New GuidFilterItem("IDFinca", data.RegistroFinca("IDFinca")))
            ' Looks for existing history rows of this farm dated today.
            filtroHist.Add(New DateFilterItem("FechaMedicion", Date.Today()))

            Dim reg As New BdgFincaHistorico()
            Dim dt As DataTable = reg.Filter(filtroHist)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                If ExpertisApp.GenerateMessage("Ya existe registro de histórico para la fecha de hoy. ¿Desea sobreescribirlo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No _
                Then Return False

                ' The old rows are deleted right here, before the caller acts on the True result.
                reg.Delete(dt)
            End If
        End If
        Return blnGrabar
    End Function
#End Region

#End Region

#Region "Listas Genericas"
    ''' <summary>
    ''' Builds one column per public property of T and one row per item. An empty list gives a table
    ''' that has columns but no rows.
    ''' </summary>
    Public Function GenericListToDataTable(Of T)(ByVal list As System.Collections.Generic.IList(Of T)) As System.Data.DataTable
        Dim dataTable As New System.Data.DataTable()
        Dim pi As Reflection.PropertyInfo() = GetType(T).GetProperties()
        For Each pda As Reflection.PropertyInfo In pi
            ' DataTable columns cannot be of a Nullable type, so a property of type Integer?
            ' becomes an Integer column.
            If System.Nullable.GetUnderlyingType(pda.PropertyType) IsNot Nothing Then
                ' retrieve underlying data type
                dataTable.Columns.Add(pda.Name, System.Nullable.GetUnderlyingType(pda.PropertyType))
            Else
                dataTable.Columns.Add(pda.Name, pda.PropertyType)
            End If
        Next
        For Each listItem As T In list
            Dim newrow As System.Data.DataRow = dataTable.NewRow()
            For Each prop As Reflection.PropertyInfo In pi
                ' A property that returns Nothing is stored as DBNull, which the row needs.
                If prop.GetValue(listItem, Nothing) Is Nothing OrElse prop.GetValue(listItem, Nothing) Is DBNull.Value Then
                    newrow(prop.Name) = DBNull.Value
                Else
                    newrow(prop.Name) = prop.GetValue(listItem, Nothing)
                End If
            Next
            dataTable.Rows.Add(newrow)
        Next
        Return dataTable
    End Function
#End Region

#Region "Grids"
    ''' <summary>
    ''' The grid's DataSource must be a DataTable; any other source makes the CType throw.
    ''' </summary>
    Public Function GridWithRegs(ByVal g As Grid) As Boolean
        If Not g Is Nothing AndAlso Not g.DataSource Is Nothing _
        AndAlso CType(g.DataSource, DataTable).Rows.Count > 0 Then
            Dim i As Integer
            ' Rows marked Deleted stay in Rows until changes are accepted, so they are left out of
            ' the count. For example, two rows that are both deleted give Rows.Count = 2 but a
            ' result of False.
            i = (From r As DataRow In CType(g.DataSource, DataTable) _
                Where r.RowState <> DataRowState.Deleted).Count()
            If i > 0 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
#End Region

    ''' <summary>
    ''' Closes an open query window first, so that reopening it applies the new params.
    ''' </summary>
    Public Sub AbrirConsultaTrazabilidad(ByVal params As Hashtable)
        Dim tr As String = "BDGCITR"
        If ExpertisApp.IsFormOpen(tr) Then
            ExpertisApp.CloseForm(tr)

        End If
        ExpertisApp.OpenForm(tr, , params)
    End Sub


    ''' <summary>
    ''' Same close-then-open pattern, opening the orders form filtered to the one IDOrden.
    ''' </summary>
    Public Sub AbrirOrdenFabricacion(ByVal intIDOrden As Long)
        Dim frmPrincipal As String = "MORDFABR"
        If ExpertisApp.IsFormOpen(frmPrincipal) Then
            ExpertisApp.CloseForm(frmPrincipal)
        End If
        ExpertisApp.OpenForm(frmPrincipal, New FilterItem("IDOrden", FilterOperator.Equal, intIDOrden))
    End Sub


    ''' <summary>
    ''' On failure it shows the inner exception's message if there is one, otherwise the outer one,
    ''' and returns 0.
    ''' </summary>
    Public Function LeerPesoBascula() As Double
        Dim dblPeso As Double
        Try
            Dim lectorBascula As New Lector

            dblPeso = lectorBascula.LeerPeso
        Catch ex As Exception
            Dim msg As String
            If ex.InnerException Is Nothing Then
                msg = ex.Message
            Else
                msg = ex.InnerException.Message
            End If

            ExpertisApp.GenerateMessage(msg, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Return dblPeso
    End Function

    Public Enum enumModoActualizacionTasa
        enumModoTasaFecha
        enumModoTasaAcumulada
        enumModoTasaAmbos
    End Enum


    ''' <summary>
    ''' Calcula el color del texto en función del fondo
    ''' </summary>
    Public Function GetForeColor(ByVal backColor As Drawing.Color) As System.Drawing.Color
        ' Counts the channels above 200. Two or more light channels means a light background,
        ' which gets black text. Yellow (255,255,0) counts 2 and gets Black; pure red (255,0,0)
        ' counts 1 and gets White.
        Dim iCont As Integer
        If backColor.R > 200 Then iCont += 1
        If backColor.G > 200 Then iCont += 1
        If backColor.B > 200 Then iCont += 1
        If iCont >= 2 Then
            Return System.Drawing.Color.Black
        Else
            Return System.Drawing.Color.White
        End If
    End Function

    ''' <summary>
    ''' Lets the user pick a tank and adds it to the diagram table at position (10,10) with size
    ''' 50x60, unlocked. It then returns the matching drawing object: a Barrica or a Deposito. It
    ''' returns Nothing when nothing is picked or the tank is already in the diagram.
    ''' </summary>
    Public Function AddDepositoDiagrama(ByVal IDDiagrama As String, ByVal dtDepositos As DataTable, ByVal dtVinos As DataTable) As GeneralDepositos.DepositoBase
        Dim search As New UI.AdvancedSearch
        search.EntityName = GetType(BdgDeposito).Name
        search.Open()
        If Not search.SelectedRow Is Nothing Then
            Dim dr As DataRow
            dr = search.SelectedRow.Rows(0)

            Dim IDDepositoAdd As String
            IDDepositoAdd = CStr(dr("IDDeposito"))
            ' Matches tanks by IDDeposito. With Option Compare Text the comparison ignores case.
            Dim R = (From d As DataRow In dtDepositos _
                   Where d.RowState <> DataRowState.Deleted And _
                   d.Item("IDDeposito") = IDDepositoAdd _
                   Select d).ToList()

            If R IsNot Nothing AndAlso R.Count > 0 Then
                ExpertisApp.GenerateMessage("El depósito {0} ya está en el diagrama.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Quoted(CStr(dr("IDDeposito"))))

            Else
                Dim rv As DataRow()
                ' Collects the wine rows held in this tank, which the drawing object receives.
                rv = (From v As DataRow In dtVinos _
                      Where v.Item("IDDeposito") = IDDepositoAdd _
                      Select v).ToArray()

                Dim drNew As DataRow
                drNew = dtDepositos.NewRow
                drNew("IDDiagrama") = IDDiagrama
                drNew("IDDeposito") = IDDepositoAdd
                drNew("X") = 10
                drNew("Y") = 10
                drNew("Ancho") = 50
                drNew("Alto") = 60
                drNew("Bloqueado") = False
                drNew("TipoDeposito") = CType(dr("TipoDeposito"), TipoDeposito)
                dtDepositos.Rows.Add(drNew)

                Dim deposito As GeneralDepositos.DepositoBase
                ' Barrica needs extra geometry columns from the selected row. A null Cima becomes
                ' 0.
                If CType(dr("TipoDeposito"), TipoDeposito) = TipoDeposito.Barrica Then
                    deposito = New GeneralDepositos.Barrica(IDDepositoAdd, _
                          GeneralDepositos.ConvertToColor(dr("Color")), _
                          CDbl(dr("Capacidad")), _
                          CInt(drNew("X")), _
                          CInt(drNew("Y")), _
                          CInt(drNew("Ancho")), _
                          CInt(drNew("Alto")), _
                          CBool(drNew("Bloqueado")), _
                          CInt(dr("Base")), _
                          CInt(dr("Altura")), CInt(Nz(dr("Cima"), 0)), _
                          dr("Disposicion"), _
                          dr("Llenado"), _
                          dr("Orientacion"),
                          rv)


                Else
                    deposito = New GeneralDepositos.Deposito(IDDepositoAdd, _
                       GeneralDepositos.ConvertToColor(dr("Color")), _
                       CDbl(dr("Capacidad")), _
                       CInt(drNew("X")), _
                       CInt(drNew("Y")), _
                       CInt(drNew("Ancho")), _
                       CInt(drNew("Alto")), _
                       CBool(drNew("Bloqueado")), _
                       CStr(dr("DescDeposito") & String.Empty), _
                       rv)

                End If

                ' The row added to dtDepositos and the returned object share the same ID, position
                ' and size.
                Return deposito
            End If

        End If
    End Function

    Public Sub VinoFueraInventario(ByVal IDVino As System.Guid)

        ' Guid.Empty means no wine, so no server call is made.
        If Not IDVino.Equals(System.Guid.Empty) Then
            ExpertisApp.ExecuteTask(Of System.Guid)(AddressOf BdgVino.VinoFueraInventario, IDVino)
        End If
    End Sub

    Public Sub VinoDentroInventario(ByVal IDVino As System.Guid)

        ' Same Guid.Empty guard as VinoFueraInventario.
        If Not IDVino.Equals(System.Guid.Empty) Then
            ExpertisApp.ExecuteTask(Of System.Guid)(AddressOf BdgVino.VinoDentroInventario, IDVino)
        End If
    End Sub

    'Constante de consulta vino fuera inventario para el grid de BdgVinoFueInv
    Public cnVINO_FUERA_INV As String = "Vino fuera de Inventario"
    ''' <summary>
    ''' Paired label for the in-inventory state. Both labels are public fields, not constants, so
    ''' any code can change them.
    ''' </summary>
    Public cnVINO_DENTRO_INV As String = "Vino dentro de Inventario"


End Module
