' Splits one existing payment (Pago) or receivable (Cobro) into several new ones, entered as rows
' of an initially empty grid. The caller sets the write-only properties before the form loads.
' Load then sets up the entity and grid, copies the values into controls, reads the document's
' currency and rates, and fills grid column defaults. Each add, edit or delete in the grid
' recomputes the currency A total and appends a row for any remainder against the original amount.
' Accept checks the rows, asks for confirmation and hands the document id and the grid's table to
' the Cobro or Pago business task.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmDesglose
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Declarations "

#Region " Enumerations "

    ''' <summary>
    ''' Chooses the entity, labels and business task used throughout. A form whose TipoDocumento is
    ''' never set behaves as Pago, because that is the enum's zero value.
    ''' </summary>
    Public Enum enumTipoDocumento
        Pago
        Cobro
    End Enum

#End Region

#Region " Local variables "

    ''' <summary>
    ''' Decimal places for currency A amounts, taken from the document's currency. It stays 0, which
    ''' rounds to whole units, when the document or the currency cannot be read.
    ''' </summary>
    Private mlngDecimalesA As Long
    ''' <summary>
    ''' Currency of the original document, written into every grid row. It remains Nothing when
    ''' LoadCurrency finds no document.
    ''' </summary>
    Private mstrIDMoneda As String
    Private mTipoDocumento As enumTipoDocumento
    Private mlngIDDocumento As Long
    Private mstrIDEntidad As String
    Private mstrTitulo As String
    Private mstrIdBancoPropio As String
    Private mdFechaVencimiento As Date
    Private mstrNFactura As String
    Private mstrIdFormaPago As String
    Private mstrAbreviatura As String
    Private mdblImporteVto As Double
    ''' <summary>
    ''' Original amount in currency A. CalcularTotal compares the grid's sum against the control
    ''' that shows this value.
    ''' </summary>
    Private mdblImporteVtoA As Double
    ''' <summary>
    ''' Exchange rates for the base and B amounts. They start from the properties, but LoadCurrency
    ''' replaces them with the document's stored rates when it finds the document and its currency.
    ''' A value of 0 counts as false in every If that tests them.
    ''' </summary>
    Private mdblCambioA As Double
    Private mdblCambioB As Double

#End Region

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Like the other write-only properties below, it only stores a field. Load reads these fields
    ''' once, so they must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property TipoDocumento() As enumTipoDocumento
        Set(ByVal Value As enumTipoDocumento)
            Me.mTipoDocumento = Value
        End Set
    End Property

    Public WriteOnly Property IDDocumento() As Long
        Set(ByVal Value As Long)
            Me.mlngIDDocumento = Value
        End Set
    End Property

    Public WriteOnly Property IDEntidad() As String
        Set(ByVal Value As String)
            Me.mstrIDEntidad = Value
        End Set
    End Property

    Public WriteOnly Property Titulo() As String
        Set(ByVal Value As String)
            Me.mstrTitulo = Value
        End Set
    End Property

    Public WriteOnly Property IDBancoPropio() As String
        Set(ByVal Value As String)
            Me.mstrIdBancoPropio = Value
        End Set
    End Property

    Public WriteOnly Property FechaVencimiento() As Date
        Set(ByVal Value As Date)
            Me.mdFechaVencimiento = Value
        End Set
    End Property

    Public WriteOnly Property NFactura() As String
        Set(ByVal Value As String)
            Me.mstrNFactura = Value
        End Set
    End Property

    Public WriteOnly Property IDFormaPago() As String
        Set(ByVal Value As String)
            Me.mstrIdFormaPago = Value
        End Set
    End Property

    Public WriteOnly Property AbreviaturaMoneda() As String
        Set(ByVal Value As String)
            Me.mstrAbreviatura = Value
        End Set
    End Property

    Public WriteOnly Property ImporteVto() As Double
        Set(ByVal Value As Double)
            Me.mdblImporteVto = Value
        End Set
    End Property

    Public WriteOnly Property ImporteVtoA() As Double
        Set(ByVal Value As Double)
            Me.mdblImporteVtoA = Value
        End Set
    End Property

    Public WriteOnly Property CambioA() As Double
        Set(ByVal Value As Double)
            Me.mdblCambioA = Value
        End Set
    End Property

    Public WriteOnly Property CambioB() As Double
        Set(ByVal Value As Double)
            Me.mdblCambioB = Value
        End Set
    End Property

#End Region

