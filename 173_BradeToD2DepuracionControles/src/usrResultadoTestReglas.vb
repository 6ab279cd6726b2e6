' User control that lists, in a grid, the rule results of one set from a DSTResultadoTest dataset
' and lets the user open each one. InicializarResultadoTest stores the questionnaire instance,
' edit mode and configuration, while codigoConjunto, esDeReglas and netTramit are set through
' properties. RefrescarDatos then binds the dataset through BindingSource1, which
' DameNumIncumplidas and the double-click handler read back. Double-clicking a row in modifiable
' mode calls AbrirDetalle, which either moves the netTramit form to field C2009 or shows
' frmDetalleRegRel modally. When that dialog ends with OK, it raises RefrescarResultadoTestEv.
Imports System.Drawing
Imports System.Windows.Forms

Imports Galvelor.EDN.Controles
Imports Galvelor.ETramit.NetTramitNet

Imports BradeTo.D2.Depuracion.Interfaz
Imports BradeTo.D2.DataSetsCDRom.Depuracion
Imports BradeTo.D2.Depuracion.Formularios.GestorDepuracion

Friend NotInheritable Class usrResultadoTestReglas
    Inherits System.Windows.Forms.UserControl

#Region " Código generado por el Diseñador de Windows Forms "


    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub


#End Region

#Region "Properties"


    ''' <summary>
    ''' Set id used both to filter the grid in RefrescarDatos and to select rows in
    ''' DameNumIncumplidas.
    ''' </summary>
    Private _codigoConjunto As Decimal
    Private _textoConjunto As String
    Private _titulo As String

    Private _esDeReglas As Boolean

    ''' <summary>
    ''' When False, double-clicks do nothing; when True, the detail dialog is editable and allows
    ''' explaining relations.
    ''' </summary>
    Private _modificable As Boolean
    Private _idInstCuest As InfoCuest

    Private _netTramit As NetTramitNet

    Public Property Titulo() As String
        Get
            Return _titulo
        End Get
        Set(ByVal Value As String)
            _titulo = Value
        End Set
    End Property
    Public Property esDeReglas() As Boolean
        Get
            Return _esDeReglas
        End Get
        Set(ByVal Value As Boolean)
            _esDeReglas = Value
        End Set
    End Property

    Public Property codigoConjunto() As Decimal
        Get
            Return _codigoConjunto
        End Get
        Set(ByVal Value As Decimal)
            _codigoConjunto = Value
        End Set
    End Property

    Public Property textoConjunto() As String
        Get
            Return _textoConjunto
        End Get
        Set(ByVal Value As String)
            _textoConjunto = Value
        End Set
    End Property

    Friend Property netTramit() As NetTramitNet
        Get
            Return _netTramit
        End Get
        Set(ByVal Value As NetTramitNet)
            _netTramit = Value
        End Set
    End Property
#End Region

#Region "Atributos"

    Private _configuracion As clsConfiguracionDepuracion
