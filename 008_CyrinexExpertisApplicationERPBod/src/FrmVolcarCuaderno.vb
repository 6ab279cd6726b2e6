' Shows a dialog for choosing a notebook (cuaderno) to dump data into, plus which sections to
' include and whether to add to or replace existing data. The accept handler first checks that a
' notebook was entered, then asks the EsCuadernoEditable task whether it is editable. Only when
' both checks pass does it copy every control's state into the protected fields and close with OK.
' After that, callers read the choices through the properties. Two handlers keep the add and
' replace checkboxes opposite to each other.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

Public Class FrmVolcarCuaderno

#Region "Constructora"
    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms
        InitializeComponent()
    End Sub
#End Region
#Region "Declaraciones"
    ''' <summary>
    ''' These fields stay at their default values (Guid.Empty, Nothing, False) until an accept
    ''' succeeds, apart from the two notebook fields, which can also be set through their
    ''' properties.
    ''' </summary>
    Protected mIDCuaderno As Guid
    Protected mNCuaderno As String
    Protected mAñadir As Boolean
    Protected mReemplazar As Boolean
    Protected mFincasSigpac As Boolean
    Protected mOperarios As Boolean
    Protected mCentros As Boolean
    Protected mFitoParcela As Boolean
    Protected mFitoParcelaAsesorada As Boolean
    Protected mFitoSemilla As Boolean
    Protected mFitoLocales As Boolean
    Protected mFitoPostcosecha As Boolean
    Protected mFitoTransporte As Boolean
    Protected mAnalisis As Boolean
    Protected mVentas As Boolean
    Protected mFertilizacion As Boolean
#End Region

#Region "Propiedades"
    Public ReadOnly Property Añadir() As Boolean
        Get
            Return mAñadir
        End Get
    End Property
    Public ReadOnly Property Reemplazar() As Boolean
        Get
            Return mReemplazar
        End Get
    End Property
    Public ReadOnly Property Operarios() As Boolean
        Get
            Return mOperarios
        End Get
    End Property
    Public ReadOnly Property Centros() As Boolean
        Get
            Return mCentros
        End Get
    End Property
    Public ReadOnly Property FincasSigpac() As Boolean
        Get
            Return mFincasSigpac
        End Get
    End Property
    Public ReadOnly Property FitoParcela() As Boolean
        Get
            Return mFitoParcela
        End Get
    End Property
    Public ReadOnly Property FitoParcelaAsesorada() As Boolean
        Get
            Return mFitoParcelaAsesorada
        End Get
    End Property
    Public ReadOnly Property FitoSemilla() As Boolean
        Get
            Return mFitoSemilla
        End Get
    End Property
    Public ReadOnly Property FitoLocales() As Boolean
        Get
            Return mFitoLocales
        End Get
    End Property
    Public ReadOnly Property FitoPostcosecha() As Boolean
        Get
            Return mFitoPostcosecha
        End Get
    End Property
    Public ReadOnly Property FitoTransporte() As Boolean
        Get
            Return mFitoTransporte
        End Get
    End Property
    Public ReadOnly Property Analisis() As Boolean
        Get
            Return mAnalisis
        End Get
    End Property
    Public ReadOnly Property Ventas() As Boolean
        Get
            Return mVentas
        End Get
    End Property
    Public ReadOnly Property Fertilizacion() As Boolean
        Get
            Return mFertilizacion
        End Get
    End Property
    ''' <summary>
    ''' The setter lets a caller preset the value. A successful accept then overwrites it with the
    ''' search control's value.
    ''' </summary>
    Public Property IDCuaderno() As Guid
        Get
            Return Me.mIDCuaderno
        End Get
        Set(ByVal Value As Guid)
            mIDCuaderno = Value
        End Set
    End Property

    Public Property NCuaderno() As String
        Get
            Return Me.mNCuaderno
        End Get
        Set(ByVal Value As String)
            mNCuaderno = value
        End Set
    End Property
#End Region

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' The emptiness check comes first, so EsCuadernoEditable is never called without a
        ' notebook value.
        If Length(fwiAdvCuaderno.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduce el Cuaderno.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf ExpertisApp.ExecuteTask(Of Guid, Boolean)(AddressOf BdgCuadernoCampoEstatalCabecera.EsCuadernoEditable, _
            fwiAdvCuaderno.Value) = False Then
            ' The notebook's display text is passed as an extra argument for the message. The
            ' dialog stays open so the user can pick another notebook.
            ExpertisApp.GenerateMessage("El Cuaderno '|' no es editable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                fwiAdvCuaderno.Text)
        Else
            ' The fields are written only on this branch. A rejected notebook or a cancel leaves
            ' any values from an earlier successful accept in place.
            mIDCuaderno = fwiAdvCuaderno.Value
            mNCuaderno = fwiAdvCuaderno.Text
            mAñadir = chkAñadir.Checked
            mReemplazar = chkReemplazar.Checked
            mOperarios = chkOperarios.Checked
            mCentros = chkCentros.Checked
            mFincasSigpac = chkFincasSigpac.Checked
            ' The phytosanitary and fertilization flags come from radio buttons, while the other
            ' options come from checkboxes.
            mFitoParcela = rdbFitoParcela.Checked
            mFitoParcelaAsesorada = rdbFitoParcelaAsesorada.Checked
            mFitoSemilla = rdbFitoSemilla.Checked
            mFitoPostcosecha = rdbFitoPostcosecha.Checked
            mFitoLocales = rdbFitoLocales.Checked
            mFitoTransporte = rdbFitoTransporte.Checked
            mAnalisis = chkAnalisis.Checked
            mVentas = chkVentas.Checked
            mFertilizacion = rdbFertilizacion.Checked
            ' Setting DialogResult on a modal form closes it and makes ShowDialog return OK to the
            ' caller.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        ' The fields are not touched here, so the caller must check for OK before trusting the
        ' properties.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub chkAñadir_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAñadir.CheckedChanged
        ' Changing Reemplazar raises its own handler, which sets Añadir to the value it already
        ' has, so the exchange stops after one round. For example, checking Añadir unchecks
        ' Reemplazar, whose handler then sets Añadir to Not False, which is True and causes no
        ' further change.
        chkReemplazar.Checked = Not chkAñadir.Checked
    End Sub

    Private Sub chkReemplazar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReemplazar.CheckedChanged
        ' This mirrors the handler above, so exactly one of the two boxes is checked once either
        ' one has changed.
        chkAñadir.Checked = Not chkReemplazar.Checked
    End Sub


End Class