#Region " Private Methods "


    ''' <summary>
    ''' The order is required. The grid needs its columns from RetrieveData before defaults can be
    ''' set. LoadCurrency uses the due date that LoadPropertiesValues puts in cblFechaVto.
    ''' LoadDefaultValues needs the decimals and rates that LoadCurrency fills.
    ''' </summary>
    Private Sub frmDesglose_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettingsControls()
        LoadPropertiesValues()
        LoadCurrency()
        LoadDefaultValues()
    End Sub

    Private Sub LoadSettingsControls()

        Select Case mTipoDocumento
            Case enumTipoDocumento.Pago
                Me.Text = "Desglosar Pago"
                lblFwiIdEntidad.Text = "Proveedor"
                ' The entity and view names are assigned only at run time, so the designer never
                ' tries to bind the form to data.
                If Me.DesignMode = False Then
                    Me.EntityName = "Pago"
                    Me.NavigationFields = "IDPago"
                    Me.ViewName = "tbPago"
                    Me.jngConsulta.EntityName = "Pago"
                End If

            Case enumTipoDocumento.Cobro
                Me.Text = "Desglosar Cobro"
                lblFwiIdEntidad.Text = "Cliente"
                If Me.DesignMode = False Then
                    Me.EntityName = "Cobro"
                    Me.NavigationFields = "IDCobro"
                    Me.ViewName = "tbCobro"
                    Me.jngConsulta.EntityName = "Cobro"
                End If
        End Select

        ' Grid - Vista sin datos (Macro-personalización y Data Security, Inaccesibles en el Diseño)
        ' The grid reads the view on its own, with no rows (it is no detail of a record here).
        Me.jngConsulta.RelationMode = RelationMode.NoRelation
        ' A filter that returns no rows gives the grid the view's columns with no data. Rows then
        ' come only from the user or from CalcularTotal.
        Me.jngConsulta.Filter = New Filter
        Me.jngConsulta.Filter.Add(New NoRowsFilterItem)
        Me.RetrieveData(DataProviderActions.SelectForView, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Descriptions for the bank and the payment method are read by primary key only when an id was
    ''' passed. An id with no matching record clears the description, and an empty id leaves it
    ''' untouched.
    ''' </summary>
    Private Sub LoadPropertiesValues()

        Dim dt As DataTable

        ' Adaptación de valores según localización del control
        Me.FwiIdEntidad.Text = mstrIDEntidad
        Me.FwiTitulo.Text = mstrTitulo
        Me.FwiBanco.Text = mstrIdBancoPropio

        ' Tabla BancoPropio
        If Len(mstrIdBancoPropio) > 0 Then
            Dim oBans As New BancoPropio
            dt = oBans.SelOnPrimaryKey(mstrIdBancoPropio)
            ' Only the returned table is used after this, so the business object reference is
            ' released at once.
            oBans = Nothing
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Me.FwiDescBanco.Text = Nz(dt.Rows(0).Item("DescBancoPropio"), String.Empty)
            Else
                Me.FwiDescBanco.Text = String.Empty
            End If
            If Not IsNothing(dt) Then dt.Dispose()
        End If


        ' Adaptación de valores según localización del control
        Me.cblFechaVto.Value = mdFechaVencimiento
        Me.FwiIdFactura.Text = mstrNFactura
        Me.FwiIdFormaPago.Text = mstrIdFormaPago


        ' Tabla FormaPago
        If Len(mstrIdFormaPago) > 0 Then
            Dim oFPs As New FormaPago
            dt = oFPs.SelOnPrimaryKey(mstrIdFormaPago)
            oFPs = Nothing
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Me.FwiDescFPago.Text = Nz(dt.Rows(0).Item("DescFormaPago"), String.Empty)
            Else
                Me.FwiDescFPago.Text = String.Empty
            End If
            If Not IsNothing(dt) Then dt.Dispose()
        End If


        ' Adaptación de valores según localización del control
        Me.FwiImporteVtoA.Value = mdblImporteVtoA
        Me.FwiImporteVto.Value = mdblImporteVto
        ' Tabla Moneda
        Me.FwAbreviatura.Text = mstrAbreviatura

    End Sub

    ''' <summary>
    ''' Reads the original document by its id to get its currency and stored rates. The currency's
    ''' decimals are looked up as of the due date. The id and rates are taken from the row only when
    ''' that lookup returns a result.
    ''' </summary>
    Private Sub LoadCurrency()

        Dim dt As DataTable

        mlngDecimalesA = 0

        ' Cobros
        Select Case mTipoDocumento
            Case enumTipoDocumento.Cobro
                Dim objCobro As New Negocio.Cobro
                dt = objCobro.SelOnPrimaryKey(mlngIDDocumento)
                'Pagos
            Case enumTipoDocumento.Pago
                Dim objPago As New Negocio.Pago
                dt = objPago.SelOnPrimaryKey(mlngIDDocumento)
        End Select

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then

            Dim valoresMoneda As New Business.General.Moneda.DatosObtenerMoneda
            valoresMoneda.IDMoneda = dt.Rows(0).Item("IdMoneda")
            valoresMoneda.Fecha = cblFechaVto.Value
            ' Runs the currency lookup through the application's task runner, passing the currency
            ' id and date.
            Dim MonedaInfo As General.MonedaInfo = ExpertisApp.ExecuteTask(Of Business.General.Moneda.DatosObtenerMoneda, General.MonedaInfo)(AddressOf General.Moneda.ObtenerMoneda, valoresMoneda)
            If Not IsNothing(MonedaInfo) Then
                ' Cálculo de Decimales
                mlngDecimalesA = MonedaInfo.NDecimalesImporte
                mstrIDMoneda = dt.Rows(0).Item("IdMoneda")
                mdblCambioA = dt.Rows(0).Item("CambioA")
                mdblCambioB = dt.Rows(0).Item("CambioB")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prefills new grid rows with the remaining amounts, based on the current currency A total.
    ''' Example with ImporteVto 100, CambioA 2, total A 50 and 2 decimals: ImpVencimiento gets 100 -
    ''' round(50/2) = 75, and ImpVencimientoA gets round(100*2) - 50 = 150.
    ''' </summary>
    Private Sub LoadDefaultValues()

        With Me.jngConsulta
            ' Si no se calcula en la grid, se asignan valores por defecto.
            Dim dt As DataTable
            .Columns("FechaVencimiento").DefaultValue = Me.cblFechaVto.Value
            .Columns("IDFormaPago").DefaultValue = Me.FwiIdFormaPago.Text

            Dim oMoneda As New Business.General.Moneda

            ' With a zero rate, only the base default is reset to 0. The A default keeps whatever
            ' value it already had.
            If mdblCambioA Then
                .Columns("ImpVencimiento").DefaultValue = Me.FwiImporteVto.Value - xRound(Nz(Me.FwiImporteTotalA.Value, 0) / mdblCambioA, mlngDecimalesA)
                .Columns("ImpVencimientoA").DefaultValue = xRound(FwiImporteVto.Value * mdblCambioA, mlngDecimalesA) - Nz(Me.FwiImporteTotalA.Value, 0)
            Else
                .Columns("ImpVencimiento").DefaultValue = 0
            End If

            If mdblCambioB Then

                ' The decimal count for B amounts comes from ObtenerMonedaB. Without a row, the B
                ' default is left unrounded.
                dt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf General.Moneda.ObtenerMonedaB, New Object)

                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    ' Example: a base default of 75 with CambioB 1.5 gives 112.5, rounded to the B
                    ' currency's decimals.
                    .Columns("ImpVencimientoB").DefaultValue = xRound(.Columns("ImpVencimiento").DefaultValue * mdblCambioB, dt.Rows(0).Item("NDecimalesImp"))
                Else : .Columns("ImpVencimientoB").DefaultValue = .Columns("ImpVencimiento").DefaultValue * mdblCambioB
                End If
            Else
                .Columns("ImpVencimientoB").DefaultValue = 0
            End If

            ' The currency and rates are the same for every split row, so they are given as
            ' defaults too.
            .Columns("IDMoneda").DefaultValue = mstrIDMoneda
            .Columns("CambioA").DefaultValue = mdblCambioA
            .Columns("CambioB").DefaultValue = mdblCambioB
        End With

    End Sub

    ''' <summary>
    ''' Adding, editing and deleting rows all go through the same total recalculation.
    ''' </summary>
    Private Sub jngConsulta_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngConsulta.RecordAdded
        CalcularTotal(sender, e)
    End Sub

    Private Sub jngConsulta_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngConsulta.RecordUpdated
        CalcularTotal(sender, e)
    End Sub

    Private Sub jngConsulta_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngConsulta.RecordsDeleted
        CalcularTotal(sender, e)
    End Sub

    ''' <summary>
    ''' Sums ImpVencimientoA over the grid and shows it rounded to the A decimals. A nonzero
    ''' difference from the original adds a row holding the remainder. Example: original 200 and
    ''' rows summing to 150 add a row of 50. A negative difference, when the rows exceed the
    ''' original, also adds a row, with a negative amount.
    ''' </summary>
    Private Sub CalcularTotal(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim vTotal As Double = Me.jngConsulta.GetTotal(jngConsulta.Columns("ImpVencimientoA"), Janus.Windows.GridEX.AggregateFunction.Sum)

        ' The total is rounded to the A decimals, so the difference below compares the original,
        ' rounded the same way, against a rounded sum.
        Me.FwiImporteTotalA.Value = xRound(vTotal, mlngDecimalesA)

        With Me.jngConsulta
            ' The original is read from the control's text, with an empty value taken as 0, and
            ' rounded the same way as the total.
            Dim vDiferencia As Double = xRound(Nz(Me.FwiImporteVtoA.Text, 0), mlngDecimalesA) - Nz(Me.FwiImporteTotalA.Value, 0)

            If vDiferencia Then

                ' The new row first gets every grid column's default. The fields below then
                ' overwrite those defaults with values derived from the difference.
                Dim DtNewRecord As DataRow = DirectCast(.DataSource, DataTable).NewRow

                Dim colData As DataColumn
                For Each colData In DirectCast(.DataSource, DataTable).Columns
                    If Me.jngConsulta.Columns.Contains(colData.ColumnName) Then
                        DtNewRecord(colData.ColumnName) = Me.jngConsulta.Columns(colData.ColumnName).DefaultValue
                    End If
                Next

                DtNewRecord("IDMoneda") = mstrIDMoneda
                DtNewRecord("CambioA") = mdblCambioA
                DtNewRecord("CambioB") = mdblCambioB

                DtNewRecord("ImpVencimientoA") = vDiferencia
                If mdblCambioA Then
                    ' Example: a remainder of 50 with CambioA 2 gives a base of 25. Unlike the
                    ' cell editor, this value is not rounded.
                    DtNewRecord("ImpVencimiento") = DtNewRecord("ImpVencimientoA") / DtNewRecord("CambioA")
                Else
                    DtNewRecord("ImpVencimiento") = 0
                End If
                DtNewRecord("ImpVencimientoB") = DtNewRecord("ImpVencimiento") * DtNewRecord("CambioB")
                DtNewRecord("FechaVencimiento") = Me.cblFechaVto.Value
                DtNewRecord("IDFormaPago") = Me.FwiIdFormaPago.Text

                ' The row goes straight into the DataTable, so the handler is called by hand. The
                ' recalculation then takes the default branch once the sum matches the rounded
                ' original, which ends the chain.
                DirectCast(.DataSource, DataTable).Rows.Add(DtNewRecord)
                jngConsulta_RecordAdded(sender, e)
            Else
                ' Carga valores por defecto en la grid
                LoadDefaultValues()
            End If

        End With


    End Sub

    ''' <summary>
    ''' Only edits to ImpVencimientoA are handled. A numeric value sets the base amount by dividing
    ''' by CambioA, rounded to ObtenerMonedaA's decimals. The B amount is then set from that new
    ''' base. A value that is not numeric cancels the edit and shows a warning.
    ''' </summary>
    Private Sub jngConsulta_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngConsulta.UpdatingCell

        With Me.jngConsulta

            Select Case e.Column.Key
                Case "ImpVencimientoA"
                    If IsNumeric(e.Value) Then
                        Dim oMoneda As New Business.General.Moneda
                        Dim dt As DataTable

                        If mdblCambioA Then

                            dt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf General.Moneda.ObtenerMonedaA, New Object)
                            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                                ' Example: entering 150 with CambioA 2 sets the base to 75. It is
                                ' left unrounded if ObtenerMonedaA returns no rows.
                                .Value(.Columns("ImpVencimiento").Index) = xRound(e.Value / mdblCambioA, Nz(dt.Rows(0).Item("NDecimalesImp"), 0))
                            Else : .Value(.Columns("ImpVencimiento").Index) = e.Value / mdblCambioA
                            End If
                        Else
                            .Value(.Columns("ImpVencimiento").Index) = 0
                        End If

                        If mdblCambioB Then

                            dt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf General.Moneda.ObtenerMonedaB, New Object)
                            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                                ' This reads the base value just written above, so B always
                                ' follows the edited A amount.
                                .Value(.Columns("ImpVencimientoB").Index) = xRound(.Value(.Columns("ImpVencimiento").Index) * mdblCambioB, Nz(dt.Rows(0).Item("NDecimalesImp"), 0))
                            Else : .Value(.Columns("ImpVencimientoB").Index) = .Value(.Columns("ImpVencimiento").Index) * mdblCambioB
                            End If
                        Else
                            .Value(.Columns("ImpVencimientoB").Index) = 0
                        End If

                        If Not IsNothing(dt) Then dt.Dispose()
                        oMoneda = Nothing

                    Else
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("El Importe Vencimiento A no es numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
            End Select

        End With
    End Sub

    ''' <summary>
    ''' The legend is shown modally and disposed as soon as it closes.
    ''' </summary>
    Private Sub cmbLeyenda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLeyenda.Click

        Dim frmLeyenda As New frmLeyenda
        frmLeyenda.ShowDialog(Me)
        frmLeyenda.Dispose()

    End Sub

    ''' <summary>
    ''' Accept needs at least one row and all required fields on every row. It then asks for
    ''' confirmation. If the A total differs from the original, it asks a second time. Only after
    ''' both answers are Yes does it call the business task.
    ''' </summary>
    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click

        Dim bNuevosDesgloses As Boolean = False

        With Me.jngConsulta

            If .RowCount > 0 Then

                Dim mensaje As String

                Dim mdtConsulta As DataTable = DirectCast(Me.jngConsulta.DataSource, DataTable)

                If LineasCorrectas(mdtConsulta) Then

                    Select Case mTipoDocumento
                        Case enumTipoDocumento.Cobro
                            mensaje = "Se van a desglosar los Cobros seleccionados. ¿Desea continuar.?"
                        Case enumTipoDocumento.Pago
                            mensaje = "Se van a desglosar los Pagos seleccionados. ¿Desea continuar.?"
                    End Select

                    If ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        ' This compares the original control value, unrounded, with the rounded
                        ' total. Any inequality triggers the second question.
                        If FwiImporteVtoA.Value <> FwiImporteTotalA.Value Then
                            Select Case mTipoDocumento
                                Case enumTipoDocumento.Cobro
                                    mensaje = " El Importe del Cobro Inicial no coincide con la suma de los Cobros que se crearan. ¿Desea continuar de todas formas?"
                                Case enumTipoDocumento.Pago
                                    mensaje = "El Importe del Pago Inicial no coincide con la suma de los Pagos que se crearan. ¿Desea continuar de todas formas?"
                            End Select

                            If ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                bNuevosDesgloses = True
                            End If
                        Else
                            bNuevosDesgloses = True
                        End If

                        If bNuevosDesgloses Then
                            Select Case mTipoDocumento
                                Case enumTipoDocumento.Cobro
                                    Dim cobro As New Negocio.Cobro.DataInsertarDesgloseCobro
                                    cobro.IDCobroEliminar = mlngIDDocumento
                                    cobro.NuevosCobros = mdtConsulta
                                    ' Sends the original document's id as IDCobroEliminar,
                                    ' together with the grid's table holding the new rows.
                                    ExpertisApp.ExecuteTask(Of Negocio.Cobro.DataInsertarDesgloseCobro, Integer)(AddressOf Negocio.Cobro.InsertarDesgloseCobro, cobro)
                                Case enumTipoDocumento.Pago
                                    Dim pago As New Negocio.Pago.DataInsertarDesglosePago
                                    pago.IDPagoEliminar = mlngIDDocumento
                                    pago.NuevosPagos = mdtConsulta
                                    ExpertisApp.ExecuteTask(Of Negocio.Pago.DataInsertarDesglosePago, Integer)(AddressOf Negocio.Pago.InsertarDesglosePago, pago)
                            End Select
                            ' The form closes right after either business task returns.
                            Me.Close()

                        End If
                    End If
                Else
                    ExpertisApp.GenerateMessage("La Fecha Vencimiento, Forma Pago e Importe Vencimiento A son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ExpertisApp.GenerateMessage("No hay lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End With

    End Sub
    ''' <summary>
    ''' Returns False at the first row with an empty due date, payment method or A amount. A table
    ''' with no rows returns True, but the caller only calls it when the grid has rows.
    ''' </summary>
    Private Function LineasCorrectas(ByVal dt As DataTable) As Boolean

        LineasCorrectas = True
        Dim row As DataRow
        For Each row In dt.Rows
            If Len(row("FechaVencimiento")) = 0 OrElse Len(row("IdFormaPago")) = 0 OrElse Len(row("ImpVencimientoA")) = 0 Then
                LineasCorrectas = False
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Closes without calling any business task, so the grid rows are discarded.
    ''' </summary>
    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()

    End Sub

#End Region

End Class
