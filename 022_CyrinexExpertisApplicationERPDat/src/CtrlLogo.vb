' A user control that lets a logo image be picked from disk, previewed, viewed larger or removed.
' The control's Tag identifies which logo it holds and is passed in every SalvarLogo event.
' Picking a file shows advice when Tag is 0, checks the file size, then loads a copy of the bitmap
' into PictureLogo and removes any "No Image" placeholder. Removing asks for confirmation, clears
' the picture and adds the placeholder again. Both paths raise SalvarLogo so the host can save the
' change.
Option Compare Text
Imports System.IO
Imports Cyrinex.Expertis.Engine.UI

Public Class CtrlLogo

#Region "Campos"

    ''' <summary>
    ''' Raised after each change of logo, with the control's Tag and True when the image was deleted
    ''' or False when a new one was loaded.
    ''' </summary>
    Public Event SalvarLogo(ByVal IntNumberLogo As Integer, ByVal BlnBorrado As Boolean)

    ''' <summary>
    ''' The text set here is also shown in the confirmation message when the logo is removed.
    ''' </summary>
    Public WriteOnly Property Titulo() As String
        Set(ByVal value As String)
            LblTitle.Text = value
        End Set
    End Property

    Public Property ImageLogo() As Image
        Get
            Return PictureLogo.Image
        End Get
        Set(ByVal value As Image)
            PictureLogo.Image = value
        End Set
    End Property

#End Region

#Region "Métodos"

    Private Sub SeleccionarLogo()

        Dim blnOK As Boolean
        Dim frmDialog As OpenFileDialog
        Dim strFichero As String
        Dim imgBitMapLogo As Bitmap

        'Comprobar que no se ha bloqueado alguno de los logotipos y si es el caso avisar
        If Me.Tag = 0 Then
            ' The dimension advice is shown only when Tag is 0; the file can still be chosen
            ' afterwards.
            ExpertisApp _
                .GenerateMessage("Debe seleccionar un tamaño de Logotipo de dimensiones máximas: 6,27 An x 2,3 Al," + _
                                " para un correcto visionado en los informes de expertis.", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        frmDialog = New OpenFileDialog()
        frmDialog.Filter = "Archivos de Imagen BMP(*.bmp)|*.bmp|" _
            & "Archivos de Imagen JPG (*.jpg)|*.jpg|" _
            & "Archivos de Imagen JPEG (*.jpeg)|*.jpeg|" _
            & "Todos los Archivos (*.*)|*.*"

        ' Cancelling the dialog leaves the current image as it is and raises no event.
        blnOK = (frmDialog.ShowDialog() = DialogResult.OK)
        If blnOK Then
            strFichero = frmDialog.FileName
            blnOK = ComprobarTamañoFichero(strFichero)
            If blnOK Then
                frmDialog.Dispose()
                Try
                    ' The file is copied into a second Bitmap and the first is disposed, so the
                    ' file on disk is not kept locked while the logo is shown.
                    Using bmpFichero As New Bitmap(strFichero)
                        imgBitMapLogo = New Bitmap(bmpFichero)
                    End Using
                Catch ex As ArgumentException
                    ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End Try
                ' The old image is disposed only after the new one is assigned, so the PictureBox
                ' never points at a disposed image.
                Dim imgAnterior As Image = PictureLogo.Image
                PictureLogo.Image = imgBitMapLogo
                If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
                PictureLogo.SizeMode = PictureBoxSizeMode.StretchImage
                BtnDelLogo.Enabled = True
                ' The placeholder and its font are removed and disposed together, since
                ' ConstruirNoImage creates a new font each time it runs.
                If Me.Controls.ContainsKey("LblNoImage") Then
                    Dim ctlNoImage As Control = Me.Controls("LblNoImage")
                    Dim fntNoImage As Font = ctlNoImage.Font
                    Me.Controls.RemoveByKey("LblNoImage")
                    ctlNoImage.Dispose()
                    fntNoImage.Dispose()
                End If
                RaiseEvent SalvarLogo(Me.Tag, False)
            End If
        End If
    End Sub

    Private Sub QuitarLogo()

        Dim blnOK As Boolean

        ' The label's title is passed as an extra argument, together with a message that contains
        ' a "|".
        blnOK = ExpertisApp _
            .GenerateMessage("¿Desea quitar la imagen actual del:|?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            Me.LblTitle.Text) = Windows.Forms.DialogResult.Yes
        If blnOK Then
            Dim imgAnterior As Image = PictureLogo.Image
            PictureLogo.Image = Nothing
            If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
            BtnDelLogo.Enabled = False
            ConstruirNoImage()
            RaiseEvent SalvarLogo(Me.Tag, True)
        End If
    End Sub

    Private Function ComprobarTamañoFichero(ByVal StrFichero As String) As Boolean
        Dim FileImage As FileInfo
        Dim ResultQuestion As Integer

        FileImage = New FileInfo(StrFichero)

        ' The limit is 200000 bytes. For example, a 250000-byte file asks the user, and only Yes
        ' accepts it. A 150000-byte file is accepted without asking.
        If FileImage.Length > 200000 Then
            ResultQuestion = ExpertisApp _
            .GenerateMessage("La imagen seleccionada excede de tamaño de 200KB. Se aconseja no superar ese tamaño." & _
             " ¿Desea continuar de todos modos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If ResultQuestion = Windows.Forms.DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' The label fills the whole control and is brought to the front, so it covers PictureLogo
    ''' until SeleccionarLogo removes it by its name.
    ''' </summary>
    Public Sub ConstruirNoImage()
        Dim LblNoImage As New Cyrinex.Expertis.Engine.UI.Label
        Dim LblFont As Font
        With LblNoImage
            .Name = "LblNoImage"
            .Text = "No Image"
            .AutoSize = False
            Me.Controls.Add(LblNoImage)

            LblFont = New Font("Verdana", 24, FontStyle.Italic)
            .Font = LblFont
            .ForeColor = Color.DodgerBlue
            .TextAlign = ContentAlignment.MiddleCenter
            .Dock = DockStyle.Fill
            .BringToFront()
            .Show()
        End With
    End Sub

#End Region

#Region "Eventos"

    Private Sub PictureLogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureLogo.DoubleClick
        Dim frmVisorLogo As frmLogo

        ' The viewer gets the same Image instance and is shown modally, so nothing changes the
        ' logo while it is open.
        If PictureLogo.Image IsNot Nothing Then
            frmVisorLogo = New frmLogo()
            frmVisorLogo.PicLogo.Image = PictureLogo.Image
            frmVisorLogo.ShowDialog()
            frmVisorLogo.Dispose()
        End If
    End Sub

    Private Sub BtnSelLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelLogo.Click
        SeleccionarLogo()
    End Sub

    Private Sub BtnDelLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelLogo.Click
        QuitarLogo()
    End Sub

#End Region

End Class
