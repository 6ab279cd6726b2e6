''' <summary>
''' Holds, as string constants, the assembly-qualified names of five serializer types in the
''' Expertis.Engine.UI.Design assembly; each string gives the full type name, then the assembly name
''' after the comma.
''' </summary>
Public Module DesignConst
    Public Const cASSelectedFieldsSerializerType As String = "Cyrinex.Expertis.Engine.UI.Design.ASSelectedFieldsSerializer, Expertis.Engine.UI.Design"


    Public Const cControlSerializerType As String = "Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design"

    Public Const cCheckFieldsSerializerType As String = "Cyrinex.Expertis.Engine.UI.Design.CheckFieldsSerializer, Expertis.Engine.UI.Design"
    Public Const cAdvSearchColumnsSerializerType As String = "Cyrinex.Expertis.Engine.UI.Design.AdvSearchColumnsSerializer, Expertis.Engine.UI.Design"
    Public Const cNoEditableControlsSerializerType As String = "Cyrinex.Expertis.Engine.UI.Design.NoEditableControlsSerializer, Expertis.Engine.UI.Design"
End Module
