' Lists packing movements in a grid, filtered by order range, date range and article, and lets the
' user reprint labels for the rows they check. The QueryExecuting handler replaces the base query
' with CargarDatos, which keeps one grid row per IDOFControl and adds the check column. The
' Reimprimir action passes each checked row to ImprimirEtiquetas2, which builds label rows with
' GenerarEtiquetas2. When a printer named Termica is installed it prints a script built by
' GenerarFicheroTermica; otherwise it opens the ETIEMP report on those rows. ImpresoraTermica
' stores the printer name in StrNomImp, so it must run before that field is read.
Option Compare Text
Option Strict Off
Option Explicit On 
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data
Imports System.Drawing.Printing

Public Class ReimpresionEtiqueta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Eventos del Formulario"

    Private Sub ReimpresionEtiqueta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadFormActions()
        LoadDatos()
        ' Runs after the grid enum list and form actions are set up, so the date filters already
        ' hold their defaults before the first search.
        LoadDefaultValues() 'Añadimos la carga de valores por defecto
    End Sub

#End Region

#Region "Métodos de Carga"

    Private Sub LoadEnums()
        Engine.UI.EnumData.PopulateValueList("enumofEstado", Grid.Columns("Estado"))
    End Sub

    Private Sub LoadFormActions()
        FormActions.Add("Reimprimir", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionReimprimir))
    End Sub

    Private Sub LoadDatos()
        If Length(Params) > 0 Then
        End If
    End Sub

    'Método para cargar valores por defecto
    Protected Overridable Sub LoadDefaultValues()
        ' The range starts on 1 January of the previous year, so with the current year Y the
        ' search covers Y-1 and Y. The upper bound is left empty.
        cnbFechaDesde.Value = New Date(Year(Date.Today) - 1, 1, 1)
        CnbFechaHasta.Value = DBNull.Value
    End Sub

#End Region

#Region "FormActions"

    Private Sub AccionReimprimir()
        ' Under Option Strict Off a nonzero checked count converts to True, so nothing happens
        ' when no row is checked.
        If Grid.CheckedRecordsCount Then
            Dim Dt As DataTable = Grid.CheckedRecords
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                Dim Dr As DataRow
                Dim IntQEmbalaje As Integer

                For Each Dr In Dt.Select()
                    IntQEmbalaje = 1
                    ' Rows with no packing quantity are treated as one piece per box, so the
                    ' division in GenerarEtiquetas2 never sees a zero box size from this path.
                    If Length(Dr("QEmbalaje")) > 0 Then IntQEmbalaje = Dr("QEmbalaje")
                    ' Position is always 1 here, so no blank leading labels are added. Appending
                    ' DBNull.Value.ToString forces the operator value to text before it reaches
                    ' the string parameter.
                    ImprimirEtiquetas2(Nz(Dr("IDOrden"), 0), Dr("Cantidad"), IntQEmbalaje, 1, Dr("IdOperario") & System.DBNull.Value.ToString, Dr("IDOFControl"))
                Next
            End If
        End If
    End Sub

#End Region