#End Region

    ''' <summary>
    ''' Must run before AbrirDetalle, which passes the stored instance and configuration on to the
    ''' rule lookup and the detail dialog.
    ''' </summary>
    Public Sub InicializarResultadoTest(ByVal idInstCuest As InfoCuest, ByVal modificable As Boolean, ByVal configuracion As clsConfiguracionDepuracion)
        _idInstCuest = idInstCuest
        _modificable = modificable
        _configuracion = configuracion
    End Sub

    Public Sub RefrescarDatos(ByVal ds As DSTResultadoTest)
        Dim sFiltro As String
        Dim sOrden As String

        ' For codigoConjunto 5 this yields a filter such as "ID_CONJUNTO = 5", using the column
        ' name the typed dataset reports.
        sFiltro = ds.GTC_TP_RESULTADO_REGRELS.ID_CONJUNTOColumn.ColumnName & " = " & _codigoConjunto.ToString
        sOrden = ""

        ' Capture the current sort before rebinding so a column order chosen by the user survives
        ' the refresh; on the first call there is no source yet and the sort stays empty.
        If Not BindingSource1.DataSource Is Nothing Then
            sOrden = CType(BindingSource1.List, DataView).Sort
        End If

        BindingSource1.DataSource = ds
        BindingSource1.DataMember = ds.GTC_TP_RESULTADO_REGRELS.TableName
        BindingSource1.Filter = sFiltro
        BindingSource1.Sort = sOrden

        rejillaResultado.DataSource = BindingSource1
        ' Hide key and internal columns so that code and description are the visible ones.
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.ID_CONJUNTOColumn.ColumnName).Visible = False
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.ID_INST_CUESTColumn.ColumnName).Visible = False
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.ID_REGRELColumn.ColumnName).Visible = False
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.EXPLICADAColumn.ColumnName).Visible = False
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.SITUColumn.ColumnName).Visible = False
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.COD_RESULTADO_TESTColumn.ColumnName).Visible = False
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.ORDENColumn.ColumnName).Visible = False

        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.COD_REGLARELACIONColumn.ColumnName).HeaderText = "Código"
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.DESC_REGLARELACIONColumn.ColumnName).HeaderText = "Descripción"

        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.COD_REGLARELACIONColumn.ColumnName).Width = 100

        ' Description takes the parent form width minus 150, e.g. a 900-pixel form gives 750; the
        ' control must already sit on a form.
        rejillaResultado.Columns(ds.GTC_TP_RESULTADO_REGRELS.DESC_REGLARELACIONColumn.ColumnName).Width = Me.ParentForm.Width - 150
    End Sub
    Public Sub AbrirDetalle(ByVal drFila As DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow)
        Dim reglaRelacion As Formularios.ReglasFormulas.ReglaRelacion
        ' The set code comes from the parent GTC_TP_RESULTADO_CONJUNTOS row of the clicked result
        ' row.
        reglaRelacion = singletonGestorDepuracion.Instancia.ObtenerReglaCuestionario(_idInstCuest, drFila.GTC_TP_RESULTADO_CONJUNTOSRowParent.COD_CONJUNTO, esDeReglas, drFila.COD_REGLARELACION)
        Dim frm As frmDetalleRegRel
        ' Rules whose expression mentions C2001, C2009 or C2014 open no dialog; instead the first
        ' form value, if there is one, is positioned on field C2009.
        If (reglaRelacion.datos.sExpresion.Contains("C2001") _
            OrElse reglaRelacion.datos.sExpresion.Contains("C2009") _
            OrElse reglaRelacion.datos.sExpresion.Contains("C2014")) Then

            Dim fi As Galvelor.ETramit.FormulValor
            fi = netTramit.Formulario.GetFormulValor(0)
            If Not fi Is Nothing Then
                netTramit.SituarCampo(fi.IdFormul, "C2009")
            End If
        Else
            frm = New frmDetalleRegRel
            frm.NetTramitNet = netTramit
            frm.SoloLectura = Not Me._modificable
            frm.ExplicarRelaciones = Me._modificable
            frm.CargarRegla(_idInstCuest, drFila.GTC_TP_RESULTADO_CONJUNTOSRowParent.COD_CONJUNTO, Me.esDeReglas, drFila.COD_REGLARELACION, Nothing, _configuracion)
            frm.ShowDialog()
            Dim res As DialogResult
            ' The result is read before Dispose, and only OK triggers the refresh event.
            res = frm.DialogResult
            frm.Dispose()
            Me.ParentForm.Refresh()
            Me.ParentForm.Cursor = Me.ParentForm.Cursor
            'refrescar datos del test
            If res = DialogResult.OK Then
                RaiseEvent RefrescarResultadoTestEv(Me, New EventArgs)
            End If
        End If
    End Sub

    Public Function DameNumIncumplidas() As Integer

        Dim Cont As Integer = 0

        ' Counts over the whole table, not the filtered view, by comparing ID_CONJUNTO directly;
        ' RefrescarDatos must have bound a DSTResultadoTest first.
        Dim ds As DSTResultadoTest = CType(BindingSource1.DataSource, DSTResultadoTest)

        For Each fila As DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow In ds.GTC_TP_RESULTADO_REGRELS.Rows
            If fila.ID_CONJUNTO = _codigoConjunto Then
                ' Every row of the set whose result code is anything other than 2 is counted.
                If fila.COD_RESULTADO_TEST <> 2 Then
                    Cont += 1
                End If
            End If
        Next

        Return Cont

    End Function


    Private Sub rejillaResultado_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                    Handles rejillaResultado.CellDoubleClick

        Dim ds As DSTResultadoTest = CType(BindingSource1.DataSource, DSTResultadoTest)

        ' RowIndex is -1 for header clicks, which are ignored; data rows map one-to-one onto
        ' BindingSource1 because the grid is bound to it.
        If e.RowIndex >= 0 Then
            Dim drFila As DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow
            drFila = CType(CType(BindingSource1(e.RowIndex), DataRowView).Row, DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow)
            If Not drFila Is Nothing Then
                If _modificable Then
                    AbrirDetalle(drFila)
                End If
            Else
                GestorMensajes.Mensaje.MostrarExclamacion("Debe seleccionar una fila", Me)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Raised only after the detail dialog closes with OK, so subscribers can reload the test
    ''' results.
    ''' </summary>
    Public Event RefrescarResultadoTestEv As EventHandler

End Class
