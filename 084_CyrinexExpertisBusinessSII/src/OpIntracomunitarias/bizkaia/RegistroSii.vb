Imports System.Xml.Serialization


Namespace OpIntracomunitarias.bizkaia
End Namespace