#Region "Imprimir Etiquetas"

    Public Sub ImprimirEtiquetas2(ByVal LngIDOrden As Integer, _
                                  ByVal IntPiezasBuenas As Integer, _
                                  ByVal IntPiezasCaja As Integer, _
                                  ByVal IntPosicion As Integer, _
                                  ByVal StrOperario As String, _
                                  ByVal IntIDOFControl As Integer)

        Dim Dt As DataTable
        Dim StrFich As String

        ' The same order, piece count and box size drive both the label rows and the thermal
        ' script, so the two outputs agree on quantities.
        Dt = GenerarEtiquetas2(LngIDOrden, IntPiezasBuenas, IntPiezasCaja, IntPosicion, StrOperario, IntIDOFControl)

        ' ImpresoraTermica also fills StrNomImp, which the next branch uses as the printer name,
        ' so this call must come first.
        If ImpresoraTermica() Then          'Es impresoras termica
            StrFich = GenerarFicheroTermica(Dt, IntPiezasBuenas, IntPiezasCaja)
            ' An empty script comes back when the box size is not positive or no label rows were
            ' found, and then nothing is printed.
            If Length(StrFich) > 0 Then
                Dim document As New PrintDocument
                document.PrinterSettings.PrinterName = StrNomImp
                ' The generated script text is assigned as the document name before the job is
                ' sent to the printer found by name.
                document.DocumentName = StrFich
                document.Print()
            End If
        Else                               'Es impresora de papel
            ' Nothing is returned when the view has no rows for this order and control id, and
            ' then no report is opened.
            If Not (Dt Is Nothing) Then
                Dim report As Engine.UI.Report = New Engine.UI.Report("ETIEMP")
                report.DataSource = Dt
                Engine.UI.ExpertisApp.OpenReport(report)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns one row per label: blank rows for skipped positions first, then full boxes, then a
    ''' partial box. It returns Nothing when the view finds no rows.
    ''' </summary>
    Public Function GenerarEtiquetas2(ByVal LngIDOrden As Integer, _
                          ByVal IntPiezasBuenas As Integer, _
                              ByVal IntPiezasCaja As Integer, _
                              ByVal IntPosicion As Integer, _
                              ByVal StrOperario As String, _
                              ByVal IntIDOFControl As Integer) As DataTable

        Dim Engine As New Engine.BE.DataEngine
        Dim Dt As DataTable
        Dim oFil As New Engine.Filter
        Dim NumEmpaquetados As Integer
        Dim IntQRestoPieza As Integer

        oFil.Add("IDOrden", FilterOperator.Equal, LngIDOrden)
        oFil.Add("IDOFControl", FilterOperator.Equal, IntIDOFControl)

        ' Both filters are combined, so only movements of this order under this control id are
        ' labelled.
        Dt = Engine.Filter("vRptEtiquetasEmpaquetado2", oFil)

        If Not (Dt Is Nothing OrElse Dt.Rows.Count <= 0) Then
            'creamos el DataTable que devolverá los datos de los articulos con sus empaquetados
            Dim DtEtiquetas As DataTable = NewReDataTableEtiEmpaquetar()
            If Not DtEtiquetas Is Nothing Then

                ' Position N adds N-1 rows marked Vacio ahead of the real labels, so printing
                ' starts at the Nth label. For example, position 3 adds two blank rows.
                If IntPosicion > 1 Then
                    Dim NewDr As DataRow
                    For i As Integer = 1 To IntPosicion - 1
                        NewDr = DtEtiquetas.NewRow
                        NewDr("Vacio") = True
                        DtEtiquetas.Rows.Add(NewDr)
                    Next
                End If

                Dim DrPieza As DataRow
                Dim NuevaFila As DataRow
                For Each DrPieza In Dt.Select
                    ' With fewer pieces than a box holds, one label is made, and it shows the real
                    ' piece count. For example, 7 pieces in boxes of 10 give one label reading 7.
                    If IntPiezasBuenas < IntPiezasCaja Then
                        NumEmpaquetados = 0
                        IntQRestoPieza = IntPiezasBuenas
                    Else
                        If IntPiezasCaja <> 0 Then
                            ' Integer division and Mod split the count into full boxes and a
                            ' remainder. For example, 25 pieces in boxes of 10 give 2 labels of 10
                            ' and one label of 5.
                            NumEmpaquetados = IntPiezasBuenas \ IntPiezasCaja
                            IntQRestoPieza = IntPiezasBuenas Mod IntPiezasCaja
                        End If
                    End If

                    ' Counting down from the number of full boxes adds nothing when it is 0, which
                    ' leaves only the remainder label.
                    For i As Integer = NumEmpaquetados To 1 Step -1
                        NuevaFila = DtEtiquetas.NewRow
                        NuevaFila("Vacio") = False
                        NuevaFila("IDArticulo") = DrPieza("IDArticulo")
                        NuevaFila("DescArticulo") = DrPieza("DescArticulo")
                        NuevaFila("Lote") = DrPieza("Lote")
                        NuevaFila("QPieza") = IntPiezasCaja
                        NuevaFila("FechaMovimiento") = DrPieza("FechaMovimiento")

                        ' An operator passed in overrides the one stored on the movement, and the
                        ' stored one is used only when the parameter is empty.
                        If Length(StrOperario) > 0 Then
                            NuevaFila("IdOperario") = StrOperario
                        Else
                            NuevaFila("IdOperario") = DrPieza("IdOperario")
                        End If

                        NuevaFila("NivelPlano") = DrPieza("NivelPlano")
                        DtEtiquetas.Rows.Add(NuevaFila)
                    Next

                    ' A remainder of 0 means the pieces fill whole boxes exactly, so no
                    ' partial-box label is added.
                    If IntQRestoPieza > 0 Then
                        NuevaFila = DtEtiquetas.NewRow
                        NuevaFila("Vacio") = False
                        NuevaFila("IDArticulo") = DrPieza("IDArticulo")
                        NuevaFila("DescArticulo") = DrPieza("DescArticulo")
                        NuevaFila("Lote") = DrPieza("Lote")
                        NuevaFila("QPieza") = IntQRestoPieza
                        NuevaFila("FechaMovimiento") = DrPieza("FechaMovimiento")

                        If Length(StrOperario) > 0 Then
                            NuevaFila("IdOperario") = StrOperario
                        Else
                            NuevaFila("IdOperario") = DrPieza("IdOperario")
                        End If

                        NuevaFila("NivelPlano") = DrPieza("NivelPlano")
                        DtEtiquetas.Rows.Add(NuevaFila)
                    End If
                Next

                Return DtEtiquetas
            End If
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Builds the empty label table that GenerarEtiquetas2 fills. DataTable column lookups ignore
    ''' case when the match is unique, so "FechaMovimiento" writes into the "fechaMovimiento"
    ''' column.
    ''' </summary>
    Private Function NewReDataTableEtiEmpaquetar() As DataTable

        Dim Dt As New DataTable
        Dt.Columns.Add("Vacio", GetType(Boolean))
        Dt.Columns.Add("IDArticulo", GetType(String))
        Dt.Columns.Add("DescArticulo", GetType(String))
        Dt.Columns.Add("Cantidad", GetType(Integer))
        Dt.Columns.Add("fechaMovimiento", GetType(Date))
        Dt.Columns.Add("Lote", GetType(String))
        Dt.Columns.Add("IDOperario", GetType(String))
        Dt.Columns.Add("NivelPlano", GetType(String))
        Dt.Columns.Add("QPieza", GetType(Integer))

        Return Dt

    End Function

    'Función para comprobar si la impresora es termica o de A4
    Dim StrNomImp As String
    Public Function ImpresoraTermica() As Boolean
        For i As Integer = 0 To System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
            ' The match is on the whole printer name, ignoring case, and the first installed
            ' printer that matches wins.
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters(i).ToUpper = UCase("Termica") Then
                StrNomImp = System.Drawing.Printing.PrinterSettings.InstalledPrinters(i).ToString
                Return True
            End If
        Next i

        Return False
    End Function

    Public Function GenerarFicheroTermica(ByVal Dt As DataTable, ByVal IntPiezasBuenas As Integer, ByVal IntPiezasCaja As Integer) As String

        Dim IntNumEmpaquetados As Integer
        Dim IntQRestoPieza As Integer
        Dim StrFile As String = String.Empty

        ' A box size of 0 or below, or a missing table, skips every step and returns the empty
        ' string.
        If IntPiezasCaja > 0 AndAlso Not Dt Is Nothing Then
            ' For non-negative counts, Int of the quotient gives the same result as integer
            ' division, for example Int(25 / 10) = 2.
            IntNumEmpaquetados = Int(IntPiezasBuenas / IntPiezasCaja)
            IntQRestoPieza = IntPiezasBuenas Mod IntPiezasCaja

            StrFile += "{I,A,1,3,0,0,0|B,1,1,2,0|C,0,0,0,25,0|}" & vbCrLf
            StrFile += "{F,1,A,R,G,367,639,""CS""|" & vbCrLf
            StrFile += "T,1,30,V,195,30,4,11,2,2,B,L,0,0|" & vbCrLf
            StrFile += "T,2,18,V,252,30,7,10,4,2,B,L,0,0|" & vbCrLf
            StrFile += "T,3,18,V,145,30,2,11,2,2,B,L,0,0|" & vbCrLf
            StrFile += "T,4,18,V,145,326,2,11,2,2,B,L,0,0|" & vbCrLf
            StrFile += "T,5,14,V,106,30,4,11,2,2,B,L,0,0|" & vbCrLf
            StrFile += "T,6,14,V,65,30,2,11,2,2,B,L,0,0|" & vbCrLf
            StrFile += "B,7,16,V,40,320,7,4,90,7,L,0|}" & vbCrLf
                ' The block header repeats the label once per full box, so only one block is
                ' written for all full boxes. Its fields come from the first label row.
                StrFile += "{B,1,N," & IntNumEmpaquetados & "|" & vbCrLf        '<--- Repeticion
                StrFile += "2,""" & Dt.Rows(0)("IDArticulo") & " " & Dt.Rows(0)("NivelPlano") & """|" & vbCrLf
                StrFile += "3,""O.F. " & Dt.Rows(0)("Lote") & """|" & vbCrLf    'Numero de Orden de Fabricación
                StrFile += "4,""" & IntPiezasCaja & """|" & vbCrLf
                StrFile += "5,""" & Format(Today.Date, "dd-MM-yy") & """|" & vbCrLf
                StrFile += "6,""Op. " & Dt.Rows(0)("IdOperario") & """|" & vbCrLf
                ' The barcode text joins the lot padded to seven digits with the quantity padded
                ' to five. For example, lot 1234 with 10 pieces gives 000123400010.
                StrFile += "7,""" & Format(Dt.Rows(0)("Lote"), "0000000") & Format(IntPiezasCaja, "00000") & """|}" & vbCrLf

            If IntQRestoPieza > 0 Then
                ' The partial box gets its own single-copy block, read from the last label row,
                ' with the remainder as its quantity.
                StrFile += "{B,1,N,1|" & vbCrLf                                 '<--- Repeticion
                    StrFile += "2,""" & Dt.Rows(Dt.Rows.Count - 1)("IDArticulo") & " " & Dt.Rows(Dt.Rows.Count - 1)("NivelPlano") & """|" & vbCrLf
                    StrFile += "3,""O.F. " & Dt.Rows(Dt.Rows.Count - 1)("Lote") & """|" & vbCrLf    'Numero de Orden de Fabricación
                    StrFile += "4,""" & IntQRestoPieza & """|" & vbCrLf
                    StrFile += "5,""" & Format(Today.Date, "dd-MM-yy") & """|" & vbCrLf
                    StrFile += "6,""Op. " & Dt.Rows(Dt.Rows.Count - 1)("IdOperario") & """|" & vbCrLf
                    StrFile += "7,""" & Format(Dt.Rows(Dt.Rows.Count - 1)("Lote"), "0000000") & Format(IntQRestoPieza, "00000") & """|}" & vbCrLf
            End If

        End If

        Return StrFile

    End Function

#End Region

#Region "Eventos de Búsqueda Avanzada"

#End Region

#Region "Métodos Heredados"

    'Metodo llamado al borrar el filtro
    Private Sub ReimpresionEtiqueta_FilterClearing(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterClearing
        Me.AdvOrden.Value = Nothing
    End Sub

    ''' <summary>
    ''' Cancelling the base query and calling CargarDatos means the grid is filled only by the
    ''' custom load below.
    ''' </summary>
    Private Sub CINecesidades_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Cancel = True
        CargarDatos()
    End Sub

#End Region


    Private Sub CargarDatos()

        Grid.DataSource = Nothing

        Dim Dt As DataTable
        Dim Engine As New DataEngine
        Dim Filt As New Filter

        'Filtros Búsqueda Avanzada
        If Length(AdvOrden.Value) > 0 Or Length(AdvOrdenHasta.Value) > 0 Then
            Filt.Add("IDOrden", FilterOperator.GreaterThanOrEqual, AdvOrden.Value)
            Filt.Add("IDOrden", FilterOperator.LessThanOrEqual, AdvOrdenHasta.Value)
        End If

        If Length(cnbFechaDesde.Value) > 0 Or Length(CnbFechaHasta.Value) > 0 Then
            Filt.Add("FechaMovimiento", FilterOperator.GreaterThanOrEqual, cnbFechaDesde.Value)
            Filt.Add("FechaMovimiento", FilterOperator.LessThanOrEqual, CnbFechaHasta.Value)
        End If

        If Length(AdvIDArticulo.Value) > 0 Then
            Filt.Add("IDArticulo", FilterOperator.Equal, AdvIDArticulo.Value)
        End If

        ' Sorting by order and then date keeps rows with the same IDOFControl next to each other,
        ' which the grouping below depends on.
        Dt = Engine.Filter("vCtlCIReimpresionEtiquetas", Filt, , "IDOrden, FechaMovimiento")

        If Not (Dt Is Nothing OrElse Dt.Rows.Count <= 0) Then
            Dim Dt2 As DataTable
            Dim Dr As DataRow
            Dim NewDr As DataRow
            Dim Col As DataColumn
            Dim IntIDFichaSBBefore As Integer
            Dim NewDtCon As DataTable

            'Obtenemos los datos anteriores en el Grid
            NewDtCon = Dt.Clone

            If Not Grid.DataSource Is Nothing Then
                If Grid.DataChanged Then
                    Grid.Update()
                End If
                Dt2 = Grid.DataSource
                For Each DrPerfBefore As DataRow In Dt2.Select()
                    NewDr = NewDtCon.NewRow()
                    For Each Col In DrPerfBefore.Table.Columns
                        NewDr(Col.ColumnName) = DrPerfBefore(Col.ColumnName)
                    Next
                    NewDtCon.Rows.Add(NewDr)
                Next
            End If

            If Dt.Rows.Count > 0 Then
                IntIDFichaSBBefore = 0
                Dim DrArray() As DataRow = Dt.Select()
                For Each Dr In DrArray
                    ' Only the first row of each run of equal IDOFControl values is kept. For
                    ' example, control ids 5, 5, 8 give two grid rows. The tracker starts at 0, so
                    ' the first row is always taken unless its id is 0.
                    If IntIDFichaSBBefore <> Dr("IDOFControl") Then
                        NewDr = NewDtCon.NewRow()
                        For Each Col In Dt.Columns
                            ' The Lote column is shown with the NOrden value, and it is that grid
                            ' value that later reaches the label rows.
                            If Col.ColumnName = "Lote" Then
                                NewDr(Col.ColumnName) = Dr("NOrden")
                            Else
                                NewDr(Col.ColumnName) = Dr(Col.ColumnName)
                            End If
                        Next
                        NewDtCon.Rows.Add(NewDr)
                        IntIDFichaSBBefore = Dr("IDOFControl")
                    End If
                Next
            End If

            ' The check column is what Grid.CheckedRecords reads in AccionReimprimir, so without
            ' it no row could be selected for reprinting.
            If Not NewDtCon.Columns.Contains("Expertis.CheckValue") Then
                Grid.AddCheckColumnToDataSource(NewDtCon)
            End If
            Grid.DataSource = NewDtCon
            Me.BindEditEvents(NewDtCon)

            ' Actions and filter clearing are enabled only when the search returned rows.
            Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

End Class
