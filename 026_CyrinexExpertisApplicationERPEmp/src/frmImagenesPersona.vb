' Shows the stored image of one person record in an image control. The caller must set IDPersona
' before the form loads, because Load uses it as the entity key; if it is never set, the key
' becomes "0". Load builds one DatosConfigFotoInfo with fallback images and the entity data, hands
' it to the control, then loads the image and its data.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports Cyrinex.Expertis.Business.General

Public Class frmImagenesPersona
    Inherits FormBase

    Private MIntIDPersona As Int32
    Public WriteOnly Property IDPersona() As Int32
        Set(ByVal Value As Int32)
            MIntIDPersona = Value
        End Set
    End Property

    Private Sub frmImagenesPersona_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Establecer datos del control imagen
        Dim ItemInfo As New DatosConfigFotoInfo

        ' Fallback images are set only when the form has ProgramInfo and its icon can be found;
        ' otherwise the control keeps its own defaults.
        If Not ProgramInfo Is Nothing Then
            If Not ExpertisApp.GetIcon(ProgramInfo.Icon, Nothing) Is Nothing Then
                ItemInfo.ErrorImage = ExpertisApp.GetIcon(ProgramInfo.Icon, Nothing).ToBitmap
            End If
            If Not ExpertisApp.GetIcon(ProgramInfo.Icon, Nothing) Is Nothing Then
                ItemInfo.InitialImage = ExpertisApp.GetIcon(ProgramInfo.Icon, Nothing).ToBitmap
            End If
        End If
        ItemInfo.Reposicionamiento = False
        CtrlImgPersona.DatosFotoInfo = ItemInfo

        ' Especificamos los datos de la entidad
        ItemInfo.DatosEntidad = New EntidadFotoInfo
        ItemInfo.DatosEntidad.Entidad = "EmpresaPersona"
        ItemInfo.DatosEntidad.Clave = CStr(MIntIDPersona)
        ' Assigned again once the entity name and key are filled in, so the control has them
        ' before LoadImage and LoadData below.
        CtrlImgPersona.DatosFotoInfo = ItemInfo
        CtrlImgPersona.ReEstablecerPosicion = False

        CtrlImgPersona.LoadImage()
        CtrlImgPersona.LoadData()
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' Setting DialogResult on a modal form closes it, with Cancel as the result.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
