''' <summary>
''' Creates objects of business classes that this assembly does not reference (the business parts of
''' projects, CRM, ... are built after it). The screen that asks a dialog for such an object already
''' uses the class, so its assembly is loaded: the type is looked up among the loaded assemblies by
''' its full name. The dialogs fill the object's fields by name (late binding).
''' </summary>
Friend NotInheritable Class TiposNegocio

    Private Sub New()
    End Sub

    ''' <summary>
    ''' A new instance of the class with the given full name (nested classes with '+'); an error
    ''' names the class when no loaded assembly holds it.
    ''' </summary>
    Public Shared Function CrearInstancia(ByVal strNombreCompleto As String) As Object
        For Each asm As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
            Dim t As Type = asm.GetType(strNombreCompleto, False)
            If Not t Is Nothing Then Return Activator.CreateInstance(t)
        Next
        Throw New Exception(ExpertisApp.Traslate("No se ha encontrado la clase | en los ensamblados cargados.", strNombreCompleto))
    End Function

End Class
