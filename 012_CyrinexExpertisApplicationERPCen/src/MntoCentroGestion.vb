''' <summary>
''' Maintenance of the management centres (entity CentroGestion, view frmMntoCentroGestion): the
''' centre's address and contacts, and in its tabs its warehouses, users, purchase and sales
''' counters, EDI codes, works counters, internal requests (supplying warehouses and privileges),
''' point of sale (payment methods, PCs, counters, ticket logo) and winery data. The controls are
''' laid out and bound in the designer; the warehouses of the centre are listed for each record.
''' </summary>
Partial Public Class MntoCentroGestion

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents advPoblacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advCodPostal As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDCentroGestion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblIDPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIDPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEMail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtEMail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtDescCentroGestion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ChkSedeCentral As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlLineas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabLineas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagepicAlmacenes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridAlmacen As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagePicUsuarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridUsuarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagepicCompras As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents AdvContFactCompra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContadorFC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContAlbCompra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblContadorAC As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContPedCompra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents UlblContadorPC As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblContadorFC As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblContadorPC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblContadorAC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPagepicVentas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmContadoresVentas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblBancoPropioCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescBancoPropio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvBancoPropio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDContadorAvisos As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvContFactVenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblContFactVenta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContAlbVenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblContadorAV As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContPedVenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblContadorPV As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblIDContadorAvisos As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblIDContadorAvisos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblContadorPV As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblContadorAV As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblContadorFV As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPagePicEDI As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents LblConsignatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblBuzon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDConsignatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtIDBuzonEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TabPagePicObras As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ulblIDContadorObraPresup As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblIDContadorCodTrabajo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblIDContadorObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbladvIDObraCalendario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDContadorObraPresup As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDContadorCodTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDContadorObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDObraCalendario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDObraCalendario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDContadorObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDContadorCodTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDContadorObraPresup As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPagePicSolicitInternas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridAlmacenSuminist As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fwiGestionStocks As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frmPrivCentro As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiSolicitOtrosCentros As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiModOtrosCentros As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiValidCantidad As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frmAccTratSolicit As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiCambioEstSolicit As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiPrepararExpediciones As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiLanzarExpediciones As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiLanzarPedCompra As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiLanzarPetOferta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents TabPagePicTPV As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraFormasPago As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdFormasPagoTPV As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FraPCs As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridPCs As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImgLstPC As System.Windows.Forms.ImageList
    Friend WithEvents PnlAdvertencia As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblAdvertencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents FraContadores As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnQuitarLogo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnRutaLogo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtRutaLogoTicket As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblRutaLogo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblGaficoRecurso As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvGraficoRecurso As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContRecepTransf As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescContRecepTransf As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContRecepTransf As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContSolTransf As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescContSolTransf As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContSolTransf As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAdvContadorVale As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblAdvContadorVale As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContadorVale As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContadorTPVVenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblContadorTPVVenta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContadorTPVVenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTarifaPre As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblClientePorDefecto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblClientePorDefecto As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvClientePorDefecto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LbliTarifaPre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTarifaPre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TabPagePicBodega As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TxtSYNOLOR As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContBdgOperPlanif As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblContBdgOperPlanif As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblContadorBdgOperPlanif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContBdgOper As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblContBdgOper As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblContadorBdgOper As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNIDPB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNIDPB As Cyrinex.Expertis.Engine.UI.TextBox

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The warehouses grid (view vFrmMntoAlmacen) is queried by hand: on each record it lists the
    ''' warehouses of the centre shown, and none while a new centre has no code yet.
    ''' </summary>
    Private Sub MntoCentroGestion_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        Dim f As New Filter
        If Me.CurrentRow Is Nothing OrElse Length(Me.CurrentRow("IDCentroGestion")) = 0 Then
            f.Add(New IsNullFilterItem("IDCentroGestion"))
        Else
            f.Add(New StringFilterItem("IDCentroGestion", Me.CurrentRow("IDCentroGestion")))
        End If
        GridAlmacen.ReQuery(f)
    End Sub

    ''' <summary>The ticket logo of the point of sale: an image chosen on disk, whose path the centre keeps.</summary>
    Private Sub BtnRutaLogo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRutaLogo.Click
        If Me.CurrentRow Is Nothing Then Exit Sub
        Dim ofd As New OpenFileDialog
        ofd.CheckFileExists = True
        ofd.Filter = "Imágenes|*.bmp;*.jpg;*.jpeg;*.gif;*.png|Todos los ficheros|*.*"
        ofd.Title = "Seleccione el logo del ticket"
        If ofd.ShowDialog(Me) = DialogResult.OK Then
            Me.CurrentRow("RutaLogoTicket") = ofd.FileName
        End If
    End Sub

    Private Sub BtnQuitarLogo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnQuitarLogo.Click
        If Me.CurrentRow Is Nothing Then Exit Sub
        Me.CurrentRow("RutaLogoTicket") = DBNull.Value
    End Sub

End Class
