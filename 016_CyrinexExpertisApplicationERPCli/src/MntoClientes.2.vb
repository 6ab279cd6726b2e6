' Holds the window controls of a maintenance form derived from SimpleMnto, and its construction
' and disposal. Each control is a public WithEvents field, so any procedure in the class with a
' Handles clause is bound to that control's events. The constructor creates AdvPoblacion first and
' only then runs InitializeComponent. Dispose releases the components container before handing off
' to the base class.
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoClientes
    Inherits SimpleMnto

    ''' <summary>
    ''' With WithEvents, assigning a new instance to one of these fields moves every Handles-bound
    ''' handler to that instance, and setting the field to Nothing unhooks them.
    ''' </summary>
    Public WithEvents TabClientes As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents fwiIdioma As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiIdioma As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIdioma As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiProvincia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiRefProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiRefProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiPoblacion As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' This is the only field typed as CounterTextBox; the other text inputs use the plain TextBox.
    ''' </summary>
    Public WithEvents fwiIDCliente As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents lblfwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiDescCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFax As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiFax As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiTelefono As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiCif As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiCif As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiMercado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiMercado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblfwiCodigoPostal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiIdPais As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiZona As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiZona As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FwiEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFwiEmail As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiWeb As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFwiWeb As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIDEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFwiIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiSYNOLOR As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblIDTipoCliente As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' advIDTipoCliente, fwiIDEtiquetaCaja and fwiIDEtiquetaContenedor use AdvSearch, which is a
    ''' different type from the AdvancedSearch that the constructor assigns to AdvPoblacion.
    ''' </summary>
    Public WithEvents advIDTipoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents fraEtiquetas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiIDEtiquetaCaja As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIDEtiquetaCaja As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIDEtiquetaCaja As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiIDEtiquetaContenedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIDEtiquetaContenedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIDEtiquetaContenedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FwiContEtiquetas As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFwiContEtiquetas As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fraEnviosGeneral As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FwIMargenRetraso As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFwIMargenRetraso As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwIMargenAdelanto As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFwIMargenAdelanto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiCondEnvio As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiCondEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiCondEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiFormaEnvio As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiFormaEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiFormaEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    ''' <summary>
    ''' The base constructor runs first, so SimpleMnto's setup is done before any control of this
    ''' class exists.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Because this assignment comes before InitializeComponent, any code in
        ' InitializeComponent that reads AdvPoblacion sees this instance rather than Nothing.
        AdvPoblacion = New Cyrinex.Expertis.Engine.UI.AdvancedSearch()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' When disposing is True, the call came from Dispose(), so managed objects may be released.
    ''' When it is False, only the base call runs.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The Nothing check keeps Dispose from throwing when the components container was
            ' never assigned.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This sits outside both If blocks, so the base class cleans up on every path, whatever
        ' the value of disposing and whether or not components exists.
        MyBase.Dispose(disposing)
    End Sub

End Class
