' A dialog that lets the user choose which centres to export calendars to, either by one section
' picked from a combo or by a range of centres given as from and to. The caller sets AñoCalendario
' before the form loads, and after an OK result reads CentroDesde, CentroHasta and Seccion. The
' Validated handlers keep the two criteria exclusive: filling one clears and disables the other.
' Aceptar stores only the criterion in use and leaves the other as empty strings.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class frmExportarACentros
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region "Atributos"
    ''' <summary>
    ''' These are filled only when Aceptar succeeds. The criterion not chosen is stored as
    ''' String.Empty, not Nothing.
    ''' </summary>
    Dim MStrIDCentroDesde As String
    Dim MStrIDCentroHasta As String
    Dim MStrIDSeccion As String
    Dim MIntAño As Short
#End Region

#Region "Propiedades"
    Public ReadOnly Property CentroDesde() As String
        Get
            CentroDesde = MStrIDCentroDesde
        End Get
    End Property
    Public ReadOnly Property CentroHasta() As String
        Get
            CentroHasta = MStrIDCentroHasta
        End Get
    End Property
    Public ReadOnly Property Seccion() As String
        Get
            Seccion = MStrIDSeccion
        End Get
    End Property
    ''' <summary>
    ''' Set this before the form is shown, because Load copies the value into the year text box
    ''' once. The value is only displayed here.
    ''' </summary>
    Public WriteOnly Property AñoCalendario() As Short
        Set(ByVal Value As Short)
            MIntAño = Value
        End Set
    End Property
#End Region

#Region "Métodos"
    'Carga de Secciones
    Private Sub CargarSecciones()
        Dim DtsCodigos As DataTable
        Dim IDSec As String
        Dim DescSec As String
        With New Negocio.Centro
            Dim dtCodigos As DataTable
            ' The rows come back ordered by IDSeccion, so that the loop below can skip repeated
            ' sections by comparing each row only with the one before it.
            dtCodigos = .Filter(New IsNullFilterItem("IDSeccion", False), "IDSeccion", Nothing)
            If Not (dtCodigos Is Nothing OrElse dtCodigos.Rows.Count <= 0) Then
                DtsCodigos = New DataTable
                DtsCodigos.Columns.Add("IDSeccion", GetType(String))
                DtsCodigos.Columns.Add("DescSeccion", GetType(String))
                Dim DrCodigo As DataRow
                For Each DrCodigo In dtCodigos.Select()
                    ' IDSec starts as Nothing, which compares equal to an empty string, so the
                    ' first section is always added. Under Option Compare Text, IDs that differ
                    ' only in case count as one section.
                    If IDSec <> DrCodigo("IDSeccion") Then
                        IDSec = DrCodigo("IDSeccion")
                        Dim drNew As DataRow
                        drNew = DtsCodigos.NewRow
                        drNew("IDSeccion") = DrCodigo("IDSeccion")
                        Dim dtDescSec As DataTable
                        ' The description is looked up once for each distinct section, so a
                        ' section with many centres costs one query.
                        dtDescSec = (New DataEngine).Filter("tbMaestroSeccion", New FilterItem("IDSeccion", FilterOperator.Equal, DrCodigo("IDSeccion")), Nothing, Nothing, False, False)
                        DescSec = String.Empty
                        If Not (dtDescSec Is Nothing OrElse dtDescSec.Rows.Count <= 0) Then
                            ' Appending String.Empty turns a DBNull description into "". A section
                            ' missing from tbMaestroSeccion is listed with an empty description.
                            DescSec = dtDescSec.Rows(0)("DescSeccion") & String.Empty
                        End If
                        drNew("DescSeccion") = DescSec & String.Empty
                        DtsCodigos.Rows.Add(drNew)
                    End If
                Next
                ' When no centre has a section, this line is not reached and the combo keeps
                ' whatever source it had before.
                CmbSeccion.DataSource = DtsCodigos
            End If
        End With
    End Sub
#End Region

#Region "Eventos"
    Private Sub frmExportarACentros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtAñoCalendario.Text = CStr(MIntAño)
        ' Cargar el combo Sección
        CargarSecciones()
    End Sub
    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' The section takes priority: if it has text, any centre range is discarded.
        If Length(CmbSeccion.Text) > 0 Then
            MStrIDCentroDesde = String.Empty
            MStrIDCentroHasta = String.Empty
            MStrIDSeccion = CmbSeccion.Text
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ElseIf Length(AdvCentroDesde.Text) > 0 OrElse Length(AdvCentroHasta.Text) > 0 Then
            MStrIDCentroDesde = AdvCentroDesde.Text
            MStrIDCentroHasta = AdvCentroHasta.Text
            MStrIDSeccion = String.Empty
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            ' DialogResult is not set here, so the dialog stays open for the user to correct it.
            ExpertisApp.GenerateMessage("Debe establecer algún parámetro para exportar calendarios", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub AdvCentroDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles AdvCentroDesde.Validated
        If Length(AdvCentroDesde.Value & String.Empty) > 0 Then
            ' Copying the start to the end makes a one-centre range by default, for example from
            ' "C1" gives to "C1", which the user can then widen.
            AdvCentroHasta.Value = AdvCentroDesde.Value
            CmbSeccion.Enabled = False
            CmbSeccion.Text = String.Empty
            CmbSeccion.Value = Nothing
        ElseIf Length(AdvCentroHasta.Value & String.Empty) = 0 Then
            CmbSeccion.Enabled = True
        End If
    End Sub
    Private Sub AdvCentroHasta_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles AdvCentroHasta.Validated
        If Length(AdvCentroHasta.Value & String.Empty) > 0 Then
            CmbSeccion.Enabled = False
            CmbSeccion.Text = String.Empty
            CmbSeccion.Value = Nothing
        ElseIf Length(AdvCentroDesde.Value & String.Empty) = 0 Then
            CmbSeccion.Enabled = True
        End If
    End Sub

    Private Sub CmbSeccion_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles CmbSeccion.Validated
        ' Choosing a section wipes both centre bounds, so Aceptar cannot send a mix of criteria.
        If Length(CmbSeccion.Value & String.Empty) > 0 Then
            AdvCentroDesde.Enabled = False
            AdvCentroDesde.Text = String.Empty
            AdvCentroDesde.Value = Nothing
            AdvCentroHasta.Enabled = False
            AdvCentroHasta.Text = String.Empty
            AdvCentroHasta.Value = Nothing
        Else
            AdvCentroDesde.Enabled = True
            AdvCentroHasta.Enabled = True
        End If
    End Sub
#End Region
End Class
