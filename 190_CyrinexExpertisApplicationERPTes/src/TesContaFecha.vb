' Queries the customer or supplier portfolio balance as of a chosen date and shows it in the grid.
' On load, the program alias picks customer or supplier mode. The load also fills the two yes/no
' combos, sets their defaults and sizes the account field from the fiscal year. When a query runs,
' the identity, account and title criteria go to the server task RecuperarSaldoFecha with the date
' and the special flag. The difference criterion is then applied locally as a row filter on the
' returned table. Validating a date refreshes the fiscal year and account length that account
' validation depends on.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Financiero.DiarioContable

Partial Public Class TesContaFecha
    Inherits CIMnto

#Region "Atributos"

    ''' <summary>
    ''' Set only by CheckOrigen; if the alias matches neither case it keeps its default value, and
    ''' since the code tests only for Clientes, any other value takes the supplier path.
    ''' </summary>
    Protected mintPadre As enumOrigenDetalle
    ''' <summary>
    ''' Fiscal year code for the current or entered date, used when reformatting the account number.
    ''' </summary>
    Private mstrEjercicioActual As String

#End Region

#Region " Windows Forms Designer"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "Metodos "

    ''' <summary>
    ''' Option Compare Text makes these alias comparisons case-insensitive.
    ''' </summary>
    Protected Overridable Sub CheckOrigen()
        Select Case Me.ProgramInfo.Alias
            Case "CONSALDOFC"
                ' Clientes
                mintPadre = enumOrigenDetalle.Clientes
            Case "CONSALDOFP"
                ' Proveedores
                mintPadre = enumOrigenDetalle.Proveedores
        End Select
    End Sub
    Protected Overridable Sub LoadEnums()
        Me.cboDiferencia.DataSource = New EnumData("enumBoolean")
        Me.cmbEspecial.DataSource = EnumData.EnumView("enumBoolean")

    End Sub
    Protected Overridable Sub LoadInitFilterCriteria()
        Me.cboDiferencia.Value = enumBoolean.uno
        Me.cmbEspecial.Value = enumBoolean.dos
    End Sub
    ''' <summary>
    ''' Both the customer and supplier boxes feed the same IdClienteProveedor column; empty boxes
    ''' add nothing, so with all fields blank the filter is empty and nothing is excluded.
    ''' </summary>
    Protected Overridable Function ConstruirFiltroConsulta() As Filter
        Dim mFilter As New Filter

        If mintPadre = enumOrigenDetalle.Clientes Then
            If Length(Me.advIDCliente.Text) > 0 Then
                mFilter.Add("IdClienteProveedor", FilterOperator.Equal, Me.advIDCliente.Text, FilterType.String)
            End If
        Else
            If Length(Me.advIDProveedor.Text) > 0 Then
                mFilter.Add("IdClienteProveedor", FilterOperator.Equal, Me.advIDProveedor.Text, FilterType.String)
            End If
        End If
        If Length(Me.advContable.Text) > 0 Then
            mFilter.Add("CCClienteProveedor", FilterOperator.Equal, Me.advContable.Text, FilterType.String)
        End If

        If Length(Me.txtTitulo.Text) > 0 Then
            mFilter.Add(New LikeFilterItem("Titulo", Me.txtTitulo.Text))
        End If

        Return mFilter
    End Function

    ''' <summary>
    ''' dos or no selection adds no condition; uno keeps rows whose Diferencia is nonzero, cero
    ''' keeps rows where it is zero.
    ''' </summary>
    Protected Overridable Function ConstruirFiltroDiferencia() As Filter
        Dim mFilter As New Filter
        Const DIFERENCIAS_CERO As Integer = 0

        If Nz(Me.cboDiferencia.Value, enumBoolean.dos) <> enumBoolean.dos Then
            If Me.cboDiferencia.Value = enumBoolean.uno Then
                mFilter.Add("Diferencia", FilterOperator.NotEqual, DIFERENCIAS_CERO)
            ElseIf Me.cboDiferencia.Value = enumBoolean.cero Then
                mFilter.Add("Diferencia", FilterOperator.Equal, DIFERENCIAS_CERO)
            End If
        End If

        Return mFilter
    End Function

#End Region

    Protected Overridable Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.CheckOrigen()
            Me.LoadEnums()
            Me.LoadInitFilterCriteria()

            ' Customer controls are the designer's visible set, so only supplier mode has to swap
            ' controls and captions.
            If mintPadre <> enumOrigenDetalle.Clientes Then
                Me.advIDCliente.Visible = False
                Me.lbladvIDCliente.Visible = False
                Me.advIDProveedor.Visible = True
                Me.lbladvIDProveedor.Visible = True
                Me.Grid.Columns("ClienteProveedor").Caption = "Proveedor"
                Me.Grid.Columns("CCClienteProveedor").Caption = "C.C. Proveedor"
            End If


            ' Until a date is validated, the fiscal year comes from today's date.
            mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
            Me.advContable.MaxLength = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrEjercicioActual)
        End If
    End Sub

    ''' <summary>
    ''' Restores the combo defaults; without this a cleared cboDiferencia would fall to the
    ''' no-condition case.
    ''' </summary>
    Protected Overridable Sub TesContaFecha_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    Private Sub TesConta_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Dim dataSaldoCarteraFecha As DataSaldoCarteraFecha
        Dim dt As DataTable
        Dim dv As DataView


        ' With no date, only a message is shown and the grid keeps its previous data.
        If Length(Me.cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("Para poder filtrar debe introducir una fecha.")
        Else

            Dim fltFiltros As Filter = ConstruirFiltroConsulta()

            ' Recupero los datos del saldo cargados por fecha seleccionada.

            dataSaldoCarteraFecha = New DataSaldoCarteraFecha(Me.cbxFecha.Value, Me.mintPadre, CType(Me.cmbEspecial.Value, enumBoolean), fltFiltros)

            dt = ExpertisApp.ExecuteTask(Of DataSaldoCarteraFecha, DataTable)(AddressOf RecuperarSaldoFecha, dataSaldoCarteraFecha)

            ' Diferencia is filtered client-side after retrieval, as a DataView filter over the
            ' returned rows rather than part of the server query.
            fltFiltros = ConstruirFiltroDiferencia()

            dv = New DataView(dt, fltFiltros.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

            Me.Grid.DataSource = dv

        End If

    End Sub

    Private Sub advContable_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advContable.Validated
        ' Depends on MaxLength and mstrEjercicioActual already matching the selected date, which
        ' load and date validation ensure.
        Me.advContable.Text = CommonMembers.PuntoPorCero(Me.advContable.Text, Me.advContable.MaxLength, mstrEjercicioActual)
    End Sub

    Private Sub cbxFecha_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFecha.Validated
        If Length(Me.cbxFecha.Text) > 0 Then
            ' Changing the date can change the fiscal year, so the account length is recomputed
            ' for that year.
            mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Me.cbxFecha.Text)
            Me.advContable.MaxLength = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrEjercicioActual)
        End If
    End Sub

End Class
