' A modal dialog for editing an address record. The caller sets DatosDireccion before showing the
' form, and the Load handler copies each address field into its own textbox. Accept copies the
' textboxes back into StData and returns OK. Cancel closes the form without writing back, so
' StData keeps the values it had when the form opened.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.Ficheros.InmueblesCabecera


Public Class frmDatosDirecInmuebles
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Private StData As New DataDirec
    Private DtLongitudes As DataTable

#Region " Propiedades Externas "

    Public Property DatosDireccion() As DataDirec
        Get
            Return StData
        End Get
        Set(ByVal Value As DataDirec)
            StData = Value
        End Set
    End Property

    Public WriteOnly Property Longitudes() As DataTable
        Set(ByVal Value As DataTable)
            DtLongitudes = Value
        End Set
    End Property

#End Region


#Region "Funciones Privadas"

    Private Sub LoadDatos()
        TxtTipoVia.Text = StData.TipoVia
        TxtNombreVia.Text = StData.NombreViaPublica
        TxtTipoEnumeracion.Text = StData.TipoEnumeracion
        TxtNumeroCasa.Text = StData.NumeroCasa
        TxtCalificadorNumero.Text = StData.CalificadorNumero
        TxtBloque.Text = StData.Bloque
        TxtPortal.Text = StData.Portal
        TxtEscalera.Text = StData.Escalera
        TxtPlantaPiso.Text = StData.PlantaPiso
        TxtPuerta.Text = StData.Puerta
        TxtComplemento.Text = StData.Complemento
        TxtLocalidadPoblacion.Text = StData.LocalidadPoblacion
        TxtMunicipio.Text = StData.Municipio
        TxtCodigoMunicipio.Text = StData.CodigoMunicipio
        TxtCodigoProvincia.Text = StData.CodigoProvincia
        TxtCodigoPostal.Text = StData.CodigoPostal
    End Sub

    ''' <summary>
    ''' This mirrors LoadDatos field for field. A field added to only one of the two methods is
    ''' either never shown or never saved.
    ''' </summary>
    Private Sub SaveDatos()
        StData.TipoVia = TxtTipoVia.Text
        StData.NombreViaPublica = TxtNombreVia.Text
        StData.TipoEnumeracion = TxtTipoEnumeracion.Text
        StData.NumeroCasa = TxtNumeroCasa.Text
        StData.CalificadorNumero = TxtCalificadorNumero.Text
        StData.Bloque = TxtBloque.Text
        StData.Portal = TxtPortal.Text
        StData.Escalera = TxtEscalera.Text
        StData.PlantaPiso = TxtPlantaPiso.Text
        StData.Puerta = TxtPuerta.Text
        StData.Complemento = TxtComplemento.Text
        StData.LocalidadPoblacion = TxtLocalidadPoblacion.Text
        StData.Municipio = TxtMunicipio.Text
        StData.CodigoMunicipio = TxtCodigoMunicipio.Text
        StData.CodigoProvincia = TxtCodigoProvincia.Text
        StData.CodigoPostal = TxtCodigoPostal.Text
    End Sub

#End Region


    Private Sub frmDatosDirecInmuebles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This runs only on Load, so DatosDireccion must be assigned before the form is shown.
        ' Assigning it afterwards does not refresh the textboxes.
        LoadDatos()


    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        SaveDatos()

        ' Setting DialogResult on a modal form hides it and ends ShowDialog with OK. Callers
        ' should read DatosDireccion only after that result.
        Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click

        ' Closing a modal form this way yields DialogResult.Cancel. SaveDatos is skipped, so any
        ' textbox edits are discarded.
        Me.Close()

    End Sub
End Class
