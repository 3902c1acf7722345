Imports System.Xml

''' <summary>
''' Builds an XmlDocument with a declaration and one root element. AddElement creates each node
''' through this document, appends it to the given parent and returns a wrapper so attributes or
''' children can follow.
''' </summary>
Public NotInheritable Class XmlBuilder
    Private _document As XmlDocument
    Private _root As XmlAttributeWriter

    Public Sub New(ByVal rootName As String)
        _document = New XmlDocument
        GetDocument.AppendChild(GetDocument.CreateXmlDeclaration(StringResources.GetString(2086011698), StringResources.GetString(2086011844), String.Empty))
        _root = New XmlAttributeWriter(GetDocument.CreateElement(rootName), GetDocument)
        GetDocument.AppendChild(GetRoot.GetNode)
    End Sub
    Public Function GetDocument() As XmlDocument
        Return _document
    End Function
    Public Function GetRoot() As XmlAttributeWriter
        Return _root
    End Function
    Public Function GetXml() As String
        Return GetDocument.InnerXml
    End Function

    ''' <summary>
    ''' Replaces the whole document content; GetRoot still returns the element made in the
    ''' constructor, which is then no longer part of the document.
    ''' </summary>
    Public Sub SetXml(ByVal xml As String)
        GetDocument.InnerXml = xml
    End Sub

    Public Function AddElement(ByVal parent As XmlAttributeWriter, ByVal name As String, ByVal text As String) As XmlAttributeWriter
        Dim element As New XmlAttributeWriter(GetDocument.CreateElement(name), GetDocument)
        ' Nothing leaves the element without text, as container elements need.
        If text IsNot Nothing Then
            element.GetNode.InnerText = text
        End If
        parent.GetNode.AppendChild(element.GetNode)
        Return element
    End Function
End Class
