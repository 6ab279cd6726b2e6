Partial Public Class BdgEntrada
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()
        MBlnStatusConnection = True
        InitializeComponent()
        jsgAnalisis.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() { _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdVariable", "BdgVariable", "IdVariable", _
                New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() { _
                    New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Abreviatura", "Abreviatura"), _
                    New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Maximo", "Maximo"), _
                    New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Minimo", "Minimo"), _
                    New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoVariable", "TipoVariable"), _
                    New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescUdMedida", "DescUdMedida")}), "advBdgVariable")})
        jsgVariedades.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() { _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdVariedad", "BdgVariedad", "IdVariedad", _
                New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() { _
                    New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVariedad", "DescVariedad")}))})
        advIDFinca.ASSelectedFields.Add("IDMunicipio", FwiIDMunicipio)
        advIDFinca.ASSelectedFields.Add("IDVariedad", FwiIDVariedad)
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblfwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiIDCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDCartillista As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiVendimia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiVendimia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDFinca As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FwiNeto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblFwiNeto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiTara As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblFwiTara As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiBruto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblFwiBruto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDMunicipio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDVariedad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwiIDVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiHora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiNEntrada As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblFwiNEntrada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiNCartilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents panelCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents tspEntrada As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPagepicAnalisis As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagepicVariedades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jsgVariedades As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPagepicFincas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jsgFincas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPagepicCartillista As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jsgCartillista As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPagepicDepositos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jsgDepositos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PrvtCV1 As prvtCV
    Friend WithEvents fwiNCartilla As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
