Option Compare Text

Imports Cyrinex.Expertis.Business.Calidad

''' <summary>
''' A process control of a production order's step: its checks by attributes and by variables, with
''' the state of each, the sample really taken and the notes. Generating one creates it at once (the
''' step's process guideline lines under a new number and the given date) and then opens it to fill
''' in; Aceptar saves what was filled in.
''' </summary>
Public Class frmControlPautaProceso

    Private mIDOrdenRuta As Integer
    Private mNumControl As Integer
    Private mFechaControl As Date = Today
    Private mGenerarControl As Boolean

    Public WriteOnly Property SetIDOrdenRuta() As Integer
        Set(ByVal value As Integer)
            mIDOrdenRuta = value
        End Set
    End Property

    Public WriteOnly Property SetArticulo() As String
        Set(ByVal value As String)
            TxtArticulo.Text = value
        End Set
    End Property

    Public WriteOnly Property SetRuta() As String
        Set(ByVal value As String)
            TxtRuta.Text = value
        End Set
    End Property

    Public WriteOnly Property SetOperacion() As String
        Set(ByVal value As String)
            TxtOperacion.Text = value
        End Set
    End Property

    Public WriteOnly Property SetGenerarControl() As Boolean
        Set(ByVal value As Boolean)
            mGenerarControl = value
        End Set
    End Property

    Public WriteOnly Property SetNumControl() As Integer
        Set(ByVal value As Integer)
            mNumControl = value
        End Set
    End Property

    Public WriteOnly Property SetFechaControl() As Date
        Set(ByVal value As Date)
            mFechaControl = value
        End Set
    End Property

    ''' <summary>
    ''' Generates the control first when asked to (a step without process guideline lines gets none,
    ''' and the dialog does not open), then shows the control's lines.
    ''' </summary>
    Public Function AbrirFormulario() As DialogResult
        If mGenerarControl Then
            mNumControl = ExpertisApp.ExecuteTask(Of DataGenerarControlProceso, Integer)(AddressOf OrdenRutaPauta.GenerarControlDeProceso, New DataGenerarControlProceso(mIDOrdenRuta, mFechaControl))
            If mNumControl = 0 Then
                ExpertisApp.GenerateMessage("La operación no tiene pautas de proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return DialogResult.Cancel
            End If
        End If
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDOrdenRuta", mIDOrdenRuta))
        f.Add(New NumberFilterItem("TipoPauta", enumTipoPautaCalidad.ControlPautaProceso))
        f.Add(New NumberFilterItem("NumControl", mNumControl))
        Me.FilterCriteria = f
        Return Me.ShowDialog()
    End Function

    Private Sub frmControlPautaProceso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        TxtNumControl.Text = CStr(mNumControl)
        CbxFechaControl.Value = mFechaControl

        EnumData.PopulateValueList("EstadoControlOperacion", GrdAtributos.Columns("Estado"))
        EnumData.PopulateValueList("EstadoControlOperacion", GrdVariables.Columns("Estado"))
        Dim dtMediosControl As DataTable = New MedioControl().Filter()
        Dim dtMuestras As DataTable = New Muestra().Filter()
        For Each grd As Grid In New Grid() {GrdAtributos, GrdVariables}
            grd.DropDowns("jngDDMedioControl").SetDataBinding(dtMediosControl, String.Empty)
            grd.DropDowns("jngDDMuestra").SetDataBinding(dtMuestras, String.Empty)
        Next

        ' Both views wrap the control's lines, so one UpdateData saves what either grid changed.
        Dim dvAtributos As New DataView(CurrentData())
        dvAtributos.RowFilter = "Variables = False"
        Dim dvVariables As New DataView(CurrentData())
        dvVariables.RowFilter = "Variables = True"
        GrdAtributos.DataSource = dvAtributos
        GrdVariables.DataSource = dvVariables
    End Sub

    ''' <summary>
    ''' Notes open to change; the test values of a line (by its characteristic) open in their own
    ''' dialog, which saves them.
    ''' </summary>
    Private Sub ManejoObservaciones(ByVal grd As Grid)
        If grd.HitTest() <> Janus.Windows.GridEX.GridArea.Cell Then Exit Sub
        Dim columna As Janus.Windows.GridEX.GridEXColumn = grd.ColumnFromPoint()
        If columna Is Nothing Then Exit Sub
        Select Case columna.Key
            Case "Texto"
                Dim frm As New CommonClasses.FormularioTexto
                frm.Text = "Observaciones"
                frm.SoloLectura = False
                frm.Texto = grd.GetValue("Texto") & String.Empty
                If frm.ShowDialog() = DialogResult.OK Then grd.SetValue("Texto", frm.Texto)
                frm.Dispose()
            Case "Ensayo"
                If Length(grd.GetValue("IDLineaPautaOF")) > 0 AndAlso Length(grd.GetValue("IDCaracteristica")) > 0 Then
                    Dim frmEnsayo As New frmVariablesEnsayo(grd.GetValue("IDLineaPautaOF"), grd.GetValue("IDCaracteristica"))
                    frmEnsayo.lblEspecificacion.Text = grd.GetValue("Especificacion") & String.Empty
                    frmEnsayo.ShowDialog()
                    frmEnsayo.Dispose()
                End If
        End Select
    End Sub

    Private Sub GrdAtributos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdAtributos.Click
        ManejoObservaciones(GrdAtributos)
    End Sub

    Private Sub GrdVariables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdVariables.Click
        ManejoObservaciones(GrdVariables)
    End Sub

    ''' <summary>
    ''' Saves the control's lines; a new date of the control goes to all of them.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(CbxFechaControl.Value) > 0 Then
            For Each dr As DataRow In CurrentData().Rows
                If dr.RowState <> DataRowState.Deleted AndAlso Not dr("FechaControl").Equals(CbxFechaControl.Value) Then
                    dr("FechaControl") = CbxFechaControl.Value
                End If
            Next
        End If
        UpdateData(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
