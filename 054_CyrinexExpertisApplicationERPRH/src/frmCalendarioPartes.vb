' Displays an operator's records on a calendar control, together with the operator's ID and
' description. The caller sets the write-only properties before the form loads, and the Load
' handler then runs LoadForm. LoadForm builds the table with PrepararDatosCalendario, opens the
' calendar on the latest FechaInicioIT, loads the attribute set from RHTipoIT if none is present,
' binds the table and fills the labels. Activation keeps the options panel hidden and the window
' resizable.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class frmCalendarioPartes

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a 'InitializeComponent()
        Me.CldPartes.PnlOptions.Visible = False
        Me.CldPartes.UseSpecialToolTip = True
        Me.CldPartes.ShowPopUpSpecial = True
        Me.CldPartes.PaintDayAsAttribute = True
    End Sub

#End Region

#Region " Variables de la instancia "
    Protected mIDOperario As String
    Protected mIDOperarioIT As Integer?
    Protected mDescOperario As String

#End Region

#Region " Métodos de la instancia "
    ''' <summary>
    ''' Set these before the form loads, because LoadForm copies the stored values into the labels
    ''' only once.
    ''' </summary>
    Public WriteOnly Property IDOperario() As String
        Set(ByVal Value As String)
            mIDOperario = Value
        End Set
    End Property

    Public WriteOnly Property IDOperarioIT() As Integer
        Set(ByVal Value As Integer)
            mIDOperarioIT = Value
        End Set
    End Property

    Public WriteOnly Property DescOperario() As String
        Set(ByVal Value As String)
            mDescOperario = Value
        End Set
    End Property

    Protected Overridable Sub LoadForm()

        Dim dtCalendario As DataTable = PrepararDatosCalendario()

        If Not dtCalendario Is Nothing AndAlso dtCalendario.Rows.Count > 0 Then
            ' The empty filter keeps every row, and the descending sort puts the most recent start
            ' first, so row 0 picks the month and year shown; an empty or Nothing table leaves the
            ' calendar's own month.
            Dim dataRows() As DataRow = dtCalendario.Select("", "FechaInicioIT DESC")
            Me.CldPartes.FirstMonth = CShort(CDate(dataRows(0)("FechaInicioIT")).Month)
            Me.CldPartes.MonthYear = CShort(CDate(dataRows(0)("FechaInicioIT")).Year)
        End If

        Me.CldPartes.PnlOptions.Visible = False
        ' Only filled when absent, so later calls keep the existing attribute set.
        If Me.CldPartes.dsAttributes Is Nothing Then
            Me.CldPartes.dsAttributes = New RHTipoIT().Filter(CType(Nothing, IFilter), Nothing, Nothing)
        End If
        ' The calendar stays hidden while it is activated and bound, and is shown once dsCalendar
        ' is assigned.
        Me.CldPartes.Visible = False
        Me.CldPartes.Activate = True
        Me.CldPartes.dsCalendar = dtCalendario
        Me.CldPartes.Visible = True

        Me.ULblIDOperario.Text = mIDOperario
        Me.ULblDescOperario.Text = mDescOperario
    End Sub

    Protected Overridable Sub frmCalendarioPartes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so no data is loaded at design time.
        If Not Me.DesignMode Then
            LoadForm()

        End If
    End Sub


    Protected Overridable Sub frmCalendarioPartes_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Hidden again on every activation, as in the constructor and LoadForm.
        Me.CldPartes.PnlOptions.Visible = False
        Me.MaximizeBox = True
        Me.FormBorderStyle = FormBorderStyle.Sizable
    End Sub
#End Region

End Class
