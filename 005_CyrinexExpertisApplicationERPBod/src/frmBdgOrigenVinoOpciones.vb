' A dialog for viewing and changing a DataOpcionesTraza object. On load, it reads any saved values
' from a per-user text file into MyOptions and copies them onto the checkboxes and the numeric
' box. On accept, it copies the controls back into MyOptions, writes every public field of
' DataOpcionesTraza to that file as semicolon-separated Name=Value pairs, and closes with OK.
' Three cost checkboxes are kept so that checking one clears whichever other is checked.
Option Compare Text
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataInfo
Imports System.IO
Public Class frmBdgOrigenVinoOpciones
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Callers can set this before showing the form and read it after OK, but when a saved file
    ''' exists, Load overwrites the fields from the file.
    ''' </summary>
    Public Property Options() As DataOpcionesTraza
        Get
            Return MyOptions
        End Get
        Set(ByVal value As DataOpcionesTraza)
            MyOptions = value
        End Set
    End Property
    ''' <summary>
    ''' Keeps its current values when no saved file exists or reading it fails.
    ''' </summary>
    Private MyOptions As New DataOpcionesTraza
 
#Region " Métodos de Kontrol "

    Private Sub LoadData()

        ' GetParameters writes into MyOptions in place, so its return value is not needed here.
        GetParameters(Me.Name)

        chkVerTratamientos.Checked = MyOptions.VerTratamientos
        chkVerEstanciaNave.Checked = MyOptions.VerCosteEstanciaNave
        chkVerElaboracion.Checked = MyOptions.VerCosteElaboracion
        chkVerCosteInicial.Checked = MyOptions.VerCosteInicial

        NtxtNivelMaximo.Value = MyOptions.NivelMaximo

        chkTrazaDetalleOper.Checked = MyOptions.VerDetalleOperaciones
        chkTrazaDetalleAnalisis.Checked = MyOptions.VerDetalleAnalisis
        chkTrazaDetalleEntUVA.Checked = MyOptions.VerDetalleEntradasUva
        chkTrazaDetalleEntVino.Checked = MyOptions.VerDetalleEntradasVino
        chkTrazaDetalleSalidasAV.Checked = MyOptions.VerDetalleSalidasAV
        chkTrazaDetalleOtrasEntradas.Checked = MyOptions.VerDetalleOtrasEntradas
        chkTrazaDetalleAjustes.Checked = MyOptions.VerDetalleAjustes
        chkTrazaDetalleOfs.Checked = MyOptions.VerDetalleOfs
        chkTrazaDetalleTransferencias.Checked = MyOptions.VerDetalleTransferencias
        chkTrazaDetalleInventarios.Checked = MyOptions.VerDetalleInventarios
        chkTrazaDetalleOtrasSalidas.Checked = MyOptions.VerDetalleOtrasSalidas
        chkVerPorcentajes.Checked = MyOptions.VerPorcentajes
        chkVinosEnExistencias.Checked = MyOptions.SoloVinosEnExistencias

    End Sub
    Private Sub SaveData()
        MyOptions.VerTratamientos = chkVerTratamientos.Checked
        MyOptions.VerCosteEstanciaNave = chkVerEstanciaNave.Checked
        MyOptions.VerCosteElaboracion = chkVerElaboracion.Checked
        MyOptions.VerCosteInicial = chkVerCosteInicial.Checked
        MyOptions.NivelMaximo = NtxtNivelMaximo.Value
        ' A checked treatments box forces VerDetalleOperaciones to True even if its own checkbox
        ' is cleared, so the saved value can differ from what the user saw.
        If MyOptions.VerTratamientos Then
            MyOptions.VerDetalleOperaciones = True
        Else
            MyOptions.VerDetalleOperaciones = chkTrazaDetalleOper.Checked
        End If

        MyOptions.VerDetalleAnalisis = chkTrazaDetalleAnalisis.Checked
        MyOptions.VerDetalleEntradasUva = chkTrazaDetalleEntUVA.Checked
        MyOptions.VerDetalleEntradasVino = chkTrazaDetalleEntVino.Checked
        MyOptions.VerDetalleSalidasAV = chkTrazaDetalleSalidasAV.Checked
        MyOptions.VerDetalleOtrasEntradas = chkTrazaDetalleOtrasEntradas.Checked
        MyOptions.VerDetalleAjustes = chkTrazaDetalleAjustes.Checked
        MyOptions.VerDetalleOfs = chkTrazaDetalleOfs.Checked
        MyOptions.VerDetalleTransferencias = chkTrazaDetalleTransferencias.Checked
        MyOptions.VerDetalleInventarios = chkTrazaDetalleInventarios.Checked

        MyOptions.VerDetalleOtrasSalidas = chkTrazaDetalleOtrasSalidas.Checked
        MyOptions.VerPorcentajes = chkVerPorcentajes.Checked
        MyOptions.SoloVinosEnExistencias = chkVinosEnExistencias.Checked

    End Sub

    Private Sub frmBdgOrigenVinoOpciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping LoadData at design time keeps the designer from reading user files.
        If Not DesignMode Then
            LoadData()
        End If

    End Sub

    Private Sub chkVerElaboracion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerElaboracion.CheckedChanged
        ' Checking this box clears whichever other cost box is checked. For example, with
        ' VerEstanciaNave on, checking VerElaboracion clears it. Clearing a box raises that box's
        ' handler, but its conditions need it checked, so the calls stop there.
        If (chkVerElaboracion.Checked And chkVerEstanciaNave.Checked) Then
            chkVerEstanciaNave.Checked = False
        ElseIf (chkVerElaboracion.Checked And chkVerCosteInicial.Checked) Then
            chkVerCosteInicial.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same exclusion as the VerElaboracion handler, seen from VerEstanciaNave.
    ''' </summary>
    Private Sub chkVerEstanciaNave_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerEstanciaNave.CheckedChanged
        If (chkVerEstanciaNave.Checked And chkVerElaboracion.Checked) Then
            chkVerElaboracion.Checked = False
        ElseIf (chkVerEstanciaNave.Checked And chkVerCosteInicial.Checked) Then
            chkVerCosteInicial.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same exclusion as the VerElaboracion handler, seen from VerCosteInicial.
    ''' </summary>
    Private Sub chkVerCosteInicial_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerCosteInicial.CheckedChanged
        If (chkVerCosteInicial.Checked And chkVerElaboracion.Checked) Then
            chkVerElaboracion.Checked = False
        ElseIf (chkVerCosteInicial.Checked And chkVerEstanciaNave.Checked) Then
            chkVerEstanciaNave.Checked = False
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' SaveData must run first so the file receives the values now shown in the controls.
        SaveData()
        SaveParameters(MyOptions, Me.Name)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnDesmarcarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesmarcarTodos.Click
        MarcarDesmarcar(False)
    End Sub

    Private Sub btnMarcarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarcarTodos.Click
        MarcarDesmarcar(True)
    End Sub
    ''' <summary>
    ''' Sets the treatments box and every detail box, but leaves the three cost boxes, the maximum
    ''' level, VerPorcentajes and SoloVinosEnExistencias as they are.
    ''' </summary>
    Private Sub MarcarDesmarcar(ByVal blMarcar As Boolean)
        chkVerTratamientos.Checked = blMarcar
        chkTrazaDetalleOper.Checked = blMarcar
        chkTrazaDetalleAnalisis.Checked = blMarcar
        chkTrazaDetalleEntUVA.Checked = blMarcar
        chkTrazaDetalleEntVino.Checked = blMarcar
        chkTrazaDetalleSalidasAV.Checked = blMarcar
        chkTrazaDetalleOtrasEntradas.Checked = blMarcar
        chkTrazaDetalleAjustes.Checked = blMarcar
        chkTrazaDetalleOfs.Checked = blMarcar
        chkTrazaDetalleTransferencias.Checked = blMarcar
        chkTrazaDetalleInventarios.Checked = blMarcar
        chkTrazaDetalleOtrasSalidas.Checked = blMarcar
    End Sub
#End Region '"Métodos de Kontrol "

#Region "Métodos de configuración de usuario"
    ''' <summary>
    ''' The file sits in the user's ApplicationData folder under this subfolder and is named after
    ''' the control, e.g. "frmBdgOrigenVinoOpciones.ParametrosTraza.txt".
    ''' </summary>
    Protected Const cPANELFOLDER As String = "Cyrinex\Expertis\OrigenVino"
    Protected Const cPANELFILENAME As String = "ParametrosTraza.txt"
    Protected Const cCHAR_SEPARATOR As String = ";"
    ''' <summary>
    ''' Built on first use by GetParameters or SaveParameters and reused after that.
    ''' </summary>
    Protected mstrRuta As String

    Public Function GetParameters(ByVal strControlName As String) As DataOpcionesTraza
        Try
            If Length(mstrRuta) = 0 Then
                mstrRuta = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
            End If
            Dim strFile As String = IO.Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
            If IO.File.Exists(strFile) Then
                Dim srDatos As System.IO.StreamReader = New StreamReader(strFile)
                ' Only the first line is read, because SaveParameters writes every pair on one
                ' line.
                Dim strParamsFile As String = srDatos.ReadLine
                srDatos.Close()
                ' Returns Nothing and leaves MyOptions untouched when the file is empty.
                If Length(strParamsFile) = 0 Then Exit Function
                Dim strParams() As String = strParamsFile.Split(cCHAR_SEPARATOR.ToCharArray)
                Dim dic As New Generic.Dictionary(Of String, Object)
                For Each p As String In strParams
                    If Length(p) > 0 Then
                        ' An entry with no "=" or more than one "=" is skipped, so a value
                        ' containing "=" or ";" cannot round-trip.
                        Dim pn() As String = p.Split("=".ToCharArray)
                        If Not pn Is Nothing AndAlso pn.Length = 2 Then
                            ' A repeated name makes Add throw. The Catch below then ends the read
                            ' before any field is set.
                            dic.Add(pn(0), pn(1))
                        End If
                    End If
                Next
                For Each field As Reflection.FieldInfo In GetType(DataOpcionesTraza).GetFields
                    ' A field missing from the file throws here. Fields already handled keep their
                    ' new values and the rest keep their old ones.
                    Dim value As Object = dic(field.Name)
                    If field.FieldType Is GetType(Boolean) Then
                        ' Converts the "True"/"False" text that SaveParameters writes. Fields of
                        ' any type other than Boolean or Integer get the raw string, which
                        ' SetValue only accepts for string fields.
                        value = CBool(value)
                    ElseIf field.FieldType Is GetType(Integer) Then
                        value = CInt(value)
                    End If
                    field.SetValue(MyOptions, value)
                Next
                ' Returns the same instance it filled.
                Return MyOptions
            End If
        Catch ex As Exception
        End Try
    End Function

    Public Sub SaveParameters(ByVal data As DataOpcionesTraza, ByVal strControlName As String)
        Try
            If Length(mstrRuta) = 0 Then
                mstrRuta = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
            End If
            ' The folder does not exist before the first save, so it is created here.
            If Not IO.Directory.Exists(mstrRuta) Then IO.Directory.CreateDirectory(mstrRuta)
            Dim strFile As String = IO.Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
            ' CreateText replaces any earlier file completely.
            Dim SWDatos As System.IO.StreamWriter = IO.File.CreateText(strFile)
            Dim strData As String
            For Each field As Reflection.FieldInfo In GetType(DataOpcionesTraza).GetFields
                ' Each field becomes "Name=Value;", e.g. a Boolean field gives "Name=True;". The
                ' trailing separator leaves an empty last entry, which GetParameters skips.
                strData &= field.Name & "=" & field.GetValue(data) & cCHAR_SEPARATOR
            Next
            If Length(strData) > 0 Then SWDatos.Write(strData)
            SWDatos.Close()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
