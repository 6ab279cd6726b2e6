' XML-mapped types for the cancellation message in the Ie810V32Ent schema namespace, plus the
' completion event arguments for an asynchronous Ie810V32 call. BodyType holds a
' ConfirmationOfCancellationOfEaadType, which pairs an ExciseMovementEaadType carrying the
' AadReferenceCode with a CancellationType carrying a reason code and optional
' LSDComplementaryInformationType text. These classes share names with those in the
' IE810Rc_Cancel_Intra namespace but declare a different XML namespace, so objects of one set
' cannot be assigned to the other. Ie810V32CompletedEventArgs reads two typed parts out of one
' results array.
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web.Services

Namespace IE810_DAA_Cancel_Intra
    ''' <summary>
    ''' language is written as an XML attribute and Value as the element's text, both typed as
    ''' xs:token.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi1/emcssw/Ie810V32Ent.xsd")> _
    Public Class LSDComplementaryInformationType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(ByVal value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(ByVal value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
                  "u/adi1/emcssw/Ie810V32Ent.xsd")> _
    Public Class CancellationType

        Private cancellationReasonCodeField As String

        ''' <summary>
        ''' Left Nothing, this element is not written to the XML at all.
        ''' </summary>
        Private complementaryInformationField As LSDComplementaryInformationType

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CancellationReasonCode() As String
            Get
                Return Me.cancellationReasonCodeField
            End Get
            Set(ByVal value As String)
                Me.cancellationReasonCodeField = value
            End Set
        End Property

        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set(ByVal value As LSDComplementaryInformationType)
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
      "u/adi1/emcssw/Ie810V32Ent.xsd")> _
    Public Class ExciseMovementEaadType

        Private aadReferenceCodeField As String

        ''' <summary>
        ''' Typed as xs:token, like the other string elements in this namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set(ByVal value As String)
                Me.aadReferenceCodeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Unlike the same-named type in IE810Rc_Cancel_Intra, it has no Attributes member: only the
    ''' reference and the cancellation details are carried.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
      "u/adi1/emcssw/Ie810V32Ent.xsd")> _
    Public Class ConfirmationOfCancellationOfEaadType

        Private exciseMovementEaadField As ExciseMovementEaadType

        Private cancellationField As CancellationType

        Public Property ExciseMovementEaad() As ExciseMovementEaadType
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set(ByVal value As ExciseMovementEaadType)
                Me.exciseMovementEaadField = value
            End Set
        End Property

        Public Property Cancellation() As CancellationType
            Get
                Return Me.cancellationField
            End Get
            Set(ByVal value As CancellationType)
                Me.cancellationField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
                 "u/adi1/emcssw/Ie810V32Ent.xsd")> _
    Public Class BodyType

        ''' <summary>
        ''' Single-child wrapper; the data to send sits at
        ''' BodyType.ConfirmationOfCancellationOfEaad.
        ''' </summary>
        Private confirmationOfCancellationOfEaadField As ConfirmationOfCancellationOfEaadType

        Public Property ConfirmationOfCancellationOfEaad() As ConfirmationOfCancellationOfEaadType
            Get
                Return Me.confirmationOfCancellationOfEaadField
            End Get
            Set(ByVal value As ConfirmationOfCancellationOfEaadType)
                Me.confirmationOfCancellationOfEaadField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Wraps the results array of an Ie810V32 async call: Result reads entry 0 and CD704A reads
    ''' entry 1, so CD704A needs an array of at least two entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Ie810V32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CD810AType1
            Get
                ' Throws the stored error, or InvalidOperationException when the call was
                ' cancelled, before any cast; each property makes this check on its own.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CD810AType1)
            End Get
        End Property

        Public ReadOnly Property CD704A() As CD704AType
            Get
                Me.RaiseExceptionIfNecessary()
                ' With a one-entry results array this index throws IndexOutOfRangeException, even
                ' though Result on the same object succeeds.
                Return CType(Me.results(1), CD704AType)
            End Get
        End Property
    End Class


End Namespace
