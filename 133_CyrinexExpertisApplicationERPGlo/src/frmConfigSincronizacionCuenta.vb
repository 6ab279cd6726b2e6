' A modal dialog where the user picks how widely to synchronise activities and contact persons,
' each through a group of option buttons. On load, a system parameter can force activity
' synchronisation off and lock that group. The accept button asks the user to confirm the choices
' and closes the dialog with OK only on Yes. The caller then reads both choices through the two
' read-only properties.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General

Public Class frmConfigSincronizacionCuenta

#Region " Propiedades "
    Public Enum enumTipoSincroActividades
        ActividadesCuenta
        ActividadesOperario
        Ninguna
    End Enum

    ''' <summary>
    ''' The operario option is tested first and so wins. If neither activity option is checked, the
    ''' result is Ninguna.
    ''' </summary>
    Public ReadOnly Property TipoSincronizacionActividades() As enumTipoSincroActividades
        Get
            If optActividadesOperario.Checked Then
                Return enumTipoSincroActividades.ActividadesOperario
            ElseIf optActividadesCuenta.Checked Then
                Return enumTipoSincroActividades.ActividadesCuenta
            Else
                Return enumTipoSincroActividades.Ninguna
            End If
        End Get
    End Property

    ''' <summary>
    ''' The general contact option maps to Todas. If neither contact option is checked, the result
    ''' is Ninguna.
    ''' </summary>
    Public ReadOnly Property TipoSincronizacionPersonasContacto() As Global.Cyrinex.Expertis.IntegracionOffice.dataSincronizacion.enumTipoSincroPersonasContacto
        Get
            If optPersonasContacto.Checked Then
                Return Global.Cyrinex.Expertis.IntegracionOffice.dataSincronizacion.enumTipoSincroPersonasContacto.Todas
            ElseIf optPersonasContactoCuenta.Checked Then
                Return Global.Cyrinex.Expertis.IntegracionOffice.dataSincronizacion.enumTipoSincroPersonasContacto.Cuenta
            Else
                Return Global.Cyrinex.Expertis.IntegracionOffice.dataSincronizacion.enumTipoSincroPersonasContacto.Ninguna
            End If
        End Get
    End Property
#End Region

#Region " Métodos "

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.LblWarning.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' When AltaCitaActividadCRMOutlook returns True, activities are set to no synchronisation, the
    ''' frame is disabled so the user cannot change this, and the warning is shown. When it returns
    ''' False, the controls keep their designer state.
    ''' </summary>
    Private Sub LoadParams()
        Dim sActividadesCRMOutlook As Boolean
        Dim oParam As New Parametro

        sActividadesCRMOutlook = oParam.AltaCitaActividadCRMOutlook()
        If sActividadesCRMOutlook = True Then
            optNoSincronizarActividad.Checked = True
            FraActividades.Enabled = False
            LblWarning.Visible = True
        End If
    End Sub
#End Region

#Region " Eventos "

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim sMensaje As String
        ' The sentence is built in Spanish and translated as a whole, for example "Ha seleccionado
        ' sincronizar todas las Actividades y no sincronizar Personas de Contacto. ¿Desea
        ' continuar?"
        sMensaje = "Ha seleccionado"

        If optActividadesOperario.Checked Then
            sMensaje = sMensaje & " sincronizar todas las Actividades"
        ElseIf optActividadesCuenta.Checked Then
            sMensaje = sMensaje & " sincronizar todas las Actividades de la Cuenta actual"
        Else
            sMensaje = sMensaje & " no sincronizar Actividades"
        End If

        If optPersonasContacto.Checked Then
            sMensaje = sMensaje & " y sincronizar todas las Personas de Contacto"
        ElseIf optPersonasContactoCuenta.Checked Then
            sMensaje = sMensaje & " y sincronizar las Personas de Contacto de la Cuenta actual"
        Else
            sMensaje = sMensaje & " y no sincronizar Personas de Contacto"
        End If

        sMensaje = sMensaje & ". ¿Desea continuar?"

        ' Resetting to None keeps the dialog open when the user answers No.
        Me.DialogResult = System.Windows.Forms.DialogResult.None
        If ExpertisApp.GenerateMessage(ExpertisApp.Traslate(sMensaje), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmConfigSincronizacionCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadParams()
    End Sub

#End Region

End Class
