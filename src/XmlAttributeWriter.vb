Imports System.Xml

''' <summary>
''' Wraps one element of an XmlBuilder document; attributes are created through the document that
''' owns the element, so they can be appended to it.
''' </summary>
Public NotInheritable Class XmlAttributeWriter
    Private _node As XmlElement
    Private _document As XmlDocument

    Public Sub New(ByVal element As XmlElement, ByVal document As XmlDocument)
        _node = element
        _document = document
    End Sub

    Public Function GetNode() As XmlElement
        Return _node
    End Function

    Public Sub AddAttribute(ByVal name As String, ByVal value As String)
        Dim attribute As XmlAttribute = _document.CreateAttribute(name)
        attribute.Value = value
        _node.Attributes.Append(attribute)
    End Sub
End Class
