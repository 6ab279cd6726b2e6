' Lets the user search for unbalanced entries and pick one to balance, with string comparisons
' case-insensitive. The search button passes the current exercise and a date-or-number choice to
' AsientosDescuadrados through ExpertisApp.ExecuteTask, and binds the returned table to the grid.
' Accept copies the marked row's entry number and posting date into fields, sets DialogResult to
' OK and closes. Callers read those values afterwards through the read-only properties.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmCuadrarAsientos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Private mlngNAsiento As Long
    Private mdatFechaApunteModificacion As Date
    Private mlngTipoApunte As Long

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Public ReadOnly Property NAsiento() As Object
        Get
            NAsiento = Me.mlngNAsiento
        End Get
    End Property
    Public ReadOnly Property FechaApunteModificacion() As Object
        Get
            FechaApunteModificacion = Me.mdatFechaApunteModificacion
        End Get
    End Property

    Public ReadOnly Property TipoApunte() As Object
        Get
            TipoApunte = Me.mlngTipoApunte
        End Get
    End Property

    Private Sub cmbBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBuscar.Click
        Dim blnIsFechaApunte As Boolean
        Dim dts As DataAsientosDescuadrados

        ' If neither option is checked, the flag keeps its default of False, so the search runs as
        ' if by entry number.
        If Me.fwiOpcionCuadrarNAsiento.Checked Then
            blnIsFechaApunte = False
        ElseIf Me.fwiOpcionCuadrarFecNAsiento.Checked Then
            blnIsFechaApunte = True
        End If
        dts = New DataAsientosDescuadrados(mstrEjercicioActual, blnIsFechaApunte)

        Me.jngDescuadre.DataSource = ExpertisApp.ExecuteTask( _
                Of DataAsientosDescuadrados, DataTable)(AddressOf AsientosDescuadrados, dts)
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim drwResultado As DataRow
        Dim flt As Filter
        Dim blnResult As Boolean

        If Not Me.jngDescuadre.DataSource Is Nothing Then

            'Filtramos solo las filas con marca = True
            If Me.jngDescuadre.DataSource.Rows.Count <> 0 Then
                flt = New Filter
                flt.Add(New BooleanFilterItem("Marca", True))
                ' When several rows are marked, each one overwrites the fields, so the last row
                ' the select returns wins.
                For Each drwResultado In Me.jngDescuadre.DataSource.select(flt.Compose(New AdoFilterComposer))
                    mdatFechaApunteModificacion = drwResultado("FechaApunte")
                    mlngNAsiento = drwResultado("NAsiento")
                    blnResult = True
                Next
            End If
        End If

        If blnResult Then
            DialogResult = Windows.Forms.DialogResult.OK
        End If

        'cerramos el formulario si hay resultado o en el caso de no haber ningún registro
        If Me.jngDescuadre.DataSource Is Nothing OrElse blnResult OrElse Me.jngDescuadre.DataSource.Rows.Count = 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub
End Class
End Namespace
