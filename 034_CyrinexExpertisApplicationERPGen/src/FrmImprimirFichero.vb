' Collects the options for generating a declaration file for one model: the year, quarter or
' period/month, tax administration, output folder, program path, printer and whether to print an
' extra copy. On load it fills its combos from enum views, the model's parameter grid, the model's
' periodicity flags, an administration table and the installed printers. Changing the year date
' reloads the accounting periods. Accept checks the inputs against the model's periodicity, copies
' the chosen values into private fields exposed through read-only properties, saves edited
' parameters and closes with OK. Callers set the model, description, program path and file path
' before showing the form, because Load reads them.
Option Compare Text

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class FrmImprimirFichero

    Private IntEjercicio As Integer
    Private IntMes As Integer
    Private StrDescMes As String
    ''' <summary>
    ''' Left at Nothing, the enum's zero value, when no enabled quarter is chosen.
    ''' </summary>
    Private IntTrimestre As EnumTrimestreDeclaracion
    ''' <summary>
    ''' Filled on Accept with the copy flag, printer name and program path, and handed out through
    ''' OpcionesImpresion.
    ''' </summary>
    Private StConfImpresion As New FicherosModeloDetalle.EstConfFichero
    Private StrCodAdmon As String
    Private BlnEscribirEnLinea As Boolean
    Private StrRutaFichero As String
    Private StrTrimestre As String
    ''' <summary>
    ''' Read once at load; True uses the accounting periods combo (CmbPeriodo), False uses the plain
    ''' month combo (CmbPeriodoMes).
    ''' </summary>
    Private BlnConta As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Propiedades"

    Public WriteOnly Property ModeloDeclaracion() As String
        Set(ByVal Value As String)
            TxtModelo.Text = Value
        End Set
    End Property
    Public WriteOnly Property DescModeloDeclaracion() As String
        Set(ByVal Value As String)
            ULblDescModelo.Text = Value
        End Set
    End Property
    Public ReadOnly Property AñoEjercicio() As Integer
        Get
            Return IntEjercicio
        End Get
    End Property
    Public ReadOnly Property MesDeclaracion() As Integer
        Get
            Return IntMes
        End Get
    End Property
    Public ReadOnly Property DescMesDeclaracion() As String
        Get
            Return StrDescMes
        End Get
    End Property
    Public ReadOnly Property TrimestreEjercicio() As EnumTrimestreDeclaracion
        Get
            Return IntTrimestre
        End Get
    End Property
    Public ReadOnly Property TextoTrimestreDeclaracion() As String
        Get
            Return StrTrimestre
        End Get
    End Property
    Public ReadOnly Property OpcionesImpresion() As FicherosModeloDetalle.EstConfFichero
        Get
            Return StConfImpresion
        End Get
    End Property
    Public ReadOnly Property CodigoAdministracion() As String
        Get
            Return StrCodAdmon
        End Get
    End Property
    Public ReadOnly Property EscribirEnLinea() As Boolean
        Get
            Return BlnEscribirEnLinea
        End Get
    End Property
    ''' <summary>
    ''' Copied into the folder textbox during Load, so it must be set before the form is shown;
    ''' Accept overwrites it with the textbox contents.
    ''' </summary>
    Public Property RutaFichero() As String
        Get
            Return StrRutaFichero
        End Get
        Set(ByVal Value As String)
            StrRutaFichero = Value
        End Set
    End Property
    Public WriteOnly Property RutaPrograma() As String
        Set(ByVal Value As String)
            TxtRutaPrograma.Text = Value
        End Set
    End Property

#End Region

#Region "Funciones"

    Private Sub CargarImpresorasEquipo()
        ' Used only for its list of installed printers; each printer name is both the text and the
        ' value, so the combo shows and returns the name.
        Dim StrImpresora As Drawing.Printing.PrinterSettings = New Drawing.Printing.PrinterSettings
        Dim DtbImpresora As New DataTable
        Dim DtrImpresoras As DataRow
        DtbImpresora.Columns.Add("Text", GetType(String))
        DtbImpresora.Columns.Add("Value", GetType(String))
        For i As Integer = 0 To StrImpresora.InstalledPrinters.Count - 1
            DtrImpresoras = DtbImpresora.NewRow
            DtrImpresoras.Item("Text") = StrImpresora.InstalledPrinters.Item(i)
            DtrImpresoras.Item("Value") = StrImpresora.InstalledPrinters.Item(i)
            DtbImpresora.Rows.Add(DtrImpresoras)
        Next
        CmbImpresoras.DataSource = DtbImpresora
    End Sub
    Private Sub LoadDatos()
        ' BlnConta is set before the year date below, since LoadPeriodos, the date's ValueChanged
        ' handler, depends on it.
        BlnConta = (New Business.General.Parametro).Contabilidad
        CmbTrimestre.DataSource = EnumData.EnumView("enumTrimestreDeclaracion")
        CmbPeriodoMes.DataSource = EnumData.EnumView("enumcaMesAño")
        ClbEjercicio.Value = Today.Date
        ClbEjercicio.Text = Today.Date
        TxtRutaFichero.Text = StrRutaFichero
        'Datos Parámetros
        Call General.ComponerDatos(TxtModelo.Text, GrdParametros)
        ' A grid with no data source or no rows for the model is hidden rather than shown empty.
        If GrdParametros.DataSource Is Nothing OrElse GrdParametros.DataSource.rows.count = 0 Then
            GrdParametros.Visible = False
        End If
        ' Without accounting, the month combo takes the period combo's place and the label reads
        ' "Mes".
        If Not BlnConta Then
            LblPeriodo.Text = "Mes"
            CmbPeriodo.Visible = False
            CmbPeriodoMes.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Works in two modes driven by the model's first row. With BlnLoad True it only shows or
    ''' enables the quarter and period controls from the Trimestral and Mensual flags, and returns
    ''' False. With False it reports whether the control matching the model's periodicity has a
    ''' value. If there is no model row, or no flag is set, it returns False, so Accept refuses.
    ''' Example: a quarterly-only model with an empty quarter gives False.
    ''' </summary>
    Private Function LoadTipo(Optional ByVal BlnLoad As Boolean = False) As Boolean
        Dim dtbFicherosModelo As DataTable = New Business.Ficheros.FicherosModelo().Filter(New FilterItem("IDModelo", FilterOperator.Equal, TxtModelo.Text))
        If Not dtbFicherosModelo Is Nothing Then
            If dtbFicherosModelo.Rows.Count > 0 Then
                If Not BlnLoad Then
                    ' When a model is both quarterly and monthly, any one of the quarter, period
                    ' or month is enough.
                    If (CBool(dtbFicherosModelo.Rows(0)("Trimestral")) AndAlso CBool(dtbFicherosModelo.Rows(0)("Mensual"))) Then
                        Return IIf(([Global].Length(CmbTrimestre.Value) > 0 OrElse [Global].Length(CmbPeriodo.Value) > 0 OrElse [Global].Length(CmbPeriodoMes.Value) > 0), True, False)
                    ElseIf CBool(dtbFicherosModelo.Rows(0)("Trimestral")) Then
                        Return IIf(([Global].Length(CmbTrimestre.Value) > 0), True, False)
                    ElseIf CBool(dtbFicherosModelo.Rows(0)("Mensual")) Then
                        Return IIf(([Global].Length(CmbPeriodo.Value) > 0 OrElse [Global].Length(CmbPeriodoMes.Value) > 0), True, False)
                    ElseIf CBool(dtbFicherosModelo.Rows(0)("Anual")) Then
                        Return IIf(([Global].Length(ClbEjercicio.Value) > 0), True, False)
                    End If
                Else
                    LblTrimestre.Visible = CBool(dtbFicherosModelo.Rows(0)("Trimestral"))
                    CmbTrimestre.Visible = CBool(dtbFicherosModelo.Rows(0)("Trimestral"))
                    CmbTrimestre.Enabled = CBool(dtbFicherosModelo.Rows(0)("Trimestral"))
                    LblPeriodo.Visible = CBool(dtbFicherosModelo.Rows(0)("Mensual"))
                    CmbPeriodo.Visible = CBool(dtbFicherosModelo.Rows(0)("Mensual"))
                    CmbPeriodo.Enabled = CBool(dtbFicherosModelo.Rows(0)("Mensual"))
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' The administration combo is offered only when the model's detail contains the expression
    ''' [CodAdmon]. The inner task runs first and returns the folder of the tax files, then the
    ''' outer task reads the administration table from it.
    ''' </summary>
    Private Sub LoadFicheroAdmon()
        Dim BLLFicheroDetalle As New FicherosModeloDetalle
        Dim dtbFicheroDetalle As DataTable
        Dim dtbFicheroAdmon As DataTable
        Dim Flt As New Filter
        'Administración
        Flt.Add("IDTipoFichero", FilterOperator.Equal, TxtModelo.Text)
        Flt.Add("Expresion", FilterOperator.Equal, "[CodAdmon]")
        dtbFicheroDetalle = BLLFicheroDetalle.Filter(Flt)
        If Not dtbFicheroDetalle Is Nothing AndAlso dtbFicheroDetalle.Rows.Count > 0 Then
            dtbFicheroAdmon = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf FicherosModeloDetalle.LeerFicheroAdmon, ExpertisApp.ExecuteTask(Of Object, String)(AddressOf FicherosModeloDetalle.RutaFicherosHacienda, Nothing))
            CmbAdministracion.DataSource = dtbFicheroAdmon
        Else
            LblAdministración.Visible = False
            CmbAdministracion.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Saves only when the grid's table has rows changed in place; with no modified rows GetChanges
    ''' returns Nothing and nothing is written.
    ''' </summary>
    Private Sub GrabarParametros()
        Dim dtbParametros As DataTable = CType(GrdParametros.DataSource, DataTable)
        If Not dtbParametros Is Nothing Then
            If dtbParametros.Rows.Count > 0 Then
                If Not dtbParametros.GetChanges(DataRowState.Modified) Is Nothing Then
                    Dim FicheroParametros As New FicheroParametros
                    FicheroParametros.Update(dtbParametros)
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Only acts with accounting on. It resolves the default fiscal year for the chosen date and
    ''' lists that year's closing periods with sequence 1 to 12. If no year is found, the combo is
    ''' cleared.
    ''' </summary>
    Private Sub LoadPeriodos()
        Dim DtbPeriodos As DataTable
        Dim Flt As Filter
        Dim StrEjercicio As String
        If BlnConta Then
            StrEjercicio = ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, CDate(ClbEjercicio.Value))
            If [Global].Length(StrEjercicio) > 0 Then
                Flt = New Filter
                Flt.Add("IDEjercicio", FilterOperator.Equal, StrEjercicio)
                Flt.Add("Secuencia", FilterOperator.GreaterThanOrEqual, 1)
                Flt.Add("Secuencia", FilterOperator.LessThanOrEqual, 12)
                DtbPeriodos = New Business.Financiero.Cierre().Filter(Flt)
                CmbPeriodo.DataSource = DtbPeriodos
            Else
                CmbPeriodo.DataSource = Nothing
            End If
        End If
    End Sub
