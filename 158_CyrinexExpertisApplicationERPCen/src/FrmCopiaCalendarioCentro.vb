' Collects the parameters for copying a centre's calendar and hands them back to the caller. The
' caller sets AñoCalendario before showing the form; on load the year is displayed and the section
' list is filled. Accepting requires an origin centre plus at least one of: the from-centre, the
' to-centre or the section. Only after that check are the values copied into the fields read by
' the read-only properties, so those properties stay Nothing unless the user accepted.
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmCopiaCalendarioCentro

    Private MStrIDCentroOrigen As String
    Private MStrIDCentroDesde As String
    Private MStrIDCentroHasta As String
    Private MStrIDSeccion As String
    ''' <summary>
    ''' Only displayed on load. It takes no part in validation or the returned values.
    ''' </summary>
    Private MIntAño As Int16

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub


    Public ReadOnly Property CentroOrigen() As String
        Get
            Return MStrIDCentroOrigen
        End Get
    End Property

    Public ReadOnly Property CentroDesde() As String
        Get
            Return MStrIDCentroDesde
        End Get
    End Property

    Public ReadOnly Property CentroHasta() As String
        Get
            Return MStrIDCentroHasta
        End Get
    End Property

    Public ReadOnly Property Seccion() As String
        Get
            Return MStrIDSeccion
        End Get
    End Property

    Public WriteOnly Property AñoCalendario() As Int16
        Set(ByVal Value As Int16)
            MIntAño = Value
        End Set
    End Property

    Private Sub CargarSecciones()
        Dim ObjTbl As DataTable
        ObjTbl = New Business.Negocio.Seccion().Filter()
        Me.CmbSeccion.DataSource = ObjTbl
    End Sub

    Private Sub FrmCopiaCalendarioCentro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If AñoCalendario was never set, the Int16 default 0 is shown as "0".
        Me.TxtAñoCalendario.Text = CType(MIntAño, String)
        CargarSecciones()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(Me.AdvCentroOrigen.Text) > 0 Then
            If Length(Me.AdvCentroDesde.Text) > 0 OrElse Length(Me.AdvCentroHasta.Text) > 0 OrElse Length(Me.CmbSeccion.Text) > 0 Then
                Me.MStrIDCentroOrigen = Me.AdvCentroOrigen.Text
                Me.MStrIDCentroDesde = CType(Nz(Me.AdvCentroDesde.Text, String.Empty), String)
                Me.MStrIDCentroHasta = CType(Nz(Me.AdvCentroHasta.Text, String.Empty), String)
                ' The section is taken from the combo's text, not from a selected value.
                Me.MStrIDSeccion = CType(Nz(Me.CmbSeccion.Text, String.Empty), String)
                ' Setting DialogResult on a modal form closes it. When validation fails, it is
                ' left unchanged and the dialog stays open.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ExpertisApp.GenerateMessage("Debe establecer algún parámetro para exportar calendarios", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe establecer un Centro de origen para la copia del calendario.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If


    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Leaves the stored fields untouched.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
