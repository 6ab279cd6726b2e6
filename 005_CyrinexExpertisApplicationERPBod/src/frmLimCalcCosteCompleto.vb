' Dialog that lets the user pick a start date and which cost-calculation steps to run, keeping the
' choices in a DataOpcionesCalculoCoste object that is stored between sessions in a per-user text
' file. On load, GetParameters fills MyOptions from that file and LoadData copies it into the
' checkboxes. On accept, SaveData copies the checkboxes back and SaveParameters rewrites the file.
' Checkbox handlers enable dependent options, three buttons apply preset combinations, and callers
' read the chosen values through the public getters.
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Janus.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Bodega
Imports System.Xml.Serialization
Imports System.IO
Imports System.Reflection

Public Class frmLimCalcCosteCompleto
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Single shared options instance: GetParameters writes into it by reflection, LoadData and
    ''' SaveData move it to and from the checkboxes, and the Options property exposes or replaces
    ''' it.
    ''' </summary>
    Private MyOptions As New DataOpcionesCalculoCoste
    Protected Const cPANELFOLDER As String = "Cyrinex\Expertis\CalcCosteCompleto"
    Protected Const cPANELFILENAME As String = "ParametrosCalcCoste.txt"
    Protected Const cCHAR_SEPARATOR As String = ";"
    ''' <summary>
    ''' Folder for the settings file, filled lazily under the user's application-data folder by
    ''' GetParameters or SaveParameters while still empty; a value set beforehand is used as is.
    ''' </summary>
    Protected mstrRuta As String

#Region " Propiedades del formulario "

    Public Property Options() As DataOpcionesCalculoCoste
        Get
            Return MyOptions
        End Get
        Set(ByVal Value As DataOpcionesCalculoCoste)
            MyOptions = Value
        End Set
    End Property
#End Region

#Region " Operaciones con MyOptions "
    ''' <summary>
    ''' GetParameters updates MyOptions in place, so its return value is not needed; with no file or
    ''' an unreadable one, the checkboxes show whatever MyOptions already holds.
    ''' </summary>
    Private Sub LoadData()
        GetParameters(Me.Name)
        ChkCC.Checked = MyOptions.ActTasaCosteCentros
        ChkCO.Checked = MyOptions.ActTasaCosteOperarios
        ChkCM.Checked = MyOptions.ActTasaCosteMateriales
        ChkEN.Checked = MyOptions.ActCosteEstanciaNave
        ChkSobreescribirEN.Checked = MyOptions.SobreescribirEstanciaNave
        ChkCalcPC.Checked = MyOptions.CalcPrecioCoste
        ChkActPC.Checked = MyOptions.ActPrecioCoste
        ChkAV.Checked = MyOptions.ActAlbaranesVenta
    End Sub

    Private Sub SaveData()
        MyOptions.ActTasaCosteCentros = ChkCC.Checked
        MyOptions.ActTasaCosteOperarios = ChkCO.Checked
        MyOptions.ActTasaCosteMateriales = ChkCM.Checked
        MyOptions.ActCosteEstanciaNave = ChkEN.Checked
        MyOptions.SobreescribirEstanciaNave = ChkSobreescribirEN.Checked
        MyOptions.CalcPrecioCoste = ChkCalcPC.Checked
        MyOptions.ActPrecioCoste = ChkActPC.Checked
        MyOptions.ActAlbaranesVenta = ChkAV.Checked
    End Sub
#End Region

#Region " Form "
    Private Sub frmBdgOrigenVinoOpciones_Load(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                               Handles MyBase.Load
        ' Skips file access and control setup while the form is hosted in the designer.
        If Not Me.DesignMode Then
            LoadData()
        End If
    End Sub
#End Region

#Region " Getters/Setters "

    ''' <summary>
    ''' Sets the second date control directly as well as through cbDF_ValueChanged, which only fires
    ''' when the value actually changes.
    ''' </summary>
    Public Sub SetFD(ByVal FechaDesde As Date)
        ' Fecha desde de fecha/hora
        cbDF.Value = FechaDesde
        cbDF2.Value = FechaDesde
    End Sub

    Public Sub SetFH(ByVal FechaHasta As Date)
        cbHF.Value = FechaHasta
    End Sub

    Public Function GetFD() As String
        Return Me.cbDF.Text
    End Function

    ''' <summary>
    ''' Each getter returns the checkbox state implicitly converted to text, "True" or "False".
    ''' </summary>
    Public Function GetCC() As String
        Return Me.ChkCC.Checked
    End Function
    Public Function GetCO() As String
        Return Me.ChkCO.Checked
    End Function
    Public Function GetCM() As String
        Return Me.ChkCM.Checked
    End Function
    Public Function GetEN() As String
        Return Me.ChkEN.Checked
    End Function
    Public Function GetSobreescribirEN() As String
        Return Me.ChkSobreescribirEN.Checked
    End Function
    Public Function GetCalcPC() As String
        Return Me.ChkCalcPC.Checked
    End Function
    Public Function GetActPC() As String
        Return Me.ChkActPC.Checked
    End Function
    Public Function GetAV() As String
        Return Me.ChkAV.Checked
    End Function