#End Region

#Region "Eventos"
    ''' <summary>
    ''' LoadDatos runs first because it sets BlnConta and the combo sources that the later steps
    ''' adjust.
    ''' </summary>
    Private Sub FrmImprimirFichero_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
        LoadTipo(True)
        LoadFicheroAdmon()
        CargarImpresorasEquipo()
    End Sub

    Private Sub ClbEjercicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClbEjercicio.ValueChanged
        LoadPeriodos()
    End Sub

    Private Sub BtnRutaFich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaFich.Click
        ' The folder dialog opens at the folder already typed.
        FolderDialog.SelectedPath = TxtRutaFichero.Text
        If (FolderDialog.ShowDialog = DialogResult.OK) Then
            TxtRutaFichero.Text = FolderDialog.SelectedPath
        End If
    End Sub

    Private Sub BtnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExaminar.Click
        OpenDialog.FileName = TxtRutaPrograma.Text
        If (OpenDialog.ShowDialog = DialogResult.OK) Then
            TxtRutaPrograma.Text = OpenDialog.FileName
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' LoadTipo is last, so the periodicity check only runs once the year and both paths are
        ' filled.
        If [Global].Length(ClbEjercicio.Text) > 0 AndAlso [Global].Length(TxtRutaFichero.Text) > 0 AndAlso [Global].Length(TxtRutaPrograma.Text) > 0 AndAlso LoadTipo() Then
            IntEjercicio = CDate(ClbEjercicio.Value).Year
            ' A quarter counts only while its combo is enabled, that is, when the model is
            ' quarterly.
            If [Global].Length(CmbTrimestre.Value) > 0 AndAlso CmbTrimestre.Enabled Then
                IntTrimestre = CInt(CmbTrimestre.Value)
                ' Option Compare Text makes this match ignore case. Model "340" gets month-end
                ' codes (Segundo gives "06"); every other model gets quarter codes (Segundo gives
                ' "2T").
                Select Case TxtModelo.Text
                    Case "340"
                        Select Case IntTrimestre
                            Case EnumTrimestreDeclaracion.Primero
                                StrTrimestre = "03"
                            Case EnumTrimestreDeclaracion.Segundo
                                StrTrimestre = "06"
                            Case EnumTrimestreDeclaracion.Tercero
                                StrTrimestre = "09"
                            Case EnumTrimestreDeclaracion.Cuarto
                                StrTrimestre = "12"
                        End Select
                    Case Else
                        Select Case IntTrimestre
                            Case EnumTrimestreDeclaracion.Primero
                                StrTrimestre = "1T"
                            Case EnumTrimestreDeclaracion.Segundo
                                StrTrimestre = "2T"
                            Case EnumTrimestreDeclaracion.Tercero
                                StrTrimestre = "3T"
                            Case EnumTrimestreDeclaracion.Cuarto
                                StrTrimestre = "4T"
                        End Select

                End Select
            Else
                StrTrimestre = String.Empty
                IntTrimestre = Nothing
            End If
            If BlnConta Then
                ' IIf evaluates both branches and returns Object. IntMes gets the selected period
                ' value, or 0 when none is enabled and chosen; StrDescMes gets the displayed text
                ' or an empty string.
                IntMes = IIf((CmbPeriodo.Enabled AndAlso [Global].Length(CmbPeriodo.Value) > 0), CmbPeriodo.Value, Nothing)
                StrDescMes = IIf((CmbPeriodo.Enabled AndAlso [Global].Length(CmbPeriodo.Value) > 0), CmbPeriodo.Text, String.Empty)
            Else
                IntMes = IIf((CmbPeriodoMes.Enabled AndAlso [Global].Length(CmbPeriodoMes.Value) > 0), CmbPeriodoMes.Value, Nothing)
                StrDescMes = IIf((CmbPeriodoMes.Enabled AndAlso [Global].Length(CmbPeriodoMes.Value) > 0), CmbPeriodoMes.Text, String.Empty)
            End If
            ' Taken from the combo even when the administration controls were hidden at load.
            StrCodAdmon = CmbAdministracion.Value
            StrRutaFichero = TxtRutaFichero.Text
            StConfImpresion.CopiaAdic = ChkCopiaAdicional.Checked
            StConfImpresion.NomImpresora = CmbImpresoras.Text
            StConfImpresion.StrRutaProgram = TxtRutaPrograma.Text
            ' Parameters are saved before the form closes with OK, so the caller generating the
            ' file sees both the saved parameters and the copied values.
            Call GrabarParametros()
            Me.DialogResult = DialogResult.OK
        Else
            ' The form stays open so the user can fill in what is missing.
            ExpertisApp.GenerateMessage("Faltan Datos para Generar el Fichero.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Cancel leaves every field as it was, so callers must check the dialog result before
        ' reading the properties.
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region
End Class
