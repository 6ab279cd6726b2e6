Partial Public Class MntoFichaTrabajador
    Inherits Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()
        mDenyRead = False
        mDenyInsert = False
        mDenyUpdate = False
        mDenyDelete = False
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected WithEvents TabOperario As Engine.UI.Tab
    Protected WithEvents TabPerfilProfesional As Engine.UI.Tab
    Protected WithEvents TabDatosContrato As Engine.UI.Tab
    Protected WithEvents TabDetallesContrato As Engine.UI.Tab
    Protected WithEvents TabAbsentismo As Engine.UI.Tab
    Protected WithEvents pnlTop As Engine.UI.Panel
    Protected WithEvents TabPageCabecera As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPagePersonaContacto As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents lblIDoperario As Engine.UI.Label
    Protected WithEvents txtDNI2 As Engine.UI.TextBox
    Protected WithEvents pnlDatosGeneralesTop As Engine.UI.Panel
    Protected WithEvents chbVehiculoAdaptado As Engine.UI.CheckBox
    Protected WithEvents chbVehiculoPropio As Engine.UI.CheckBox
    Protected WithEvents chbCarnetConducir As Engine.UI.CheckBox
    Protected WithEvents lblCP As Engine.UI.Label
    Public WithEvents advIDPais As Engine.UI.AdvSearch
    Protected WithEvents txtProvincia As Engine.UI.TextBox
    Protected WithEvents txtDireccion As Engine.UI.TextBox
    Protected WithEvents lblDireccion As Engine.UI.Label
    Protected WithEvents lblPoblacion As Engine.UI.Label
    Protected WithEvents lblProvincia As Engine.UI.Label
    Protected WithEvents lblIDPais As Engine.UI.Label
    Protected WithEvents txtEmail As Engine.UI.TextBox
    Protected WithEvents txtTelefono3 As Engine.UI.TextBox
    Protected WithEvents txtTelefono2 As Engine.UI.TextBox
    Protected WithEvents txtTelefono As Engine.UI.TextBox
    Protected WithEvents lblTelefono As Engine.UI.Label
    Protected WithEvents lblEmail As Engine.UI.Label
    Protected WithEvents TabPagePerfil As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents lblApellidos As Engine.UI.Label
    Protected WithEvents txtApellidos As Engine.UI.TextBox
    Protected WithEvents lblNombre As Engine.UI.Label
    Protected WithEvents txtNombre As Engine.UI.TextBox
    Protected WithEvents GridPersContacto As Engine.UI.Grid
    Protected WithEvents TabPageFormacion As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageAbsentismo As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageReconocimientos As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageIdiomas As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageNivelAcademico As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents TabPageExperiencia As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents GridPerfilIdiomas As Engine.UI.Grid
    Protected WithEvents Splitter1 As System.Windows.Forms.Splitter
    Protected WithEvents lblFormacionNoReglada As Engine.UI.Label
    Protected WithEvents pnlEstudios As Engine.UI.Panel
    Protected WithEvents pnlExperiencia As Engine.UI.Panel
    Protected WithEvents pnllblExperiencia As Engine.UI.Panel
    Protected WithEvents lblExperiencia As Engine.UI.Label
    Protected WithEvents GridExperiencia As Engine.UI.Grid
    Protected WithEvents pnlFormacionNR As Engine.UI.Panel
    Protected WithEvents pnllblFormacionNR As Engine.UI.Panel
    Protected WithEvents GridFormacionNR As Engine.UI.Grid
    Protected WithEvents pnllblEstudios As Engine.UI.Panel
    Protected WithEvents lblEstudios As Engine.UI.Label
    Protected WithEvents GridEstudios As Engine.UI.Grid
    Protected WithEvents ImageList1 As System.Windows.Forms.ImageList
    Protected WithEvents lblDocumento2 As Engine.UI.Label
    Protected WithEvents FraCarnet As Engine.UI.Frame
    Protected WithEvents FraDatosContacto As Engine.UI.Frame
End Class