#End Region

#Region " Boton Aceptar "
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                     Handles BtnAceptar.Click
        ' The start date is the only value checked; when it is empty the dialog stays open.
        If Engine.Global.Length(Me.cbDF.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe eleguir una fecha desde para el cálculo.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            ' The checkboxes must be copied into MyOptions before SaveParameters serializes it;
            ' setting DialogResult then closes the form when it is shown modally.
            Me.SaveData()
            SaveParameters(MyOptions, Me.Name)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region

#Region " Botón Cancelar "
    Private Sub BtnCancelar_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                      Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

#Region " Check Estancia Nave "
    ''' <summary>
    ''' ChkSobreescribirEN is editable only while ChkEN is checked; its checked state is kept even
    ''' while disabled.
    ''' </summary>
    Private Sub ChkEN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEN.CheckedChanged
        If Me.ChkEN.Checked = True Then
            Me.ChkSobreescribirEN.Enabled = True
        Else
            Me.ChkSobreescribirEN.Enabled = False
        End If
    End Sub
#End Region

#Region " Fecha "

    Private Sub cbDF_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDF.ValueChanged
        cbDF2.Value = cbDF.Value
    End Sub

    ''' <summary>
    ''' ChkAV is editable only while ChkActPC is checked; its checked state is left as it was.
    ''' </summary>
    Private Sub ChkActPC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkActPC.CheckedChanged
        If Me.ChkActPC.Checked = True Then
            Me.ChkAV.Enabled = True
        Else
            Me.ChkAV.Enabled = False
        End If
    End Sub

#End Region

#Region " Botones de fase "
    ''' <summary>
    ''' Presets change ChkEN and ChkActPC, which raises their CheckedChanged handlers and enables or
    ''' disables the dependent boxes; none of the three presets touches ChkSobreescribirEN. This one
    ''' ticks every box except ChkActPC and ChkAV, leaving ChkAV disabled.
    ''' </summary>
    Private Sub btnFaseCalculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaseCalculo.Click
        ChkCC.Checked = True
        ChkCO.Checked = True
        ChkCM.Checked = True
        ChkEN.Checked = True
        ChkCalcPC.Checked = True
        ChkActPC.Checked = False
        ChkAV.Checked = False
    End Sub

    ''' <summary>
    ''' Ticks only ChkActPC and ChkAV, which leaves ChkSobreescribirEN disabled.
    ''' </summary>
    Private Sub btnCompleto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompleto.Click
        ChkCC.Checked = False
        ChkCO.Checked = False
        ChkCM.Checked = False
        ChkEN.Checked = False
        ChkCalcPC.Checked = False
        ChkActPC.Checked = True
        ChkAV.Checked = True
    End Sub

    ''' <summary>
    ''' Ticks all seven boxes, so both dependent boxes end up enabled.
    ''' </summary>
    Private Sub btnFaseActualizacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaseActualizacion.Click
        ChkCC.Checked = True
        ChkCO.Checked = True
        ChkCM.Checked = True
        ChkEN.Checked = True
        ChkCalcPC.Checked = True
        ChkActPC.Checked = True
        ChkAV.Checked = True
    End Sub
#End Region

#Region " Opciones.."

    ''' <summary>
    ''' Reads only the first line of the file, expected as Name=Value pairs separated by semicolons
    ''' as SaveParameters writes them, e.g. ActPrecioCoste=True;ActAlbaranesVenta=False; . Items
    ''' that are empty (such as the one after the trailing separator) or do not split into exactly
    ''' two parts are skipped.
    ''' </summary>
    Public Function GetParameters(ByVal strControlName As String) As DataOpcionesCalculoCoste
        Try
            If Engine.Global.Length(mstrRuta) = 0 Then mstrRuta = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
            ' For a form named frmLimCalcCosteCompleto the file is
            ' frmLimCalcCosteCompleto.ParametrosCalcCoste.txt inside the
            ' Cyrinex\Expertis\CalcCosteCompleto folder under application data.
            Dim strPathFichero As String = System.IO.Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
            If Not System.IO.File.Exists(strPathFichero) Then Exit Try
            Dim sr As New System.IO.StreamReader(strPathFichero)
            Dim valuesString As String = sr.ReadLine
            sr.Close()
            If Engine.Global.Length(valuesString) = 0 Then Exit Try
            Dim allValues() As String = valuesString.Split(cCHAR_SEPARATOR)
            Dim dictValues As New Dictionary(Of String, Object)
            For Each stritem As String In allValues
                If Engine.Global.Length(stritem) > 0 Then
                    Dim levalor() As String = stritem.Split("=")
                    If levalor IsNot Nothing AndAlso levalor.Length = 2 Then
                        ' A repeated name makes Add throw, which the empty Catch swallows before
                        ' any field of MyOptions is set.
                        dictValues.Add(levalor(0), levalor(1))
                    End If
                End If
            Next
            Dim fields() As FieldInfo = GetType(DataOpcionesCalculoCoste).GetFields()
            For Each tempField As FieldInfo In fields
                ' Every public field of DataOpcionesCalculoCoste is looked up by name; a name
                ' missing from the file throws, and after the Catch the fields already set in this
                ' loop keep their new values while the rest stay as they were. The function
                ' returns Nothing on a missing file, an empty line or any exception.
                Dim o As Object = dictValues(tempField.Name)
                ' Boolean and Integer values are converted from text, e.g. "True" to True; fields
                ' of any other type receive the raw string.
                If tempField.FieldType Is GetType(Boolean) Then
                    o = CBool(o)
                ElseIf tempField.FieldType Is GetType(Integer) Then
                    o = CInt(o)
                End If
                tempField.SetValue(MyOptions, o)
            Next
            Return MyOptions
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' File.CreateText replaces any earlier file with a single line holding every public field of
    ''' data as Name=Value text, each followed by the separator; any exception is discarded, so a
    ''' failed save leaves no message.
    ''' </summary>
    Public Sub SaveParameters(ByVal data As DataOpcionesCalculoCoste, ByVal strControlName As String)
        Try
            If Engine.Global.Length(mstrRuta) = 0 Then mstrRuta = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
            If Not System.IO.Directory.Exists(mstrRuta) Then System.IO.Directory.CreateDirectory(mstrRuta)
            Dim strPathFichero As String = Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
            Dim sw As StreamWriter = File.CreateText(strPathFichero)
            Dim strValues As String
            For Each tempField As FieldInfo In GetType(DataOpcionesCalculoCoste).GetFields()
                strValues &= tempField.Name & "=" & tempField.GetValue(data) & cCHAR_SEPARATOR
            Next
            If Engine.Global.Length(strValues) > 0 Then
                sw.Write(strValues)
            End If
            sw.Close()
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
