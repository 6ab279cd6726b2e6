''' <summary>
''' Shows the photo of a record (Business.General.EntidadFoto: the rows of tbEntidadFoto of the
''' entity and key in DatosFotoInfo.DatosEntidad), the default one or else the first. Its context
''' menu loads a picture file as the record's photo, removes it, or shows it at full size.
''' With DatosFotoInfo.Reposicionamiento set, the control grows while the mouse is over it, up to
''' MaxWidth x MaxHeight, and goes back to its size and place at rest (OriginalWidth x
''' OriginalHeight at MPoint) when the mouse leaves it, if ReEstablecerPosicion is set.
''' </summary>
Public Class CtrlImage

    ''' <summary>
    ''' Where the control grows from while enlarged: InicioSupIzq keeps its top left corner at
    ''' MPoint and grows right and down; MPoint keeps its top right corner where it is at rest (for
    ''' controls anchored to the right) and grows left and down. Either way it stays inside its
    ''' container.
    ''' </summary>
    Public Enum EnumPosicion
        InicioSupIzq
        MPoint
    End Enum

    Private mDatos As New DatosConfigFotoInfo
    Private mReEstablecerPosicion As Boolean
    Private mFotos As DataTable
    Private mAmpliada As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    ''' <summary>
    ''' The record and the display settings. Assigning it applies the images for no photo and for
    ''' an unreadable one.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DatosFotoInfo() As DatosConfigFotoInfo
        Get
            Return mDatos
        End Get
        Set(ByVal Value As DatosConfigFotoInfo)
            If Value Is Nothing Then Value = New DatosConfigFotoInfo
            mDatos = Value
            Me.PicFoto.InitialImage = mDatos.InitialImage
            Me.PicFoto.ErrorImage = mDatos.ErrorImage
        End Set
    End Property

    ''' <summary>
    ''' Whether the control goes back to its size and place at rest when the mouse leaves it.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property ReEstablecerPosicion() As Boolean
        Get
            Return mReEstablecerPosicion
        End Get
        Set(ByVal Value As Boolean)
            mReEstablecerPosicion = Value
        End Set
    End Property

    ''' <summary>
    ''' How the photo fits the control.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(PictureBoxSizeMode), "Zoom")> _
    Public Property TipoRedimensionamientoImagen() As PictureBoxSizeMode
        Get
            Return Me.PicFoto.SizeMode
        End Get
        Set(ByVal Value As PictureBoxSizeMode)
            Me.PicFoto.SizeMode = Value
        End Set
    End Property

#End Region

#Region " Métodos públicos "

    ''' <summary>
    ''' Puts the control back at rest (its original size at MPoint) showing the image for no photo,
    ''' ready for LoadData.
    ''' </summary>
    Public Sub LoadImage()
        Restablecer()
        Me.PicFoto.InitialImage = mDatos.InitialImage
        Me.PicFoto.ErrorImage = mDatos.ErrorImage
        Me.PicFoto.Image = mDatos.InitialImage
    End Sub

    ''' <summary>
    ''' Reads the photos of the record in DatosEntidad and shows the default one, or the first; the
    ''' image for no photo when it has none or no record is set.
    ''' </summary>
    Public Sub LoadData()
        mFotos = Nothing
        If Not mDatos.DatosEntidad Is Nothing AndAlso Length(mDatos.DatosEntidad.Entidad) > 0 AndAlso Length(mDatos.DatosEntidad.Clave) > 0 Then
            mFotos = ExpertisApp.ExecuteTask(Of EntidadFotoInfo, DataTable)(AddressOf EntidadFoto.ObtenerFotosEntidad, mDatos.DatosEntidad)
        End If
        MostrarFoto()
    End Sub

#End Region

#Region " Métodos privados "

    Private Shared Function Length(ByVal value As Object) As Integer
        Return Cyrinex.Expertis.Engine.[Global].Length(value)
    End Function

    Private Function FotoActual() As DataRow
        If mFotos Is Nothing Then Return Nothing
        For Each dr As DataRow In mFotos.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Length(dr("Foto")) > 0 Then Return dr
        Next
        Return Nothing
    End Function

    Private Sub MostrarFoto()
        Dim dr As DataRow = FotoActual()
        If dr Is Nothing Then
            Me.PicFoto.Image = mDatos.InitialImage
        Else
            Try
                Dim ms As New System.IO.MemoryStream(CType(dr("Foto"), Byte()))
                ' The stream stays open while the image lives, as Image.FromStream needs.
                Me.PicFoto.Image = Image.FromStream(ms)
            Catch ex As ArgumentException
                Me.PicFoto.Image = mDatos.ErrorImage
            End Try
        End If
        Me.MnuQuitar.Enabled = Not dr Is Nothing
        Me.MnuVer.Enabled = Not dr Is Nothing
    End Sub

    Private Function HayRegistro() As Boolean
        Return Not mDatos.DatosEntidad Is Nothing AndAlso Length(mDatos.DatosEntidad.Entidad) > 0 AndAlso Length(mDatos.DatosEntidad.Clave) > 0
    End Function

    ''' <summary>
    ''' Back to the size and place at rest, when they are known.
    ''' </summary>
    Private Sub Restablecer()
        mAmpliada = False
        If mDatos.OriginalWidth > 0 AndAlso mDatos.OriginalHeight > 0 Then
            Me.Bounds = New Rectangle(mDatos.MPoint, New Size(mDatos.OriginalWidth, mDatos.OriginalHeight))
        End If
    End Sub

    ''' <summary>
    ''' Grows to the photo's size, no smaller than at rest and no larger than MaxWidth x MaxHeight
    ''' keeping its proportions, placed as PosicionReposicionamiento says and kept inside the
    ''' container.
    ''' </summary>
    Private Sub Ampliar()
        If Me.PicFoto.Image Is Nothing OrElse FotoActual() Is Nothing Then Exit Sub
        If mDatos.OriginalWidth <= 0 OrElse mDatos.OriginalHeight <= 0 Then Exit Sub
        Dim maxAncho As Integer = Math.Max(mDatos.MaxWidth, mDatos.OriginalWidth)
        Dim maxAlto As Integer = Math.Max(mDatos.MaxHeight, mDatos.OriginalHeight)
        Dim img As Image = Me.PicFoto.Image
        Dim escala As Double = Math.Min(maxAncho / img.Width, maxAlto / img.Height)
        Dim ancho As Integer = Math.Max(mDatos.OriginalWidth, CInt(img.Width * escala))
        Dim alto As Integer = Math.Max(mDatos.OriginalHeight, CInt(img.Height * escala))

        Dim x As Integer
        If mDatos.PosicionReposicionamiento = EnumPosicion.InicioSupIzq Then
            x = mDatos.MPoint.X
        Else
            x = mDatos.MPoint.X + mDatos.OriginalWidth - ancho
        End If
        Dim y As Integer = mDatos.MPoint.Y
        If Not Me.Parent Is Nothing Then
            Dim area As Rectangle = Me.Parent.ClientRectangle
            If x + ancho > area.Right Then x = area.Right - ancho
            If y + alto > area.Bottom Then y = area.Bottom - alto
            If x < area.Left Then x = area.Left
            If y < area.Top Then y = area.Top
        End If
        mAmpliada = True
        Me.BringToFront()
        Me.Bounds = New Rectangle(x, y, ancho, alto)
    End Sub

#End Region

#Region " Eventos "

    Private Sub PicFoto_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFoto.MouseEnter
        If mDatos.Reposicionamiento AndAlso Not mAmpliada Then Ampliar()
    End Sub

    Private Sub PicFoto_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFoto.MouseLeave
        If mAmpliada AndAlso mReEstablecerPosicion AndAlso Not Me.MnuFoto.Visible Then Restablecer()
    End Sub

    Private Sub MnuFoto_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles MnuFoto.Closed
        If mAmpliada AndAlso mReEstablecerPosicion AndAlso Not Me.ClientRectangle.Contains(Me.PointToClient(Control.MousePosition)) Then Restablecer()
    End Sub

    Private Sub MnuFoto_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MnuFoto.Opening
        ' Without a record (a new one not yet saved, or a disabled control) nothing can be stored.
        Dim hayFoto As Boolean = Not FotoActual() Is Nothing
        Me.MnuCargar.Enabled = Me.Enabled AndAlso HayRegistro()
        Me.MnuQuitar.Enabled = Me.Enabled AndAlso HayRegistro() AndAlso hayFoto
        Me.MnuVer.Enabled = hayFoto
    End Sub

    Private Sub PicFoto_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFoto.DoubleClick
        If Not FotoActual() Is Nothing Then VerFoto()
    End Sub

    ''' <summary>
    ''' The picture chosen replaces the record's photo shown, or becomes its default photo when it
    ''' has none.
    ''' </summary>
    Private Sub MnuCargar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCargar.Click
        If Not HayRegistro() Then Exit Sub
        Dim bytes As Byte()
        Using dlg As New OpenFileDialog
            dlg.Filter = "Archivos de Imagen (*.jpg;*.jpeg;*.bmp;*.gif;*.png)|*.jpg;*.jpeg;*.bmp;*.gif;*.png|Todos los Archivos (*.*)|*.*"
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            bytes = System.IO.File.ReadAllBytes(dlg.FileName)
        End Using
        Try
            Using ms As New System.IO.MemoryStream(bytes)
                Using prueba As Image = Image.FromStream(ms)
                End Using
            End Using
        Catch ex As ArgumentException
            ExpertisApp.GenerateMessage("El fichero seleccionado no es una imagen válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        Dim bhFoto As New EntidadFoto
        If mFotos Is Nothing Then mFotos = ExpertisApp.ExecuteTask(Of EntidadFotoInfo, DataTable)(AddressOf EntidadFoto.ObtenerFotosEntidad, mDatos.DatosEntidad)
        Dim dr As DataRow = FotoActual()
        If dr Is Nothing Then
            dr = mFotos.NewRow
            dr("Entidad") = mDatos.DatosEntidad.Entidad
            dr("Clave") = mDatos.DatosEntidad.Clave
            dr("Predeterminado") = True
            dr("Foto") = bytes
            mFotos.Rows.Add(dr)
        Else
            dr("Foto") = bytes
        End If
        bhFoto.Update(mFotos)
        LoadData()
    End Sub

    Private Sub MnuQuitar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuQuitar.Click
        Dim dr As DataRow = FotoActual()
        If dr Is Nothing Then Exit Sub
        If ExpertisApp.GenerateMessage("¿Desea quitar la imagen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim dtBorrar As DataTable = mFotos.Clone
        dtBorrar.ImportRow(dr)
        Dim bhFoto As New EntidadFoto
        bhFoto.Delete(dtBorrar)
        Restablecer()
        LoadData()
    End Sub

    Private Sub MnuVer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuVer.Click
        VerFoto()
    End Sub

    ''' <summary>
    ''' The photo at full size in a window of its own.
    ''' </summary>
    Private Sub VerFoto()
        If mAmpliada AndAlso mReEstablecerPosicion Then Restablecer()
        Dim frm As New frmImagen
        Dim datos As New DatosConfigFotoInfo
        datos.DatosEntidad = mDatos.DatosEntidad
        datos.InitialImage = mDatos.InitialImage
        datos.ErrorImage = mDatos.ErrorImage
        frm.DatosFoto = datos
        frm.ShowDialog()
        ' The photo may have been changed in the window.
        LoadData()
    End Sub

#End Region

End Class
