' Dialog that lists the movement types of one model in a checkable grid. The caller sets IDModelo
' before showing it, Load fills the grid with all rows checked, and after OK the caller reads
' IDTipos for the checked rows. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmCargarMovimientos

    Private MIDModelo As String

    ''' <summary>
    ''' Must be set before the form loads, because LoadData filters by this value.
    ''' </summary>
    Public WriteOnly Property IDModelo() As String
        Set(ByVal value As String)
            MIDModelo = value
        End Set
    End Property

    Public ReadOnly Property IDTipos() As List(Of DataCargarDatos)
        Get
            Dim lstDatosCargar As New List(Of DataCargarDatos)
            ' Reads the check column that the grid added to the bound table, so this only works
            ' after LoadData has run.
            Dim lstRows As List(Of DataRow) = _
             (From dr As DataRow In CType(GrdMovimientos.DataSource, DataTable).AsEnumerable() Where dr.Item("Expertis.CheckValue") = True Select dr).ToList()
            For Each dr As DataRow In lstRows
                lstDatosCargar.Add(New DataCargarDatos(CStr(dr("IDModeloTipoMovimiento")), CBool(dr("Reemplazar"))))
            Next

            Return lstDatosCargar
        End Get
    End Property

    Private Sub LoadData()
        Dim dt As DataTable = New BdgModeloTipoMovimiento().Filter(New FilterItem("IDModelo", FilterOperator.Equal, MIDModelo), Nothing, Nothing)
        If Not dt Is Nothing Then
            ' Adds a replace flag and sets it to True on every row, so each selected type is
            ' returned with replace on unless the user clears it.
            If Not dt.Columns.Contains("Reemplazar") Then
                dt.Columns.Add("Reemplazar", GetType(Boolean))
            End If
            For Each dr As DataRow In dt.Rows
                dr("Reemplazar") = True
            Next
        End If

        GrdMovimientos.AddCheckColumnToDataSource(dt, Nothing)
        GrdMovimientos.DataSource = dt
        ' Every record starts checked, so the user deselects rather than selects.
        GrdMovimientos.CheckAllRecords()
    End Sub

    Private Sub frmCargarMovimientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips data access when the form is opened in the designer.
        If Not Me.DesignMode Then
            LoadData()
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' With nothing checked, the message is shown and DialogResult stays unset, so the dialog
        ' stays open.
        If GrdMovimientos.CheckedRecordsCount > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
