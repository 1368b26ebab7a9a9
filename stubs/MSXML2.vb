' Stand-in for Microsoft's MSXML2 COM library: only the members that the code calls, handing on to System.Xml.
Imports System.Runtime.InteropServices
Imports System.Xml

Namespace MSXML2
    <ProgId("MSXML2.DOMDocument")>
    Public Class DOMDocument
        Private ReadOnly document As New XmlDocument()

        ' As MSXML: False, not an error, when the file is missing or is not XML.
        Public Function load(ByVal path As Object) As Boolean
            Try
                document.Load(CStr(path))
                Return True
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is UnauthorizedAccessException
                Return False
            End Try
        End Function

        ' Nothing when no node matches, as MSXML.
        Public Function selectSingleNode(ByVal xpath As String) As XMLDOMNode
            Dim node As XmlNode = document.SelectSingleNode(xpath)
            If node Is Nothing Then Return Nothing
            Return New XMLDOMNode(node)
        End Function
    End Class

    Public Class DOMDocumentClass
        Inherits DOMDocument
    End Class

    Public Class XMLDOMNode
        Private ReadOnly node As XmlNode

        Friend Sub New(ByVal node As XmlNode)
            Me.node = node
        End Sub

        Public ReadOnly Property text As String
            Get
                Return node.InnerText
            End Get
        End Property
    End Class
End Namespace
